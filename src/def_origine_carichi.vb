Option Compare Text
''' <summary>
''' Questa form si occupa della definizione delle origini dei carichi: i carichi variabili di una
''' stessa origine agiscono insieme come azione principale
''' </summary>
Public Class def_origine_carichi
    ''' <summary>
    ''' 0 means a new origin is being added and 1 means an existing origin is being edited.
    ''' </summary>
    Dim modifica As Integer   'VALUE: Determina se l'origine è nuova o ne viene modificata una preesistente
    Dim norigine As Integer   'VALUE: Numero identificativo (da 0) dell'origine inserita o modificata
    Dim nomecaricato As String   'VALUE: Nome da caricare nella apposita textbox

    ''' <summary>
    ''' Row k belongs to the load in row k of the load table: 1 included, 0 excluded.
    ''' </summary>
    Dim listacarichi(1000) As Integer     'LISTA: stato di appartenenza di ogni carico all'origine

    ''' <summary>
    ''' Evento del pulsante OK che se premuto inserisce i dati dell'origine in lista e chiude la form
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Verifica_valori_origine() = 0 Then
            Exit Sub
        End If
        Add_origine()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

        add_origine_to_load()
        Numero_combinazioni()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sposta il carico selezionato dalla lista dei carichi esclusi a quella dei carichi inclusi
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        imposta_carico(ListBox1.SelectedItem, 1)
    End Sub

    ''' <summary>
    ''' Sposta il carico selezionato dalla lista dei carichi inclusi a quella dei carichi esclusi
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox2.SelectedIndex = -1 Then Exit Sub
        imposta_carico(ListBox2.SelectedItem, 0)
    End Sub

    ''' <summary>
    ''' Inserisce tutti i carichi nell'origine
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        For indice = 1 To Main.DataSet_archivio_carichi.Tables(0).Rows.Count
            listacarichi(indice - 1) = 1
        Next indice
        carica_carichi()
    End Sub

    ''' <summary>
    ''' Rimuove tutti i carichi dall'origine
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        For indice = 1 To Main.DataSet_archivio_carichi.Tables(0).Rows.Count
            listacarichi(indice - 1) = 0
        Next indice
        carica_carichi()
    End Sub

    ''' <summary>
    ''' Assegna lo stato di appartenenza al carico con il nome dato e aggiorna le liste
    ''' </summary>
    Private Sub imposta_carico(ByVal nome As String, ByVal stato As Integer)
        For indice = 1 To Main.DataSet_archivio_carichi.Tables(0).Rows.Count
            If nome = Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1)(0) Then
                listacarichi(indice - 1) = stato
            End If
        Next indice
        carica_carichi()
    End Sub

    ''' <summary>
    ''' Questa sub prepara la form all'inserimento di una nuova origine
    ''' </summary>
    Sub clear_def_origine()
        Me.OK_Button.Text = "Aggiungi"
        modifica = 0
        TextBox_nome_origine.Text = "Origine" & Main.DataSet_archivio_origine.Tables(0).Columns.Count + 1
    End Sub

    ''' <summary>
    ''' Questa sub inizializza le variabili e la lista di appartenenza dei carichi alla nuova origine
    ''' </summary>
    Sub new_origini()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        For indice = 1 To 1001
            listacarichi(indice - 1) = 0
        Next
        ' The column count equals the index that Add_origine's new column will get.
        norigine = Main.DataSet_archivio_origine.Tables(0).Columns.Count
        modifica = 0
    End Sub

    ''' <summary>
    ''' Questa sub riempie le liste dei carichi esclusi e inclusi nell'origine
    ''' </summary>
    Sub carica_carichi()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        For indice = 1 To Main.DataSet_archivio_carichi.Tables(0).Rows.Count
            If listacarichi(indice - 1) = 0 Then
                ListBox1.Items.Add(Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1).Item(0))
            Else
                ListBox2.Items.Add(Main.DataSet_archivio_carichi.Tables(0).Rows(indice - 1).Item(0))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Verifica che l'origine abbia un nome senza "*" e almeno un carico: 1 se valida, 0 altrimenti
    ''' </summary>
    Function Verifica_valori_origine() As Object
        Verifica_valori_origine = 1

        If TextBox_nome_origine.Text = "" Then
            MsgBox("Nome dell'origine non definito", , "Errore")
            Verifica_valori_origine = 0
            Exit Function
        End If
        If ListBox2.Items.Count = 0 Then
            MsgBox("Nessun carico assegnato all'origine", , "Errore")
            Verifica_valori_origine = 0
            Exit Function
        End If
        If TextBox_nome_origine.Text.Contains("*") Then
            MsgBox("Non è possibile utilizzare il simbolo * nel nome dell'origine", , "Errore")
            Verifica_valori_origine = 0
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Scrive l'origine nell'archivio (colonna norigine: riga 0 il nome, riga k il carico k) e nella
    ''' sua riga della tabella della finestra principale
    ''' </summary>
    Sub Add_origine()
        Dim ncarichi As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim nomecarico As String = ""

        If modifica = 0 Then
            Main.DataSet_archivio_origine.Tables(0).Columns.Add()
        End If

        Main.DataSet_archivio_origine.Tables(0).Rows(0)(norigine) = TextBox_nome_origine.Text
        For i = 1 To ncarichi
            Main.DataSet_archivio_origine.Tables(0).Rows(i)(norigine) = listacarichi(i - 1)
            If listacarichi(i - 1) = 1 Then
                nomecarico = nomecarico & Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0) & ", "
            End If
        Next

        If modifica = 0 Then
            Main.DataGridView_origine.Rows.Add()
            Main.DataGridView_origine.Item(0, norigine).Value = norigine + 1
        End If
        Main.DataGridView_origine.Item(1, norigine).Value = TextBox_nome_origine.Text
        Main.DataGridView_origine.Item(2, norigine).Value = nomecarico
    End Sub

    ''' <summary>
    ''' Legge il nome dell'origine selezionata (n_origine da 1) per la sua modifica
    ''' </summary>
    Sub load_origine(ByVal n_origine)
        norigine = n_origine - 1
        modifica = 1
        nomecaricato = Main.DataGridView_origine.Item(1, n_origine - 1).Value
    End Sub

    ''' <summary>
    ''' Carica l'origine selezionata per permetterne la modifica
    ''' </summary>
    Sub Caricaorigine(ByVal n_origine)
        modifica = 1
        OK_Button.Text = "Modifica"
        TextBox_nome_origine.Text = nomecaricato

        For indice = 1 To Main.DataSet_archivio_carichi.Tables(0).Rows.Count
            ' The + 1 skips row 0, which holds the origin name.
            listacarichi(indice - 1) = Main.DataSet_archivio_origine.Tables(0).Rows(indice).Item(n_origine - 1)
        Next

        carica_carichi()
    End Sub

End Class
