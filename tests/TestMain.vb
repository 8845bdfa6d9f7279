Imports System.Reflection

Public Class TestMain

    <Fact>
    Public Sub Avvio_con_un_progetto_sulla_riga_di_comando()
        UI(Sub()
               Nuovo_progetto()
               Riga_di_comando(Dati("esempio.cmb"))
               ' The handler of the main window's Load event, as at the program's start.
               GetType(COMB.Main).GetMethod("Main_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {Main, EventArgs.Empty})
               Riga_di_comando()

               Assert.True(Main.Height > 650)
               Dim quarto As Integer = (Main.Height - 101) / 4
               For riga = 0 To 3
                   Assert.Equal(quarto, CInt(Main.TableLayoutPanel1.RowStyles(riga).Height))
               Next
               Assert.Equal(5, Main.DataGridView_carichi.Rows.Count)
               Assert.Equal("Q2", Main.DataGridView_carichi(1, 3).Value)
               Assert.Equal("Gruppo1", Main.DataGridView_gruppi(1, 0).Value)
               Assert.Equal("16 16 8 2 3 4 2 0 51", Conteggi())
           End Sub)
    End Sub

End Class
