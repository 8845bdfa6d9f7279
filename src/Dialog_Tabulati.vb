Option Compare Text

''' <summary>
''' Tabulato delle combinazioni numeriche: per ogni stato limite una riga per combinazione con
''' nome, gruppo, azione principale e la somma fattore·carico (i fattori nulli sono omessi). Legge
''' le righe calcolate dal modulo delle combinazioni nelle tabelle di Dialog_Combinazioni.
''' </summary>
Public Class Dialog_Tabulati

    Private Sub Dialog_Tabulati_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then carica_tabulati()
    End Sub

    Public Sub carica_tabulati()
        Dim testo As New System.Text.StringBuilder()

        Tabella_valori_combinazione()
        For Each scheda As TabPage In Dialog_Combinazioni.TabControl1.TabPages
            Dim griglia As DataGridView = scheda.Controls(0)
            testo.AppendLine(scheda.Text)
            For Each riga As DataGridViewRow In griglia.Rows
                Dim termini As New List(Of String)
                For col = 3 To griglia.Columns.Count - 1
                    If riga.Cells(col).Value <> 0 Then termini.Add(riga.Cells(col).Value & "·" & griglia.Columns(col).HeaderText)
                Next
                testo.AppendLine(riga.Cells(0).Value & "  " & riga.Cells(1).Value & "  " & riga.Cells(2).Value & "  " & String.Join(" + ", termini))
            Next
            testo.AppendLine()
        Next
        TextBox1.Text = testo.ToString()
    End Sub

End Class
