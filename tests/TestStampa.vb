Imports System.Drawing.Printing

Public Class TestStampa

    ''' <summary>Renders Main.PrintDocument1 with a preview controller (no printer): the page count.</summary>
    Private Function Pagine() As Integer
        ' Each call puts a new PreviewPrintController on PrintDocument1, which stays there
        ' afterwards. Print runs the page events into images, one GetPreviewPageInfo entry per
        ' page.
        Dim controllore As New PreviewPrintController()
        Main.PrintDocument1.PrintController = controllore
        Main.PrintDocument1.Print()
        Return controllore.GetPreviewPageInfo().Length
    End Function

    ''' <summary>The pixels of a bitmap, row by row (white is -1).</summary>
    Private Function Pixel(ByVal immagine As Drawing.Bitmap) As Integer()
        ' Format32bppArgb stores four bytes a pixel, so rows lie end to end and width × height
        ' integers hold the whole image. Each integer reads as ARGB, making opaque white -1.
        Dim dati = immagine.LockBits(New Drawing.Rectangle(0, 0, immagine.Width, immagine.Height), Drawing.Imaging.ImageLockMode.ReadOnly, Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim valori(immagine.Width * immagine.Height - 1) As Integer
        Runtime.InteropServices.Marshal.Copy(dati.Scan0, valori, 0, valori.Length)
        immagine.UnlockBits(dati)
        Return valori
    End Function

    ''' <summary>
    ''' The places (page, y) where a text drawn at (x, y) as disegna draws it at (0, 0) stands on the
    ''' pages with a clean ground of a few pixels to its right and below it.
    ''' </summary>
    Private Function Posizioni(ByVal pagine As Drawing.Bitmap(), ByVal x As Integer, ByVal disegna As Action(Of Drawing.Graphics)) As List(Of Tuple(Of Integer, Integer))
        Dim modello As New Drawing.Bitmap(400, 40)
        Using g = Drawing.Graphics.FromImage(modello)
            g.Clear(Drawing.Color.White)
            disegna(g)
        End Using
        Dim m = Pixel(modello)
        Dim scuri = Enumerable.Range(0, m.Length).Where(Function(i) m(i) <> -1).ToList()
        ' The window spans the dark pixels plus 10 columns right of them and 3 rows below, which
        ' must match the white template on the page too. Index i is column i Mod 400, row i \ 400,
        ' so 805 is row 2, column 5. A template with nothing dark makes Max throw.
        Dim larghezza = scuri.Max(Function(i) i Mod 400) + 10, altezza = scuri.Max(Function(i) i \ 400) + 3
        ' Dark pixels come first, so a wrong position usually fails on the first comparisons and
        ' All stops early.
        Dim ordine = scuri.Concat(Enumerable.Range(0, m.Length).Except(scuri)).Where(Function(i) i Mod 400 < larghezza AndAlso i \ 400 < altezza).ToArray()
        Dim trovati As New List(Of Tuple(Of Integer, Integer))
        For p = 0 To pagine.Length - 1
            Dim l = pagine(p).Width, pagina = Pixel(pagine(p))
            ' Only column x is tried, at every height that keeps the window inside the page.
            For y = 0 To pagine(p).Height - altezza
                Dim y0 = y
                If ordine.All(Function(i) pagina((y0 + i \ 400) * l + x + i Mod 400) = m(i)) Then trovati.Add(Tuple.Create(p, y))
            Next
        Next
        Return trovati
    End Function

    <Fact>
    Public Sub Un_progetto_lungo_prosegue_nelle_pagine_seguenti()
        ' 40 groups with every analysis: the sections take more than one page
        Dim testo = IO.File.ReadAllText(Dati("esempio.cmb"))
        ' Both lines must appear in the sample exactly as written; otherwise Replace changes
        ' nothing and the project keeps one group.
        testo = testo.Replace("1*Gruppo1*1*1*1*1*1*", String.Join(vbCrLf, Enumerable.Range(1, 40).Select(Function(i) i & "*Gruppo" & i & "*1*1*1*1*1*")))
        testo = testo.Replace("1*1*1*1*1*1*1*1*1*", String.Join(vbCrLf, Enumerable.Range(1, 40).Select(Function(i) i & "*1*1*1*1*1*1*1*1*")))
        Dim file = File_temporaneo(".cmb")
        IO.File.WriteAllText(file, testo)
        UI(Sub()
               Nuovo_progetto()
               COMB.Module_Open_Save.Aprifile(file)
               Rispondi(Of COMB.Dialog_Print_Preview)(Sub(d)
                                                          Dim controllore As New PreviewPrintController()
                                                          Main.PrintDocument1.PrintController = controllore
                                                          Main.PrintDocument1.Print()
                                                          ' The pages are rendered again inside the open
                                                          ' preview to get their images, and the page label
                                                          ' must show the same total.
                                                          Dim pagine = controllore.GetPreviewPageInfo().Select(Function(p) CType(p.Image, Drawing.Bitmap)).ToArray()
                                                          Assert.True(pagine.Length > 1)
                                                          Assert.Equal("di " & pagine.Length, d.Label2.Text)
                                                          Dim sinistra = Main.PrintDocument1.DefaultPageSettings.Margins.Left
                                                          Dim titolo As New Drawing.Font("Microsoft Sans Serif", 9, Drawing.FontStyle.Italic)
                                                          ' Each heading once, clear of anything else, in the order of the sections
                                                          Dim titoli = {"Carichi", "Origini", "Gruppi", "Vincoli", "Analisi", "Combinazioni"}.Select(
                                                              Function(t) Posizioni(pagine, sinistra + 10, Sub(g) g.DrawString(t, titolo, Drawing.Brushes.Black, 0, 0))).ToArray()
                                                          Assert.All(titoli, Sub(t) Assert.Single(t))
                                                          ' Page × 10000 + y turns each place into one
                                                          ' sortable number, page first: page 1 at y 120 gives
                                                          ' 10120, after page 0 at y 900.
                                                          Dim luoghi = titoli.Select(Function(t) t(0).Item1 * 10000 + t(0).Item2).ToArray()
                                                          Assert.Equal(luoghi.OrderBy(Function(v) v), luoghi)
                                                          ' Nothing reaches the footer
                                                          Dim margini = Main.PrintDocument1.DefaultPageSettings.Margins
                                                          For Each p In pagine
                                                              ' On every page a band four pixels high, from 19 to
                                                              ' 16 above the bottom margin, must be white between
                                                              ' the margins: a page 1100 high with a bottom margin
                                                              ' of 100 gives rows 981 to 984.
                                                              For y = p.Height - margini.Bottom - 19 To p.Height - margini.Bottom - 16
                                                                  For x = sinistra To p.Width - margini.Right
                                                                      Assert.Equal(-1, p.GetPixel(x, y).ToArgb())
                                                                  Next
                                                              Next
                                                          Next
                                                          ' The last line of the combination summary ends the last page
                                                          Dim fine = Posizioni(pagine, sinistra, Sub(g) g.DrawString("Totale combinazioni", New Drawing.Font("Microsoft Sans Serif", 6), Drawing.Brushes.Black, New Drawing.Rectangle(0, 0, 170, 15)))
                                                          Assert.Equal(pagine.Length - 1, Assert.Single(fine).Item1)
                                                          d.Close()
                                                      End Sub)
               Main.AnteprimadistampaToolStripMenuItem.PerformClick()
           End Sub)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub Anteprima_del_progetto_e_di_una_tabella_delle_combinazioni()
        UI(Sub()
               Main.DataSet_archivio_dati.Tables(0).Rows.Clear()
               Nuovo_progetto()
               COMB.Module_Open_Save.Aprifile(Dati("esempio.cmb"))
               Aggiungi_gruppo("Gruppo2", "G1", "Q1", "Q2")

               ' A short page, so that the project takes several pages
               Dim margini = Main.PrintDocument1.DefaultPageSettings.Margins
               ' The bottom margin leaves a text area from 50 to 350 down the page: with Bounds
               ' 1100 high in hundredths of an inch, the bottom margin is 750.
               Main.PrintDocument1.DefaultPageSettings.Margins = New Margins(50, 50, 50, Main.PrintDocument1.DefaultPageSettings.Bounds.Height - 350)
               Dim progetto, di_nuovo, senza_vincoli As Integer
               Rispondi(Of COMB.Dialog_Print_Preview)(Sub(d)
                                                          Assert.True(d.GroupBox4.Visible)
                                                          ' Rendering twice must give the same count, so each
                                                          ' print starts again from the first page.
                                                          progetto = Pagine()
                                                          Assert.Equal("di " & progetto, d.Label2.Text)
                                                          di_nuovo = Pagine()
                                                          ' Leaving out the constraints and the combinations
                                                          ' must shorten the printout; both boxes are checked
                                                          ' again before closing.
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

               ' After Stampa the preview still previews
               Rispondi(Sub(f) CType(f.AcceptButton, Button).PerformClick())
               Main.StampaToolStripButton.PerformClick()
               Rispondi(Of COMB.Dialog_Print_Preview)(Sub(d)
                                                          Application.DoEvents()
                                                          Assert.True(Main.PrintDocument1.PrintController.IsPreview)
                                                          d.Close()
                                                      End Sub)
               Main.ToolStripMenuItem1.PerformClick()

               ' The STR table, two load columns per page: three slices of the five loads
               Dim tabella As Integer
               ' Both answers are set up before the single click below: the first for the
               ' combinations window, whose print button on tab 1 brings up the preview that the
               ' second answers.
               Rispondi(Of COMB.Dialog_Combinazioni)(Sub(d)
                                                         d.TabControl1.SelectedIndex = 1
                                                         d.Button_stampa.PerformClick()
                                                         d.Close()
                                                     End Sub)
               Rispondi(Of COMB.Dialog_Print_Preview)(Sub(d)
                                                          Assert.False(d.GroupBox4.Visible)
                                                          ' NumericUpDown3 shows the five loads;
                                                          ' NumericUpDown1 is set to 2 before rendering.
                                                          Assert.Equal(5, d.NumericUpDown3.Value)
                                                          d.NumericUpDown1.Value = 2
                                                          tabella = Pagine()
                                                          d.Close()
                                                      End Sub)
               Main.ToolStripButton7.PerformClick()
               ' tabella is only set inside the answer, so it is read once the click has returned.
               Assert.Equal(3, tabella)
           End Sub)
    End Sub

End Class
