Option Compare Text

Imports System.Windows.Forms

Public Class def_Vincoli

    ' Variabile per le modifiche
    Dim modifica As Integer
    ' Matrice dei vincoli com'era all'apertura della finestra, ripristinata dall'annullamento
    Dim vincoli_salvati As DataTable

#Region "Tasti OK - Cancel nella form Vincoli "

    ' Tasto OK
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Salva i dati in memoria
        aggiorna_vincoli()
        ' Aggiorna il numero delle combinazioni nella griglia se ci sono
        Numero_combinazioni()

        ' Chiude la finestra
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ' Tasto CANCEL
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Chiude la finestra Vincoli senza salvare le modifiche	
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' The main window's list stays unchanged here, and def_Vincoli_FormClosed gives the
        ' relation matrix back.
        Me.Close()
    End Sub
    ' Chiusura senza OK (Annulla, Esc o la X della finestra)
    Private Sub def_Vincoli_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The relation matrix, which compila_tabella writes at each add, edit and delete, goes
        ' back to what it was when the dialog opened.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Main.DataSet_archivio_vincoli.Tables(0).Clear()
            Main.DataSet_archivio_vincoli.Tables(0).Merge(vincoli_salvati)
        End If
    End Sub

#End Region

#Region "Gestione tabella vincoli"

    ' Tasto di aggiunta vincolo
    Private Sub Button_add_vincolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_add_vincolo.Click

        Dim seleziona_riga, riga_da_verificare As Integer
        Dim verifica As Object

        seleziona_riga = DataGridView_vincoli.Rows.Count
        ' Any index beyond the last row works here. No existing row equals the exception index, so
        ' every row is checked for a duplicate pair.
        riga_da_verificare = seleziona_riga + 10
        verifica = verifica_vincolo(riga_da_verificare)

        If verifica = 1 Then

            DataGridView_vincoli.Rows.Add()

            ' With AllowUserToAddRows off, the new row sits at the old row count.
            DataGridView_vincoli(0, seleziona_riga).Value = ComboBox_carico1.SelectedItem
            DataGridView_vincoli(1, seleziona_riga).Value = ComboBox_vincolo.SelectedItem
            DataGridView_vincoli(2, seleziona_riga).Value = ComboBox_carico2.SelectedItem

            compila_tabella()

        End If

    End Sub
    ' Tasto di modifica vincolo
    Private Sub Button_modifica_vincolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_modifica_vincolo.Click

        Dim seleziona_riga As Integer
        Dim verifica As Object

        ' Verifica se nella tabella ci sono vincoli
        If DataGridView_vincoli.Rows.Count = 0 Then Exit Sub
        If DataGridView_vincoli.CurrentRow.Index = -1 Then Exit Sub

        seleziona_riga = DataGridView_vincoli.CurrentRow.Index
        ' The edited row is passed as the exception so it is not reported as a duplicate of
        ' itself, and its old relation is left out of the matrix while the new one is checked.
        Dim vincolo_precedente As Object = DataGridView_vincoli(1, seleziona_riga).Value
        DataGridView_vincoli(1, seleziona_riga).Value = ""
        compila_tabella()
        verifica = verifica_vincolo(seleziona_riga)
        DataGridView_vincoli(1, seleziona_riga).Value = vincolo_precedente

        If verifica = 1 Then

            DataGridView_vincoli(0, seleziona_riga).Value = ComboBox_carico1.SelectedItem
            DataGridView_vincoli(1, seleziona_riga).Value = ComboBox_vincolo.SelectedItem
            DataGridView_vincoli(2, seleziona_riga).Value = ComboBox_carico2.SelectedItem

        End If
        compila_tabella()

    End Sub
    ' Tasto di eliminazione vincoli
    Private Sub Button_delete_vincolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_delete_vincolo.Click

        ' Verifica se nella tabella ci sono vincoli
        If DataGridView_vincoli.Rows.Count = 0 Then Exit Sub
        If DataGridView_vincoli.CurrentRow.Index = -1 Then Exit Sub

        DataGridView_vincoli.Rows.Remove(DataGridView_vincoli.CurrentRow)

        compila_tabella()

    End Sub

#End Region

#Region "Tasto di accesso riepilogo vincoli"

    ' Visualizza tabella riepilogativa vincoli
    Private Sub Button_matrix_vincoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_matrix_vincoli.Click

        Dialog_vincoli.carica_tabella()
        Dialog_vincoli.ShowDialog()

    End Sub

#End Region

    ' Ripulitura campi comboBox 
    Public Sub clear_def_vincoli()
        ' Aggiornamento stringa del tasto OK a causa della barra dei menu
        OK_Button.Text = "OK"

        ' Resettaggio variabile modifiche (0 = nessuna modifica, 1 = modifica)
        modifica = 0
        vincoli_salvati = Main.DataSet_archivio_vincoli.Tables(0).Copy()

        ' Crea la comboBox da cui scegliere i carichi presenti sul sistema
        carica_carichi()

        ' Seleziona carico 1 dal primo carico definito
        ComboBox_carico1.SelectedIndex = 0

        ' Seleziona carico 2 dopo il primo - Se esiste
        ComboBox_carico2.SelectedIndex = 1

        ' Seleziona il tipo di relazione "Concorde"
        ComboBox_vincolo.SelectedIndex = 0

    End Sub
    ' Carica carichi su finestra vincoli
    Public Sub carica_carichi()

        'Carica gestione carichi
        Dim numero_carichi, carico_i, combo_j As Integer
        numero_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        'Carica carichi
        Dim popola_combo(numero_carichi) As String

        ' The array has one spare slot, since VB declares arrays by upper bound. With no loads
        ' neither loop runs, and both combos end empty.
        For carico_i = 1 To numero_carichi

            popola_combo(carico_i - 1) = Main.DataSet_archivio_carichi.Tables(0).Rows(carico_i - 1).Item(0)

        Next

        ' Ripulitura combo check su maschera definizione vincoli 
        ComboBox_carico1.Items.Clear()
        ComboBox_carico2.Items.Clear()

        ' Compila combo su maschera vincoli
        For combo_j = 1 To numero_carichi

            ComboBox_carico1.Items.AddRange(New Object() {popola_combo(combo_j - 1)})
            ComboBox_carico2.Items.AddRange(New Object() {popola_combo(combo_j - 1)})

        Next

    End Sub

#Region "Funzioni per la verifica e gestione vincoli"
    ' Funzione per la verifica dell'esistenza del vincolo		
    ' (verifica se esiste già un vincolo tra i due carichi,
    ' concordanza o meno della definizione della relazione tra
    ' 2 carichi espressa nella tabella dei carichi)
    Function verifica_vincolo(ByVal riga_eccezione As Object) As Object

        Dim carico_A, carico_B, numero_carichi, i, j, carico_C, carico_D, vincolo As Integer
        ' The result starts at 1, and each failed test multiplies it by 0, so one failure keeps it
        ' at 0. All tests still run, so one attempt can show several messages.
        verifica_vincolo = 1

        ' Test n.1
        ' Verifica se i due carichi selezionati coincidono
        If ComboBox_carico1.SelectedIndex = ComboBox_carico2.SelectedIndex Then
            MsgBox("Vincolo non applicabile a se stesso", vbOKOnly, "Errore")
            verifica_vincolo = 0 * verifica_vincolo
        End If

        ' Verifica se il vincolo è già esistente (cioè se ho già definito un vincolo tra i due carichi -- anche invertendo tra carico1 e carico2)
        Dim numero_righe_vincoli As Integer
        numero_righe_vincoli = DataGridView_vincoli.Rows.Count

        ' Ciclo che verifica se ho già definito un vincolo tra i due oggetti in carico
        For i = 1 To numero_righe_vincoli

            ' Se non sto andando a modificare la riga che ho precedentemente selezionato
            If (i - 1) <> riga_eccezione Then

                ' Verifica se il vincolo tra i due carichi è già definito, anche descritto al contrario
                If DataGridView_vincoli.Item(0, i - 1).Value = ComboBox_carico1.SelectedItem _
                    And DataGridView_vincoli.Item(2, i - 1).Value = ComboBox_carico2.SelectedItem Then
                    MsgBox("Vincolo tra i due carichi già definito", vbOKOnly, "Errore")
                    verifica_vincolo = 0 * verifica_vincolo
                ElseIf DataGridView_vincoli.Item(2, i - 1).Value = ComboBox_carico1.SelectedItem _
                        And DataGridView_vincoli.Item(0, i - 1).Value = ComboBox_carico2.SelectedItem Then
                    MsgBox("Vincolo tra i due carichi già definito", vbOKOnly, "Errore")
                    verifica_vincolo = 0 * verifica_vincolo
                End If

            End If

        Next i

        ' Test n.2
        ' verifica se committato un vincolo di tipo antitetico o coerente tra gli oggetti in carico
        ' in base al valore specificato nella load table.

        ' Seleziona il numero dei carichi 
        ' da cui risalire ai vincoli
        numero_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        ' Individua il carico della riga del vincolo al quale si desidera accedere ed il carico "i"
        carico_A = ComboBox_carico1.SelectedIndex
        carico_B = ComboBox_carico2.SelectedIndex

        ' Legge il valore del vincolo tra i due carichi
        For j = 1 To numero_carichi

            ' An empty cell means no relation and counts as 0 in the product.
            If Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_A).Item(j - 1) = "" Then
                carico_C = 0
            Else
                carico_C = Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_A).Item(j - 1)
            End If

            If Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_B).Item(j - 1) = "" Then
                carico_D = 0
            Else
                carico_D = Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_B).Item(j - 1)
            End If
            vincolo = carico_C * carico_D


            ' Verifica concordanza con la tabella carichi
            If ComboBox_vincolo.SelectedIndex = 0 Then

                ' "Caso: due carichi concordi"
                If vincolo = -1 Then
                    MsgBox("I due carichi non possono avere una relazione di tipo concorde", vbOKOnly, "Errore")
                    verifica_vincolo = 0 * verifica_vincolo
                End If

            ElseIf ComboBox_vincolo.SelectedIndex = 1 Then

                ' "Caso: due carichi discordi"
                If vincolo = 1 Then
                    MsgBox("I due carichi non possono avere una relazione di tipo discorde", vbOKOnly, "Errore")
                    verifica_vincolo = 0 * verifica_vincolo

                End If
            End If

        Next j

        Return (verifica_vincolo)

    End Function
    ' Funzione di compilazione della tabella dei vincoli in realtà è la rispettiva matrice vincoli
    Public Sub compila_tabella()

        ' The matrix is first blanked and then rebuilt from every grid row, so it always mirrors
        ' the grid; a deleted or edited row leaves no old entry behind. The diagonal stays empty
        ' because a load is never paired with itself.
        Dim i, number_of_commit_row, number_of_load As Integer
        Dim carico_A, carico_B As Integer

        'Individua il numero dei vincoli definiti sino ad ora
        number_of_commit_row = DataGridView_vincoli.Rows.Count

        'Trova il numero dei carichi definiti
        number_of_load = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        ' Verifica preventiva di assenza di inconsistenza
        For i = 1 To number_of_load
            For j = 1 To number_of_load

                Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1).Item(j - 1) = "" ' Garantisce che la maschera non riporti incosistenze

            Next
        Next

        'riempimento della tabella Dataset_archivio_vincoli (matrice delle relazioni tra carichi)
        For k = 1 To number_of_commit_row

            For j = 1 To number_of_load
                ' Option Compare Text makes these name matches case-insensitive. If two loads
                ' share a name, the last match wins.
                If Main.DataSet_archivio_carichi.Tables(0).Rows(j - 1).Item(0) = DataGridView_vincoli.Item(0, k - 1).Value Then
                    carico_A = j - 1
                End If
                If Main.DataSet_archivio_carichi.Tables(0).Rows(j - 1).Item(0) = DataGridView_vincoli.Item(2, k - 1).Value Then
                    carico_B = j - 1
                End If

            Next

            ' These literals must match the items of ComboBox_vincolo. A row with any other value
            ' leaves its pair out of the matrix.
            If DataGridView_vincoli.Item(1, k - 1).Value = "Concorde" Then
                'Caso carico A coerente (concorde) con il carico B
                Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_A).Item(carico_B) = 1
                Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_B).Item(carico_A) = 1

            ElseIf DataGridView_vincoli.Item(1, k - 1).Value = "Discorde" Then
                'Caso carico A incoerente (discorde) con il carico B
                Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_A).Item(carico_B) = -1
                Main.DataSet_archivio_vincoli.Tables(0).Rows(carico_B).Item(carico_A) = -1
            End If
        Next
    End Sub
    ' Aggiornamento vincoli in tabella Main (Tabella Main.DataGridView_vincoli)
    Public Sub aggiorna_vincoli()

        Dim i, j, Number_of_commit_vincoli As Integer

        Number_of_commit_vincoli = DataGridView_vincoli.Rows.Count


        ' Cancella tutti i vincoli presenti sulla datagrid della form Main
        For i = 1 To Main.DataGridView_vincoli.Rows.Count
            ' The loop bound is read once when the loop starts, and index 0 is always removed, so
            ' shifting indexes never skip a row.
            Main.DataGridView_vincoli.Rows.RemoveAt(0)
        Next

        ' Inserisce i vincoli aggiornati sulla datagrid della form Main
        For j = 1 To Number_of_commit_vincoli

            Main.DataGridView_vincoli.Rows.Add()

            Main.DataGridView_vincoli.Item(0, j - 1).Value = DataGridView_vincoli.Item(0, j - 1).Value
            Main.DataGridView_vincoli.Item(1, j - 1).Value = DataGridView_vincoli.Item(1, j - 1).Value
            Main.DataGridView_vincoli.Item(2, j - 1).Value = DataGridView_vincoli.Item(2, j - 1).Value

        Next

        add_vincoli_to_load()

    End Sub
    ' Caricamento vincoli dalla tabella Dataset_archivio_vincoli allo Datagrid_vincoli
    Public Sub carica_tabella()

        DataGridView_vincoli.Rows.Clear()

        Dim numero_carichi, l, m As Integer
        numero_carichi = Main.DataGridView_carichi.Rows.Count
        'Cicla sulle righe della tabella carichi
        If numero_carichi > 1 Then
            ' Only cells with m <= l are read, so each symmetric pair is listed once, with the
            ' lower-index load in the first column. With fewer than two loads the grid stays
            ' empty.
            For l = 1 To numero_carichi
                'Per ogni riga, cicla sulle colonne della tabella carichi
                For m = 1 To l
                    'Verifica se la relazione tra due carichi è concorde o discorde in base alla tabella dei carichi
                    'Caso carichi concordi
                    If Main.DataSet_archivio_vincoli.Tables(0).Rows(l - 1).Item(m - 1) = "" Then
                        Continue For
                    ElseIf Main.DataSet_archivio_vincoli.Tables(0).Rows(l - 1).Item(m - 1) = 1 Then
                        DataGridView_vincoli.Rows.Add()
                        DataGridView_vincoli.Item(0, DataGridView_vincoli.Rows.Count - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(m - 1).Item(0)
                        DataGridView_vincoli.Item(1, DataGridView_vincoli.Rows.Count - 1).Value = "Concorde"
                        DataGridView_vincoli.Item(2, DataGridView_vincoli.Rows.Count - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(l - 1).Item(0)
                        'Caso i carichi sono discordi
                    ElseIf Main.DataSet_archivio_vincoli.Tables(0).Rows(l - 1).Item(m - 1) = -1 Then
                        DataGridView_vincoli.Rows.Add()
                        DataGridView_vincoli.Item(0, DataGridView_vincoli.Rows.Count - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(m - 1).Item(0)
                        DataGridView_vincoli.Item(1, DataGridView_vincoli.Rows.Count - 1).Value = "Discorde"
                        DataGridView_vincoli.Item(2, DataGridView_vincoli.Rows.Count - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(l - 1).Item(0)
                    End If
                Next
            Next
        End If
    End Sub

#End Region

End Class
