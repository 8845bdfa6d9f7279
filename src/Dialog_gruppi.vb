' Shows which load cases belong to each group in a read-only grid, and can copy that grid to a new
' Excel sheet. carica_tabella fills the grid from the group and load archives on Main. The export
' hands the single worksheet of a hidden Excel instance to Dialog_Export_Excel, then shows Excel.
Option Compare Text
Imports Excel = Microsoft.Office.Interop.Excel

Public Class Dialog_gruppi

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Public Sub carica_tabella()

        Dim nCarichi As Integer
        Dim nGruppi As Integer

        nCarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        nGruppi = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count

        ' Column 0 holds the load case names, so 3 groups give columns 0 to 3.
        DataGridView_gruppi.ColumnCount = nGruppi + 1

        For j = 1 To nGruppi

            ' Row 0 of the first group table holds the group names.
            DataGridView_gruppi.Columns(j).Name = Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(j - 1)
            DataGridView_gruppi.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            DataGridView_gruppi.Columns(j).ReadOnly = True
            DataGridView_gruppi.Columns(j).Resizable = DataGridViewTriState.NotSet
            DataGridView_gruppi.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Next

        DataGridView_gruppi.Rows.Clear()


        ' One row for each load case.
        For k = 1 To nCarichi

            DataGridView_gruppi.Rows.Add()
            ' Grid row k-1 shows column 0 of load row k-1.
            DataGridView_gruppi.Item(0, k - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(k - 1).Item(0)

        Next


        For j = 1 To nGruppi


            For i = 1 To nCarichi

                ' Dataset row i feeds grid row i-1 because row 0 holds the names, so both group
                ' tables need nCarichi+1 rows. A flag of 1 shows the second table's value at the
                ' same position; any other flag shows a dash.
                If Main.DataSet_archivio_gruppi.Tables(0).Rows(i).Item(j - 1) = 1 Then

                    DataGridView_gruppi.Item(j, i - 1).Value = Main.DataSet_archivio_gruppi.Tables(1).Rows(i).Item(j - 1)

                Else

                    DataGridView_gruppi.Item(j, i - 1).Value = "-"

                End If

            Next

        Next

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click


        Dim oExcel As Excel.Application = Nothing
        Dim oSheet As Excel.Worksheet
        Dim n_fogli As Integer

        ' Without Excel the creation throws, and the check below finds nothing.
        Try
            oExcel = New Excel.Application
            oExcel.Visible = False
            oExcel.Workbooks.Add()
        Catch ex As Runtime.InteropServices.COMException
            oExcel = Nothing
        End Try

        If oExcel Is Nothing Then

            MsgBox("Excel non installato!!", , "Errore")

        Else

            ' Trimming to one sheet, then adding one and deleting the old one, leaves a single
            ' fresh worksheet.
            While (oExcel.Worksheets.Count <> 1)

                oExcel.Worksheets(1).Delete()

            End While

            oExcel.Worksheets.Add()
            oExcel.Worksheets(1).Delete()


            n_fogli = 1


            If oExcel.Worksheets.Count < n_fogli Then
                For i As Integer = 1 To n_fogli - oExcel.Worksheets.Count
                    oExcel.Worksheets.Add()
                Next
            End If

            oExcel.Worksheets(1).Select()

            oSheet = oExcel.ActiveSheet

            Dialog_Export_Excel.excel_tabella_gruppi(oSheet)

            oExcel.DisplayAlerts = False

            oExcel.DisplayAlerts = True
            ' Excel appears only after the sheet has been filled.
            oExcel.Visible = True


        End If

    End Sub

End Class
