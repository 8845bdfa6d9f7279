Imports System.Drawing.Printing

Public Class TestStampa

    ''' <summary>Renders Main.PrintDocument1 with a preview controller (no printer): the page count.</summary>
    Private Function Pagine() As Integer
        Dim controllore As New PreviewPrintController()
        Main.PrintDocument1.PrintController = controllore
        Main.PrintDocument1.Print()
        Return controllore.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub Anteprima_del_progetto_e_di_una_tabella_delle_combinazioni()
        UI(Sub()
               Main.DataSet_archivio_dati.Tables(0).Rows.Clear()
               Nuovo_progetto()
               COMB.Module_Open_Save.Aprifile(Dati("esempio.cmb"))
               Aggiungi_gruppo("Gruppo2", "G1", "Q1", "Q2")

               ' A short page, so that the project takes several pages
               Dim margini = Main.PrintDocument1.DefaultPageSettings.Margins
               Main.PrintDocument1.DefaultPageSettings.Margins = New Margins(50, 50, 50, Main.PrintDocument1.DefaultPageSettings.Bounds.Height - 350)
               Dim progetto, di_nuovo, senza_vincoli As Integer
               Rispondi(Of COMB.Dialog_Print_Preview)(Sub(d)
                                                          Assert.True(d.GroupBox4.Visible)
                                                          progetto = Pagine()
                                                          Assert.Equal("di " & progetto, d.Label2.Text)
                                                          di_nuovo = Pagine()
                                                          d.CheckBox_Vincoli.Checked = False
                                                          d.CheckBox_Combinazioni.Checked = False
                                                          senza_vincoli = Pagine()
                                                          d.CheckBox_Vincoli.Checked = True
                                                          d.CheckBox_Combinazioni.Checked = True
                                                          d.Close()
                                                      End Sub)
               Main.AnteprimadistampaToolStripMenuItem.PerformClick()
               Assert.Equal(progetto, di_nuovo)
               Assert.True(senza_vincoli < progetto)
               Main.PrintDocument1.DefaultPageSettings.Margins = margini

               ' The STR table, two load columns per page: three slices of the five loads
               Dim tabella As Integer
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         d.TabControl1.SelectedIndex = 1
                                                         d.Button_stampa.PerformClick()
                                                         d.Close()
                                                     End Sub)
               Rispondi(Of COMB.Dialog_Print_Preview)(Sub(d)
                                                          Assert.False(d.GroupBox4.Visible)
                                                          Assert.Equal(5, d.NumericUpDown3.Value)
                                                          d.NumericUpDown1.Value = 2
                                                          tabella = Pagine()
                                                          d.Close()
                                                      End Sub)
               Main.ToolStripButton7.PerformClick()
               Assert.Equal(3, tabella)
           End Sub)
    End Sub

End Class
