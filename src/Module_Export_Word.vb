Option Compare Text
Option Explicit On
Imports System.IO
Imports Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices.Marshal

Module Module_Export_Word


    Dim i_input_w_1(5) As Integer
    Dim i_output_w_2(3, 8) As Integer

    Sub inserisci_testo_simbolo(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oPara1 As Microsoft.Office.Interop.Word.Paragraph, ByVal testo As String)
        ' Moving to the end of the document first makes the text always append there, wherever
        ' the user or an earlier call left the cursor.
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)
        With oDoc.Application.Selection
            ' A font set on a collapsed selection applies to the text typed next, so each
            ' insert routine sets its own font rather than relying on the previous call.
            .Font.Name = "Palatino Linotype"
            .TypeText(testo)
        End With
        ' Leaving the cursor at the end lets the next insert call continue from the same
        ' place.
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)

    End Sub


    Sub inserisci_testo_pedice(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oPara1 As Microsoft.Office.Interop.Word.Paragraph, ByVal testo As String)
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)
        With oDoc.Application.Selection
            .Font.Name = "Roman D"
            ' The same value is assigned again after typing; keep the two assignments
            ' identical if either changes, since the second one decides the formatting left on
            ' the selection.
            .Font.Subscript = 9999998
            .TypeText(testo)
            .Font.Subscript = 9999998
        End With
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)

    End Sub

    Sub inserisci_paragrafo(ByVal oDoc As Microsoft.Office.Interop.Word.Document, ByVal oPara1 As Microsoft.Office.Interop.Word.Paragraph)
        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)
        With oDoc.Application.Selection
            .Range.InsertParagraph()
        End With

        oDoc.Application.Selection.EndKey(Unit:=WdUnits.wdStory)

    End Sub

    ''' <summary>
    ''' Tipo 1 puts single lines on top, left and right and a double line on the bottom. Tipo 2
    ''' puts single lines on all four sides. Tipo 3 leaves the top border as it was. Any other
    ''' value changes nothing. Every line is 0.25 pt wide.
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
    ''' Uses the same tipo codes and borders as contorni_celle, applied to a whole range instead
    ''' of one cell.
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

    Sub dialog_progressive(ByVal totale_step As Integer, ByVal n_step As Integer, ByVal nome As String)

        Dialog_progressive_bar.Text = "Esportazione file word"

        ' Scaling by 10000 and then dividing by 100 shows the percentage with two decimals.
        ' For example, 2 of 3 gives 6666.67, which is stored as 6667 and shown as 66.67%. A
        ' totale_step of zero makes this conversion overflow.
        Dim em As Integer = (n_step / totale_step) * 10000

        Dialog_progressive_bar.Label1.Text = (em / 100) & "% - " & nome

        ' The value must stay within the bar's Minimum and Maximum, so n_step must lie between
        ' 0 and totale_step.
        Dialog_progressive_bar.ProgressBar1.Value = (n_step / totale_step) * 100
    End Sub

    ''' <summary>
    ''' Copies the user's ticks from the export dialog into the module arrays, so later steps
    ''' can read them after the dialog is gone.
    ''' </summary>
    Sub carica_selezionati()

        Dim temp_input(5) As Integer
        Dim temp_output(3, 8) As Integer


        temp_input = Dialog_Export_Word.selezionati_i()
        temp_output = Dialog_Export_Word.selezionati_o()

        '---- salvataggio variabili
        For i = 1 To 5
            ' Only indices 0 to 4 are copied, and the returned array must have at least five
            ' elements.
            i_input_w_1(i - 1) = temp_input(i - 1)
        Next
        For i = 1 To 3
            For j = 1 To 8
                ' Only rows 0 to 2 and columns 0 to 7 are copied. The returned array must
                ' cover that size, or the copy throws IndexOutOfRangeException.
                i_output_w_2(i - 1, j - 1) = temp_output(i - 1, j - 1)
            Next
        Next

    End Sub

End Module
