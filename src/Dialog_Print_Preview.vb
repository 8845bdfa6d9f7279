Option Compare Text

''' <summary>
''' Anteprima di Main.PrintDocument1: le pagine sono disegnate da Module_Print (stampa o
''' stampa_combinazioni secondo Main.obj_stampa), che scrive anche "di N" in Label2.
''' </summary>
Public Class Dialog_Print_Preview

    ''' <summary>
    ''' The controller that prints to the printer. The document is given it when the preview opens,
    ''' since under Mono the preview keeps a controller left by the print dialog and prints with it;
    ''' the preview then replaces it, and it is given back when the window closes and before
    ''' "Stampa...", so that Stampa prints to the printer again.
    ''' </summary>
    Dim controllore As New System.Drawing.Printing.StandardPrintController

    Private Sub Dialog_Print_Preview_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Main.PrintDocument1.PrintController = controllore
        If Me.Visible Then
            NumericUpDown_pagina.Value = 1
            PrintPreviewControl1.StartPage = 0
            PrintPreviewControl1.Document = Main.PrintDocument1
            PrintPreviewControl1.InvalidatePreview()
        End If
    End Sub

    Private Sub Button_aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_aggiorna.Click
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub NumericUpDown_pagina_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_pagina.ValueChanged
        PrintPreviewControl1.StartPage = NumericUpDown_pagina.Value - 1
    End Sub

    Private Sub Button_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_stampa.Click
        Main.PrintDialog1.Document = Main.PrintDocument1
        If Main.PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Main.PrintDocument1.PrintController = controllore
            Main.PrintDocument1.Print()
        End If
    End Sub

End Class
