' Builds a Word report through Word automation. Crea_file_word first loads which input tables and
' combination tables were ticked in Dialog_Export_Word into the two module arrays. It then starts
' Word, writes the project title and adds one chapter per ticked entry through inserisci_capitolo.
' Each writing helper moves the Word selection to the end of the document before and after it
' writes, so text, paragraphs and tables are appended in call order. Border helpers give header
' cells a double bottom line and body cells single lines, and dialog_progressive updates the
' progress window after each chapter.
Option Compare Text
Option Explicit On
Imports Microsoft.Office.Interop.Word

Module Module_Export_Word


    ''' <summary>
    ''' Selection states of the five input chapters (Carichi, Origini, Gruppi, Vincoli, Analisi),
    ''' filled by carica_selezionati; only indices 0 to 4 are read, and an entry equal to 2 means
    ''' the chapter is exported.
    ''' </summary>
    Dim i_input_w_1(5) As Integer
    ''' <summary>
    ''' Selection states of the combination chapters. The first index picks the table kind (0
    ''' indices, 1 algebraic, 2 numeric) and the second picks the tab page of Dialog_Combinazioni (0
    ''' to 7); only those 3 by 8 cells are read, and 2 means export.
    ''' </summary>
    Dim i_output_w_2(3, 8) As Integer

    ''' <summary>
    ''' Appends text at the end of the document in Palatino Linotype; the font stays set on the
    ''' selection, so later typed text keeps it until another helper changes it.
    ''' </summary>
    Sub inserisci_testo_simbolo(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oPara1 As Microsoft.Office.Interop.Word.Paragraph, ByVal testo As String)
        ' Moving to the end first puts the text after everything already written, wherever the
        ' selection was left.
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)
        With oDoc.Application.Selection
            .Font.Name = "Palatino Linotype"
            .TypeText(testo)
        End With
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)

    End Sub


    ''' <summary>
    ''' Appends text as a subscript in Roman D, used for the indices after γ and ψ in the legend of
    ''' the algebraic combinations.
    ''' </summary>
    Sub inserisci_testo_pedice(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oPara1 As Microsoft.Office.Interop.Word.Paragraph, ByVal testo As String)
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)
        With oDoc.Application.Selection
            .Font.Name = "Roman D"
            ' 9999998 is the Word toggle value. The first toggle switches subscript on for the
            ' typed text and the second switches it off again, so the next text is normal; this
            ' relies on subscript being off on entry.
            .Font.Subscript = 9999998
            .TypeText(testo)
            .Font.Subscript = 9999998
        End With
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)

    End Sub

    ''' <summary>
    ''' Appends an empty paragraph at the end so the next text or table starts on a new line.
    ''' </summary>
    Sub inserisci_paragrafo(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oPara1 As Microsoft.Office.Interop.Word.Paragraph)
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)
        With oDoc.Application.Selection
            .Range.InsertParagraph()
        End With

        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)

    End Sub

    ''' <summary>
    ''' Borders one table cell by style: 1 is a header cell with single top, left and right lines
    ''' and a double bottom; 2 is a body cell with four single lines; 3 leaves out the top. Any
    ''' other value changes nothing, and all lines are 0.25 pt.
    ''' </summary>
    Sub contorni_celle(ByVal cella As Microsoft.Office.Interop.Word.Cell, ByVal tipo As Integer)

        If tipo = 1 Then

            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderTop)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderBottom)
                .LineStyle = WdLineStyle.wdLineStyleDouble
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With

        ElseIf tipo = 2 Then

            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderTop)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderBottom)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
        ElseIf tipo = 3 Then

            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderBottom)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With cella.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With

        End If

    End Sub
    ''' <summary>
    ''' Applies the same three border styles as contorni_celle to a whole Word range instead of a
    ''' single cell.
    ''' </summary>
    Sub contorni_range(ByVal rng As Microsoft.Office.Interop.Word.Range, ByVal tipo As Integer)

        If tipo = 1 Then

            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderTop)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderBottom)
                .LineStyle = WdLineStyle.wdLineStyleDouble
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With

        ElseIf tipo = 2 Then

            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderTop)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderBottom)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
        ElseIf tipo = 3 Then

            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderLeft)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderBottom)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With
            With rng.Borders(Microsoft.Office.Interop.Word.WdBorderType.wdBorderRight)
                .LineStyle = WdLineStyle.wdLineStyleSingle
                .LineWidth = WdLineWidth.wdLineWidth025pt
            End With

        End If

    End Sub

    ''' <summary>
    ''' Updates the progress window; totale_step is greater than zero here because a step is
    ''' reported only after it has been counted.
    ''' </summary>
    Sub dialog_progressive(ByVal totale_step As Integer, ByVal n_step As Integer, ByVal nome As String)

        Dialog_progressive_bar.Text = "Esportazione file word"

        ' The division is done in floating point, then scaled by 10000 and rounded to Integer so
        ' the label shows two decimals: step 1 of 3 gives 3333.33, which is stored as 3333 and
        ' shown as 33.33%.
        Dim percentuale As Integer = (n_step / totale_step) * 10000

        Dialog_progressive_bar.Label1.Text = (percentuale / 100) & "% - " & nome

        ' The bar runs from 0 to 100; step 1 of 3 gives 33.33, which is converted to 33.
        Dialog_progressive_bar.ProgressBar1.Value = (n_step / totale_step) * 100
    End Sub

    ''' <summary>
    ''' Copies the current selections of Dialog_Export_Word into the module arrays; the returned
    ''' arrays must have at least 5 and 3 by 8 entries, or the copy loops go out of range.
    ''' </summary>
    Sub carica_selezionati()

        Dim temp_input(5) As Integer
        Dim temp_output(3, 8) As Integer


        ' The returned arrays replace the ones allocated above.
        temp_input = Dialog_Export_Word.selezionati_i()
        temp_output = Dialog_Export_Word.selezionati_o()

        '---- salvataggio variabili
        For i = 1 To 5
            i_input_w_1(i - 1) = temp_input(i - 1)
        Next
        For i = 1 To 3
            For j = 1 To 8
                i_output_w_2(i - 1, j - 1) = temp_output(i - 1, j - 1)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Crea la relazione in Word: il titolo del progetto ("Senza Titolo" se manca), poi un capitolo
    ''' per ogni voce spuntata in Dialog_Export_Word: le tabelle di input come le legge l'esportazione
    ''' in Excel e le tabelle delle combinazioni di Dialog_Combinazioni dopo il riempimento
    ''' corrispondente. Word è visibile durante la generazione se CheckBox1 è spuntata, e alla fine.
    ''' </summary>
    Sub Crea_file_word()
        ' Creating the Application starts a new Word instance for this report.
        Dim oWord As New Microsoft.Office.Interop.Word.Application
        Dim oDoc As Microsoft.Office.Interop.Word.Document
        Dim oPara1 As Microsoft.Office.Interop.Word.Paragraph
        Dim titolo As String = "Senza Titolo"
        Dim nomi_output() As String = {"Indici di combinazione", "Combinazioni algebriche", "Combinazioni numeriche"}
        Dim totale_step As Integer = 0
        Dim n_step As Integer = 0
        Dim griglia As DataGridView = Nothing
        Dim nome As String = ""

        ' Selections must be loaded before the steps are counted and the chapters written, because
        ' both read the module arrays.
        carica_selezionati()

        oWord.Visible = Dialog_Export_Word.CheckBox1.Checked
        oDoc = oWord.Documents.Add()
        oPara1 = oDoc.Paragraphs.Add()

        ' The title is taken from column 5 of the first archive row only when that row exists and
        ' the value is not empty.
        If Main.DataSet_archivio_dati.Tables(0).Rows.Count > 0 Then
            If Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(5) <> "" Then titolo = Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(5)
        End If
        inserisci_testo_simbolo(oDoc, oPara1, titolo)
        inserisci_paragrafo(oDoc, oPara1)

        ' totale_step counts the same entries that the chapter loops below export, so n_step
        ' reaches it at the last chapter. For example, two inputs and three combinations give 5
        ' steps, and the last one shows 100%.
        For i = 1 To 5
            If i_input_w_1(i - 1) = 2 Then totale_step += 1
        Next
        For i = 1 To 3
            For j = 1 To 8
                If i_output_w_2(i - 1, j - 1) = 2 Then totale_step += 1
            Next
        Next
        If totale_step > 0 Then Dialog_progressive_bar.Show()

        '---- capitoli dei dati di input
        For i = 1 To 5
            If i_input_w_1(i - 1) = 2 Then
                If i = 1 Then
                    ' Each dialog fills its grid first, and inserisci_capitolo then copies that
                    ' filled grid.
                    Dialog_Load.carica_tabella()
                    griglia = Dialog_Load.DataGridView_carichi
                    nome = "Carichi"
                ElseIf i = 2 Then
                    Dialog_origini.carica_tabella()
                    griglia = Dialog_origini.DataGridView_origini
                    nome = "Origini"
                ElseIf i = 3 Then
                    Dialog_gruppi.carica_tabella()
                    griglia = Dialog_gruppi.DataGridView_gruppi
                    nome = "Gruppi"
                ElseIf i = 4 Then
                    Dialog_vincoli.carica_tabella()
                    griglia = Dialog_vincoli.DataGridView_vincoli
                    nome = "Vincoli"
                Else
                    Dialog_Analisi.carica_tabella()
                    griglia = Dialog_Analisi.DataGridView_Analisi_Attive
                    nome = "Analisi"
                End If
                inserisci_capitolo(oDoc, oPara1, nome, griglia)
                n_step += 1
                dialog_progressive(totale_step, n_step, nome)
            End If
        Next

        '---- capitoli delle combinazioni: indici, simboli, valori per ogni stato limite
        For i = 1 To 3
            For j = 1 To 8
                If i_output_w_2(i - 1, j - 1) = 2 Then
                    If i = 1 Then
                        ' The matching fill routine runs before the tab page is read, so the grid
                        ' holds this table kind.
                        Tabella_base_combinazione()
                    ElseIf i = 2 Then
                        Tabella_simboli_combinazione()
                    Else
                        Tabella_valori_combinazione()
                    End If
                    ' The first control of tab page j-1 is used as the grid; the page must exist,
                    ' and that control must be a DataGridView for the implicit conversion to
                    ' succeed.
                    griglia = Dialog_Combinazioni.TabControl1.TabPages(j - 1).Controls(0)
                    ' The chapter name joins the table kind with the tab caption, e.g. i = 2 gives
                    ' "Combinazioni algebriche - " followed by the page text.
                    nome = nomi_output(i - 1) & " - " & Dialog_Combinazioni.TabControl1.TabPages(j - 1).Text
                    inserisci_capitolo(oDoc, oPara1, nome, griglia)
                    ' Algebraic tables are followed by a legend that mixes normal text with
                    ' subscripts, giving γmax, γmin and ψ0, 1, 2.
                    If i = 2 Then
                        inserisci_testo_simbolo(oDoc, oPara1, "γ")
                        inserisci_testo_pedice(oDoc, oPara1, "max")
                        inserisci_testo_simbolo(oDoc, oPara1, ", γ")
                        inserisci_testo_pedice(oDoc, oPara1, "min")
                        inserisci_testo_simbolo(oDoc, oPara1, ": coefficienti parziali sfavorevole e favorevole; ψ")
                        inserisci_testo_pedice(oDoc, oPara1, "0, 1, 2")
                        inserisci_testo_simbolo(oDoc, oPara1, ": coefficienti di combinazione")
                        inserisci_paragrafo(oDoc, oPara1)
                    End If
                    n_step += 1
                    dialog_progressive(totale_step, n_step, nome)
                End If
            Next
        Next

        If totale_step > 0 Then Dialog_progressive_bar.Close()
        ' Word is made visible at the end even when generation ran hidden, so the finished
        ' document is shown.
        oWord.Visible = True
    End Sub

    ''' <summary>
    ''' Scrive il titolo del capitolo e la tabella della griglia: una riga di intestazione (bordo
    ''' inferiore doppio) e una riga per ogni riga della griglia, con tutte le celle bordate.
    ''' </summary>
    Sub inserisci_capitolo(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oPara1 As Microsoft.Office.Interop.Word.Paragraph,
                           ByVal nome As String, ByVal griglia As DataGridView)
        Dim oTable As Microsoft.Office.Interop.Word.Table
        Dim n_righe As Integer = griglia.Rows.Count
        Dim n_col As Integer = griglia.Columns.Count
        Dim valore As Object

        ' The empty paragraph before the title separates chapters, and the one after it leaves the
        ' selection on a fresh paragraph where the table is placed.
        inserisci_paragrafo(oDoc, oPara1)
        inserisci_testo_simbolo(oDoc, oPara1, nome)
        inserisci_paragrafo(oDoc, oPara1)

        ' One extra row holds the headers: a grid with 4 rows and 3 columns gives a 5 by 3 table,
        ' and grid row r goes to table row r+1.
        oTable = oDoc.Tables.Add(oDoc.Application.Selection.Range, n_righe + 1, n_col)
        For c = 1 To n_col
            oTable.Cell(1, c).Range.Text = griglia.Columns(c - 1).HeaderText
            contorni_celle(oTable.Cell(1, c), 1)
        Next
        For r = 1 To n_righe
            For c = 1 To n_col
                ' The grid's Item takes the column first and then the row, both zero-based, while
                ' Word cells are one-based and take the row first.
                valore = griglia.Item(c - 1, r - 1).Value
                ' Le caselle di spunta (analisi attive) sono scritte come Sì / No.
                If TypeOf valore Is Boolean Then valore = If(valore, "Sì", "No")
                ' CStr of Nothing gives an empty string, so empty grid cells become empty table
                ' cells.
                oTable.Cell(r + 1, c).Range.Text = CStr(valore)
                contorni_celle(oTable.Cell(r + 1, c), 2)
            Next
        Next
        ' Moving past the table leaves the selection at the end of the document for the next
        ' helper.
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)
    End Sub

End Module
