Imports System.Reflection

Public Class TestMain

    ''' <summary>
    ''' The project is a copy of esempio.cmb passed on the command line, while an empty second file
    ''' is put in the open dialog, so the test can tell which path is used for loading and saving.
    ''' </summary>
    <Fact>
    Public Sub Avvio_con_un_progetto_sulla_riga_di_comando()
        Dim progetto = File_temporaneo(".cmb"), altro = File_temporaneo(".cmb")
        IO.File.Copy(Dati("esempio.cmb"), progetto)
        IO.File.WriteAllText(altro, "")
        UI(Sub()
               Nuovo_progetto()
               Main.OpenFileDialog1.FileName = altro
               Riga_di_comando(progetto)
               ' The handler of the main window's Load event, as at the program's start.
               GetType(COMB.Main).GetMethod("Main_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {Main, EventArgs.Empty})
               Riga_di_comando()

               Assert.True(Main.Height > 650)
               ' The value is computed as a Double and rounded on assignment, half to even: with
               ' Height 703, 602 / 4 = 150.5 becomes 150.
               Dim quarto As Integer = (Main.Height - 101) / 4
               For riga = 0 To 3
                   Assert.Equal(quarto, CInt(Main.TableLayoutPanel1.RowStyles(riga).Height))
               Next
               Assert.Equal(5, Main.DataGridView_carichi.Rows.Count)
               Assert.Equal("Q2", Main.DataGridView_carichi(1, 3).Value)
               Assert.Equal("Gruppo1", Main.DataGridView_gruppi(1, 0).Value)
               Assert.Equal("16 16 8 2 3 4 2 0 51", Conteggi())

               ' Salva rewrites the project that was opened
               Assert.Equal("COMB 1.0 - " & progetto, Main.Text)
               ' The project is emptied first, so the final compare proves that Salva wrote the
               ' project again to the command-line path and not to the dialog's file.
               IO.File.WriteAllText(progetto, "")
               Main.SalvaToolStripButton.PerformClick()
           End Sub)
        Assert.Equal(IO.File.ReadAllText(Dati("esempio.cmb")), IO.File.ReadAllText(progetto))
        Assert.Equal("", IO.File.ReadAllText(altro))
        IO.File.Delete(progetto)
        IO.File.Delete(altro)
    End Sub

End Class
