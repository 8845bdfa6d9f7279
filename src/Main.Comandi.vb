' Event handlers of the main form that open the dialogs which define, edit and delete loads,
' origins, groups and constraints, move loads and origins up or down, resize the four stacked
' panels and route the file commands. The data lives in parallel DataSets for loads, origins,
' constraints, groups and analyses, which the grids mirror. A delete must therefore remove the
' same position from every DataSet before aggiorna_tabelle and Numero_combinazioni recompute what
' depends on them. The edit handlers follow one order: clear the dialog, check that a row is
' current, load it by its 1-based position, show it modally, then reload it. Option Compare Text
' makes the string tests in this file, such as the empty checks on origin cells, compare without
' case.
Option Compare Text

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "define, erase, modify & load cases"

    ''' <summary>
    ''' Edits the selected load. def_Load is cleared before the guards, so it is reset even when no
    ''' row is selected. The dialog takes the 1-based position, so grid row 0 is passed as 1.
    ''' CaricaLoad runs both before and after the modal dialog, so its work is redone on the state
    ''' left when the dialog closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        def_Load.clear_def_Load()

        ' Rows.Count is tested first so that CurrentRow is read only when the grid has rows.
        If DataGridView_carichi.Rows.Count = 0 Then
            Exit Sub
        ElseIf DataGridView_carichi.CurrentRow.Index = -1 Then
            Exit Sub
        End If

        Dim index As Integer = DataGridView_carichi.CurrentRow.Index
        def_Load.load_load(index + 1)
        def_Load.CaricaLoad(index + 1)
        def_Load.ShowDialog()
        def_Load.CaricaLoad(index + 1)


    End Sub

    ''' <summary>
    ''' Deletes the selected load from the grid and from every archive. It then drops the first
    ''' origin that has no load left, or else rebuilds the origin names and the constraint grid.
    ''' Both paths end by refreshing the tables and the combination count.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim index1, n_row_c, n_row_o As Integer
        Dim testo As String = ""

        ' With no load or no current row nothing is removed, but the jump still reaches
        ' aggiornamento, so the tables and the combination count are recomputed.
        If DataGridView_carichi.Rows.Count = 0 Then
            GoTo aggiornamento
        ElseIf DataGridView_carichi.CurrentRow.Index = -1 Then
            GoTo aggiornamento
        End If

        ' The position is read before the grid row is removed, because removing the row moves the
        ' current row.
        index1 = DataGridView_carichi.CurrentRow.Index

        DataGridView_carichi.Rows.Remove(DataGridView_carichi.CurrentRow)

        ' One position addresses the load in every archive: row k of the load table, row k+1 of
        ' the origin table and of both group tables (row 0 there holds the names), and row and
        ' column k of the square constraint matrix. Removing it from one table and not the others
        ' would put every later load out of step.
        DataSet_archivio_carichi.Tables(0).Rows.RemoveAt(index1)
        'Origine
        DataSet_archivio_origine.Tables(0).Rows.RemoveAt(index1 + 1)

        'Vincoli
        DataSet_archivio_vincoli.Tables(0).Rows.RemoveAt(index1)
        ' Removing row and column index1 together keeps the constraint matrix square. With 4
        ' loads, deleting load 2 turns the 4x4 matrix into a 3x3 one.
        DataSet_archivio_vincoli.Tables(0).Columns.RemoveAt(index1)

        'Gruppi
        DataSet_archivio_gruppi.Tables(0).Rows.RemoveAt(index1 + 1)
        DataSet_archivio_gruppi.Tables(1).Rows.RemoveAt(index1 + 1)

        n_row_c = DataSet_archivio_carichi.Tables(0).Rows.Count
        n_row_o = DataSet_archivio_origine.Tables(0).Columns.Count - 1
        testo = ""

        ' For each origin column, the cells of all loads are joined; an empty result means no
        ' remaining load belongs to that origin. Example: origin 2 had a value only for the
        ' deleted load, so after the removal its column concatenates to "" and is dropped.
        For i = 1 To n_row_o

            For j = 1 To n_row_c
                testo = testo & DataSet_archivio_origine.Tables(0).Rows(1 + j - 1).Item(1 + i - 1)
            Next j

            If testo = "" Then
                ' Origin i is table column i but grid row i-1, hence the two different indexes.
                DataSet_archivio_origine.Tables(0).Columns.RemoveAt(1 + i - 1)
                DataGridView_origine.Rows.RemoveAt(i - 1)
                ' Only the first empty origin is dropped. The jump also skips the name refresh and
                ' the constraint rebuild below.
                GoTo aggiornamento
            End If
            testo = ""

        Next i

        ''aggiornamento nomi origine
        n_row_o = DataSet_archivio_origine.Tables(0).Columns.Count - 1
        n_row_c = DataSet_archivio_carichi.Tables(0).Rows.Count
        testo = ""


        ' Rebuilds the origin grid. Column 0 gets the sequence number, column 1 the origin name
        ' from table row 0, and column 2 the names of the loads with a non-empty cell in that
        ' origin. Example: loads A, B and C with values for A and C in origin 1 give "A, C, ",
        ' trailing separator included.
        For i = 1 To n_row_o

            For j = 1 To n_row_c
                If DataSet_archivio_origine.Tables(0).Rows(1 + j - 1).Item(1 + i - 1) <> "" Then
                    ' The row expression reduces to row j, which is load j's row; Item(0) is its
                    ' name.
                    testo = testo & DataSet_archivio_origine.Tables(0).Rows(1 + j - 1 + 1 - 1).Item(0) & ", "
                End If
            Next j
            DataGridView_origine.Item(0, i - 1).Value = i
            DataGridView_origine.Item(1, i - 1).Value = DataSet_archivio_origine.Tables(0).Rows(0).Item(1 + i - 1)
            DataGridView_origine.Item(2, i - 1).Value = testo

            testo = ""
        Next i

        '##########################################################################
        DataGridView_vincoli.Rows.Clear()
        If n_row_c > 1 Then
            For i = 2 To n_row_c
                For j = 1 To i
                    If DataSet_archivio_vincoli.Tables(0).Rows(i - 1).Item(j - 1) = "" Then
                        'not defined
                    ElseIf DataSet_archivio_vincoli.Tables(0).Rows(i - 1).Item(j - 1) = 1 Then
                        DataGridView_vincoli.Rows.Add()
                        DataGridView_vincoli.Item(0, DataGridView_vincoli.Rows.Count - 1).Value = DataSet_archivio_carichi.Tables(0).Rows(j - 1).Item(0)
                        DataGridView_vincoli.Item(1, DataGridView_vincoli.Rows.Count - 1).Value = "Concorde"
                        DataGridView_vincoli.Item(2, DataGridView_vincoli.Rows.Count - 1).Value = DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0)
                    ElseIf DataSet_archivio_vincoli.Tables(0).Rows(i - 1).Item(j - 1) = -1 Then
                        DataGridView_vincoli.Rows.Add()
                        DataGridView_vincoli.Item(0, DataGridView_vincoli.Rows.Count - 1).Value = DataSet_archivio_carichi.Tables(0).Rows(j - 1).Item(0)
                        DataGridView_vincoli.Item(1, DataGridView_vincoli.Rows.Count - 1).Value = "Discorde"
                        DataGridView_vincoli.Item(2, DataGridView_vincoli.Rows.Count - 1).Value = DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0)
                    End If
                Next j
            Next i
        End If

' Reached both after a removal and when there was nothing to remove.
aggiornamento:

        aggiorna_tabelle()
        Numero_combinazioni()

    End Sub


    ''' <summary>
    ''' Moves the selected load one place up through sposta_carico_su.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' With no row there is nothing to move.
        If DataGridView_carichi.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer = DataGridView_carichi.CurrentRow.Index
        Dim index_cella(2) As Integer

        ' The current cell's row and column are saved so that after the move the cursor follows
        ' the load into the row above, in the same column. On the first row, nothing moves and the
        ' selection is restored in place.
        index_cella(0) = DataGridView_carichi.CurrentCell.RowIndex
        index_cella(1) = DataGridView_carichi.CurrentCell.ColumnIndex

        DataGridView_carichi.ClearSelection()

        If index_cella(0) > 0 Then
            Call sposta_carico_su(index)
            DataGridView_carichi.CurrentCell = DataGridView_carichi.Item(index_cella(1), index_cella(0) - 1)
            DataGridView_carichi.CurrentRow.Selected = True
        Else
            DataGridView_carichi.CurrentCell = DataGridView_carichi.Item(index_cella(1), index_cella(0))
            DataGridView_carichi.CurrentRow.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected load one place down through sposta_carico_giu. On the last row, nothing
    ''' moves and only the selection is restored.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If DataGridView_carichi.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer = DataGridView_carichi.CurrentRow.Index
        Dim index_cella(2) As Integer

        index_cella(0) = DataGridView_carichi.CurrentCell.RowIndex
        index_cella(1) = DataGridView_carichi.CurrentCell.ColumnIndex


        DataGridView_carichi.ClearSelection()

        ' The last row has index Rows.Count-1; for any other row the load moves and the cursor
        ' goes one row down.
        If index_cella(0) = DataGridView_carichi.Rows.Count - 1 Then
            DataGridView_carichi.CurrentCell = DataGridView_carichi.Item(index_cella(1), index_cella(0))
            DataGridView_carichi.CurrentRow.Selected = True
        Else
            Call sposta_carico_giu(index)
            DataGridView_carichi.CurrentCell = DataGridView_carichi.Item(index_cella(1), index_cella(0) + 1)
            DataGridView_carichi.CurrentRow.Selected = True
        End If
    End Sub


    ''' <summary>
    ''' The load dialog is filled by carica_tabella before it is shown, and at least one load is
    ''' required. ToolStripButton2 repeats this.
    ''' </summary>
    Private Sub CombinazionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombinazionToolStripMenuItem.Click
        If DataGridView_carichi.Rows.Count = 0 Then
            MsgBox("Nessun carico definito", , "Errore")
            Exit Sub
        End If

        Dialog_Load.carica_tabella()
        Dialog_Load.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If DataGridView_carichi.Rows.Count = 0 Then
            MsgBox("Nessun carico definito", , "Errore")
            Exit Sub
        End If

        Dialog_Load.carica_tabella()
        Dialog_Load.ShowDialog()
    End Sub

    ''' <summary>
    ''' Double-clicking an origin's cell content edits that origin in the same order as Button7:
    ''' clear, load by 1-based position, show, reload.
    ''' </summary>
    Private Sub DataGridView_origine_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_origine.CellContentDoubleClick
        def_origine_carichi.clear_def_origine()

        If DataGridView_origine.Rows.Count = 0 Then
            Exit Sub
        ElseIf DataGridView_origine.CurrentRow.Index = -1 Then
            Exit Sub
        End If

        Dim index As Integer = DataGridView_origine.CurrentRow.Index
        def_origine_carichi.load_origine(index + 1)
        def_origine_carichi.Caricaorigine(index + 1)
        def_origine_carichi.ShowDialog()
        def_origine_carichi.Caricaorigine(index + 1)

    End Sub

    ''' <summary>
    ''' A new origin needs at least one load in the archive, since the dialog is filled with the
    ''' loads through carica_carichi after new_origini.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If DataSet_archivio_carichi.Tables(0).Rows.Count > 0 Then
            def_origine_carichi.clear_def_origine()
            def_origine_carichi.new_origini()
            def_origine_carichi.carica_carichi()
            def_origine_carichi.ShowDialog()
        Else
            MsgBox("Nessun carico definito", , "Errore")
        End If

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        def_origine_carichi.clear_def_origine()
        If DataGridView_origine.Rows.Count = 0 Then
            Exit Sub
        ElseIf DataGridView_origine.CurrentRow.Index = -1 Then
            Exit Sub
        End If

        Dim index As Integer = DataGridView_origine.CurrentRow.Index
        def_origine_carichi.load_origine(index + 1)
        def_origine_carichi.Caricaorigine(index + 1)
        def_origine_carichi.ShowDialog()
        def_origine_carichi.Caricaorigine(index + 1)
    End Sub


    ''' <summary>
    ''' Deletes the selected origin from the grid and removes a column of the origin table at the
    ''' same index. It then calls add_origine_to_load to refresh the origin names on the loads.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim index As Integer

        If DataGridView_origine.Rows.Count = 0 Then
            GoTo residuo
        ElseIf DataGridView_origine.CurrentRow.Index = -1 Then
            GoTo residuo
        End If

        index = DataGridView_origine.CurrentRow.Index

        DataGridView_origine.Rows.Remove(DataGridView_origine.CurrentRow)
        DataSet_archivio_origine.Tables(0).Columns.RemoveAt(index)

        'aggiornamento nomi origine
        add_origine_to_load()
        add_origine_to_load()

' The combination count is recomputed even when no origin was removed.
residuo:

        Call Numero_combinazioni()
    End Sub

    ''' <summary>
    ''' Opens the origin matrix dialog. At least one origin is required, and ToolStripButton3 does
    ''' the same.
    ''' </summary>
    Private Sub MatriceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatriceToolStripMenuItem.Click
        If DataGridView_origine.Rows.Count = 0 Then
            MsgBox("Nessuna origine definita", , "Errore")
            Exit Sub
        End If

        Dialog_origini.carica_tabella()
        Dialog_origini.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If DataGridView_origine.Rows.Count = 0 Then
            MsgBox("Nessuna origine definita", , "Errore")
            Exit Sub
        End If

        Dialog_origini.carica_tabella()
        Dialog_origini.ShowDialog()
    End Sub

    ''' <summary>
    ''' Double-clicking the group grid edits the selected group with the same clear, load, show and
    ''' reload order as Button11.
    ''' </summary>
    Private Sub DataGridView_gruppi_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView_gruppi.MouseDoubleClick
        def_gruppi.clear_def_gruppi()

        If DataGridView_gruppi.Rows.Count = 0 Then
            Exit Sub
        ElseIf DataGridView_gruppi.CurrentRow.Index = -1 Then
            Exit Sub
        End If

        Dim index As Integer = DataGridView_gruppi.CurrentRow.Index
        def_gruppi.load_gruppo(index + 1)
        def_gruppi.Caricagruppo(index + 1)
        def_gruppi.ShowDialog()
        def_gruppi.Caricagruppo(index + 1)

    End Sub

    ''' <summary>
    ''' A new group requires at least one load in the load archive. The dialog is prepared with
    ''' new_gruppi, then filled with the loads.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        If DataSet_archivio_carichi.Tables(0).Rows.Count > 0 Then
            def_gruppi.clear_def_gruppi()
            def_gruppi.new_gruppi()
            def_gruppi.carica_carichi()
            def_gruppi.ShowDialog()
        Else
            MsgBox("Nessun carico definito", , "Errore")
        End If

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        def_gruppi.clear_def_gruppi()
        If DataGridView_gruppi.Rows.Count = 0 Then
            Exit Sub
        ElseIf DataGridView_gruppi.CurrentRow.Index = -1 Then
            Exit Sub
        End If

        Dim index As Integer = DataGridView_gruppi.CurrentRow.Index
        def_gruppi.load_gruppo(index + 1)
        def_gruppi.Caricagruppo(index + 1)
        def_gruppi.ShowDialog()
        def_gruppi.Caricagruppo(index + 1)
    End Sub

    ''' <summary>
    ''' Deletes the selected group. The analysis row at the same position is removed along with it.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim index As Integer

        If DataGridView_gruppi.Rows.Count = 0 Then
            GoTo residuo
        ElseIf DataGridView_gruppi.CurrentRow.Index = -1 Then
            GoTo residuo
        End If


        index = DataGridView_gruppi.CurrentRow.Index

        DataGridView_gruppi.Rows.Remove(DataGridView_gruppi.CurrentRow)
        ' Groups are columns of both group tables and rows of the analysis table. All are
        ' removed at the same position to keep them aligned.
        DataSet_archivio_gruppi.Tables(0).Columns.RemoveAt(index)
        DataSet_archivio_gruppi.Tables(1).Columns.RemoveAt(index)
        DataSet_archivio_analisi.Tables(0).Rows.RemoveAt(index)


        'aggiornamento nomi gruppo
        add_gruppo_to_load()
        add_gruppo_to_load()

' Reached also when no group is selected, so the combination count is always recomputed.
residuo:

        Call Numero_combinazioni()

    End Sub


    ''' <summary>
    ''' Opens the group dialog only when at least one group exists. ToolStripButton4 does the same.
    ''' </summary>
    Private Sub GruppiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GruppiToolStripMenuItem.Click
        If DataGridView_gruppi.Rows.Count = 0 Then
            MsgBox("Nessun gruppo definito", , "Errore")
            Exit Sub
        End If

        Dialog_gruppi.carica_tabella()
        Dialog_gruppi.ShowDialog()

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If DataGridView_gruppi.Rows.Count = 0 Then
            MsgBox("Nessun gruppo definito", , "Errore")
            Exit Sub
        End If

        Dialog_gruppi.carica_tabella()
        Dialog_gruppi.ShowDialog()

    End Sub

    Private Sub DataGridView_vincoli_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_vincoli.CellContentClick

        ' A constraint pairs two loads, so with fewer than two loads only a message is shown.
        If DataGridView_carichi.Rows.Count >= 2 Then
            def_Vincoli.clear_def_vincoli()
            def_Vincoli.carica_tabella()
            def_Vincoli.ShowDialog()
        Else
            MsgBox("Per definire un vincolo sono necessari 2 carichi")

        End If
    End Sub

    ''' <summary>
    ''' Does the same as clicking the constraint grid: def_Vincoli opens only with two or more
    ''' loads.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If DataGridView_carichi.Rows.Count >= 2 Then
            def_Vincoli.clear_def_vincoli()
            def_Vincoli.carica_tabella()
            def_Vincoli.ShowDialog()
        Else
            MsgBox("Per definire un vincolo sono necessari 2 carichi")

        End If
    End Sub
    ''' <summary>
    ''' Unlike def_Vincoli, this constraint dialog needs just one load. ToolStripButton5 repeats it.
    ''' </summary>
    Private Sub VincoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VincoliToolStripMenuItem.Click
        'dialog definizione vincoli

        If DataGridView_carichi.Rows.Count = 0 Then
            MsgBox("Nessun carico definito", , "Errore")
            Exit Sub
        End If

        Dialog_vincoli.carica_tabella()
        Dialog_vincoli.ShowDialog()


    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        'dialog definizione vincoli

        If DataGridView_carichi.Rows.Count = 0 Then
            MsgBox("Nessun carico definito", , "Errore")
            Exit Sub
        End If

        Dialog_vincoli.carica_tabella()
        Dialog_vincoli.ShowDialog()
    End Sub

    ''' <summary>
    ''' The analysis table has one row per group (see Button12), so the analysis dialog requires at
    ''' least one group. The menu item below does the same.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        If DataGridView_gruppi.Rows.Count = 0 Then
            MsgBox("Nessun gruppo definito", , "Errore")
            Exit Sub
        End If

        Dialog_Analisi.carica_tabella()
        Dialog_Analisi.ShowDialog()

    End Sub

    Private Sub AnalisiAttiveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisiAttiveToolStripMenuItem.Click
        If DataGridView_gruppi.Rows.Count = 0 Then
            MsgBox("Nessun gruppo definito", , "Errore")
            Exit Sub
        End If

        Dialog_Analisi.carica_tabella()
        Dialog_Analisi.ShowDialog()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        ' Groups are columns of the first group table, so zero columns means no groups.
        ' imposta_tipo_combinazioni runs only after the modal dialog closes, with 0 after the index
        ' table, 1 after the symbols table and 2 after the values table.
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then
            Dialog_Combinazioni.Close()
            Tabella_base_combinazione()
            Dialog_Combinazioni.ShowDialog()
            imposta_tipo_combinazioni(0)
        Else
            MsgBox("Nessun gruppo definito", , "Error")
            Exit Sub
        End If


    End Sub


    ''' <summary>
    ''' Same as ToolStripButton8: builds the index table and shows it, then sets combination type 0.
    ''' </summary>
    Private Sub IndiciDiCombinazioneToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiciDiCombinazioneToolStripMenuItem1.Click
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then
            Dialog_Combinazioni.Close()
            Tabella_base_combinazione()
            Dialog_Combinazioni.ShowDialog()
            imposta_tipo_combinazioni(0)
        Else
            MsgBox("Nessun gruppo definito", , "Error")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Builds the symbols table before the modal dialog opens, then sets combination type 1 once it
    ''' closes.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then
            Dialog_Combinazioni.Close()
            Tabella_simboli_combinazione()
            Dialog_Combinazioni.ShowDialog()
            imposta_tipo_combinazioni(1)
        Else
            MsgBox("Nessun gruppo definito", , "Error")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Menu twin of ToolStripButton6: symbols table, then type 1.
    ''' </summary>
    Private Sub SimboliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimboliToolStripMenuItem.Click
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then

            Dialog_Combinazioni.Close()
            Tabella_simboli_combinazione()
            Dialog_Combinazioni.ShowDialog()
            imposta_tipo_combinazioni(1)
        Else
            MsgBox("Nessun gruppo definito", , "Error")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Builds the values table through Module_COMB, then sets combination type 2 once the dialog
    ''' closes.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then
            Dialog_Combinazioni.Close()
            Module_COMB.Tabella_valori_combinazione()
            Dialog_Combinazioni.ShowDialog()
            imposta_tipo_combinazioni(2)
        Else
            MsgBox("Nessun gruppo definito", , "Error")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Menu twin of ToolStripButton7: values table, then type 2.
    ''' </summary>
    Private Sub ValoriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValoriToolStripMenuItem.Click
        If DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then

            Dialog_Combinazioni.Close()
            Module_COMB.Tabella_valori_combinazione()
            Dialog_Combinazioni.ShowDialog()
            imposta_tipo_combinazioni(2)
        Else
            MsgBox("Nessun gruppo definito", , "Error")
            Exit Sub
        End If
    End Sub

#End Region


#Region "minimizza massimizza finestre"


    ''' <summary>
    ''' Sets panel 0 to state 1. Any panel already in state 1 is first set to 0, so at most one
    ''' panel is in state 1 at a time; panels in state 2 are left as they are. Button111, Button121
    ''' and Button131 do the same for panels 1 to 3.
    ''' </summary>
    Private Sub Button101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button101.Click

        Dim i As Integer

        For i = 1 To 4
            If finestre(i - 1) = 1 Then
                finestre(i - 1) = 0
            End If
        Next i
        finestre(0) = 1
        gestione_finestre()

    End Sub

    Private Sub Button102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button102.Click

        ' Puts panel 0 in state 0, the fixed small height. Button112, Button122 and Button132 do
        ' this for the other panels.
        finestre(0) = 0
        gestione_finestre()

    End Sub
    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        ' Puts panel 0 in state 2, a quarter of the available height. Button113, Button123 and
        ' Button133 do this for the other panels.
        finestre(0) = 2
        gestione_finestre()
    End Sub

    Private Sub Button111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button111.Click

        Dim i As Integer

        For i = 1 To 4
            If finestre(i - 1) = 1 Then
                finestre(i - 1) = 0
            End If
        Next i
        finestre(1) = 1
        gestione_finestre()

    End Sub

    Private Sub Button112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button112.Click
        finestre(1) = 0
        gestione_finestre()
    End Sub
    Private Sub Button113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button113.Click
        finestre(1) = 2
        gestione_finestre()

    End Sub

    Private Sub Button121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button121.Click
        Dim i As Integer

        For i = 1 To 4
            If finestre(i - 1) = 1 Then
                finestre(i - 1) = 0
            End If
        Next i
        finestre(2) = 1
        gestione_finestre()
    End Sub

    Private Sub Button122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button122.Click
        finestre(2) = 0
        gestione_finestre()
    End Sub
    Private Sub Button123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button123.Click
        finestre(2) = 2
        gestione_finestre()
    End Sub


    Private Sub Button131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button131.Click
        Dim i As Integer

        For i = 1 To 4
            If finestre(i - 1) = 1 Then
                finestre(i - 1) = 0
            End If
        Next i
        finestre(3) = 1
        gestione_finestre()
    End Sub


    Private Sub Button132_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button132.Click
        finestre(3) = 0
        gestione_finestre()
    End Sub
    Private Sub Button133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button133.Click
        finestre(3) = 2
        gestione_finestre()
    End Sub

    ''' <summary>
    ''' Converts the states in finestre into row heights for TableLayoutPanel1. The available height
    ''' is the form height minus 101 pixels. A panel in state 1 takes what the other three leave.
    ''' Example: form height 901, states 1,0,2,0 give 38 and 38 for the state-0 panels, 200 for the
    ''' state-2 panel, and 800-38-200-38 = 524 for panel 0, a total of 800. With no panel in state
    ''' 1, the rows add up to less than 800.
    ''' </summary>
    Public Sub gestione_finestre()

        Dim height_window As Integer = Me.Size.Height
        Dim height_finestra(4) As Integer
        Dim i As Integer

        '(finestre")= 0 CHIUSA
        '(finestre")= 1 MASSIMIZZATA
        '(finestre")= 2 MINIMIZZATA

        For i = 1 To 4
            If finestre(i - 1) = 0 Then
                ' State 0 gets a fixed 38-pixel row.
                height_finestra(i - 1) = 38
            ElseIf finestre(i - 1) = 2 Then
                ' The division yields a Double that is rounded on assignment to Integer.
                height_finestra(i - 1) = (height_window - 101) / 4
            ElseIf finestre(i - 1) = 1 Then
                'massimizzata
            End If
        Next i

        ' This runs as a second pass because the state-1 height subtracts the heights the first
        ' pass set for the other panels.
        For i = 1 To 4
            If finestre(i - 1) = 1 Then
                height_finestra(i - 1) = height_window - 101

                Dim j As Integer
                For j = 1 To 4
                    If i <> j Then
                        height_finestra(i - 1) = height_finestra(i - 1) - height_finestra(j - 1)
                    End If
                Next j
            End If
        Next i

        ' At a form height of 650 or less, the rows and the panel height are left as they were.
        If Me.Height > 650 Then
            TableLayoutPanel1.Height = height_finestra(0) + height_finestra(1) + height_finestra(2) + height_finestra(3)
            TableLayoutPanel1.RowStyles(0) = New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, height_finestra(0))
            TableLayoutPanel1.RowStyles(1) = New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, height_finestra(1))
            TableLayoutPanel1.RowStyles(2) = New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, height_finestra(2))
            TableLayoutPanel1.RowStyles(3) = New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, height_finestra(3))

        End If

    End Sub

#End Region

#Region "Open Save"

    ''' <summary>
    ''' Salva saves the current project. The menu item below does the same.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        Salva()
    End Sub

    Private Sub SalvaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripMenuItem.Click
        Salva()
    End Sub

    ''' <summary>
    ''' Only shows the dialog; the save itself happens in the FileOk handler.
    ''' </summary>
    Private Sub SalvaconnomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaconnomeToolStripMenuItem.Click
        SaveFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' The file name is cleared before Salvaconnome runs, and this handler runs only when the
    ''' dialog is confirmed.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        clear_filename()
        Salvaconnome()
    End Sub

    ''' <summary>
    ''' Only shows the dialog; loading happens in the FileOk handler. The toolbar button does the
    ''' same.
    ''' </summary>
    Private Sub ApriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriToolStripMenuItem.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub ApriToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriToolStripButton.Click
        OpenFileDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' The project is reset with the same routine as the New command before the file is read;
    ''' when its question is cancelled, the project stays and nothing is read.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        If Lavoro_Nuovo() Then Aprifile("")
    End Sub

    ''' <summary>
    ''' Resets the project; the result of Lavoro_Nuovo is not used here. The toolbar button does the
    ''' same.
    ''' </summary>
    Private Sub NuovoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripMenuItem.Click
        Lavoro_Nuovo()
    End Sub

    Private Sub NuovoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripButton.Click
        Lavoro_Nuovo()
    End Sub


    ''' <summary>
    ''' Closes the main form, which triggers its usual closing events.
    ''' </summary>
    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()

    End Sub

#End Region

#Region "Set positions"
    ''' <summary>
    ''' Moves the selected origin one place up through sposta_origine_su. The saved cell position
    ''' makes the cursor follow the origin into the row above; on the first row, nothing moves.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If DataGridView_origine.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer = DataGridView_origine.CurrentRow.Index
        Dim index_cella(2) As Integer

        index_cella(0) = DataGridView_origine.CurrentCell.RowIndex
        index_cella(1) = DataGridView_origine.CurrentCell.ColumnIndex
        DataGridView_origine.ClearSelection()

        If index_cella(0) > 0 Then
            Call sposta_origine_su(index)
            DataGridView_origine.CurrentCell = DataGridView_origine.Item(index_cella(1), index_cella(0) - 1)
            DataGridView_origine.CurrentRow.Selected = True
        Else
            DataGridView_origine.CurrentCell = DataGridView_origine.Item(index_cella(1), index_cella(0))
            DataGridView_origine.CurrentRow.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected origin one place down through sposta_origine_giu. On the last row (index
    ''' Rows.Count-1), nothing moves and the selection is restored in place.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If DataGridView_origine.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer = DataGridView_origine.CurrentRow.Index
        Dim index_cella(2) As Integer

        index_cella(0) = DataGridView_origine.CurrentCell.RowIndex
        index_cella(1) = DataGridView_origine.CurrentCell.ColumnIndex


        DataGridView_origine.ClearSelection()

        If index_cella(0) = DataGridView_origine.Rows.Count - 1 Then
            DataGridView_origine.CurrentCell = DataGridView_origine.Item(index_cella(1), index_cella(0))
            DataGridView_origine.CurrentRow.Selected = True
        Else
            Call sposta_origine_giu(index)
            DataGridView_origine.CurrentCell = DataGridView_origine.Item(index_cella(1), index_cella(0) + 1)
            DataGridView_origine.CurrentRow.Selected = True
        End If


    End Sub

#End Region

End Class
