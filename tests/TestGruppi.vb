''' <summary>
''' Exercises groups in the main window through the def_gruppi dialog: adding one with a per-load
''' coefficient, renaming it and changing its members, moving it up and down and deleting it. After
''' each step it checks the group grid, the group names shown per load in column 5 of the load grid,
''' and Tables(1) of the group archive, where a load's coefficient sits one row below the load's
''' position, in the group's column. A second test walks through the refusals for no loads, no name,
''' no members and an asterisk in the name.
''' </summary>
Public Class TestGruppi

    <Fact>
    Public Sub Aggiungi_con_coefficiente_modifica_sposta_ed_elimina_un_gruppo()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Rispondi(Of COMB.def_gruppi)(Sub(d)
                                                d.TextBox_nome_gruppo.Text = "Solai"
                                                ' Button6 puts every defined load into the group,
                                                ' here G1 and Q1.
                                                d.Button6.PerformClick()
                                                d.ListBox2.SelectedItem = "Q1"
                                                d.TextBox2.Text = "1.5"
                                                ' Button3 stores TextBox2 as the coefficient of the
                                                ' member selected in ListBox2.
                                                d.Button3.PerformClick()
                                                d.OK_Button.PerformClick()
                                            End Sub)
               Main.Button10.PerformClick()
               Assert.Equal("G1, Q1, ", Main.DataGridView_gruppi(2, 0).Value)
               Assert.Equal("Solai, ", Main.DataGridView_carichi(5, 1).Value)
               ' Q1 is load 1 and Solai is group 0, so the 1.5 sits in row 2, column 0.
               Assert.Equal("1.5", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(0))
               Aggiungi_gruppo("Vento", "Q1")

               ' Modifica: Vento is renamed Tetto, Q1 takes 2 and G1 comes in; each pick moves from a
               ' pick in the other list
               Main.DataGridView_gruppi.CurrentCell = Main.DataGridView_gruppi(1, 1)
               Rispondi(Of COMB.def_gruppi)(Sub(d)
                                                d.TextBox_nome_gruppo.Text = "Tetto"
                                                d.ListBox1.SelectedItem = "G1"
                                                d.ListBox2.SelectedItem = "Q1"
                                                d.TextBox2.Text = "2"
                                                d.Button3.PerformClick()
                                                d.ListBox2.SelectedItem = "Q1"
                                                d.ListBox1.SelectedItem = "G1"
                                                ' Button1 moves the load picked in ListBox1, G1,
                                                ' into the group.
                                                d.Button1.PerformClick()
                                                d.OK_Button.PerformClick()
                                            End Sub)
               Main.Button11.PerformClick()
               Assert.Equal("Tetto", Main.DataGridView_gruppi(1, 1).Value)
               ' G1 now belongs to both groups, listed in group order.
               Assert.Equal("Solai, Tetto, ", Main.DataGridView_carichi(5, 0).Value)

               ' Su: Tetto goes first, with its coefficients and analyses
               Main.DataSet_archivio_analisi.Tables(0).Rows(1).Item(7) = 0
               Main.DataGridView_gruppi.CurrentCell = Main.DataGridView_gruppi(1, 1)
               Main.Button16.PerformClick()
               Assert.Equal("Tetto", Main.DataGridView_gruppi(1, 0).Value)
               ' After Su the group columns swap: Q1's row 2 holds Tetto's 2 in column 0 and
               ' Solai's 1.5 in column 1.
               Assert.Equal("2", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(0))
               Assert.Equal("1.5", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(1))
               Assert.Equal("0", Main.DataSet_archivio_analisi.Tables(0).Rows(0).Item(7))
               ' Giù: back again
               Main.DataGridView_gruppi.CurrentCell = Main.DataGridView_gruppi(1, 0)
               Main.Button15.PerformClick()
               Assert.Equal("Solai", Main.DataGridView_gruppi(1, 0).Value)
               Assert.Equal("1.5", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(0))

               ' Elimina Solai: Tetto keeps its own coefficients
               Main.DataGridView_gruppi.CurrentCell = Main.DataGridView_gruppi(1, 0)
               ' Deleting Solai shifts Tetto into column 0 with its 2 unchanged, and Q1, row 1 of
               ' the load grid, now lists Tetto alone.
               Main.Button12.PerformClick()
               Assert.Equal(1, Main.DataGridView_gruppi.Rows.Count)
               Assert.Equal("Tetto", Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(0))
               Assert.Equal("2", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(0))
               Assert.Equal("Tetto, ", Main.DataGridView_carichi(5, 1).Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub Un_gruppo_senza_nome_o_senza_carichi_e_rifiutato()
        UI(Sub()
               Nuovo_progetto()
               ' With no loads defined, the add button gives a message instead of the dialog.
               Conferma()
               Main.Button10.PerformClick()
               Aggiungi_carico("G1", 0, 0)
               ' "" with Button6 lacks a name, "Solai" without Button6 lacks members, and "A*B"
               ' with Button6 has the asterisk; each case queues the dialog, the message answer
               ' and Cancel_Button.
               For Each nome In {"", "Solai", "A*B"}
                   Dim n = nome
                   Rispondi(Of COMB.def_gruppi)(Sub(d)
                                                    d.TextBox_nome_gruppo.Text = n
                                                    If n <> "Solai" Then d.Button6.PerformClick()
                                                    d.OK_Button.PerformClick()
                                                End Sub)
                   Conferma()
                   Rispondi(Of COMB.def_gruppi)(Sub(d) d.Cancel_Button.PerformClick())
                   Main.Button10.PerformClick()
               Next
               Assert.Equal({"Nessun carico definito", "Nome del gruppo non definito", "Nessun carico assegnato al gruppo",
                             "Non è possibile utilizzare il simbolo * nel nome del gruppo"}, Messaggi)
               ' Zero columns shows that no attempt left a group behind.
               Assert.Equal(0, Main.DataSet_archivio_gruppi.Tables(0).Columns.Count)
           End Sub)
    End Sub

End Class
