Option Compare Text
''' <summary>
''' Questa form si occupa della definizione manuale dei gruppi combinatori dei carichi
''' </summary>
Public Class def_gruppi
    ''' <summary>
    ''' 0 means a new group is being added and 1 means an existing group is being edited. Add_gruppo
    ''' creates new table columns, an analysis row and a grid row only when this is 0.
    ''' </summary>
    Dim modifica As Integer   'VALUE: Determina se il gruppo è nuovo o ne viene modificato uno preesistente
    Dim ngruppo As Integer    'VALUE: Numero identificativo del gruppo inserito o modificato
    Dim nome As String        'VALUE: Stringa contenente il nome associato al gruppo
    Dim nomecaricato As String   'VALUE: Nome da caricare nella apposita textbox

    ''' <summary>
    ''' Row k belongs to the load in row k of the load table, so that table can hold at most 1001
    ''' loads. Column 0 holds membership (1 included, 0 excluded) and column 1 holds the
    ''' coefficient.
    ''' </summary>
    Dim listacarichi(1000, 2) As Double     'LISTA: Matrice contenente nella prima colonna lo stato di appartenenza di ogni carico al gruppo caricato o in caricamento,
    '  nella seconda il relativo coefficiente con il quale il carico viene combinato all'interno del gruppo

    ''' <summary>
    ''' Evento del pulsante OK che se premuto inserisce i dati del gruppo in lista e chiude la form 
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A return of 0 means a message has already been shown. The dialog stays open and nothing
        ' is written.
        If Verifica_valori_gruppo() = 0 Then
            Exit Sub
        End If
        Add_gruppo()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Close does not leave this handler, so the two calls below still run after the group has
        ' been written.
        Me.Close()

        add_gruppo_to_load()  'SUB: Questa Sub aggiorna la combobox nel modulo di output grafico
        Numero_combinazioni()
    End Sub
    ''' <summary>
    ''' Se il pulsante di annullamento viene premuto, la form viene chiusa e i dati in essa inseriti vengono persi
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Evento del pulsante che permette l'inserimento di un carico all'interno del gruppo (spostandolo dalla lista dei carichi esclusi a quella dei carichi inclusi)
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ncarichi As Integer         'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer           'COUNT: Contatore per scorrere la lista dei carichi

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        If ListBox1.SelectedIndex = -1 Then Exit Sub

        For indice = 1 To ncarichi
            ' Loads are matched by name, and Option Compare Text makes the match ignore case.
            ' Names that differ only by case therefore mark every matching row.
            If ListBox1.SelectedItem = Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1)(0) Then
                listacarichi(indice - 1, 0) = 1
                ' Adding a load always resets its coefficient to 1, even if it had another value
                ' before.
                listacarichi(indice - 1, 1) = 1
            End If
        Next indice

        carica_carichi()
    End Sub
    ''' <summary>
    ''' Evento del pulsante che permette la rimozione di un carico all'interno del gruppo (spostandolo dalla lista dei carichi inclusi a quella dei carichi esclusi)
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim ncarichi As Integer         'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer           'COUNT: Contatore per scorrere la lista dei carichi

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        If ListBox2.SelectedIndex = -1 Then Exit Sub

        For indice = 1 To ncarichi
            If ListBox2.SelectedItem = Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1)(0) Then
                listacarichi(indice - 1, 0) = 0
                listacarichi(indice - 1, 1) = 0
            End If
        Next indice

        carica_carichi()
    End Sub
    ''' <summary>
    ''' Se viene premuto il pulsante di modifica al coefficiente di combinazione del carico il valore in essa inserito viene trasferito nella matrice contenente i coefficienti dei carichi
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ncarichi As Integer         'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer           'COUNT: Contatore per scorrere la lista dei carichi

        If Not IsNumeric(TextBox2.Text) Then
            MsgBox("Il coefficiente deve avere un valore numerico", , "Errore")
            Exit Sub
        End If

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        If ListBox2.SelectedIndex = -1 Then Exit Sub

        For indice = 1 To ncarichi
            If ListBox2.SelectedItem = Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1)(0) Then
                listacarichi(indice - 1, 1) = TextBox2.Text
                ' IsNumeric has already passed, so this is a numeric comparison. A coefficient of
                ' 0 removes the load from the group, and the refresh below moves it to the
                ' excluded list.
                If TextBox2.Text = 0 Then
                    listacarichi(indice - 1, 0) = 0
                End If
            End If
        Next indice

        carica_carichi()
    End Sub
    ''' <summary>
    ''' Se viene premuto il pulsante associato, all'interno della matrice i valori relativi a tutti i carichi diventano quelli associati al carico inserito.
    ''' La funzione viene utilizzata per inserire automaticamente tutti i carichi nel gruppo.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim ncarichi As Integer         'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer           'COUNT: Contatore per scorrere la lista dei carichi

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        For indice = 1 To ncarichi
            ' Only excluded loads are changed, so loads already in the group keep their
            ' coefficients.
            If listacarichi(indice - 1, 0) = 0 Then
                listacarichi(indice - 1, 0) = 1
                listacarichi(indice - 1, 1) = 1
            End If
        Next indice
        carica_carichi()
    End Sub
    ''' <summary>
    ''' Se viene premuto il pulsante associato, all'interno della matrice i valori relativi a tutti i carichi sono nulli.
    ''' La funzione viene utilizzata per rimuoverli tutti dal gruppo.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim ncarichi As Integer         'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer           'COUNT: Contatore per scorrere la lista dei carichi

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        For indice = 1 To ncarichi
            listacarichi(indice - 1, 0) = 0
            listacarichi(indice - 1, 1) = 0
        Next indice
        carica_carichi()
    End Sub

    ''' <summary>
    ''' Questa sub prepara la form all'inserimento di un nuovo gruppo e inizializza le variabili necessarie
    ''' </summary>
    Sub clear_def_gruppi()
        Me.OK_Button.Text = "Aggiungi"

        modifica = 0

        Dim ngruppi As Integer
        ngruppi = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count

        ' The & operator binds more loosely than +, so the number is computed first. For example,
        ' with 3 group columns the default name is "Gruppo4".
        TextBox_nome_gruppo.Text = "Gruppo" & ngruppi + 1

    End Sub
    ''' <summary>
    ''' Questa sub inizializza i valori delle variabili e della matrice contenente lo stato di appartenenza dei carichi al gruppo da caricare successivamente
    ''' </summary>
    Sub new_gruppi()

        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()

        Dim indice As Integer      'COUNT: Contatore per scorrere la lista dei carichi

        ' The whole matrix is cleared, not just the rows of the current loads, so rows left from
        ' an earlier group cannot carry over.
        For indice = 1 To 1001
            listacarichi(indice - 1, 0) = 0
            listacarichi(indice - 1, 1) = 0
        Next
        ' The column count equals the index that Add_gruppo's new column will get. Call this
        ' before Add_gruppo adds that column.
        ngruppo = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count
        modifica = 0
    End Sub
    ''' <summary>
    ''' Questa sub riempie le liste dei carichi esclusi e inclusi nel gruppo, con i relativi coefficienti, in base alla matrice di appartenenza
    ''' </summary>
    Sub carica_carichi()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()

        Dim ncarichi As Integer    'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer      'COUNT: Contatore per scorrere la lista dei carichi

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        ' ListBox3 is filled in step with ListBox2, so the same index in both lists refers to the
        ' same load.
        Dim nome(ncarichi) As String

        For indice = 1 To ncarichi
            nome(indice - 1) = Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1).Item(0)    '(assegna alla stringa "nome" il nome relativo al carico attuale)
            If listacarichi(indice - 1, 0) = 0 Then
                ListBox1.Items.Add(nome(indice - 1))
            Else
                ListBox2.Items.Add(nome(indice - 1))
                ListBox3.Items.Add(listacarichi(indice - 1, 1))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Questa funzione verifica determina se nella definizione di un gruppo sia stata fatta qualche omissione
    ''' </summary>
    Function Verifica_valori_gruppo() As Object

        Dim lunghezza_string As Integer           'VALUE [int]: Lunghezza della stringa in esame
        Dim nome As String                        'INPUT [string]: stringa contenente il nome del gruppo

        ' The result is 1 when the input is valid and 0 after the first failed check.
        Verifica_valori_gruppo = 1

        ' The group name is checked before the included list, so the user sees one message at a
        ' time.
        If TextBox_nome_gruppo.Text = "" Then
            MsgBox("Nome del gruppo non definito", , "Errore")
            Verifica_valori_gruppo = 0 * Verifica_valori_gruppo
            Exit Function
        End If
        If ListBox2.Items.Count = 0 Then
            MsgBox("Nessun carico assegnato al gruppo", , "Errore")
            Verifica_valori_gruppo = 0 * Verifica_valori_gruppo
            Exit Function
        End If

        nome = TextBox_nome_gruppo.Text


        lunghezza_string = Len(nome)

        For i As Integer = 1 To lunghezza_string
            ' The group name may not contain "*".
            If nome(i - 1) = "*" Then
                MsgBox("Non è possibile utilizzare il simbolo * nel nome del gruppo", , "Errore")
                Verifica_valori_gruppo = 0 * Verifica_valori_gruppo
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    '''questa sub aggiunge il gruppo appena definito al DataSet e alla DataGridView ad esso associata     
    ''' </summary>
    Sub Add_gruppo()

        Dim nomecarico As String            'VALUE[string]: Variabile stringa ad uso contenitore temporaneo
        Dim nomegruppo As String            'INPUT[string]: Variabile stringa contenente il nome del gruppo in esame
        Dim ncarichi As Integer             'VALUE: Variabile conentente il numero di carichi definiti nel programma
        Dim i As Integer, j As Integer      'COUNT: Contatori ad uso ciclico

        If modifica = 0 Then
            'AGGIUNGE UNA COLONNA AL DATAGRIDVIEW DEI GRUPPI E AL DATASET ASSOCIATO
            Main.DataSet_archivio_gruppi.Tables(0).Columns.Add()
            ' Both tables get one column per group. Column ngruppo of each table belongs to this
            ' group.
            Main.DataSet_archivio_gruppi.Tables(1).Columns.Add()
            '-----------------------------------------------------------------------

            'ALL'ARCHIVIO DELLE ANALISI AGGIUNGO UNA RIGA PER EVENTUALI COEFFICIENTI DI COMBINAZIONE DEI CARICHI IN COMBINAZIONE FACOLTATIVA


            Main.DataSet_archivio_analisi.Tables(0).Rows.Add()
            ' The new analysis row starts with 1 in its first eight fields.
            For j = 1 To 8
                Main.DataSet_archivio_analisi.Tables(0).Rows(Main.DataSet_archivio_analisi.Tables(0).Rows.Count - 1)(j - 1) = 1
            Next j
        End If

        nomegruppo = TextBox_nome_gruppo.Text
        ' Row 0 of the first group table holds the name. Rows 1 to n hold the flags, and rows 1 to
        ' n of the second table hold the coefficients, each shifted one row below the matching
        ' load.
        Main.DataSet_archivio_gruppi.Tables(0).Rows(0)(ngruppo) = nomegruppo

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        For i = 1 To ncarichi
            Main.DataSet_archivio_gruppi.Tables(0).Rows(i)(ngruppo) = listacarichi(i - 1, 0)
            Main.DataSet_archivio_gruppi.Tables(1).Rows(i)(ngruppo) = listacarichi(i - 1, 1)
            ' A stored coefficient of 0 always stores membership 0 as well, matching what the
            ' coefficient button does.
            If listacarichi(i - 1, 1) = 0 Then
                Main.DataSet_archivio_gruppi.Tables(0).Rows(i)(ngruppo) = 0
            End If
        Next

        nomecarico = ""

        For i = 1 To ncarichi
            If listacarichi(i - 1, 0) = 1 Then
                ' Each included name is followed by ", ", so a group with loads A and B shows "A,
                ' B, ".
                nomecarico = nomecarico & Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0) & ", "
            End If
        Next

        If modifica = 0 Then
            Main.DataGridView_gruppi.Rows.Add()
            ' The grid row has the same index as the group column, and its first cell shows that
            ' index counted from 1.
            Main.DataGridView_gruppi.Item(0, (ngruppo)).Value = ngruppo + 1
        End If

        Main.DataGridView_gruppi.Item(1, (ngruppo)).Value = TextBox_nome_gruppo.Text
        Main.DataGridView_gruppi.Item(2, (ngruppo)).Value = nomecarico

        add_gruppo_to_load()  'SUB: Questa Sub aggiorna la combobox nel modulo di output grafico
    End Sub
    ''' <summary>
    '''Sub che legge i parametri riguardanti il gruppo selezionato dal datagridveiw per la sua modifica
    ''' </summary>
    Sub load_gruppo(ByVal n_gruppo)

        ' n_gruppo counts from 1 and ngruppo counts from 0. This must run before Caricagruppo,
        ' which reads nomecaricato.
        ngruppo = n_gruppo - 1

        modifica = 1
        nomecaricato = Main.DataGridView_gruppi.Item(1, n_gruppo - 1).Value
    End Sub
    ''' <summary>
    '''Sub che carica il gruppo selezionato dal datagridview per permetterne la modifica o la visualizzazione delle caratteristiche
    ''' </summary>
    Sub Caricagruppo(ByVal n_gruppo)

        modifica = 1                                '(valore di modifica positivo ["1"] indica una modifica del gruppo preesistente, "0" l'aggiunta di un nuovo gruppo all'elenco)
        OK_Button.Text = "Modifica"

        TextBox_nome_gruppo.Text = nomecaricato

        Dim ncarichi As Integer                     'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer                       'COUNT: Contatore per scorrere la lista dei carichi

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        For indice = 1 To ncarichi
            ' The + 1 skips row 0, which holds the group name.
            listacarichi(indice - 1, 0) = Main.DataSet_archivio_gruppi.Tables(0).Rows(indice - 1 + 1).Item((n_gruppo - 1))
            listacarichi(indice - 1, 1) = Main.DataSet_archivio_gruppi.Tables(1).Rows(indice - 1 + 1).Item((n_gruppo - 1))
        Next

        carica_carichi()
    End Sub
    ''' <summary>
    ''' Evento che, nel momento in cui un carico viene selezionato all'interno della lista a sinistra dei carichi esclusi dal gruppo, azzera le selezioni 
    ''' all'interno delle altre liste e inibisce la possibilità di modificare il coefficiente di combinazione 
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' A selection cleared by the handlers of the other lists clears nothing in turn, so the
        ' load just picked there stays selected.
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        ListBox2.SelectedIndex = -1
        ListBox3.SelectedIndex = -1
        Button3.Enabled = False
        TextBox2.Enabled = False

    End Sub
    ''' <summary>
    ''' Evento che, nel momento in cui un carico viene selezionato all'interno della lista dei carichi inclusi nel gruppo, azzera la selezione 
    ''' nella lista dei carichi esclusi, seleziona il relativo coefficiente e abilita la modifica del coefficiente di combinazione 
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

        If ListBox2.SelectedIndex = -1 Then Exit Sub
        ListBox1.SelectedIndex = -1
        ' Coefficients are found by position, so this index must stay equal to the one in
        ' ListBox2.
        ListBox3.SelectedIndex = ListBox2.SelectedIndex
        Button3.Enabled = True
        TextBox2.Enabled = True

    End Sub
    ''' <summary>
    ''' Evento che, nel momento in cui viene selezionato un coefficiente all'interno della terza lista (relativa al coefficiente di combinazione),
    ''' azzera la selezione dei carichi esclusi, seleziona il carico corrispondente, permette la modifica del coefficiente e lo carica nella relativa textbox
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged

        If ListBox3.SelectedIndex = -1 Then Exit Sub
        ListBox1.SelectedIndex = -1
        ListBox2.SelectedIndex = ListBox3.SelectedIndex
        Button3.Enabled = True
        TextBox2.Enabled = True

        Dim ncarichi As Integer                     'VALUE: Variabile conentente il numero di carichi definiti nel programma 
        Dim indice As Integer                       'COUNT: Contatore per scorrere la lista dei carichi

        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        For indice = 1 To ncarichi
            If ListBox2.SelectedItem = Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1)(0) Then
                ' When a name appears more than once, the last matching row supplies the
                ' coefficient.
                TextBox2.Text = listacarichi(indice - 1, 1)
            End If
        Next indice
    End Sub

End Class
