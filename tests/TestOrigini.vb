''' <summary>
''' Exercises origins through the def_origine_carichi dialog: adding, editing, moving and deleting
''' them, checking the origin archive and the origin column of the load grid after each step. A
''' second test collects the refusal messages for no loads, no name, no members and an asterisk. A
''' third shows that putting Q1 and Q2 in one origin makes them lead together, which cuts the STR
''' count from 8 to 2.
''' </summary>
Public Class TestOrigini

    <Fact>
    Public Sub Aggiungi_modifica_sposta_ed_elimina_origini()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 10)
               Rispondi(Of COMB.def_origine_carichi)(Sub(d)
                                                         ' A new origin is offered a default name built from
                                                         ' its position, here Origine1.
                                                         Assert.Equal("Origine1", d.TextBox_nome_origine.Text)
                                                         For Each c In {"Q1", "Q2"}
                                                             d.ListBox1.SelectedItem = c
                                                             ' Button1 moves the load selected in ListBox1 into
                                                             ' the origin's list, ListBox2.
                                                             d.Button1.PerformClick()
                                                         Next
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.Button6.PerformClick()
               Rispondi(Of COMB.def_origine_carichi)(Sub(d)
                                                         d.ListBox1.SelectedItem = "G1"
                                                         d.Button1.PerformClick()
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               ' The second origin holds only G1.
               Main.Button6.PerformClick()
               Assert.Equal("Q1, Q2, ", Main.DataGridView_origine(2, 0).Value)
               ' Column 4 of the load grid lists each load's origins; row 2 is Q2.
               Assert.Equal("Origine1, ", Main.DataGridView_carichi(4, 2).Value)

               ' Modifica: Origine1 becomes Traffico, without Q2
               Main.DataGridView_origine.CurrentCell = Main.DataGridView_origine(1, 0)
               Rispondi(Of COMB.def_origine_carichi)(Sub(d)
                                                         ' Opening an existing origin fills ListBox2 with its
                                                         ' loads in load order.
                                                         Assert.Equal({"Q1", "Q2"}, d.ListBox2.Items.Cast(Of String)())
                                                         d.TextBox_nome_origine.Text = "Traffico"
                                                         d.ListBox2.SelectedItem = "Q2"
                                                         ' Button2 takes the selected load out of the origin.
                                                         d.Button2.PerformClick()
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.Button7.PerformClick()
               Assert.Equal("Traffico", Main.DataSet_archivio_origine.Tables(0).Rows(0).Item(0))
               Assert.Equal("Q1, ", Main.DataGridView_origine(2, 0).Value)
               ' A load with no origin shows "-".
               Assert.Equal("-", Main.DataGridView_carichi(4, 2).Value)

               ' Giù and Su
               Main.DataGridView_origine.CurrentCell = Main.DataGridView_origine(1, 0)
               Main.Button9.PerformClick()
               Assert.Equal("Traffico", Main.DataGridView_origine(1, 1).Value)
               ' Traffico is now column 1, and Q1, load 1, is marked "1" in row 2 of that column.
               Assert.Equal("1", Main.DataSet_archivio_origine.Tables(0).Rows(2).Item(1))
               Main.DataGridView_origine.CurrentCell = Main.DataGridView_origine(1, 1)
               Main.Button13.PerformClick()
               Assert.Equal("Traffico", Main.DataGridView_origine(1, 0).Value)

               ' Elimina Traffico
               Main.DataGridView_origine.CurrentCell = Main.DataGridView_origine(1, 0)
               ' Deleting Traffico removes its column, leaving only Origine2, which G1 still shows
               ' while Q1 falls back to "-".
               Main.Button8.PerformClick()
               Assert.Equal(1, Main.DataSet_archivio_origine.Tables(0).Columns.Count)
               Assert.Equal("Origine2, ", Main.DataGridView_carichi(4, 0).Value)
               Assert.Equal("-", Main.DataGridView_carichi(4, 1).Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub Un_origine_senza_carichi_senza_nome_o_con_asterisco_e_rifiutata()
        UI(Sub()
               Nuovo_progetto()
               ' With no loads defined, the add button gives a message instead of the dialog.
               Conferma()
               Main.Button6.PerformClick()
               Aggiungi_carico("Q1", 0, 2)
               ' "" with Button6 lacks a name, "Neve" without Button6 lacks members, and "A*B"
               ' with Button6 has the asterisk; in the dialog, Button6 adds every load.
               For Each nome In {"", "Neve", "A*B"}
                   Dim n = nome
                   Rispondi(Of COMB.def_origine_carichi)(Sub(d)
                                                             d.TextBox_nome_origine.Text = n
                                                             If n <> "Neve" Then d.Button6.PerformClick()
                                                             d.OK_Button.PerformClick()
                                                         End Sub)
                   Conferma()
                   Rispondi(Of COMB.def_origine_carichi)(Sub(d) d.Cancel_Button.PerformClick())
                   Main.Button6.PerformClick()
               Next
               Assert.Equal({"Nessun carico definito", "Nome dell'origine non definito", "Nessun carico assegnato all'origine",
                             "Non è possibile utilizzare il simbolo * nel nome dell'origine"}, Messaggi)
               ' Zero columns shows that no attempt left an origin behind.
               Assert.Equal(0, Main.DataSet_archivio_origine.Tables(0).Columns.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub I_carichi_variabili_di_un_origine_sono_principali_insieme()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 3)
               Aggiungi_gruppo("Gruppo1", "G1", "Q1", "Q2")
               ' Q1 and Q2 lead in turn: STR 2 (G1) x 2 leaders x 2 (the other γmax·ψ0 or 0)
               Assert.Equal("8", Main.TextBox_STR.Text)
               Rispondi(Of COMB.def_origine_carichi)(Sub(d)
                                                         ' Every load goes in and G1 is taken out again, so
                                                         ' the origin holds Q1 and Q2 only.
                                                         d.Button6.PerformClick()
                                                         d.ListBox2.SelectedItem = "G1"
                                                         d.Button2.PerformClick()
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.Button6.PerformClick()
               ' the origin leads with Q1 and Q2 together: 2 (G1) x 1
               Assert.Equal("2", Main.TextBox_STR.Text)
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         Dim riga = d.DataGridView_COMB_STR.Rows(1)
                                                         Assert.Equal("Origine1", riga.Cells(2).Value)
                                                         ' In the single leading row both variable loads take
                                                         ' their full 1.5; neither is reduced as a companion.
                                                         Assert.Equal({1.3, 1.5, 1.5}, {riga.Cells(3).Value, riga.Cells(4).Value, riga.Cells(5).Value})
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.ToolStripButton7.PerformClick()
           End Sub)
    End Sub

End Class
