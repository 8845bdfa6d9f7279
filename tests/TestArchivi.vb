''' <summary>Deleting and moving loads, groups and origins keeps the archives in step.</summary>
Public Class TestArchivi

    ''' <summary>
    ''' Group Solaio takes every load through Button6, and Q2 gets the coefficient 3. In Tables(1)
    ''' of the group archive, row k+1 holds load k's coefficient, with one column per group, so Q2
    ''' at load 2 starts in row 3.
    ''' </summary>
    <Fact>
    Public Sub Eliminare_e_spostare_carichi_lascia_gruppi_e_coefficienti_al_loro_posto()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 10)
               Rispondi(Of COMB.def_gruppi)(Sub(d)
                                                d.TextBox_nome_gruppo.Text = "Solaio"
                                                d.Button6.PerformClick()
                                                d.ListBox2.SelectedItem = "Q2"
                                                d.TextBox2.Text = "3"
                                                d.Button3.PerformClick()
                                                d.OK_Button.PerformClick()
                                            End Sub)
               Main.Button10.PerformClick()

               ' Q2 moves up: its coefficient follows it
               Main.DataGridView_carichi.CurrentCell = Main.DataGridView_carichi(1, 2)
               ' Su on Q2 swaps it with Q1, so their coefficient rows swap too: row 2 now reads
               ' Q2's 3 and row 3 reads Q1's 1.
               Main.Button4.PerformClick()
               Assert.Equal("3", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(0))
               Assert.Equal("1", Main.DataSet_archivio_gruppi.Tables(1).Rows(3).Item(0))

               ' The first load goes: the group keeps its name and the others their coefficients
               Main.DataGridView_carichi.CurrentCell = Main.DataGridView_carichi(1, 0)
               ' Deleting G1 shifts every later load up one place, so Q2's 3 moves from row 2 to
               ' row 1 while column 0 still belongs to Solaio.
               Main.Button3.PerformClick()
               Assert.Equal("Solaio", Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(0))
               ' The member list follows the current load order, and each name ends in a comma and
               ' a space.
               Assert.Equal("Q2, Q1, ", Main.DataGridView_gruppi(2, 0).Value)
               Assert.Equal("3", Main.DataSet_archivio_gruppi.Tables(1).Rows(1).Item(0))
               Assert.Equal("Solaio, ", Main.DataGridView_carichi(5, 1).Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub Su_e_giu_senza_righe_non_fanno_nulla()
        UI(Sub()
               Nuovo_progetto()
               ' Su and Giù for loads (Button4, Button5), origins (Button13, Button9) and groups
               ' (Button16, Button15) run on an empty project; the test passes only if no click
               ' throws and the load grid stays empty.
               For Each tasto In {Main.Button4, Main.Button5, Main.Button13, Main.Button9, Main.Button16, Main.Button15}
                   tasto.PerformClick()
               Next
               Assert.Equal(0, Main.DataGridView_carichi.Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub Giu_sposta_origini_e_gruppi_anche_quando_sono_piu_dei_carichi()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 10)
               Aggiungi_origine("", "Q1")
               Aggiungi_origine("", "Q2")
               Aggiungi_origine("", "Q1", "Q2")
               ' There are three origins but only two loads, so Giù on Origine2 at grid row 1 must
               ' swap origin columns 1 and 2 even though no load 2 exists.
               Main.DataGridView_origine.CurrentCell = Main.DataGridView_origine(1, 1)
               Main.Button9.PerformClick()
               ' Origin names sit in row 0 of the origin archive, one column per origin.
               Assert.Equal({"Origine1", "Origine3", "Origine2"}, Enumerable.Range(0, 3).Select(Function(j) Main.DataSet_archivio_origine.Tables(0).Rows(0).Item(j)))
               Assert.Equal("Origine3", Main.DataGridView_origine(1, 1).Value)
               Assert.Equal("Q1, Q2, ", Main.DataGridView_origine(2, 1).Value)
               Assert.Equal(2, Main.DataGridView_origine.CurrentRow.Index)

               For Each nome In {"A", "B", "C", "D"}
                   Aggiungi_gruppo(nome, "Q1")
               Next
               ' There are four groups and two loads; Giù on C at row 2 swaps it with D, giving A
               ' B D C, and the selection follows to row 3.
               Main.DataGridView_gruppi.CurrentCell = Main.DataGridView_gruppi(1, 2)
               Main.Button15.PerformClick()
               Assert.Equal({"A", "B", "D", "C"}, Enumerable.Range(0, 4).Select(Function(j) Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(j)))
               Assert.Equal("D", Main.DataGridView_gruppi(1, 2).Value)
               Assert.Equal(3, Main.DataGridView_gruppi.CurrentRow.Index)
           End Sub)
    End Sub

End Class
