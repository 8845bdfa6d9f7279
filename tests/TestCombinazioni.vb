''' <summary>
''' Checks the combination counts and tables that the program derives from fixed sets of loads and
''' groups. Progetto_esempio builds a five-load project in one group, Conteggi gives the counts as
''' one space-separated string, and Dialog_Combinazioni is read in its values, symbols and indices
''' views, with Celle turning a grid row into plain values. Other tests add a constraint, set a
''' group coefficient, or use exceptional loads and a second group holding only G1, then compare
''' counts and sample rows.
''' </summary>
Public Class TestCombinazioni

    ''' <summary>G1, G2, Q1, Q2 (neve), E1 (sisma x) with their defaults, all in one group.</summary>
    Private Sub Progetto_esempio()
        Nuovo_progetto()
        Aggiungi_carico("G1", 0, 0)
        Aggiungi_carico("G2", 0, 1)
        Aggiungi_carico("Q1", 0, 2)
        Aggiungi_carico("Q2", 0, 10)
        Aggiungi_carico("E1", 0, 14)
        Aggiungi_gruppo("Gruppo1", "G1", "G2", "Q1", "Q2", "E1")
    End Sub

    ''' <summary>The cells of a row of a combination grid.</summary>
    Private Function Celle(ByVal riga As DataGridViewRow) As Object()
        Return riga.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray()
    End Function

    <Fact>
    Public Sub Conteggi_e_tabelle_del_progetto_di_esempio()
        UI(Sub()
               Progetto_esempio()
               ' The last figure is the sum of the other eight: 16+16+8+2+3+4+2+0 = 51. The
               ' seventh and eighth match the SIS and ECC grids, which have 2 and 0 rows.
               Assert.Equal("16 16 8 2 3 4 2 0 51", Conteggi())

               ' Valori: each grid holds as many rows as the count says
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         Assert.Equal(16, d.DataGridView_COMB_STR.Rows.Count)
                                                         Assert.Equal(2, d.DataGridView_COMB_SIS.Rows.Count)
                                                         Assert.Equal(0, d.DataGridView_COMB_ECC.Rows.Count)
                                                         Assert.Equal({"COMBINAZIONE", "GRUPPO", "ORIGINE/CARICO PRINCIPALE", "G1", "G2", "Q1", "Q2", "E1"},
                                                                      d.DataGridView_COMB_STR.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
                                                         Dim righe = d.DataGridView_COMB_STR.Rows.Cast(Of DataGridViewRow).Select(Function(r) Celle(r)).ToList()
                                                         ' Only one of the sixteen STR rows has to match, so
                                                         ' the test does not depend on row order.
                                                         Assert.Contains(righe, Function(r) r(2) = "Q1" AndAlso r(3) = 1.3 AndAlso r(4) = 1.5 AndAlso r(5) = 1.5 AndAlso r(6) = 0.75 AndAlso r(7) = 0)
                                                         ' In the values view, numbers are Doubles, so 1.0
                                                         ' and 0.0 are compared as numbers and E1's sign
                                                         ' comes out as -1.0.
                                                         Assert.Equal({"SIS 1", "Gruppo1", "E1", 1.0, 1.0, 0.3, 0.0, -1.0}, Celle(d.DataGridView_COMB_SIS.Rows(0)))
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.ValoriToolStripMenuItem.PerformClick()
               ' Simboli
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         ' The symbols view holds strings only, including "0"
                                                         ' for an absent load.
                                                         Assert.Equal({"CAR 1", "Gruppo1", "Q1", "1", "1", "1", "0", "0"}, Celle(d.DataGridView_COMB_CAR.Rows(0)))
                                                         Assert.Equal({"STR 16", "Gruppo1", "Q2", "γmax", "γmax", "γmin", "γmax", "0"}, Celle(d.DataGridView_COMB_STR.Rows(15)))
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.ToolStripButton6.PerformClick()
               ' Indici, also from "Tabella indici"
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         ' The indices view holds Integers, and the seismic
                                                         ' row keeps its -1.
                                                         Assert.Equal({"EQU 1", "Gruppo1", "Q1", 0, 0, 1, 1, 0}, Celle(d.DataGridView_COMB_EQU.Rows(0)))
                                                         Assert.Equal({"SIS 1", "Gruppo1", "E1", 1, 1, 1, 1, -1}, Celle(d.DataGridView_COMB_SIS.Rows(0)))
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.TabellaindiciToolStripMenuItem.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub Vincoli_e_coefficienti_cambiano_le_combinazioni()
        UI(Sub()
               Progetto_esempio()
               ' Q1 concorde with Q2: both present or both absent. Q2 has ψ2 = 0, so it is absent in QP,
               ' FR (when it does not lead) and SIS, and Q1 with it
               Aggiungi_vincolo(2, 0, 3)
               ' Check: 8+8+4+1+1+2+0+0 = 24.
               Assert.Equal("8 8 4 1 1 2 0 0 24", Conteggi())
               ' Q1 discorde with Q2: never together
               Rispondi(Of COMB.def_Vincoli)(Sub(d)
                                                 d.DataGridView_vincoli.CurrentCell = d.DataGridView_vincoli(0, 0)
                                                 ' The only constraint, at row 0, is deleted before
                                                 ' the new one is added, so the two kinds are never
                                                 ' applied together.
                                                 d.Button_delete_vincolo.PerformClick()
                                                 Scegli_vincolo(d, 2, 1, 3)
                                                 d.Button_add_vincolo.PerformClick()
                                                 d.OK_Button.PerformClick()
                                             End Sub)
               Main.Button14.PerformClick()
               ' Forbidding Q1 with Q2 gives 8+8+4+2+2+2+2+0 = 28, four more than the concordant
               ' case.
               Assert.Equal("8 8 4 2 2 2 2 0 28", Conteggi())

               ' A coefficient 2 for G1 doubles its values; a coefficient equal to G1's γmin/γmax ratio
               ' makes no combination identical to another
               Main.DataGridView_gruppi.CurrentCell = Main.DataGridView_gruppi(1, 0)
               Rispondi(Of COMB.def_gruppi)(Sub(d)
                                                d.ListBox2.SelectedItem = "G1"
                                                d.TextBox2.Text = "2"
                                                d.Button3.PerformClick()
                                                d.OK_Button.PerformClick()
                                            End Sub)
               Main.Button11.PerformClick()
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         ' G1's 1.3 in STR row 1 becomes 1.3 × 2 = 2.6, and
                                                         ' its 1.0 in QP row 0 becomes 2.0.
                                                         Assert.Equal(2.6, d.DataGridView_COMB_STR.Rows(1).Cells(3).Value)
                                                         Assert.Equal(2.0, d.DataGridView_COMB_QP.Rows(0).Cells(3).Value)
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.ToolStripButton7.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub Carichi_eccezionali_e_gruppi_senza_principale()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("A1", 0, 17)
               Aggiungi_carico("A2", 0, 18)
               Aggiungi_gruppo("Gruppo1", "G1", "Q1", "A1", "A2")
               Aggiungi_gruppo("Gruppo2", "G1")
               ' Gruppo2: G1 alone, with no leading action; Gruppo1 has no seismic load
               Assert.Equal("4 4 2 3 2 2 0 2 19", Conteggi())
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         ' When A2 leads, A1 is 0, so exceptional loads never
                                                         ' enter a row together.
                                                         Assert.Equal({"ECC 2", "Gruppo1", "A2", 1.0, 0.3, 0.0, 1.0}, Celle(d.DataGridView_COMB_ECC.Rows(1)))
                                                         ' A group with no variable load still gets STR rows,
                                                         ' with "-" as the leading load and 0 for every load
                                                         ' outside the group.
                                                         Assert.Equal({"STR 4", "Gruppo2", "-", 1.3, 0.0, 0.0, 0.0}, Celle(d.DataGridView_COMB_STR.Rows(3)))
                                                         d.OK_Button.PerformClick()
                                                     End Sub)
               Main.ToolStripButton7.PerformClick()
           End Sub)
    End Sub

End Class
