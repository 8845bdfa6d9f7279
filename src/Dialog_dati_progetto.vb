' Edits a single project record: site, title, description, client and designer details. The record
' is kept in row 0 of the first table of Main.DataSet_archivio_dati. On load, Carica_dati copies
' that row into the text boxes. OK runs Verifica_dati first and, only if no field contains an
' asterisk, runs Archivia_dati to write the boxes back to the row. Cancel closes without touching
' the dataset. All three routines use the same column order, 0 to 18, so a field added or moved
' must be changed in each one.
Option Compare Text

Public Class Dialog_dati_progetto

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'se dati inseriti contegono dei caratteri vietati (*), il controllo sarà eseguito dalla routine Verifica_dati e in tal caso non si potranno salvare i dati
        If Verifica_dati() = 0 Then
            Exit Sub
        End If
        'se il controllo sul cotenuto dei caratteri non dà errori i dati vengono salvato
        Archivia_dati()

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Only the dialog result changes, because Archivia_dati is never called on this path.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog_dati_progetto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Carica_dati() 'inserisce nella pagina tutti i dati disponibili nel dataset principale
    End Sub

    ''' <summary>
    ''' Writes by column position, so the table needs at least 19 columns in the order Carica_dati
    ''' reads them. Each call overwrites the same row 0 and never appends a second record.
    ''' </summary>
    Public Sub Archivia_dati()

        'crea il set di dati primario se questo non esiste già
        If Main.DataSet_archivio_dati.Tables(0).Rows.Count = 0 Then
            ' With no arguments, Rows.Add creates a row of default values, which the assignments
            ' below then fill in.
            Main.DataSet_archivio_dati.Tables(0).Rows.Add()
        End If

        'aggiorna il dataset in memoria
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(0) = TextBox_dati_provincia.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(1) = TextBox_dati_comune.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(2) = TextBox_dati_cap.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(3) = TextBox_dati_località.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(4) = TextBox_dati_indirizzo.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(5) = TextBox_dati_titolo.Text
        'su singola colonna verranno uniti a coppie
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(6) = ""
        ' Joins the description lines with the literal marker "$vbCrLf$" so they fit in one cell.
        ' For example, the lines "a", "b" and "c" become "a$vbCrLf$b$vbCrLf$c". With zero lines
        ' the loop is skipped and the cell stays "".
        For i = 1 To TextBox_dati_descizione.Lines.Count
            If i > 1 Then
                Main.DataSet_archivio_dati.Tables(0).Rows(0)(6) = Main.DataSet_archivio_dati.Tables(0).Rows(0)(6) & "$vbCrLf$" & TextBox_dati_descizione.Lines(i - 1)
            Else
                Main.DataSet_archivio_dati.Tables(0).Rows(0)(6) = TextBox_dati_descizione.Lines(i - 1)
            End If
        Next
        'per evitare che le celle senza dati restino vuote...altrimenti non saranno riconosciute nel formato tabelle.
        If Main.DataSet_archivio_dati.Tables(0).Rows(0)(6) = "" Then
            Main.DataSet_archivio_dati.Tables(0).Rows(0)(6) = " "
        End If

        Main.DataSet_archivio_dati.Tables(0).Rows(0)(7) = TextBox_committente_ragione_sociale.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(8) = TextBox_committente_comune.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(9) = TextBox_committente_cap.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(10) = TextBox_committente_indirizzo.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(11) = TextBox_progettista_ragione_sociale.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(12) = TextBox_progettista_comune.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(13) = TextBox_progettista_cap.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(14) = TextBox_progettista_indirizzo.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(15) = TextBox_progettista_piva.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(16) = TextBox_progettista_cf.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(17) = TextBox_progettista_tel.Text
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(18) = TextBox_progettista_email.Text
    End Sub

    ''' <summary>
    ''' Without a row there is nothing to load, and the boxes keep their designer defaults.
    ''' </summary>
    Public Sub Carica_dati()

        If Main.DataSet_archivio_dati.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If

        TextBox_dati_provincia.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(0)
        TextBox_dati_provincia.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(0)
        TextBox_dati_comune.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(1)
        TextBox_dati_cap.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(2)
        TextBox_dati_località.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(3)
        TextBox_dati_indirizzo.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(4)
        TextBox_dati_titolo.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(5)
        ' The stored description, with its "$vbCrLf$" markers, goes through testo_multilinea
        ' before it is shown.
        TextBox_dati_descizione.Text = testo_multilinea(Main.DataSet_archivio_dati.Tables(0).Rows(0)(6))
        TextBox_committente_ragione_sociale.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(7)
        TextBox_committente_comune.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(8)
        TextBox_committente_cap.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(9)
        TextBox_committente_indirizzo.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(10)
        TextBox_progettista_ragione_sociale.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(11)
        TextBox_progettista_comune.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(12)
        TextBox_progettista_cap.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(13)
        TextBox_progettista_indirizzo.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(14)
        TextBox_progettista_piva.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(15)
        TextBox_progettista_cf.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(16)
        TextBox_progettista_tel.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(17)
        TextBox_progettista_email.Text = Main.DataSet_archivio_dati.Tables(0).Rows(0)(18)
    End Sub

    ''' <summary>
    ''' Returns 1 when none of the 19 fields contains "*". When one does, it shows a message and
    ''' returns 0 at the first asterisk, without checking the rest. The description is checked as
    ''' its whole text, so every line is covered.
    ''' </summary>
    Public Function Verifica_dati() 'verifica che non ci siano asterischi nei titoli inseriti
        ' Slots 0 to 19 exist, but only 0 to 18 are filled and scanned by the loop below.
        Dim stringa(19) As String
        Dim larghezza As Integer
        Dim testo As String

        stringa(0) = TextBox_dati_provincia.Text
        stringa(1) = TextBox_dati_comune.Text
        stringa(2) = TextBox_dati_cap.Text
        stringa(3) = TextBox_dati_località.Text
        stringa(4) = TextBox_dati_indirizzo.Text
        stringa(5) = TextBox_dati_titolo.Text
        stringa(6) = TextBox_dati_descizione.Text
        stringa(7) = TextBox_committente_ragione_sociale.Text
        stringa(8) = TextBox_committente_comune.Text
        stringa(9) = TextBox_committente_cap.Text
        stringa(10) = TextBox_committente_indirizzo.Text
        stringa(11) = TextBox_progettista_ragione_sociale.Text
        stringa(12) = TextBox_progettista_comune.Text
        stringa(13) = TextBox_progettista_cap.Text
        stringa(14) = TextBox_progettista_indirizzo.Text
        stringa(15) = TextBox_progettista_piva.Text
        stringa(16) = TextBox_progettista_cf.Text
        stringa(17) = TextBox_progettista_tel.Text
        stringa(18) = TextBox_progettista_email.Text


        ' Starts at 1 (valid). Any "*" found below sets it to 0, since 1 * 0 = 0.
        Verifica_dati = 1

        For i = 1 To 19 'ciclo sulle righe
            testo = stringa(i - 1)
            larghezza = Len(testo)
            ' An empty field has length 0, so this inner loop does not run for it.
            For k = 1 To larghezza
                ' k counts from 1, so k - 1 is the zero-based character index into the string.
                If testo(k - 1) = "*" Then
                    MsgBox("Non è possibile utilizzare il simbolo * ", , "Errore")
                    Verifica_dati = Verifica_dati * 0
                    Exit Function
                End If
            Next 'ciclo sulla larghezza del titolo
        Next 'ciclo sulle righe
    End Function

End Class
