' Shows a read-only square grid that crosses every record of Main.DataSet_archivio_carichi with
' every other one, filling the cells from Main.DataSet_archivio_vincoli, and can copy that grid
' into a new Excel worksheet. carica_tabella must run before the dialog is shown, since nothing
' else fills the grid; the Excel export hands one prepared sheet to
' Dialog_Export_Excel.excel_tabella_vincoli.
Option Compare Text

Public Class Dialog_vincoli

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' With n records the grid gets n+1 columns and n rows; column 0 holds the first field of each
    ''' record as a row label, and columns 1..n are named after those same values.
    ''' </summary>
    Public Sub carica_tabella()

        Dim ncarichi, i, riga As Integer
        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        ' With zero records the grid is left as it was, so any earlier content stays.
        If ncarichi = 0 Then
        Else
            'COL
            DataGridView_vincoli.ColumnCount = ncarichi + 1
            DataGridView_vincoli.Columns(0).Name = ""
            DataGridView_vincoli.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_vincoli.Columns(0).Width = 100
            DataGridView_vincoli.Columns(0).Resizable = DataGridViewTriState.NotSet
            DataGridView_vincoli.Columns(0).Frozen = True
            DataGridView_vincoli.Columns(0).ReadOnly = True
            For i = 1 To ncarichi
                DataGridView_vincoli.Columns(i).Name = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0)
                DataGridView_vincoli.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                DataGridView_vincoli.Columns(i).Width = 50
                DataGridView_vincoli.Columns(i).ReadOnly = True
                DataGridView_vincoli.Columns(i).Resizable = DataGridViewTriState.NotSet
                DataGridView_vincoli.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            'RIGHE
            DataGridView_vincoli.Rows.Clear()
            For i = 1 To ncarichi
                DataGridView_vincoli.Rows.Add()
            Next

            For i = 1 To ncarichi
                DataGridView_vincoli.Item(0, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0) 'ID
            Next

            'VALORI
            For riga = 1 To ncarichi
                For i = 1 To ncarichi
                    ' Cell (i, riga-1) reads field i-1 of row riga-1, so the vincoli table needs
                    ' at least n rows and n fields; for n=3, cell (2,0) takes row 0, field 1.
                    DataGridView_vincoli.Item(i, riga - 1).Value = Main.DataSet_archivio_vincoli.Tables(0).Rows(riga - 1).Item(i - 1)
                Next
            Next


        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        Dim xlapp As Microsoft.Office.Interop.Excel.Application
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim n_fogli, i As Integer

        ' apre Excel e il workbook, imposta invisibile (se lo rendo visibile poi non funziona più sempre)
        ' Without Excel the creation throws, and the check below finds nothing.
        Try
            xlapp = New Microsoft.Office.Interop.Excel.Application
            xlapp.Visible = False
            xlapp.Workbooks.Add()
        Catch ex As Runtime.InteropServices.COMException
            xlapp = Nothing
        End Try

        If xlapp Is Nothing Then
            MsgBox("Excel non installato!!", MsgBoxStyle.OkOnly, "Errore")
        Else

            ' Deleting down to one sheet, then adding one and deleting the first, leaves the
            ' workbook with a single sheet.
            While xlapp.Worksheets.Count <> 1
                xlapp.Worksheets.Item(1).Delete()
            End While

            xlapp.Worksheets.Add()
            xlapp.Worksheets.Item(1).Delete()

            ' aggiunge un foglio di lavoro se ce ne sono meno di quelli necessari
            n_fogli = 1
            If xlapp.Worksheets.Count < n_fogli Then
                For i = 1 To n_fogli - xlapp.Worksheets.Count
                    xlapp.Worksheets.Add()
                Next
            End If

            ' seleziona il foglio di lavoro n°1
            xlapp.Worksheets(1).Select()
            ' The selected first sheet becomes the target passed to the export routine.
            xlWorkSheet = xlapp.ActiveSheet

            Dialog_Export_Excel.excel_tabella_vincoli(xlWorkSheet)


            ' aggiorna excel e lo rende visibile
            xlapp.DisplayAlerts = False
            xlapp.DisplayAlerts = True
            ' Excel is shown only after the sheet is filled; the workbook stays open and unsaved
            ' for the user.
            xlapp.Visible = True

        End If
    End Sub

End Class
