Public Class TestVincoli

    ''' <summary>Selects the two loads and the relation in def_Vincoli.</summary>
    Private Sub Scegli(ByVal d As COMB.def_Vincoli, ByVal carico1 As Integer, ByVal vincolo As Integer, ByVal carico2 As Integer)
        DirectCast(d.Controls.Find("ComboBox_carico1", True)(0), ComboBox).SelectedIndex = carico1
        d.ComboBox_vincolo.SelectedIndex = vincolo
        d.ComboBox_carico2.SelectedIndex = carico2
    End Sub

    <Fact>
    Public Sub Definisci_modifica_ed_elimina_vincoli()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 10)
               Rispondi(Of COMB.def_Vincoli)(Sub(d)
                                                 Scegli(d, 0, 0, 1)
                                                 d.Button_add_vincolo.PerformClick()
                                                 Scegli(d, 1, 0, 2)
                                                 d.Button_add_vincolo.PerformClick()
                                                 ' the second one becomes Discorde
                                                 d.DataGridView_vincoli.CurrentCell = d.DataGridView_vincoli(0, 1)
                                                 Scegli(d, 1, 1, 2)
                                                 d.Button_modifica_vincolo.PerformClick()
                                                 d.OK_Button.PerformClick()
                                             End Sub)
               Main.Button14.PerformClick()
               Assert.Equal(2, Main.DataGridView_vincoli.Rows.Count)
               Assert.Equal("Discorde", Main.DataGridView_vincoli(1, 1).Value)
               Assert.Equal("G1, Q2, ", Main.DataGridView_carichi(6, 1).Value)
               Assert.Equal("-1", Main.DataSet_archivio_vincoli.Tables(0).Rows(2).Item(1))

               Rispondi(Of COMB.def_Vincoli)(Sub(d)
                                                 d.DataGridView_vincoli.CurrentCell = d.DataGridView_vincoli(0, 0)
                                                 d.Button_delete_vincolo.PerformClick()
                                                 d.OK_Button.PerformClick()
                                             End Sub)
               Main.Button14.PerformClick()
               Assert.Equal(1, Main.DataGridView_vincoli.Rows.Count)
               Assert.Equal("-", Main.DataGridView_carichi(6, 0).Value)
               Assert.Equal("", Main.DataSet_archivio_vincoli.Tables(0).Rows(1).Item(0))
           End Sub)
    End Sub

    <Fact>
    Public Sub Vincoli_non_validi_sono_rifiutati()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Conferma()
               Main.Button14.PerformClick()
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 10)
               Rispondi(Of COMB.def_Vincoli)(Sub(d)
                                                 Scegli(d, 0, 0, 0)
                                                 d.Button_add_vincolo.PerformClick()
                                             End Sub)
               Conferma()
               Rispondi(Of COMB.def_Vincoli)(Sub(d)
                                                 Scegli(d, 0, 0, 1)
                                                 d.Button_add_vincolo.PerformClick()
                                                 Scegli(d, 1, 0, 2)
                                                 d.Button_add_vincolo.PerformClick()
                                                 Scegli(d, 1, 1, 0)
                                                 d.Button_add_vincolo.PerformClick()
                                             End Sub)
               Conferma()
               Rispondi(Of COMB.def_Vincoli)(Sub(d)
                                                 Scegli(d, 0, 1, 2)
                                                 d.Button_add_vincolo.PerformClick()
                                             End Sub)
               Conferma()
               Rispondi(Of COMB.def_Vincoli)(Sub(d) d.OK_Button.PerformClick())
               Main.Button14.PerformClick()
               Assert.Equal({"Per definire un vincolo sono necessari 2 carichi", "Vincolo non applicabile a se stesso",
                             "Vincolo tra i due carichi già definito", "I due carichi non possono avere una relazione di tipo discorde"}, Messaggi)
               Assert.Equal(2, Main.DataGridView_vincoli.Rows.Count)
           End Sub)
    End Sub

End Class
