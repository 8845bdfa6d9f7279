Option Compare Text

Public Class Dialog_Combinazioni

    ''' <summary>
    ''' Stampa la tabella della scheda corrente: anteprima con la scelta delle colonne dei carichi.
    ''' </summary>
    Private Sub Button_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_stampa.Click
        Dim ncarichi As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        Main.obj_stampa(1)
        Dialog_Print_Preview.GroupBox4.Visible = False
        Dialog_Print_Preview.GroupBox5.Visible = True
        Dialog_Print_Preview.NumericUpDown2.Maximum = ncarichi
        Dialog_Print_Preview.NumericUpDown3.Maximum = ncarichi
        Dialog_Print_Preview.NumericUpDown2.Value = 1
        Dialog_Print_Preview.NumericUpDown3.Value = ncarichi
        Dialog_Print_Preview.ShowDialog()
    End Sub

End Class
