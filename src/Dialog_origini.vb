Option Compare Text
Imports Excel = Microsoft.Office.Interop.Excel
Public Class Dialog_origini

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub carica_tabella()

        Dim i, n_righe, n_colonne, k As Integer
        ' Row 0 of the origin table holds the origin names and each later row holds one load's
        ' marks, so the grid gets n_righe - 1 rows.
        n_righe = Main.DataSet_archivio_origine.Tables(0).Rows.Count
        n_colonne = Main.DataSet_archivio_origine.Tables(0).Columns.Count

        ' Column 0 is the "Carico" column with the load name, and origin i goes in column i. With
        ' 3 origins the grid has 4 columns.
        DataGridView_origini.ColumnCount = n_colonne + 1

        'Intestazioni della DataGridView
        For i = 1 To n_colonne
            ' The origin table must have a row 0, since the headers are read from it.
            DataGridView_origini.Columns(i).Name = Main.DataSet_archivio_origine.Tables(0).Rows(0).Item(i - 1)
            DataGridView_origini.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_origini.Columns(i).ReadOnly = True
            DataGridView_origini.Columns(i).Resizable = DataGridViewTriState.NotSet
            DataGridView_origini.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next i

        'Creazione della tabella
        DataGridView_origini.Rows.Clear()
        For i = 1 To n_righe - 1
            DataGridView_origini.Rows.Add()
        Next i

        'Compilazione della tabella
        For i = 1 To n_colonne
            For k = 1 To n_righe - 1
                ' Grid row k - 1 pairs origin row k with load row k - 1, because the origin table
                ' is shifted down by its header row.
                DataGridView_origini.Item(0, k - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(k - 1).Item(0)
                ' Only a value equal to 1 shows as X; anything else leaves the cell blank.
                If Main.DataSet_archivio_origine.Tables(0).Rows(k).Item(i - 1) = 1 Then
                    DataGridView_origini.Item(i, k - 1).Value = "X"
                Else
                    DataGridView_origini.Item(i, k - 1).Value = ""
                End If
            Next k
        Next i

    End Sub

    Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9.Click
        ' Istanzio i fogli di Excel
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim xlsheet As Excel.Worksheet
        Dim kk, n_fogli As Integer

        ' Without Excel the creation throws, and the check below finds nothing.
        Try
            ExcelApp = New Microsoft.Office.Interop.Excel.Application
            ExcelApp.Visible = False
            ExcelApp.Workbooks.Add()
        Catch ex As Runtime.InteropServices.COMException
            ExcelApp = Nothing
        End Try

        ' Controllo che Excel sia installato
        If ExcelApp Is Nothing Then
            MsgBox("Excel non installato!!", , "Errore")
        Else

            ' Elimino i fogli di lavoro aggiuntivi che dà di default
            Do While ExcelApp.Worksheets.Count <> 1
                ' Deleting from the front until one sheet is left, then adding one and deleting
                ' the first, leaves a single fresh sheet.
                ExcelApp.Worksheets(1).Delete()
            Loop

            'Elimino la pagina 1 e ne rendo attiva un'altra
            ExcelApp.Worksheets.Add()
            ExcelApp.Worksheets(1).Delete()

            ' Aggiungo un nuovo foglio di lavoro dopo l'ultimo e le assegno il nome
            n_fogli = 1
            ' With n_fogli at 1 and one sheet left, this adds nothing.
            If ExcelApp.Worksheets.Count < n_fogli Then
                For kk = 1 To n_fogli - ExcelApp.Worksheets.Count
                    ExcelApp.Worksheets.Add()
                Next
            End If
            ExcelApp.Worksheets(1).Select()

            ' Il foglio è quello attivo
            xlsheet = ExcelApp.ActiveSheet
            Call Dialog_Export_Excel.excel_tabella_origini(xlsheet)

            ExcelApp.DisplayAlerts = False
            ExcelApp.DisplayAlerts = True

            ' Excel stays hidden while the sheet is filled and is shown at the end, leaving the
            ' workbook open to the user.
            ExcelApp.Visible = True

        End If
    End Sub

End Class
