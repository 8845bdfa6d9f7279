' Keeps the loads, origins, groups and constraints archives held in DataSets on Main in step when
' the user reorders them, and rebuilds the grids shown from those archives. A load is a row of the
' loads set and of the square constraints matrix, and a row shifted down by one in the origin and
' group sets, whose row 0 holds the names and whose columns are the origins or groups. Each move
' procedure swaps the matching rows and columns through the two generic swap helpers, then calls
' aggiorna_tabelle. That call rebuilds the loads grid before the other tables write their summary
' columns 4, 5 and 6 into it. Option Compare Text makes every string comparison in the module
' case-insensitive.
Option Compare Text

Module Module_Applicazioni
    ''' <summary>
    ''' Swaps two rows in place, cell by cell, in each table of the set. A destination of -1 or
    ''' above the table's row count leaves that table unchanged, and the origin index is used as
    ''' given.
    ''' </summary>
    Public Sub sposta_riga_elemento(ByVal riga_origine As Integer, ByVal riga_destinazione As Integer, ByVal tabella As DataSet) ' scambia la riga di origine con la riga di destinazione
        ' Every table of the set is swapped, so the group coefficients (Tables(1)) follow the flags.
        For Each tavola As DataTable In tabella.Tables

            Dim num_colonne = tavola.Columns.Count
            Dim num_righe = tavola.Rows.Count

            If riga_destinazione = -1 Then

            ElseIf riga_destinazione > num_righe Then

            Else


                ' Both rows are copied out before either is written, so the second write never
                ' reads a cell the first write already replaced.
                Dim buffer(num_colonne, 2) As Object
                For i = 1 To num_colonne  ' memorizza riga di origine e di destinazione
                    buffer(i - 1, 0) = tavola.Rows(riga_origine)(i - 1)

                    buffer(i - 1, 1) = tavola.Rows(riga_destinazione)(i - 1)
                Next

                For i = 1 To num_colonne
                    tavola.Rows(riga_destinazione)(i - 1) = buffer(i - 1, 0)
                    tavola.Rows(riga_origine)(i - 1) = buffer(i - 1, 1)
                Next

            End If 'controllo 1 e 2
        Next

    End Sub

    ''' <summary>
    ''' Column counterpart of sposta_riga_elemento: a destination of -1 or not below the column
    ''' count skips the table, and every row's two cells are exchanged.
    ''' </summary>
    Public Sub sposta_colonna_elemento(ByVal colonna_origine As Integer, ByVal colonna_destinazione As Integer, ByVal tabella As DataSet) ' scambia la colonna di origine con la colonna di destinazione
        For Each tavola As DataTable In tabella.Tables

            Dim num_colonne = tavola.Columns.Count
            Dim num_righe = tavola.Rows.Count

            If colonna_destinazione = -1 Then

            ElseIf colonna_destinazione >= num_colonne Then

            Else


                ' One buffer line per row holds the origin and destination cells, read fully
                ' before any write.
                Dim buffer(num_righe, 2) As Object
                For i = 1 To num_righe  ' memorizza colonna di origine e di destinazione
                    buffer(i - 1, 0) = tavola.Rows(i - 1)(colonna_origine)

                    buffer(i - 1, 1) = tavola.Rows(i - 1)(colonna_destinazione)
                Next

                For i = 1 To num_righe
                    tavola.Rows(i - 1)(colonna_destinazione) = buffer(i - 1, 0)
                    tavola.Rows(i - 1)(colonna_origine) = buffer(i - 1, 1)
                Next

            End If 'controllo 1 e 2
        Next

    End Sub

    ''' <summary>
    ''' Does nothing for -1 or for 0, the first load, since there is no row above.
    ''' </summary>
    Public Sub sposta_carico_su(ByVal num_load)
        If num_load = -1 Then

        ElseIf num_load = 0 Then

        Else
            ' Loads sit at row k in the loads and constraints sets, but at row k+1 in the origin
            ' and group sets because row 0 there holds names. For example, num_load 2 swaps rows 2
            ' and 1 in loads, and rows 3 and 2 in origins and groups.
            sposta_riga_elemento(num_load, num_load - 1, Main.DataSet_archivio_carichi)
            sposta_riga_elemento(num_load + 1, num_load + 1 - 1, Main.DataSet_archivio_origine)
            sposta_riga_elemento(num_load + 1, num_load + 1 - 1, Main.DataSet_archivio_gruppi)
            ' The constraints matrix is indexed by load on both axes, so swapping both its rows
            ' and its columns keeps each entry tied to the same pair of loads.
            sposta_riga_elemento(num_load, num_load - 1, Main.DataSet_archivio_vincoli)
            sposta_colonna_elemento(num_load, num_load - 1, Main.DataSet_archivio_vincoli)
            ' Rebuilds every grid so the display shows the new order.
            aggiorna_tabelle()
        End If
    End Sub

    Public Sub sposta_carico_giu(ByVal num_load)
        ' The last index comes from the grid's row count, which matches the loads set because
        ' aggiorna_tabella_load adds one grid row per load.
        Dim num_carichi = Main.DataGridView_carichi.Rows.Count

        If num_load = -1 Then

        ElseIf num_load = num_carichi - 1 Then

        Else
            sposta_riga_elemento(num_load, num_load + 1, Main.DataSet_archivio_carichi)
            ' Same one-row offset as in sposta_carico_su: num_load 1 swaps rows 2 and 3 here.
            sposta_riga_elemento(num_load + 1, num_load + 1 + 1, Main.DataSet_archivio_origine)
            sposta_riga_elemento(num_load + 1, num_load + 1 + 1, Main.DataSet_archivio_gruppi)
            sposta_riga_elemento(num_load, num_load + 1, Main.DataSet_archivio_vincoli)
            sposta_colonna_elemento(num_load, num_load + 1, Main.DataSet_archivio_vincoli)
            aggiorna_tabelle()
        End If
    End Sub

    ''' <summary>
    ''' Origins are columns of the origin set, so only that set changes; each load's membership flag
    ''' travels with the column.
    ''' </summary>
    Public Sub sposta_origine_su(ByVal num_origine)
        If num_origine = -1 Then

        ElseIf num_origine = 0 Then

        Else

            sposta_colonna_elemento(num_origine, num_origine - 1, Main.DataSet_archivio_origine)
            aggiorna_tabelle()
        End If
    End Sub

    Public Sub sposta_origine_giu(ByVal num_origine)
        ' The last origin index is the column count minus one; moving it down is ignored.
        Dim num_origini = Main.DataSet_archivio_origine.Tables(0).Columns.Count

        If num_origine = -1 Then

        ElseIf num_origine = num_origini - 1 Then

        Else
            sposta_colonna_elemento(num_origine, num_origine + 1, Main.DataSet_archivio_origine)
            aggiorna_tabelle()
        End If
    End Sub

    Public Sub sposta_gruppo_su(ByVal num_gruppo)
        If num_gruppo = -1 Then

        ElseIf num_gruppo = 0 Then

        Else

            ' Groups are columns of the group set, while the analysis set has one row per group at
            ' the same unshifted index, so both move together.
            sposta_colonna_elemento(num_gruppo, num_gruppo - 1, Main.DataSet_archivio_gruppi)
            sposta_riga_elemento(num_gruppo, num_gruppo - 1, Main.DataSet_archivio_analisi)
            aggiorna_tabelle()
        End If
    End Sub

    Public Sub sposta_gruppo_giu(ByVal num_gruppo)
        ' The last group index is the group set's column count minus one.
        Dim num_gruppi = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count

        If num_gruppo = -1 Then

        ElseIf num_gruppo = num_gruppi - 1 Then

        Else
            sposta_colonna_elemento(num_gruppo, num_gruppo + 1, Main.DataSet_archivio_gruppi)
            sposta_riga_elemento(num_gruppo, num_gruppo + 1, Main.DataSet_archivio_analisi)
            aggiorna_tabelle()
        End If
    End Sub

    ''' <summary>
    ''' Clears the loads grid and adds one row per load, in the archive's current order.
    ''' </summary>
    Public Sub aggiorna_tabella_load()
        Dim num_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        Dim buffer(2) As String


        ' Clearing also drops columns 4 to 6, which the add_*_to_load procedures refill
        ' afterwards.
        Main.DataGridView_carichi.Rows.Clear()

        For i = 1 To num_carichi

            Main.DataGridView_carichi.Rows.Add()

            ' Column 0 holds the 1-based position, so after a move the numbering follows the new
            ' order.
            Main.DataGridView_carichi(0, i - 1).Value = i 'inserisci ently_id nella colonna 0
            Main.DataGridView_carichi(1, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1)(0)

            ' The values in columns 1 and 2 of the load row go to menu_tipo_carico, and the first
            ' two elements it returns fill grid columns 2 and 3.
            buffer = def_Load.menu_tipo_carico(Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1)(1), Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1)(2))

            Main.DataGridView_carichi(2, i - 1).Value = buffer(0)
            Main.DataGridView_carichi(3, i - 1).Value = buffer(1)
        Next

    End Sub

    ''' <summary>
    ''' The loads grid is rebuilt first, because the later procedures write into its rows and
    ''' clearing it afterwards would erase their columns.
    ''' </summary>
    Public Sub aggiorna_tabelle()

        aggiorna_tabella_load()
        aggiorna_tabella_origine()
        aggiorna_tabella_gruppi()
        aggiorna_tabella_vincoli()

    End Sub

    Public Sub aggiorna_tabella_vincoli()
        ' aggiorna la tabella dei vincli in base all'archivio
        def_Vincoli.carica_tabella()
        ' Column 6 of the loads grid is filled only after def_Vincoli has reloaded and updated its
        ' table.
        def_Vincoli.aggiorna_vincoli()
        add_vincoli_to_load()

    End Sub

    Public Sub add_vincoli_to_load()
        ' mette nella cella di ogni carico l'elenco dei carichi vincolati
        Dim num_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim nome As String
        ' Entries start as Nothing, which compares equal to "" and concatenates as empty, so the
        ' first append yields just "name, ".
        Dim vincoli(num_carichi) As String

        For i = 1 To num_carichi
            Main.DataGridView_carichi(6, i - 1).Value = "-"  ' azzera la memoria della combo precedente
            For j = 1 To num_carichi
                ' Cells equal to 1 or -1 both add load j's name, so the list does not show the
                ' sign. For example, loads A, B and C with row ["", 1, -1] give "B, C, " for A.
                If Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1)(j - 1) = "" Then

                ElseIf Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1)(j - 1) = 1 Then
                    nome = Main.DataSet_archivio_carichi.Tables(0).Rows(j - 1)(0)
                    vincoli(i - 1) = vincoli(i - 1) + nome + ", "

                ElseIf Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1)(j - 1) = -1 Then
                    nome = Main.DataSet_archivio_carichi.Tables(0).Rows(j - 1)(0)
                    vincoli(i - 1) = vincoli(i - 1) + nome + ", "
                End If

            Next
        Next

        ' Lists keep their trailing ", ", and a load with no constraints shows "-".
        For i = 1 To num_carichi
            If vincoli(i - 1) = "" Then
                Main.DataGridView_carichi(6, i - 1).Value = "-"
            Else

                Main.DataGridView_carichi(6, i - 1).Value = vincoli(i - 1)
            End If

        Next

    End Sub
    ''' <summary>
    ''' Builds one origin grid row per origin column, with its 1-based position, its name from row
    ''' 0, and the loads flagged 1 in that column.
    ''' </summary>
    Public Sub aggiorna_tabella_origine()
        Dim num_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim nome As String
        Dim origine As String = ""

        Main.DataGridView_origine.Rows.Clear()
        For i_colonna = 1 To Main.DataSet_archivio_origine.Tables(0).Columns.Count
            Main.DataGridView_origine.Rows.Add()
            Main.DataGridView_origine(0, i_colonna - 1).Value = i_colonna
            Main.DataGridView_origine(1, i_colonna - 1).Value = Main.DataSet_archivio_origine.Tables(0).Rows(0)(i_colonna - 1) 'nome origine
            For j = 1 To num_carichi
                ' Load j-1 is read from row j, past the name row.
                If Main.DataSet_archivio_origine.Tables(0).Rows(j - 1 + 1)(i_colonna - 1) = 1 Then
                    nome = Main.DataSet_archivio_carichi.Tables(0).Rows(j - 1)(0)
                    origine = origine + nome + ", "

                End If
            Next
            Main.DataGridView_origine(2, i_colonna - 1).Value = origine   'carichi dell'origine
            ' Reset for each origin, so names don't carry over to the next grid row.
            origine = ""
        Next
        ' Runs after the origins grid, so column 4 of the loads grid uses the same archive state.
        add_origine_to_load()

    End Sub
    Public Sub add_origine_to_load()
        Dim num_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim nome As String
        Dim num_origini = Main.DataSet_archivio_origine.Tables(0).Columns.Count
        Dim origini(num_carichi) As String


        For i = 1 To num_carichi
            Main.DataGridView_carichi(4, i - 1).Value = "-"  ' azzera la memoria della combo precedente

            For j = 1 To num_origini
                ' For load i, scans its shifted row across all origin columns and appends the name
                ' of each origin flagged 1.
                If Main.DataSet_archivio_origine.Tables(0).Rows(i - 1 + 1)(j - 1) = 1 Then
                    nome = Main.DataSet_archivio_origine.Tables(0).Rows(0)(j - 1)
                    origini(i - 1) = origini(i - 1) + nome + ", "
                End If

            Next
        Next

        For i = 1 To num_carichi
            If origini(i - 1) = "" Then
                Main.DataGridView_carichi(4, i - 1).Value = "-"
            Else

                Main.DataGridView_carichi(4, i - 1).Value = origini(i - 1)
            End If


        Next


    End Sub
    Public Sub aggiorna_tabella_gruppi()
        Dim num_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim nome As String
        Dim gruppo As String = ""

        Main.DataGridView_gruppi.Rows.Clear()
        ' Mirrors aggiorna_tabella_origine for groups, one grid row per group column.
        For i_colonna = 1 To Main.DataSet_archivio_gruppi.Tables(0).Columns.Count
            Main.DataGridView_gruppi.Rows.Add()
            Main.DataGridView_gruppi(0, i_colonna - 1).Value = i_colonna
            Main.DataGridView_gruppi(1, i_colonna - 1).Value = Main.DataSet_archivio_gruppi.Tables(0).Rows(0)(i_colonna - 1) 'nome gruppi
            For j = 1 To num_carichi
                ' Row j holds load j-1 because row 0 holds group names.
                If Main.DataSet_archivio_gruppi.Tables(0).Rows(j - 1 + 1)(i_colonna - 1) = 1 Then
                    nome = Main.DataSet_archivio_carichi.Tables(0).Rows(j - 1)(0)
                    gruppo = gruppo + nome + ", "
                End If
            Next
            Main.DataGridView_gruppi(2, i_colonna - 1).Value = gruppo   'carichi del gruppo
            gruppo = ""
        Next
        ' Then fills column 5 of the loads grid from the same archive.
        add_gruppo_to_load()
    End Sub
    Public Sub add_gruppo_to_load()
        Dim num_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim nome As String
        Dim num_gruppi = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count
        Dim gruppo(num_carichi) As String


        For i = 1 To num_carichi
            Main.DataGridView_carichi(5, i - 1).Value = "-"  ' azzera la memoria della combo precedente

            For j = 1 To num_gruppi
                ' For load i, every group column flagged 1 in row i adds that group's name from
                ' row 0.
                If Main.DataSet_archivio_gruppi.Tables(0).Rows(i - 1 + 1)(j - 1) = 1 Then
                    nome = Main.DataSet_archivio_gruppi.Tables(0).Rows(0)(j - 1)
                    gruppo(i - 1) = gruppo(i - 1) + nome + ", "
                End If

            Next
        Next

        ' As with origins, an empty list becomes "-", and other lists keep the trailing ", ".
        For i = 1 To num_carichi
            If gruppo(i - 1) = "" Then
                Main.DataGridView_carichi(5, i - 1).Value = "-"
            Else

                Main.DataGridView_carichi(5, i - 1).Value = gruppo(i - 1)
            End If


        Next


    End Sub
End Module
