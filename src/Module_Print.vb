' Draws two multi-page printouts on PrintPageEventArgs pages. The first covers the project's
' tables and a summary of combination counts. The second covers the load-combination grid of the
' selected tab, cut into blocks of columns. A page handler, stampa or stampa_combinazioni, runs
' once per page: it draws the frame and footer through cornice_stampa, then asks each table to
' print from the row after the last one it finished. All progress lives in module fields: coord_y
' is the running vertical pen position shared by every routine, the riga_ fields hold the last row
' printed per table, the np_ fields the page a section began on, and indice decides HasMorePages.
' Option Compare Text makes the module's string comparisons text-based.
Option Compare Text

Module Module_Print

    ''' <summary>
    ''' Layout of the combination-grid printout: tipo_combinazioni picks the heading label,
    ''' righe_tabella_combinazioni_carichi is the row count of the selected grid, n_max_col_per_pag
    ''' the combination columns per block, n_col_tot the columns in the requested range and col_n_1
    ''' the first column of that range.
    ''' </summary>
    Dim n_pag_tot As Integer
    Dim tipo_combinazioni As Integer
    Dim righe_tabella_combinazioni_carichi As Integer
    Dim colonne_tabella_combinazioni_carichi As Integer
    Dim n_max_col_per_pag As Integer
    Dim n_col_tot As Integer
    Dim col_n_1 As Integer

    ''' <summary>
    ''' Current pen position in page pixels. coord_y is moved down by every heading, header row and
    ''' data row, and each page handler resets both at the start of a page.
    ''' </summary>
    Dim coord_x As Integer = 0
    Dim coord_y As Integer = 0
    ''' <summary>
    ''' Last row printed of each table, counted from 1, with 0 meaning nothing printed yet. The next
    ''' page resumes at this value plus one, and a table has ended when the value equals its row
    ''' count, or 20 for the fixed combinations summary.
    ''' </summary>
    Dim riga_carichi As Integer = 0
    Dim riga_origini As Integer = 0
    Dim riga_gruppi As Integer = 0
    Dim riga_vincoli As Integer = 0
    Dim riga_analisi As Integer = 0
    Dim riga_combinazioni As Integer = 0
    Dim riga_tabella_combinazioni As Integer = 0
    ''' <summary>
    ''' Page number, counted from 1, on which each section's heading was drawn. A value of 0 means
    ''' the section has not started, so the heading is drawn only once and later pages continue the
    ''' table without it.
    ''' </summary>
    Dim np_carichi As Integer = 0
    Dim np_origini As Integer = 0
    Dim np_gruppi As Integer = 0
    Dim np_vincoli As Integer = 0
    Dim np_analisi As Integer = 0
    Dim np_combinazioni As Integer = 0
    Dim np_tabella_combinazioni As Integer = 0
    Dim n_righe As Integer = Main.DataGridView_carichi.RowCount
    ''' <summary>
    ''' Zero-based page counter, used for the footer number, the first-page title and the preview's
    ''' page label.
    ''' </summary>
    Dim n_pag As Integer = 0
    ''' <summary>
    ''' Column block that stampa_combinazioni is printing, counted from 0.
    ''' </summary>
    Dim n_tabelle_comb As Integer = 0
    ''' <summary>
    ''' In stampa this counts the sections that are finished, switched off or empty on the current
    ''' page, and is reset per page. In stampa_combinazioni it counts the column blocks finished so
    ''' far and is kept across pages. Each handler asks for another page while it is below its
    ''' target.
    ''' </summary>
    Dim indice As Integer = 0

    ''' <summary>
    ''' Draws the page frame and the footer line. The footer sits 15 px above the bottom margin,
    ''' which is why the table routines stop adding rows 20 px above that margin. pagina is
    ''' zero-based, so 0 prints Pag.1.
    ''' </summary>
    Public Sub cornice_stampa(ByVal document As System.Drawing.Printing.PrintDocument, _
                              ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                              ByVal pagina As Integer, ByVal descrizione As String)

        Dim filename As String = Module_Open_Save.get_filename()
        Dim pn As Pen
        Dim pn2 As Pen
        Dim f1 As Font

        pn = New Pen(Color.Black, 1)
        pn2 = New Pen(Color.Black, 2)

        'carica font
        f1 = New Font("Currier", 6, FontStyle.Regular)

        'calcola punti cornice
        Dim a1(1) As Point
        ' With only two points, DrawPolygon joins them there and back, giving a 1 px line along
        ' the top margin; a2 gives a 2 px line inset 4 px from the bottom corners.
        a1(0) = New Point(e.MarginBounds.Left, e.MarginBounds.Top)
        a1(1) = New Point(e.MarginBounds.Right, e.MarginBounds.Top)

        Dim a2(1) As Point
        a2(0) = New Point(e.MarginBounds.Right - 4, e.MarginBounds.Bottom - 4)
        a2(1) = New Point(e.MarginBounds.Left + 4, e.MarginBounds.Bottom - 4)

        'disegna cornice
        e.Graphics.DrawPolygon(pn, a1)
        e.Graphics.DrawPolygon(pn2, a2)

        'stampa nome file
        If filename <> "" Then
            ' Both footer texts start with the current date and time; the file name from
            ' get_filename is added only when it is not empty.
            e.Graphics.DrawString(Now & " - COMB 1.0 - " & filename & " - Pag." & pagina + 1, _
                            f1, Brushes.Black, e.MarginBounds.Left + 6, e.MarginBounds.Bottom - 15)
        Else
            e.Graphics.DrawString(Now & " - COMB 1.0 - Pag." & pagina + 1, _
                            f1, Brushes.Black, e.MarginBounds.Left + 6, e.MarginBounds.Bottom - 15)
        End If
        
        ' The pens and the font are created per call and released here; Brushes.Black is a shared
        ' system brush and is not released.
        pn.Dispose()
        pn2.Dispose()
        f1.Dispose()

    End Sub


    ''' <summary>
    ''' Places text given in model coordinates on the page. The point is shifted by midxy, scaled by
    ''' scala and measured from the origin x0, y0. Half of b and h and the deltax and deltay offsets
    ''' are then added. The y term is subtracted because page y grows downward while model y grows
    ''' upward.
    ''' </summary>
    Public Sub graph_testo_plt(coordx As Double, coordy As Double, b As Integer, h As Integer, _
                               x0 As Integer, y0 As Integer, e As Drawing.Printing.PrintPageEventArgs, _
                               scala As Double(), midxy As Double(), testo As String, _
                               carattere As String, dim_car As Integer, style As FontStyle, _
                               deltax As Integer, deltay As Integer, colore As Color)

        'calcola parametri sezione
        Dim SEZ_dim_rett(2) As Double
        SEZ_dim_rett(0) = b
        SEZ_dim_rett(1) = h
        Dim fm As New Font(carattere, dim_car, style)

        ' Example: x0 = 100, coordx = 5, midxy(0) = 3, scala(0) = 10, b = 40, deltax = 2 gives 100
        ' + 20 + 20 + 2 = 142. With y0 = 200, coordy = 5, midxy(1) = 3, scala(1) = 10, h = 40 and
        ' deltay = 0, y is 200 - 20 + 20 = 200.
        Dim coordx_testo As Double = x0 + (coordx - midxy(0)) * scala(0) + SEZ_dim_rett(0) / 2 + deltax
        Dim coordy_testo As Double = y0 - (coordy - midxy(1)) * scala(1) + SEZ_dim_rett(1) / 2 + deltay

        ' Only black, dark green and dark blue are drawn; any other colore leaves the text
        ' undrawn.
        If colore = Color.Black Then
            e.Graphics.DrawString(testo, fm, Brushes.Black, coordx_testo, coordy_testo)
        ElseIf colore = Color.DarkGreen Then
            e.Graphics.DrawString(testo, fm, Brushes.DarkGreen, coordx_testo, coordy_testo)
        ElseIf colore = Color.DarkBlue Then
            e.Graphics.DrawString(testo, fm, Brushes.DarkBlue, coordx_testo, coordy_testo)
        End If

    End Sub


    ''' <summary>
    ''' Lays out the loads table across the margin width and prints the rows that are left. It draws
    ''' the header row on every call, so each continuation page repeats it, then the data rows after
    ''' riga_carichi.
    ''' </summary>
    Public Sub print_tabella_carichi(e As Drawing.Printing.PrintPageEventArgs, ByVal PosY_iniziale As Integer)


        Dim larghezza_totale As Integer

        'rappresenta gli estremi della tabella
        larghezza_totale = e.MarginBounds.Right - e.MarginBounds.Left

        'calcola la larghezza delle colonne
        Dim larghezza_colonne() As Integer = New Integer(7) {}

        ' The seven fractions add up to 1, so the table fills the margin width; for 600 px the
        ' columns are 36, 84, 120, 180, 60, 60 and 60. Assigning to Integer rounds each width to
        ' whole pixels, and the eighth array slot is not used.
        larghezza_colonne(0) = 0.06 * larghezza_totale
        larghezza_colonne(1) = 0.14 * larghezza_totale
        larghezza_colonne(2) = 0.2 * larghezza_totale
        larghezza_colonne(3) = 0.3 * larghezza_totale
        larghezza_colonne(4) = 0.1 * larghezza_totale
        larghezza_colonne(5) = 0.1 * larghezza_totale
        larghezza_colonne(6) = 0.1 * larghezza_totale


        ' The else branch counts the table as ended when every row is already printed; stampa
        ' tests the same condition before calling, so from there only the first branch runs.
        If riga_carichi < Main.DataSet_archivio_carichi.Tables(0).Rows.Count Then
            'stampo la tabella
            print_tabella_carichi_titoli(e, larghezza_colonne)
            print_tabella_carichi_righe(e, larghezza_colonne, riga_carichi + 1)
        Else
            'se non ci sono righe da stampare, incremento l'indice
            indice += 1
        End If

    End Sub


    ''' <summary>
    ''' Draws the header row at coord_y from the first seven column headers of DataGridView_carichi,
    ''' filled slate gray with white centred text, then moves coord_y below it.
    ''' </summary>
    Public Sub print_tabella_carichi_titoli(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer)


        Dim cntrl2 As Control
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Bold)
        Dim sf As StringFormat
        Dim j As Integer
        Dim altezza_titolo As Integer
        Dim altezza(7) As Integer
        Dim x0 As Integer

        x0 = e.MarginBounds.Left


        'calcola l'altezza massima che serve per disegnare il titiolo
        For j = 1 To 7 Step 1
            ' The header height is the tallest of the seven: each header text goes into a new
            ' auto-sized Label with the bold 6 pt font, and its Height is read back.
            cntrl2 = New Label
            cntrl2.Text = Main.DataGridView_carichi.Columns(j - 1).HeaderText
            cntrl2.Font = f
            cntrl2.AutoSize = True
            cntrl2.Width = larghezza_celle(j - 1)
            altezza(j - 1) = cntrl2.Height
            If altezza(j - 1) > altezza_titolo Then altezza_titolo = altezza(j - 1)
        Next

        'disegna la riga del titolo
        For j = 1 To 7 Step 1
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Center

            'prima scrive i testi e poi diesegna le righe
            Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_titolo)
            e.Graphics.FillRectangle(Brushes.SlateGray, cell_rect)
            e.Graphics.DrawRectangle(Pens.Black, cell_rect)
            e.Graphics.DrawString(Main.DataGridView_carichi.Columns(j - 1).HeaderText, f, Brushes.WhiteSmoke, cell_rect, sf)

            'incrementa di uno spazio necessario per stampare la riga successiva
            x0 += larghezza_celle(j - 1)

        Next

        ' Advancing coord_y here puts the first data row directly under the header.
        coord_y += altezza_titolo
    End Sub


    ''' <summary>
    ''' Draws data rows from the 1-based row prima_riga until the rows run out or the next one would
    ''' pass the page limit. Cell texts come from DataGridView_carichi, while the number of rows
    ''' comes from the first table of DataSet_archivio_carichi, so the two are expected to hold the
    ''' same rows.
    ''' </summary>
    Public Sub print_tabella_carichi_righe(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer, ByVal prima_riga As Integer)


        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
        Dim sf As StringFormat
        Dim j As Integer
        Dim x0 As Integer

        Dim righe_totali As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        ' Both arrays are indexed by row number minus 1 and sized one past the row count, so every
        ' row up to righe_totali has a slot.
        Dim altezza_celle(,) As Integer = New Integer(righe_totali, 7) {}
        Dim altezza_righe(righe_totali) As Integer

        x0 = e.MarginBounds.Left

        'calcola l'altezza massima che serve per disegnare le righe
        For i = prima_riga To righe_totali Step 1
            ' Each cell is measured with the shared Dialog_supporto.Label1. Capping its width at
            ' the column width, with no height limit, and turning on AutoSize makes it wrap the
            ' text, so its Height plus 2 px is the height that cell needs. The tallest cell sets
            ' the row height, and only rows from prima_riga on are measured.
            For j = 1 To 7 Step 1
                Dialog_supporto.Label1.MaximumSize = New Size(larghezza_celle(j - 1), 0)
                Dialog_supporto.Label1.Text = Main.DataGridView_carichi.Item(j - 1, i - 1).Value
                Dialog_supporto.Label1.Font = f
                Dialog_supporto.Label1.AutoSize = True
                altezza_celle(i - 1, j - 1) = Dialog_supporto.Label1.Height + 2
                If altezza_celle(i - 1, j - 1) > altezza_righe(i - 1) Then altezza_righe(i - 1) = altezza_celle(i - 1, j - 1)
            Next
        Next

        'disegna le righe
        For k = prima_riga To righe_totali

            'se è superato il limite della pagina, allora esce
            If coord_y + altezza_righe(k - 1) > e.MarginBounds.Bottom - 20 Then
                ' A row is never split: the loop stops before a row that would end below 20 px
                ' above the bottom margin, and riga_carichi keeps the last row drawn. Example: a
                ' 1000 px bottom margin with coord_y at 970 and a 15 px row gives 985 > 980, so
                ' the row waits for the next page. The table has not ended, so stampa's indice
                ' checks keep later sections off this page.
                coord_y = e.MarginBounds.Top + 10
                Exit For
            End If

            For j = 1 To 7 Step 1
                sf = New StringFormat()
                sf.Alignment = StringAlignment.Near

                Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_righe(k - 1))

                ' Shading follows the absolute row number, so even rows stay light gray whichever
                ' row a page starts with.
                If k Mod 2 = 0 Then
                    e.Graphics.FillRectangle(Brushes.LightGray, cell_rect)
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_carichi.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                Else
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_carichi.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                End If

                x0 += larghezza_celle(j - 1)
            Next

            x0 = e.MarginBounds.Left
            coord_y += altezza_righe(k - 1)

            ' Recording each row as soon as it is drawn keeps riga_carichi right when the loop
            ' leaves early at the page limit.
            riga_carichi = k

        Next

    End Sub


    ''' <summary>
    ''' Origins table with three columns at 6, 14 and 80 percent of the width. The number of entries
    ''' is taken from Tables(0).Columns.Count of DataSet_archivio_origine, the same value that
    ''' stampa and print_tabella_origini_righe compare riga_origini with.
    ''' </summary>
    Public Sub print_tabella_origini(e As Drawing.Printing.PrintPageEventArgs, ByVal PosY_iniziale As Integer)


        Dim larghezza_totale As Integer

        'rappresenta gli estremi della tabella
        larghezza_totale = e.MarginBounds.Right - e.MarginBounds.Left

        'calcola la larghezza delle colonne
        Dim larghezza_colonne() As Integer = New Integer(3) {}
        ' For a 600 px width the three columns are 36, 84 and 480 px, with the fourth array slot
        ' unused.
        larghezza_colonne(0) = 0.06 * larghezza_totale
        larghezza_colonne(1) = 0.14 * larghezza_totale
        larghezza_colonne(2) = 0.8 * larghezza_totale

        ' The else branch counts the table as ended once riga_origini has reached the entry count.
        If riga_origini < Main.DataSet_archivio_origine.Tables(0).Columns.Count Then
            'stampo la tabella
            print_tabella_origini_titoli(e, larghezza_colonne)
            print_tabella_origini_righe(e, larghezza_colonne, riga_origini + 1)
        Else
            'se non ci sono righe da stampare, incremento l'indice
            indice += 1
        End If

    End Sub


    ''' <summary>
    ''' Header row for the three first columns of DataGridView_origine, measured and drawn as for
    ''' the loads table, with coord_y then moved below it.
    ''' </summary>
    Public Sub print_tabella_origini_titoli(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer)


        Dim cntrl2 As Control
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Bold)
        Dim sf As StringFormat
        Dim j As Integer
        Dim altezza_titolo As Integer
        Dim altezza(3) As Integer
        Dim x0 As Integer

        x0 = e.MarginBounds.Left


        'calcola l'altezza massima che serve per disegnare il titiolo
        For j = 1 To 3 Step 1
            ' A new Label with the bold font is auto-sized around each header text, and the
            ' tallest Height becomes the header height.
            cntrl2 = New Label
            cntrl2.Text = Main.DataGridView_origine.Columns(j - 1).HeaderText
            cntrl2.Font = f
            cntrl2.AutoSize = True
            cntrl2.Width = larghezza_celle(j - 1)
            altezza(j - 1) = cntrl2.Height
            If altezza(j - 1) > altezza_titolo Then altezza_titolo = altezza(j - 1)
        Next

        'disegna la riga del titolo
        For j = 1 To 3 Step 1
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Center

            'prima scrive i testi e poi diesegna le righe
            Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_titolo)
            e.Graphics.FillRectangle(Brushes.SlateGray, cell_rect)
            e.Graphics.DrawRectangle(Pens.Black, cell_rect)
            e.Graphics.DrawString(Main.DataGridView_origine.Columns(j - 1).HeaderText, f, Brushes.WhiteSmoke, cell_rect, sf)

            'incrementa di uno spazio necessario per stampare la riga successiva
            x0 += larghezza_celle(j - 1)

        Next

        coord_y += altezza_titolo
    End Sub


    ''' <summary>
    ''' Draws rows of DataGridView_origine from prima_riga up to the column count of
    ''' DataSet_archivio_origine's first table, with the same wrap measuring, page limit and
    ''' even-row shading as the loads rows.
    ''' </summary>
    Public Sub print_tabella_origini_righe(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer, ByVal prima_riga As Integer)

        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
        Dim sf As StringFormat
        Dim j As Integer
        Dim x0 As Integer

        ' Grid rows 1 through this count are read, so the grid must hold at least that many rows.
        Dim righe_totali As Integer = Main.DataSet_archivio_origine.Tables(0).Columns.Count
        Dim altezza_celle(,) As Integer = New Integer(righe_totali, 3) {}
        Dim altezza_righe(righe_totali) As Integer

        x0 = e.MarginBounds.Left

        'calcola l'altezza massima che serve per disegnare le righe
        For i = prima_riga To righe_totali Step 1
            ' Dialog_supporto.Label1 wraps each cell at its column width, and the cell height is
            ' its Height plus 2 px.
            For j = 1 To 3 Step 1
                Dialog_supporto.Label1.MaximumSize = New Size(larghezza_celle(j - 1), 0)
                Dialog_supporto.Label1.Text = Main.DataGridView_origine.Item(j - 1, i - 1).Value
                Dialog_supporto.Label1.Font = f
                Dialog_supporto.Label1.AutoSize = True
                altezza_celle(i - 1, j - 1) = Dialog_supporto.Label1.Height + 2
                If altezza_celle(i - 1, j - 1) > altezza_righe(i - 1) Then altezza_righe(i - 1) = altezza_celle(i - 1, j - 1)
            Next
        Next

        'disegna le righe
        For k = prima_riga To righe_totali

            'se è superato il limite della pagina, allora esce
            If coord_y + altezza_righe(k - 1) > e.MarginBounds.Bottom - 20 Then
                ' Moving coord_y near the top and leaving ends this page's part of the table;
                ' riga_origini still holds the last row drawn.
                coord_y = e.MarginBounds.Top + 10
                Exit For
            End If

            For j = 1 To 3 Step 1
                sf = New StringFormat()
                sf.Alignment = StringAlignment.Near

                Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_righe(k - 1))

                If k Mod 2 = 0 Then
                    e.Graphics.FillRectangle(Brushes.LightGray, cell_rect)
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_origine.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                Else
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_origine.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                End If

                x0 += larghezza_celle(j - 1)
            Next

            x0 = e.MarginBounds.Left
            coord_y += altezza_righe(k - 1)

            ' The next page resumes at riga_origini + 1.
            riga_origini = k

        Next

    End Sub


    ''' <summary>
    ''' Groups table with the same 6, 14 and 80 percent columns as the origins table. Its entry
    ''' count is the column count of DataSet_archivio_gruppi's first table, matching the checks in
    ''' stampa.
    ''' </summary>
    Public Sub print_tabella_gruppi(e As Drawing.Printing.PrintPageEventArgs, ByVal PosY_iniziale As Integer)


        Dim larghezza_totale As Integer

        'rappresenta gli estremi della tabella
        larghezza_totale = e.MarginBounds.Right - e.MarginBounds.Left

        'calcola la larghezza delle colonne
        Dim larghezza_colonne() As Integer = New Integer(3) {}
        ' For 600 px these give 36, 84 and 480 px.
        larghezza_colonne(0) = 0.06 * larghezza_totale
        larghezza_colonne(1) = 0.14 * larghezza_totale
        larghezza_colonne(2) = 0.8 * larghezza_totale

        ' The table counts as ended once riga_gruppi equals that count.
        If riga_gruppi < Main.DataSet_archivio_gruppi.Tables(0).Columns.Count Then
            'stampo la tabella
            print_tabella_gruppi_titoli(e, larghezza_colonne)
            print_tabella_gruppi_righe(e, larghezza_colonne, riga_gruppi + 1)
        Else
            'se non ci sono righe da stampare, incremento l'indice
            indice += 1
        End If

    End Sub


    ''' <summary>
    ''' Header row for the three first columns of DataGridView_gruppi, drawn at coord_y, which then
    ''' moves below it.
    ''' </summary>
    Public Sub print_tabella_gruppi_titoli(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer)


        Dim cntrl2 As Control
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Bold)
        Dim sf As StringFormat
        Dim altezza_titolo As Integer
        Dim altezza(3) As Integer
        Dim x0 As Integer

        x0 = e.MarginBounds.Left


        'calcola l'altezza massima che serve per disegnare il titiolo
        For j = 1 To 3 Step 1
            ' The height each header needs comes from an auto-sized Label with the bold 6 pt font.
            cntrl2 = New Label
            cntrl2.Text = Main.DataGridView_gruppi.Columns(j - 1).HeaderText
            cntrl2.Font = f
            cntrl2.AutoSize = True
            cntrl2.Width = larghezza_celle(j - 1)
            altezza(j - 1) = cntrl2.Height
            If altezza(j - 1) > altezza_titolo Then altezza_titolo = altezza(j - 1)
        Next

        'disegna la riga del titolo
        For j = 1 To 3 Step 1
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Center

            'prima scrive i testi e poi diesegna le righe
            Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_titolo)
            e.Graphics.FillRectangle(Brushes.SlateGray, cell_rect)
            e.Graphics.DrawRectangle(Pens.Black, cell_rect)
            e.Graphics.DrawString(Main.DataGridView_gruppi.Columns(j - 1).HeaderText, f, Brushes.WhiteSmoke, cell_rect, sf)

            'incrementa di uno spazio necessario per stampare la riga successiva
            x0 += larghezza_celle(j - 1)

        Next

        coord_y += altezza_titolo
    End Sub


    ''' <summary>
    ''' Draws rows of DataGridView_gruppi from prima_riga up to the column count of
    ''' DataSet_archivio_gruppi's first table, stopping before any row that would pass 20 px above
    ''' the bottom margin.
    ''' </summary>
    Public Sub print_tabella_gruppi_righe(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer, ByVal prima_riga As Integer)

        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
        Dim sf As StringFormat
        Dim x0 As Integer

        ' The arrays reserve one slot per row number up to this count.
        Dim righe_totali As Integer = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count
        Dim altezza_celle(,) As Integer = New Integer(righe_totali, 3) {}
        Dim altezza_righe(righe_totali) As Integer

        x0 = e.MarginBounds.Left

        'calcola l'altezza massima che serve per disegnare le righe
        For i = prima_riga To righe_totali Step 1
            For j = 1 To 3 Step 1
                ' Each cell's height is that of Dialog_supporto.Label1 wrapped at the column
                ' width, plus 2 px, and the tallest cell sets the row height.
                Dialog_supporto.Label1.MaximumSize = New Size(larghezza_celle(j - 1), 0)
                Dialog_supporto.Label1.Text = Main.DataGridView_gruppi.Item(j - 1, i - 1).Value
                Dialog_supporto.Label1.Font = f
                Dialog_supporto.Label1.AutoSize = True
                altezza_celle(i - 1, j - 1) = Dialog_supporto.Label1.Height + 2
                If altezza_celle(i - 1, j - 1) > altezza_righe(i - 1) Then altezza_righe(i - 1) = altezza_celle(i - 1, j - 1)
            Next
        Next

        'disegna le righe
        For k = prima_riga To righe_totali

            'se è superato il limite della pagina, allora esce
            If coord_y + altezza_righe(k - 1) > e.MarginBounds.Bottom - 20 Then
                ' Leaving here leaves riga_gruppi at the last row drawn, so the next page repeats
                ' the header and resumes after it.
                coord_y = e.MarginBounds.Top + 10
                Exit For
            End If

            For j = 1 To 3 Step 1
                sf = New StringFormat()
                sf.Alignment = StringAlignment.Near

                Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_righe(k - 1))

                If k Mod 2 = 0 Then
                    e.Graphics.FillRectangle(Brushes.LightGray, cell_rect)
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_gruppi.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                Else
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_gruppi.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                End If

                x0 += larghezza_celle(j - 1)
            Next

            x0 = e.MarginBounds.Left
            coord_y += altezza_righe(k - 1)

            ' Updated per row so an early exit keeps the resume point.
            riga_gruppi = k

        Next

    End Sub


    ''' <summary>
    ''' Constraints table with three columns at 35, 30 and 35 percent of the width. Its row count is
    ''' DataGridView_vincoli.RowCount, taken from the grid itself rather than from a data set.
    ''' </summary>
    Public Sub print_tabella_vincoli(e As Drawing.Printing.PrintPageEventArgs, ByVal PosY_iniziale As Integer)

        Dim larghezza_totale As Integer

        'rappresenta gli estremi della tabella
        larghezza_totale = e.MarginBounds.Right - e.MarginBounds.Left

        'calcola la larghezza delle colonne
        Dim larghezza_colonne() As Integer = New Integer(3) {}
        ' For a 600 px width the columns are 210, 180 and 210 px.
        larghezza_colonne(0) = 0.35 * larghezza_totale
        larghezza_colonne(1) = 0.3 * larghezza_totale
        larghezza_colonne(2) = 0.35 * larghezza_totale

        ' The else branch counts the table as ended once riga_vincoli reaches the grid's RowCount.
        If riga_vincoli < Main.DataGridView_vincoli.RowCount Then
            'stampo la tabella
            print_tabella_vincoli_titoli(e, larghezza_colonne)
            print_tabella_vincoli_righe(e, larghezza_colonne, riga_vincoli + 1)
        Else
            'se non ci sono righe da stampare, incremento l'indice
            indice += 1
        End If

    End Sub


    ''' <summary>
    ''' Header row from the three first column headers of DataGridView_vincoli; coord_y then moves
    ''' below it.
    ''' </summary>
    Public Sub print_tabella_vincoli_titoli(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer)


        Dim cntrl2 As Control
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Bold)
        Dim sf As StringFormat
        Dim j As Integer
        Dim altezza_titolo As Integer
        Dim altezza(3) As Integer
        Dim x0 As Integer

        x0 = e.MarginBounds.Left


        'calcola l'altezza massima che serve per disegnare il titiolo
        For j = 1 To 3 Step 1
            ' The header height is the tallest auto-sized Label among the three headers.
            cntrl2 = New Label
            cntrl2.Text = Main.DataGridView_vincoli.Columns(j - 1).HeaderText
            cntrl2.Font = f
            cntrl2.AutoSize = True
            cntrl2.Width = larghezza_celle(j - 1)
            altezza(j - 1) = cntrl2.Height
            If altezza(j - 1) > altezza_titolo Then altezza_titolo = altezza(j - 1)
        Next

        'disegna la riga del titolo
        For j = 1 To 3 Step 1
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Center

            'prima scrive i testi e poi diesegna le righe
            Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_titolo)
            e.Graphics.FillRectangle(Brushes.SlateGray, cell_rect)
            e.Graphics.DrawRectangle(Pens.Black, cell_rect)
            e.Graphics.DrawString(Main.DataGridView_vincoli.Columns(j - 1).HeaderText, f, Brushes.WhiteSmoke, cell_rect, sf)

            'incrementa di uno spazio necessario per stampare la riga successiva
            x0 += larghezza_celle(j - 1)

        Next

        coord_y += altezza_titolo
    End Sub


    ''' <summary>
    ''' Draws rows of DataGridView_vincoli from prima_riga up to its RowCount, with the same wrap
    ''' measuring, page limit and shading rules as the other tables.
    ''' </summary>
    Public Sub print_tabella_vincoli_righe(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer, ByVal prima_riga As Integer)


        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
        Dim sf As StringFormat
        Dim j As Integer
        Dim x0 As Integer

        ' RowCount is read again on each call, so rows added between pages change the total.
        Dim righe_totali As Integer = Main.DataGridView_vincoli.RowCount
        Dim altezza_celle(,) As Integer = New Integer(righe_totali, 3) {}
        Dim altezza_righe(righe_totali) As Integer

        x0 = e.MarginBounds.Left

        'calcola l'altezza massima che serve per disegnare le righe
        For i = prima_riga To righe_totali Step 1
            For j = 1 To 3 Step 1
                ' Dialog_supporto.Label1 wraps the cell text at the column width to find the cell
                ' height.
                Dialog_supporto.Label1.MaximumSize = New Size(larghezza_celle(j - 1), 0)
                Dialog_supporto.Label1.Text = Main.DataGridView_vincoli.Item(j - 1, i - 1).Value
                Dialog_supporto.Label1.Font = f
                Dialog_supporto.Label1.AutoSize = True
                altezza_celle(i - 1, j - 1) = Dialog_supporto.Label1.Height + 2
                If altezza_celle(i - 1, j - 1) > altezza_righe(i - 1) Then altezza_righe(i - 1) = altezza_celle(i - 1, j - 1)
            Next
        Next

        'disegna le righe
        For k = prima_riga To righe_totali

            'se è superato il limite della pagina, allora esce
            If coord_y + altezza_righe(k - 1) > e.MarginBounds.Bottom - 20 Then
                ' The section has not ended, so later sections wait; printing resumes at
                ' riga_vincoli + 1 on the next page.
                coord_y = e.MarginBounds.Top + 10
                Exit For
            End If

            For j = 1 To 3 Step 1
                sf = New StringFormat()
                sf.Alignment = StringAlignment.Near

                Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_righe(k - 1))

                If k Mod 2 = 0 Then
                    e.Graphics.FillRectangle(Brushes.LightGray, cell_rect)
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_vincoli.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                Else
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Main.DataGridView_vincoli.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                End If

                x0 += larghezza_celle(j - 1)
            Next

            x0 = e.MarginBounds.Left
            coord_y += altezza_righe(k - 1)

            ' Set per drawn row to keep the resume point exact.
            riga_vincoli = k

        Next

    End Sub


    ''' <summary>
    ''' Analysis table with nine columns, the first at 20 percent and eight at 10 percent each: 120
    ''' px and 60 px for a 600 px width. The tenth array slot is unused. Rows come from
    ''' Dialog_Analisi.DataGridView_Analisi_Attive.
    ''' </summary>
    Public Sub print_tabella_analisi(e As Drawing.Printing.PrintPageEventArgs, ByVal PosY_iniziale As Integer)

        Dim larghezza_totale As Integer

        'rappresenta gli estremi della tabella
        larghezza_totale = e.MarginBounds.Right - e.MarginBounds.Left

        'calcola la larghezza delle colonne
        Dim larghezza_colonne() As Integer = New Integer(9) {}
        larghezza_colonne(0) = 0.2 * larghezza_totale
        larghezza_colonne(1) = 0.1 * larghezza_totale
        larghezza_colonne(2) = 0.1 * larghezza_totale
        larghezza_colonne(3) = 0.1 * larghezza_totale
        larghezza_colonne(4) = 0.1 * larghezza_totale
        larghezza_colonne(5) = 0.1 * larghezza_totale
        larghezza_colonne(6) = 0.1 * larghezza_totale
        larghezza_colonne(7) = 0.1 * larghezza_totale
        larghezza_colonne(8) = 0.1 * larghezza_totale

        ' The table counts as ended once riga_analisi equals the grid's RowCount.
        If riga_analisi < Dialog_Analisi.DataGridView_Analisi_Attive.RowCount Then
            'stampo la tabella
            print_tabella_analisi_titoli(e, larghezza_colonne)
            print_tabella_analisi_righe(e, larghezza_colonne, riga_analisi + 1)
        Else
            'se non ci sono righe da stampare, incremento l'indice
            indice += 1
        End If

    End Sub


    ''' <summary>
    ''' Header row for the nine first columns of DataGridView_Analisi_Attive, measured with
    ''' auto-sized Labels and drawn slate gray with centred white text.
    ''' </summary>
    Public Sub print_tabella_analisi_titoli(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer)


        Dim cntrl2 As Control
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Bold)
        Dim sf As StringFormat
        Dim j As Integer
        Dim altezza_titolo As Integer
        Dim altezza(9) As Integer
        Dim x0 As Integer

        x0 = e.MarginBounds.Left


        'calcola l'altezza massima che serve per disegnare il titiolo
        For j = 1 To 9 Step 1
            ' Each header goes into a new auto-sized Label, and the tallest Height sets the header
            ' height.
            cntrl2 = New Label
            cntrl2.Text = Dialog_Analisi.DataGridView_Analisi_Attive.Columns(j - 1).HeaderText
            cntrl2.Font = f
            cntrl2.AutoSize = True
            cntrl2.Width = larghezza_celle(j - 1)
            altezza(j - 1) = cntrl2.Height
            If altezza(j - 1) > altezza_titolo Then altezza_titolo = altezza(j - 1)
        Next

        'disegna la riga del titolo
        For j = 1 To 9 Step 1
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Center

            'prima scrive i testi e poi diesegna le righe
            Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_titolo)
            e.Graphics.FillRectangle(Brushes.SlateGray, cell_rect)
            e.Graphics.DrawRectangle(Pens.Black, cell_rect)
            e.Graphics.DrawString(Dialog_Analisi.DataGridView_Analisi_Attive.Columns(j - 1).HeaderText, f, Brushes.WhiteSmoke, cell_rect, sf)

            'incrementa di uno spazio necessario per stampare la riga successiva
            x0 += larghezza_celle(j - 1)

        Next

        coord_y += altezza_titolo
    End Sub


    ''' <summary>
    ''' Draws rows of DataGridView_Analisi_Attive from prima_riga up to its RowCount, one row per
    ''' line of nine cells, with a row never split across pages.
    ''' </summary>
    Public Sub print_tabella_analisi_righe(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer, ByVal prima_riga As Integer)


        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
        Dim sf As StringFormat
        Dim j As Integer
        Dim x0 As Integer

        ' RowCount is read after stampa has called Dialog_Analisi.carica_tabella on this page.
        Dim righe_totali As Integer = Dialog_Analisi.DataGridView_Analisi_Attive.RowCount
        Dim altezza_celle(,) As Integer = New Integer(righe_totali, 9) {}
        Dim altezza_righe(righe_totali) As Integer

        x0 = e.MarginBounds.Left

        'calcola l'altezza massima che serve per disegnare le righe
        For i = prima_riga To righe_totali Step 1
            For j = 1 To 9 Step 1
                ' Each cell is measured by wrapping its text in Dialog_supporto.Label1 at the
                ' column width.
                Dialog_supporto.Label1.MaximumSize = New Size(larghezza_celle(j - 1), 0)
                Dialog_supporto.Label1.Text = Dialog_Analisi.DataGridView_Analisi_Attive.Item(j - 1, i - 1).Value
                Dialog_supporto.Label1.Font = f
                Dialog_supporto.Label1.AutoSize = True
                altezza_celle(i - 1, j - 1) = Dialog_supporto.Label1.Height + 2
                If altezza_celle(i - 1, j - 1) > altezza_righe(i - 1) Then altezza_righe(i - 1) = altezza_celle(i - 1, j - 1)
            Next
        Next

        'disegna le righe
        For k = prima_riga To righe_totali

            'se è superato il limite della pagina, allora esce
            If coord_y + altezza_righe(k - 1) > e.MarginBounds.Bottom - 20 Then
                ' The page limit is 20 px above the bottom margin; the row that does not fit is
                ' drawn first on the next page.
                coord_y = e.MarginBounds.Top + 10
                Exit For
            End If

            For j = 1 To 9 Step 1
                sf = New StringFormat()
                sf.Alignment = StringAlignment.Near

                Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(j - 1), altezza_righe(k - 1))

                If k Mod 2 = 0 Then
                    e.Graphics.FillRectangle(Brushes.LightGray, cell_rect)
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Dialog_Analisi.DataGridView_Analisi_Attive.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                Else
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(Dialog_Analisi.DataGridView_Analisi_Attive.Item(j - 1, k - 1).Value, f, Brushes.Black, cell_rect, sf)
                End If

                x0 += larghezza_celle(j - 1)
            Next

            x0 = e.MarginBounds.Left
            coord_y += altezza_righe(k - 1)

            ' riga_analisi is the resume point for the next page.
            riga_analisi = k

        Next

    End Sub


    Public Sub print_tabella_combinazioni(e As Drawing.Printing.PrintPageEventArgs, ByVal PosY_iniziale As Integer)

        ' The summary is a fixed list of 20 lines, so the section has ended once riga_combinazioni
        ' reaches 20.
        If riga_combinazioni < 20 Then
            print_tabella_combinazioni_righe(e, riga_combinazioni + 1)
        Else
            'se non ci sono righe da stampare, incremento l'indice
            indice += 1
        End If

    End Sub


    ''' <summary>
    ''' Draws the summary of combination counts as label and value pairs, starting at the 1-based
    ''' line prima_riga. The labels are fixed, and the values are read from Main's text boxes on
    ''' every call. riga_combinazioni records the last line drawn, so a page break resumes at the
    ''' following line.
    ''' </summary>
    Public Sub print_tabella_combinazioni_righe(e As Drawing.Printing.PrintPageEventArgs, ByVal prima_riga As Integer)


        Dim righe_max As Integer
        Dim j As Integer
        Dim x0 As Integer
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
        Dim rettangolo As Rectangle
        ' Lines are 15 px high, and both columns are 170 px wide at the left margin.
        righe_max = 20
        Dim altezza As Integer

        x0 = e.MarginBounds.Left

        'def riempimento selettori
        Dim testi(righe_max, 2) As String
        ' Column 0 of testi holds each line's label and column 1 its value; a value is filled only
        ' for lines that carry a count, and the blank labels space the groups apart.
        testi(0, 0) = "COMBINAZIONI SLU"
        testi(1, 0) = "EQU"
        testi(2, 0) = "STR"
        testi(3, 0) = "GEO"
        testi(4, 0) = "Totale combinazioni SLU"
        testi(5, 0) = ""
        testi(6, 0) = "COMBINAZIONI SLE"
        testi(7, 0) = "Combinazioni Quasi Permanenti - QP"
        testi(8, 0) = "Combinazioni Frequenti - FR"
        testi(9, 0) = "Combinazioni caratteristiche - CAR"
        testi(10, 0) = "Totale combinazioni SLE"
        testi(11, 0) = ""
        testi(12, 0) = "COMBINAZIONI SISMICHE"
        testi(13, 0) = "Totale combinazioni sismiche - SIS"
        testi(14, 0) = ""
        testi(15, 0) = "COMBINAZIONI ECCEZIONALI"
        testi(16, 0) = "Totale combinazioni eccezionali - ECC"
        testi(17, 0) = ""
        testi(18, 0) = "TOTALE COMBINAZIONI"
        testi(19, 0) = "Totale combinazioni"

        testi(1, 1) = Main.TextBox_EQU.Text
        testi(2, 1) = Main.TextBox_STR.Text
        testi(3, 1) = Main.TextBox_GEO.Text
        ' The SLU total adds the EQU, STR and GEO boxes: multiplying each string by 1 converts it
        ' to a number, so "4", "10" and "2" give 16, which is stored back as text. Any box whose
        ' text does not convert to a number makes this line throw.
        testi(4, 1) = (testi(1, 1) * 1) + (testi(2, 1) * 1) + (testi(3, 1) * 1)


        testi(7, 1) = Main.TextBox_QP.Text
        testi(8, 1) = Main.TextBox_FR.Text
        testi(9, 1) = Main.TextBox_CAR.Text
        ' The SLE total is built the same way from the QP, FR and CAR boxes; the seismic,
        ' exceptional and overall totals are copied from their boxes unchanged.
        testi(10, 1) = (testi(7, 1) * 1) + (testi(8, 1) * 1) + (testi(9, 1) * 1)


        testi(13, 1) = Main.TextBox_SIS.Text


        testi(16, 1) = Main.TextBox_ECC.Text


        testi(19, 1) = Main.TextBox_TOT.Text

        'ciclamento delle righe
        altezza = 15
        For j = prima_riga To righe_max Step 1


            'se è superato il limite della pagina, allora esce
            If coord_y + altezza > e.MarginBounds.Bottom - 20 Then
                ' A 15 px line is drawn only if it ends no lower than 20 px above the bottom
                ' margin; otherwise coord_y moves near the top and the rest waits for the next
                ' page.
                coord_y = e.MarginBounds.Top + 10
                Exit For
            End If

            'stampo le due colonne della sezione
            rettangolo = New Rectangle(x0, coord_y, 170, altezza)
            e.Graphics.DrawString(testi(j - 1, 0), f, Brushes.Black, rettangolo)

            rettangolo = New Rectangle(x0 + 170, coord_y, 170, altezza)
            e.Graphics.DrawString(testi(j - 1, 1), f, Brushes.Black, rettangolo)

            x0 = e.MarginBounds.Left
            coord_y += altezza

            ' The next page resumes at riga_combinazioni + 1.
            riga_combinazioni = j
        Next

    End Sub


    ''' <summary>
    ''' Page handler for the project printout, called once per page. It draws the frame, the project
    ''' title on the first page only, then the six sections in a fixed order: loads, origins,
    ''' groups, constraints, analysis and combinations. Each section is gated by its check box in
    ''' Dialog_Print_Preview and by the presence of data, and indice then decides whether another
    ''' page follows.
    ''' </summary>
    Public Sub stampa(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Each page starts 20 px below the top margin. The module-level position is then advanced
        ' by every section drawn on this page, and indice counts the sections ended on this page.
        coord_x = e.MarginBounds.Left + 10
        coord_y = e.MarginBounds.Top + 20
        indice = 0

        'stampa la cornice
        cornice_stampa(Main.PrintDocument1, e, n_pag, "")

        Dim font1 As New Font("Currier", 10, FontStyle.Regular)
        Dim font2 As New Font("Microsoft Sans Serif", 9, FontStyle.Italic)
        Dim titolo As String

        'stampa il titolo
        If n_pag = 0 Then

            'se non ci sono dati a inizio pagina scrive SENZA TITOLO
            If Main.DataSet_archivio_dati.Tables(0).Rows.Count = 0 Then
                ' The title is item 5 of the first row of DataSet_archivio_dati's first table; an
                ' empty table or an empty item prints Senza Titolo.
                titolo = "Senza Titolo"
            Else
                If Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(5) = "" Then
                    titolo = "Senza Titolo"
                Else
                    titolo = Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(5)
                End If

            End If

            e.Graphics.DrawString(titolo, font1, Brushes.Black, coord_x, coord_y)
            ' The first section starts 25 px below the title.
            coord_y += 25

        End If



        'stampa i carichi
        If Main.DataSet_archivio_carichi.Tables(0).Rows.Count > 0 Then

            ' The loads section has no indice or space check, because no section comes before it
            ' on a page.
            If Dialog_Print_Preview.CheckBox_Carichi.Checked = True Then

                ' The heading is printed once, on the page where the section starts (np_carichi),
                ' so continuation pages show the table without it. Each later section starts only
                ' when the sections before it have ended on this page and its heading (45 px with
                ' the gap), title row and first row (about 30 px) fit above the footer; otherwise
                ' it waits for the next page.
                If np_carichi = 0 Then
                    ' The 1-based page number is stored, so a non-zero value marks the section as
                    ' started.
                    np_carichi = n_pag + 1
                    e.Graphics.DrawString("Carichi", font2, Brushes.Black, coord_x, coord_y)
                    coord_y += 25
                End If

                If riga_carichi < Main.DataSet_archivio_carichi.Tables(0).Rows.Count Then
                    print_tabella_carichi(e, coord_y)
                End If

                ' indice counts the sections that have nothing left to print. A section that is
                ' switched off or empty also adds one.
                If riga_carichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count Then indice += 1

            Else
                ' An unchecked section counts as ended at once, so the following sections can
                ' start on the first page.
                indice += 1
            End If
        Else
            indice += 1
        End If

        'stampa le origini
        If Main.DataSet_archivio_carichi.Tables(0).Rows.Count > 0 Then

            ' Origins run only when the loads table has rows and CheckBox_Origini is checked;
            ' otherwise the section counts as ended.
            If Dialog_Print_Preview.CheckBox_Origini.Checked = True Then

                ' indice = 1 means the loads section has ended on this page or was skipped. With a
                ' 1000 px bottom margin the limit is 980, so the heading starts only if coord_y is
                ' at most 905.
                If np_origini = 0 And indice = 1 And coord_y + 45 + 30 <= e.MarginBounds.Bottom - 20 Then
                    np_origini = n_pag + 1
                    ' The extra 20 px separates this heading from the table above it.
                    coord_y += 20
                    e.Graphics.DrawString("Origini", font2, Brushes.Black, coord_x, coord_y)
                    coord_y += 25
                End If

                ' On later pages np_origini is already non-zero, so the table continues without a
                ' new heading.
                If np_origini > 0 And riga_origini < Main.DataSet_archivio_origine.Tables(0).Columns.Count Then
                    print_tabella_origini(e, coord_y)
                End If

                If np_origini > 0 And riga_origini = Main.DataSet_archivio_origine.Tables(0).Columns.Count Then indice += 1

            Else
                indice += 1
            End If

        Else
            indice += 1
        End If


        'stampa il gruppo di carichi
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then

            ' Groups need at least one column in DataSet_archivio_gruppi's first table and a
            ' checked CheckBox_Gruppi.
            If Dialog_Print_Preview.CheckBox_Gruppi.Checked = True Then

                ' indice reaches 2 only after the loads and origins checks above have each added
                ' one on this page.
                If np_gruppi = 0 And indice = 2 And coord_y + 45 + 30 <= e.MarginBounds.Bottom - 20 Then
                    np_gruppi = n_pag + 1
                    coord_y += 20
                    e.Graphics.DrawString("Gruppi", font2, Brushes.Black, coord_x, coord_y)
                    coord_y += 25
                End If


                If np_gruppi > 0 And riga_gruppi < Main.DataSet_archivio_gruppi.Tables(0).Columns.Count Then
                    print_tabella_gruppi(e, coord_y)
                End If

                If np_gruppi > 0 And riga_gruppi = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count Then indice += 1
            Else
                indice += 1
            End If
        Else
            indice += 1
        End If

        'stampa la tabella dei vincoli
        If Main.DataSet_archivio_carichi.Tables(0).Rows.Count > 0 Then

            ' Constraints run when the loads table has rows and CheckBox_Vincoli is checked, and
            ' start only once indice is 3.
            If Dialog_Print_Preview.CheckBox_Vincoli.Checked = True Then

                If np_vincoli = 0 And indice = 3 And coord_y + 45 + 30 <= e.MarginBounds.Bottom - 20 Then
                    np_vincoli = n_pag + 1
                    coord_y += 20
                    e.Graphics.DrawString("Vincoli", font2, Brushes.Black, coord_x, coord_y)
                    coord_y += 25
                End If

                ' The constraints table's length is DataGridView_vincoli.RowCount, the same value
                ' used by print_tabella_vincoli.
                If np_vincoli > 0 And riga_vincoli < Main.DataGridView_vincoli.RowCount Then
                    print_tabella_vincoli(e, coord_y)
                End If

                If np_vincoli > 0 And riga_vincoli = Main.DataGridView_vincoli.RowCount Then indice += 1
            Else
                indice += 1
            End If
        Else
            indice += 1
        End If

        'stampa analisi
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then

            ' Analysis runs when the groups table has columns and CheckBox_Analisi is checked.
            If Dialog_Print_Preview.CheckBox_Analisi.Checked = True Then

                ' Dialog_Analisi.carica_tabella is called on every page that reaches this section,
                ' before DataGridView_Analisi_Attive.RowCount is read below.
                Dialog_Analisi.carica_tabella()

                ' The heading waits for indice = 4, meaning the four earlier sections have ended
                ' or were skipped, and for room above the footer.
                If np_analisi = 0 And indice = 4 And coord_y + 45 + 30 <= e.MarginBounds.Bottom - 20 Then
                    np_analisi = n_pag + 1
                    coord_y += 20
                    e.Graphics.DrawString("Analisi", font2, Brushes.Black, coord_x, coord_y)
                    coord_y += 25
                End If

                ' Once started, the analysis table continues on each page until riga_analisi
                ' equals the grid's RowCount.
                If np_analisi > 0 And riga_analisi < Dialog_Analisi.DataGridView_Analisi_Attive.RowCount Then
                    print_tabella_analisi(e, coord_y)

                End If

                If np_analisi > 0 And riga_analisi = Dialog_Analisi.DataGridView_Analisi_Attive.RowCount Then indice += 1
            Else
                indice += 1
            End If
        Else
            indice += 1
        End If


        'stampa le combinazioni
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count > 0 Then

            ' The combinations summary is the last of the six sections and is gated on the groups
            ' table having columns.
            If Dialog_Print_Preview.CheckBox_Combinazioni.Checked = True Then

                ' It starts only at indice = 5 and when the heading, header and a first line fit
                ' above the footer.
                If np_combinazioni = 0 And indice = 5 And coord_y + 45 + 30 <= e.MarginBounds.Bottom - 20 Then
                    np_combinazioni = n_pag + 1
                    coord_y += 20
                    e.Graphics.DrawString("Combinazioni", font2, Brushes.Black, coord_x, coord_y)
                    coord_y += 25
                End If


                ' np_combinazioni > 0 lets the summary continue on later pages without a new
                ' heading.
                If np_combinazioni > 0 And riga_combinazioni < 20 Then
                    print_tabella_combinazioni(e, coord_y)
                End If

                If np_combinazioni > 0 And riga_combinazioni = 20 Then indice += 1

            Else
                indice += 1
            End If
        Else
            indice += 1
        End If

        ' The preview label shows the pages counted so far and is raised by one below if another
        ' page follows.
        Dialog_Print_Preview.Label2.Text = "di " & n_pag + 1


        'indica i numeri di pagina
        If indice < 6 Then
            ' indice reaches 6 only when every section has ended or was skipped, because a section
            ' still in progress adds nothing. Example: loads done and origins cut mid-table leaves
            ' indice at 1, so another page is requested.
            e.HasMorePages = True
            coord_x = e.MarginBounds.Left + 10
            coord_y = e.MarginBounds.Top + 20
            n_pag = n_pag + 1
            Dialog_Print_Preview.Label2.Text = "di " & n_pag + 1
        Else
            ' Last page: positions, row counters, the page counter and the start pages all return
            ' to 0, so the next preview or print starts from the first row of each table.
            e.HasMorePages = False
            coord_x = 0
            coord_y = 0
            riga_carichi = 0
            riga_origini = 0
            riga_gruppi = 0
            riga_vincoli = 0
            riga_analisi = 0
            riga_combinazioni = 0
            n_pag = 0
            indice = 0


            np_carichi = 0
            np_origini = 0
            np_gruppi = 0
            np_vincoli = 0
            np_analisi = 0
            np_combinazioni = 0
        End If

    End Sub

    'imposta il tipo di combinazioni da stampare
    Public Sub imposta_tipo_combinazioni(tipo As Integer)
        ' Kept in the module until set again; every page of stampa_combinazioni reads it for its
        ' heading.
        tipo_combinazioni = tipo
    End Sub

    ' stampa tabella combinazioni carichi
    Public Sub print_tabella_combinazioni_carichi(e As Drawing.Printing.PrintPageEventArgs, ByVal PosY_iniziale As Integer, ByVal prima_colonna As Integer, ByVal current_dgw As DataGridView)

        ' Column widths for one block of the combination grid: 10 percent for the first fixed
        ' column, 15 percent for each of the next two, and 60 percent shared among
        ' n_max_col_per_pag combination columns, each capped at 6 percent.
        Dim larghezza_totale As Integer

        'rappresenta gli estremi della tabella
        larghezza_totale = e.MarginBounds.Right - e.MarginBounds.Left

        'calcola la larghezza delle colonne
        Dim larghezza_colonne() As Integer = New Integer(3 + n_max_col_per_pag) {}
        ' For 600 px and 10 columns per block, each combination column gets 36 px. With 5 per
        ' block, its 12 percent share of 72 px is capped to 36 px.
        larghezza_colonne(0) = 0.1 * larghezza_totale
        larghezza_colonne(1) = 0.15 * larghezza_totale
        larghezza_colonne(2) = 0.15 * larghezza_totale
        ' Slots 3 to 2 + n_max_col_per_pag hold the block's columns; a shorter last block uses
        ' only the first ones.
        For c = 4 To 4 + n_max_col_per_pag - 1 Step 1
            larghezza_colonne(c - 1) = (60 / n_max_col_per_pag) / 100 * larghezza_totale
            If larghezza_colonne(c - 1) > 0.06 * larghezza_totale Then larghezza_colonne(c - 1) = 0.06 * larghezza_totale
        Next


        ' The else branch counts the block as ended once its last row is printed.
        If riga_tabella_combinazioni < righe_tabella_combinazioni_carichi Then
            'stampo la tabella
            print_tabella_combinazioni_carichi_titoli(e, larghezza_colonne, prima_colonna, current_dgw)
            print_tabella_combinazioni_carichi_righe(e, larghezza_colonne, riga_tabella_combinazioni + 1, prima_colonna, current_dgw)
        Else
            'se non ci sono righe da stampare, incremento l'indice
            indice += 1
        End If

    End Sub

    ' stampa tabella combinazioni carichi - titoli
    Public Sub print_tabella_combinazioni_carichi_titoli(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer, ByVal prima_colonna As Integer, ByVal current_dgw As DataGridView)


        ' Draws a header row whose texts run vertically: first the three fixed grid columns, then
        ' the block's combination columns. Combination number prima_colonna sits at grid index 2 +
        ' prima_colonna, after the fixed ones. altezza_titolo is the longest header text measured
        ' along its rotated direction.
        Dim cntrl2 As Control
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Bold)
        Dim sf As StringFormat
        Dim j As Integer
        Dim altezza_titolo As Integer
        Dim altezza(3 + n_max_col_per_pag) As Integer
        Dim x0 As Integer
        Dim fine_ciclo As Integer

        x0 = e.MarginBounds.Left


        'calcola l'altezza massima che serve per disegnare il titiolo
        For j = 1 To 3 Step 1
            cntrl2 = New Label
            cntrl2.Text = current_dgw.Columns(j - 1).HeaderText
            cntrl2.Font = f
            cntrl2.AutoSize = True
            ' The text will be rotated, so each Label's height is set to the column width and its
            ' Width is taken as the band height the header needs.
            cntrl2.Height = larghezza_celle(j - 1)
            altezza(j - 1) = cntrl2.Width
            If altezza(j - 1) > altezza_titolo Then altezza_titolo = altezza(j - 1)
        Next
        ' fine_ciclo is the number of combination columns in this block, from prima_colonna to the
        ' last requested column in NumericUpDown3, capped at n_max_col_per_pag. With last column
        ' 25 and 10 per block, prima_colonna 21 gives 5.
        fine_ciclo = Dialog_Print_Preview.NumericUpDown3.Value - prima_colonna + 1

        If fine_ciclo > n_max_col_per_pag Then
            fine_ciclo = n_max_col_per_pag
        End If

        ' j - 1 is the grid column and j - prima_colonna the width slot, which starts at 3 for
        ' every block.
        For j = 3 + prima_colonna To 3 + fine_ciclo + prima_colonna - 1 Step 1
            cntrl2 = New Label
            cntrl2.Text = current_dgw.Columns(j - 1).HeaderText
            cntrl2.Font = f
            cntrl2.AutoSize = True
            cntrl2.Height = larghezza_celle(j - 1 - prima_colonna + 1)
            altezza(j - 1 - prima_colonna + 1) = cntrl2.Width
            If altezza(j - 1 - prima_colonna + 1) > altezza_titolo Then altezza_titolo = altezza(j - 1 - prima_colonna + 1)
        Next

        ' Rotating by -90 degrees maps a drawn point (x, y) to page point (y, -x), so each cell is
        ' given as (-coord_y - altezza_titolo, x0) with width and height swapped. Example: coord_y
        ' 100, altezza_titolo 40, x0 50 and width 60 give the rectangle (-140, 50, 40, 60). On the
        ' page it covers x 50 to 110 and y 100 to 140, with the text reading upward.
        e.Graphics.RotateTransform(-90)

        'disegna la riga del titolo
        For j = 1 To 3 Step 1
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center


            'prima scrive i testi e poi diesegna le righe
            'ATTENZIONE: coord_y e x0 sono stati invertite per ruotare la tabella
            Dim cell_rect As New Rectangle(0 - coord_y - altezza_titolo, x0, altezza_titolo, larghezza_celle(j - 1))
            e.Graphics.FillRectangle(Brushes.SlateGray, cell_rect)
            e.Graphics.DrawRectangle(Pens.Black, cell_rect)
            e.Graphics.DrawString(current_dgw.Columns(j - 1).HeaderText, f, Brushes.WhiteSmoke, cell_rect, sf)

            'incrementa di uno spazio necessario per stampare la riga successiva
            x0 += larghezza_celle(j - 1)
        Next

        ' The combination headers follow the fixed ones at x0, using width slot j - prima_colonna.
        For j = 3 + prima_colonna To (3 + fine_ciclo + prima_colonna - 1) Step 1
            sf = New StringFormat()
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center

            'prima scrive i testi e poi diesegna le righe
            'ATTENZIONE: coord_y e x0 sono stati invertite per ruotare la tabella
            Dim cell_rect As New Rectangle(0 - coord_y - altezza_titolo, x0, altezza_titolo, larghezza_celle(j - 1 - prima_colonna + 1))
            e.Graphics.FillRectangle(Brushes.SlateGray, cell_rect)
            e.Graphics.DrawRectangle(Pens.Black, cell_rect)
            e.Graphics.DrawString(current_dgw.Columns(j - 1).HeaderText, f, Brushes.WhiteSmoke, cell_rect, sf)

            'incrementa di uno spazio necessario per stampare la riga successiva
            x0 += larghezza_celle(j - 1 - prima_colonna + 1)
        Next

        ' Rotating back by 90 degrees cancels the -90 rotation, so the data rows are drawn
        ' upright; coord_y then moves past the header band.
        e.Graphics.RotateTransform(90)
        coord_y += altezza_titolo
    End Sub

    ' stampa tabella comb carichi - righe
    Public Sub print_tabella_combinazioni_carichi_righe(e As Drawing.Printing.PrintPageEventArgs, ByVal larghezza_celle() As Integer, ByVal prima_riga As Integer, _
                                                        ByVal prima_colonna As Integer, ByVal current_dgw As DataGridView)
        ' Draws the data rows of current_dgw from prima_riga, with the three fixed columns
        ' left-aligned and the block's combination columns centred. It uses the same column
        ' mapping as the header and the same wrap measuring and page limit as the other tables,
        ' and riga_tabella_combinazioni records the last row drawn.
        Dim f As New Font("Microsoft Sans Serif", 6, FontStyle.Regular)
        Dim fine_ciclo As Integer
        Dim sf As StringFormat
        Dim j As Integer
        Dim k As Integer
        Dim x0 As Integer

        ' Cell heights are stored by width slot rather than by grid column, so the second
        ' dimension needs only 3 + n_max_col_per_pag.
        Dim altezza_celle(righe_tabella_combinazioni_carichi, 3 + n_max_col_per_pag) As Integer
        Dim altezza_righe(righe_tabella_combinazioni_carichi) As Integer

        x0 = e.MarginBounds.Left

        ' Recomputed here with the same capping as in the header, so rows and header cover the
        ' same columns.
        fine_ciclo = Dialog_Print_Preview.NumericUpDown3.Value - prima_colonna + 1

        If fine_ciclo > n_max_col_per_pag Then
            fine_ciclo = n_max_col_per_pag
        End If

        'calcola l'altezza massima che serve per disegnare le righe
        For i = prima_riga To righe_tabella_combinazioni_carichi Step 1
            For j = 1 To 3 Step 1
                Dialog_supporto.Label1.MaximumSize = New Size(larghezza_celle(j - 1), 0)
                Dialog_supporto.Label1.Text = current_dgw.Item(j - 1, i - 1).Value
                Dialog_supporto.Label1.Font = f
                Dialog_supporto.Label1.AutoSize = True
                altezza_celle(i - 1, j - 1) = Dialog_supporto.Label1.Height + 2
                If altezza_celle(i - 1, j - 1) > altezza_righe(i - 1) Then altezza_righe(i - 1) = altezza_celle(i - 1, j - 1)
            Next
            ' Combination cells map grid column j - 1 to width slot j - prima_colonna, as in the
            ' header.
            For j = 3 + prima_colonna To (3 + fine_ciclo + prima_colonna) - 1 Step 1
                Dialog_supporto.Label1.MaximumSize = New Size(larghezza_celle(j - 1 - prima_colonna + 1), 0)
                Dialog_supporto.Label1.Text = current_dgw.Item(j - 1, i - 1).Value
                Dialog_supporto.Label1.Font = f
                Dialog_supporto.Label1.AutoSize = True
                altezza_celle(i - 1, j - 1 - prima_colonna + 1) = Dialog_supporto.Label1.Height + 2
                If altezza_celle(i - 1, j - 1 - prima_colonna + 1) > altezza_righe(i - 1) Then altezza_righe(i - 1) = altezza_celle(i - 1, j - 1 - prima_colonna + 1)
            Next
        Next

        'disegna le righe
        For l = prima_riga To righe_tabella_combinazioni_carichi
            'se è superato il limite della pagina, allora esce
            If coord_y + altezza_righe(l - 1) > e.MarginBounds.Bottom - 20 Then
                ' A row that would end below 20 px above the bottom margin is left for the next
                ' page, where the rotated header is drawn again.
                coord_y = e.MarginBounds.Top + 10
                Exit For
            End If
            For k = 1 To 3 Step 1
                sf = New StringFormat()
                sf.Alignment = StringAlignment.Near

                Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(k - 1), altezza_righe(l - 1))

                If l Mod 2 = 0 Then
                    e.Graphics.FillRectangle(Brushes.LightGray, cell_rect)
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(current_dgw.Item(k - 1, l - 1).Value, f, Brushes.Black, cell_rect, sf)
                Else
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(current_dgw.Item(k - 1, l - 1).Value, f, Brushes.Black, cell_rect, sf)
                End If

                x0 += larghezza_celle(k - 1)
            Next
            ' The combination values are centred in their narrow columns.
            For w = 3 + prima_colonna To (3 + fine_ciclo + prima_colonna) - 1 Step 1
                sf = New StringFormat()
                sf.Alignment = StringAlignment.Center

                Dim cell_rect As New Rectangle(x0, coord_y, larghezza_celle(w - 1 - prima_colonna + 1), altezza_righe(l - 1))

                If l Mod 2 = 0 Then
                    e.Graphics.FillRectangle(Brushes.LightGray, cell_rect)
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(current_dgw.Item(w - 1, l - 1).Value, f, Brushes.Black, cell_rect, sf)
                Else
                    e.Graphics.DrawRectangle(Pens.Black, cell_rect)
                    e.Graphics.DrawString(current_dgw.Item(w - 1, l - 1).Value, f, Brushes.Black, cell_rect, sf)
                End If

                x0 += larghezza_celle(w - 1 - prima_colonna + 1)
            Next

            x0 = e.MarginBounds.Left
            coord_y += altezza_righe(l - 1)

            ' The next page of this block resumes at riga_tabella_combinazioni + 1.
            riga_tabella_combinazioni = l

        Next
    End Sub

    ' stampa combinazioni carichi
    Public Sub stampa_combinazioni(e As Drawing.Printing.PrintPageEventArgs)
        ' Page handler for the combination-grid printout. Each page draws the frame, the project
        ' title on the first page, a heading naming the combination type and the selected tab, and
        ' rows of one column block of the matching grid. When a block finishes, the next page
        ' starts the next block at row 1. indice is not cleared per page here, so it counts
        ' finished blocks across the whole job.
        coord_x = e.MarginBounds.Left + 10
        coord_y = e.MarginBounds.Top + 20
        'stampa la cornice
        cornice_stampa(Main.PrintDocument1, e, n_pag, "")

        Dim font1 As New Font("Currier", 10, FontStyle.Regular)
        Dim titolo As String
        Dim numero_tabelle_comb As Integer
        Dim nome_tab As Object


        'se non ci sono dati a inizio pagina scrive SENZA TITOLO
        If n_pag = 0 Then
            If Main.DataSet_archivio_dati.Tables(0).Rows.Count = 0 Then
                titolo = "Senza Titolo"
            Else
                If Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(5) = "" Then
                    titolo = "Senza Titolo"
                Else
                    titolo = Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(5)

                End If
            End If

            e.Graphics.DrawString(titolo, font1, Brushes.Black, coord_x, coord_y)
            coord_y += 25
        End If

        'dati combinazioni e stampa titoli tabella 

        Dim tip_comb(3) As String
        tip_comb(0) = "Indici di combinazione"
        tip_comb(1) = "Combinazioni algebriche"
        tip_comb(2) = "Combinazioni numeriche"

        ' The heading and the grid both follow Dialog_Combinazioni's selected tab: SelectedIndex
        ' picks from array_grid below, so tab i is printed from array_grid(i).
        nome_tab = Dialog_Combinazioni.TabControl1.SelectedTab.Text

        ' tipo_combinazioni indexes tip_comb, so it is expected to be 0, 1 or 2 as set through
        ' imposta_tipo_combinazioni.
        e.Graphics.DrawString(tip_comb(tipo_combinazioni) + " - " + nome_tab, font1, Brushes.Black, coord_x, coord_y)
        coord_y += 25


        ' Ricavo la grid view corrente da selezionare
        Dim array_grid(8) As DataGridView

        array_grid(0) = Dialog_Combinazioni.DataGridView_COMB_EQU
        array_grid(1) = Dialog_Combinazioni.DataGridView_COMB_STR
        array_grid(2) = Dialog_Combinazioni.DataGridView_COMB_GEO
        array_grid(3) = Dialog_Combinazioni.DataGridView_COMB_QP
        array_grid(4) = Dialog_Combinazioni.DataGridView_COMB_FR
        array_grid(5) = Dialog_Combinazioni.DataGridView_COMB_CAR
        array_grid(6) = Dialog_Combinazioni.DataGridView_COMB_SIS
        array_grid(7) = Dialog_Combinazioni.DataGridView_COMB_ECC


        'assegnazione numero colonne 
        'ricorda di disegnare le prime 3 colonne prima della prima pagina
        n_max_col_per_pag = Dialog_Print_Preview.NumericUpDown1.Value
        ' NumericUpDown2 and NumericUpDown3 give the first and last combination columns, and
        ' n_col_tot counts the inclusive range, so 1 to 25 gives 25.
        n_col_tot = Dialog_Print_Preview.NumericUpDown3.Value - Dialog_Print_Preview.NumericUpDown2.Value + 1
        col_n_1 = Dialog_Print_Preview.NumericUpDown2.Value


        ' Capping the block size at the range size makes a short range print as a single block.
        If n_max_col_per_pag > n_col_tot Then n_max_col_per_pag = n_col_tot

        ' numero_tabelle_comb is n_col_tot divided by the block size, rounded up: 25 columns at 10
        ' per block leave 25 Mod 10 = 5, so (25 - 5) / 10 + 1 = 3 blocks, while 20 columns give
        ' exactly 2.
        If n_col_tot Mod n_max_col_per_pag = 0 Then
            numero_tabelle_comb = (n_col_tot - (n_col_tot Mod n_max_col_per_pag)) / n_max_col_per_pag
        Else
            numero_tabelle_comb = (n_col_tot - (n_col_tot Mod n_max_col_per_pag)) / n_max_col_per_pag + 1
        End If


        'stampa righe carichi spostato includendo la colonna delle combinazioni carichi
        righe_tabella_combinazioni_carichi = array_grid(Dialog_Combinazioni.TabControl1.SelectedIndex).RowCount

        ' The grid's row count is read on each page; colonne_tabella_combinazioni_carichi is the
        ' range plus the three fixed columns.
        colonne_tabella_combinazioni_carichi = n_col_tot + 3


        'richiamo stampa combinazioni carichi
        If riga_tabella_combinazioni < righe_tabella_combinazioni_carichi Then
            ' The block's first combination column is col_n_1 + n_tabelle_comb *
            ' n_max_col_per_pag, so a range of 1 to 25 at 10 per block starts blocks at 1, 11 and
            ' 21.
            print_tabella_combinazioni_carichi(e, coord_y, 1 + n_tabelle_comb * n_max_col_per_pag + col_n_1 - 1, array_grid(Dialog_Combinazioni.TabControl1.SelectedIndex))
        End If


        'aumento indice tabelle necessarie 
        If riga_tabella_combinazioni = righe_tabella_combinazioni_carichi Then
            ' The block counts as finished when its last row has been drawn on this page.
            indice += 1
            If n_tabelle_comb < numero_tabelle_comb Then
                ' Resetting the row counter and moving to the next block makes the following page
                ' start that block from row 1 with a fresh header.
                riga_tabella_combinazioni = 0
                n_tabelle_comb += 1
            End If

        End If

        If indice < numero_tabelle_comb Then
            ' More pages follow while fewer blocks than numero_tabelle_comb have finished.
            e.HasMorePages = True
            coord_x = e.MarginBounds.Left + 10
            coord_y = e.MarginBounds.Top + 20
            n_pag = n_pag + 1
            Dialog_Print_Preview.Label2.Text = "di " & n_pag + 1
        Else
            ' After the last block, the page, row and block counters return to 0, so a new print
            ' starts at block 0, row 1.
            e.HasMorePages = False
            coord_x = 0
            coord_y = 0
            riga_tabella_combinazioni = 0

            n_pag = 0
            indice = 0
            np_tabella_combinazioni = 0
            n_tabelle_comb = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns n_pag_tot; with no As clause the function's return type is Object.
    ''' </summary>
    Public Function npag()
        npag = n_pag_tot
    End Function


End Module
