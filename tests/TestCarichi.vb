''' <summary>
''' Drives the load list of the main window: a load is added, edited through the def_Load dialog,
''' moved up and down and deleted, and the load archive and grid are checked after each step. Two
''' more tests feed in a sixth load or bad dialog input and compare the collected message texts,
''' then check that the archive row count did not grow.
''' </summary>
Public Class TestCarichi

    <Fact>
    Public Sub Aggiungi_modifica_sposta_ed_elimina_un_carico()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               ' The third argument of Aggiungi_carico picks the load's defaults, stored as
               ' strings; for 2, columns 7, 10 and 23 read 1.5, 0.7 and 1.
               Assert.Equal("1.5", Main.DataSet_archivio_carichi.Tables(0).Rows(1).Item(7))
               Assert.Equal("0.7", Main.DataSet_archivio_carichi.Tables(0).Rows(1).Item(10))
               Assert.Equal("1", Main.DataSet_archivio_carichi.Tables(0).Rows(1).Item(23))

               ' Modifica: Q1 becomes Neve
               Main.DataGridView_carichi.CurrentCell = Main.DataGridView_carichi(1, 1)
               ' The dialog's actions are registered before Button2 opens def_Load on the selected
               ' row; Button1 confirms the new name.
               Rispondi(Of COMB.def_Load)(Sub(d)
                                              d.TextBox_nome_carico.Text = "Neve"
                                              d.Button1.PerformClick()
                                          End Sub)
               Main.Button2.PerformClick()
               Assert.Equal("Neve", Main.DataGridView_carichi(1, 1).Value)

               ' Su: Neve goes first
               Main.DataGridView_carichi.CurrentCell = Main.DataGridView_carichi(1, 1)
               ' Su moves row 1 to row 0 in both the archive and the grid, and Giù at 106 moves it
               ' back.
               Main.Button4.PerformClick()
               Assert.Equal("Neve", Main.DataSet_archivio_carichi.Tables(0).Rows(0).Item(0))
               Assert.Equal("Neve", Main.DataGridView_carichi(1, 0).Value)
               ' Giù: back to second
               Main.DataGridView_carichi.CurrentCell = Main.DataGridView_carichi(1, 0)
               Main.Button5.PerformClick()
               Assert.Equal("G1", Main.DataGridView_carichi(1, 0).Value)

               ' Elimina the first load
               Main.DataGridView_carichi.CurrentCell = Main.DataGridView_carichi(1, 0)
               ' Deleting row 0 removes G1, and Neve takes its place as the only row.
               Main.Button3.PerformClick()
               Assert.Equal(1, Main.DataSet_archivio_carichi.Tables(0).Rows.Count)
               Assert.Equal("Neve", Main.DataGridView_carichi(1, 0).Value)
           End Sub)
    End Sub

    <Fact>
    Public Sub Il_sesto_carico_e_rifiutato()
        UI(Sub()
               Nuovo_progetto()
               For i = 1 To 5
                   Aggiungi_carico("C" & i, 0, 0)
               Next
               ' The answer to the expected message box is queued before the click that raises it.
               Conferma()
               Main.Button1.PerformClick()
               Assert.Equal({"Questa versione del software è limitata ad un massimo di 5 carichi"}, Messaggi)
               Assert.Equal(5, Main.DataSet_archivio_carichi.Tables(0).Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub Nome_e_coefficienti_non_validi_sono_rifiutati()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               ' Each pair is a name and an EQU coefficient: an empty name, "g1", which clashes
               ' with G1 despite the different case, a name with an asterisk, and the non-numeric
               ' "uno".
               For Each prova In {({"", "0.9"}), ({"g1", "0.9"}), ({"G*2", "0.9"}), ({"G2", "uno"})}
                   Dim nome = prova(0), coefficiente = prova(1)
                   Rispondi(Of COMB.def_Load)(Sub(d)
                                                  d.TextBox_nome_carico.Text = nome
                                                  d.TextBox_EQU0.Text = coefficiente
                                                  d.Button1.PerformClick()
                                              End Sub)
                   ' The answers are queued in the order the windows appear: the filled dialog,
                   ' the error message, then Button2 on def_Load.
                   Conferma()
                   Rispondi(Of COMB.def_Load)(Sub(d) d.Button2.PerformClick())
                   Main.Button1.PerformClick()
               Next
               ' One message per case, in the order of the cases.
               Assert.Equal({"Nome del carico assente", "Nome del carico esistente",
                             "Non è possibile utilizzare il simbolo * nel nome del carico", "Coefficiente EQU - favorevole errato"}, Messaggi)
               Assert.Equal(1, Main.DataSet_archivio_carichi.Tables(0).Rows.Count)
           End Sub)
    End Sub

End Class
