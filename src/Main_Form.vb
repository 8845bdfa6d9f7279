' Handles the main window's toolbar and menu commands for groups, exports, printing, listings and
' help. The up and down buttons reorder rows of DataGridView_gruppi through sposta_gruppo_su and
' sposta_gruppo_giu, then put the current cell back on the moved row in the same column. The print
' and preview commands first call obj_stampa to set oggetto_stampa, and PrintDocument1_PrintPage
' reads that field to choose between stampa and stampa_combinazioni. Many menu items repeat a
' toolbar button's action, opening the same export, project-data, info or listing dialog.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Barra degli strumenti"

    ''' <summary>
    ''' Moves the current group one row up and keeps the same column selected on its new row. With
    ''' no current cell, CurrentRow is Nothing and nothing moves.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If DataGridView_gruppi.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer
        Dim selectedCells(2) As Integer
        'selectedCells(0) = indice riga; selectedCells(1) = indice colonna

        'salva la riga e la colonna
        index = DataGridView_gruppi.CurrentRow.Index
        ' Row and column are captured before the move so the same column can be made current again
        ' on the row's new position.
        selectedCells(0) = DataGridView_gruppi.CurrentCell.RowIndex
        selectedCells(1) = DataGridView_gruppi.CurrentCell.ColumnIndex

        ' Clearing first leaves only the row reselected below highlighted.
        DataGridView_gruppi.ClearSelection()

        ' Row 0 cannot go higher, so it is only reselected. For example, a current cell at row 3,
        ' column 2 becomes row 2, column 2 after the move.
        If selectedCells(0) > 0 Then
            sposta_gruppo_su(index)
            ' The DataGridView indexer takes the column first and the row second.
            DataGridView_gruppi.CurrentCell = DataGridView_gruppi(selectedCells(1), selectedCells(0) - 1)
            ' Setting CurrentCell also moves CurrentRow, so this highlights the whole row at its
            ' new position.
            DataGridView_gruppi.CurrentRow.Selected = True
        Else
            DataGridView_gruppi.CurrentCell = DataGridView_gruppi(selectedCells(1), selectedCells(0))
            DataGridView_gruppi.CurrentRow.Selected = True
        End If

    End Sub

    ''' <summary>
    ''' Moves the current group one row down. Without a current cell nothing moves, as for the up
    ''' button.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If DataGridView_gruppi.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer
        Dim selectedCells(2) As Integer
        'selectedCells(0) = indice riga; selectedCells(1) = indice colonna

        'salva la riga e la colonna
        index = DataGridView_gruppi.CurrentRow.Index
        selectedCells(0) = DataGridView_gruppi.CurrentCell.RowIndex
        selectedCells(1) = DataGridView_gruppi.CurrentCell.ColumnIndex

        DataGridView_gruppi.ClearSelection()

        ' The last row cannot go lower and is only reselected. With 5 rows, row 4 stays put, while
        ' row 2 moves and the current cell follows it to row 3.
        If selectedCells(0) = DataGridView_gruppi.Rows.Count - 1 Then
            DataGridView_gruppi.CurrentCell = DataGridView_gruppi(selectedCells(1), selectedCells(0))
            DataGridView_gruppi.CurrentRow.Selected = True
        Else
            sposta_gruppo_giu(index)
            DataGridView_gruppi.CurrentCell = DataGridView_gruppi(selectedCells(1), selectedCells(0) + 1)
            DataGridView_gruppi.CurrentRow.Selected = True
        End If

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        ' ShowDialog is modal, so the main window waits until the export dialog closes.
        Dialog_Export_Excel.ShowDialog()

    End Sub

#End Region
#Region "Menu"
    Private Sub ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripMenuItem.Click

        Dialog_Export_Excel.ShowDialog()

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        ' Show is not modal, unlike the export dialogs, so the main window stays usable while the
        ' project-data dialog is open.
        Dialog_dati_progetto.Show()

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click

        Dialog_Export_Word.ShowDialog()

    End Sub

    Private Sub RelazioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelazioneToolStripMenuItem.Click
        Dialog_Export_Word.ShowDialog()
    End Sub


    Private Sub InformazionisuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazionisuToolStripMenuItem.Click


        Dialog_Info.ShowDialog()

    End Sub

    Private Sub InformazioniGeneraliProgettoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniGeneraliProgettoToolStripMenuItem.Click

        Dialog_dati_progetto.Show()

    End Sub

    Private Sub StampaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaToolStripButton.Click
        ' This must come before printing, because PrintDocument1_PrintPage reads oggetto_stampa
        ' to decide what to draw.
        obj_stampa(0)

        ' Printing happens only when the user confirms; Print raises PrintPage, which runs
        ' PrintDocument1_PrintPage for each page.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDialog1.Document = PrintDocument1
            PrintDialog1.Document.Print()
        End If

    End Sub

    Private Sub StampaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaToolStripMenuItem.Click
        ' Same sequence as the toolbar print button: the selector is set to groups before the
        ' dialog opens.
        obj_stampa(0)

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDialog1.Document = PrintDocument1
            PrintDialog1.Document.Print()
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The preview also renders through PrintDocument1_PrintPage, so the selector must be set
        ' before the dialog is shown.
        obj_stampa(0)

        ' The visibility is set before ShowDialog so the preview opens with GroupBox4 shown and
        ' GroupBox5 hidden for the groups printout.
        Dialog_Print_Preview.GroupBox4.Visible = True
        Dialog_Print_Preview.GroupBox5.Visible = False
        Dialog_Print_Preview.ShowDialog()

    End Sub

    Private Sub AnteprimadistampaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnteprimadistampaToolStripMenuItem.Click
        obj_stampa(0)

        Dialog_Print_Preview.GroupBox4.Visible = True
        Dialog_Print_Preview.GroupBox5.Visible = False
        Dialog_Print_Preview.ShowDialog()

    End Sub

    Private Sub ImpostaPaginaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpostaPaginaToolStripMenuItem.Click

        PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings
        PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings
        ' Linking PrintDocument1 means the paper and margins chosen here apply to later printing
        ' and previews of that document.
        PageSetupDialog1.Document = PrintDocument1


        PageSetupDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Public so other code can choose the printout: 0 prints groups and 1 prints the combination
    ''' table.
    ''' </summary>
    Public Sub obj_stampa(ByVal obj As Integer)
        oggetto_stampa = obj
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Any value other than 0 or 1 draws nothing on the page.
        If oggetto_stampa = 0 Then
            'stampa gruppi
            stampa(e)
        ElseIf oggetto_stampa = 1 Then
            'stampa tabila combinazioni
            stampa_combinazioni(e)
        End If
    End Sub

    Private Sub ToolStripButton12_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton12.Click
        ' A first table with no columns is treated as no groups defined, so the listing dialog is
        ' refused with a message.
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then
            Dialog_Tabulati.ShowDialog()
        Else
            MsgBox("Nessun gruppo definito", MsgBoxStyle.OkOnly, "Error")
        End If

    End Sub

    Private Sub TabulatiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TabulatiToolStripMenuItem.Click
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then
            Dialog_Tabulati.ShowDialog()
        Else
            MsgBox("Nessun gruppo definito", MsgBoxStyle.OkOnly, "Error")
        End If
    End Sub

    Private Sub TabellaindiciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabellaindiciToolStripMenuItem.Click
        ' Delegates to the other menu item's handler, passing the same sender and arguments, so
        ' both entries behave identically.
        IndiciDiCombinazioneToolStripMenuItem1_Click(sender, e)
    End Sub
    Private Sub SommarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SommarioToolStripMenuItem.Click

        ' The path is relative to the executable's folder. Process.Start throws if the file is
        ' missing. Under Mono a document opens only through the desktop's opener (xdg-open).
        Dim manuale As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Manuale", "COMB_Manuale_uso.pdf")
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The quotes keep a path containing spaces as a single argument to xdg-open.
            System.Diagnostics.Process.Start("xdg-open", """" & manuale & """")
        Else
            System.Diagnostics.Process.Start(manuale)
        End If

    End Sub

#End Region
End Class
