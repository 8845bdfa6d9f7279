''' <summary>
''' Checks the combinations listing and the about box. The listing test puts three loads in one
''' group and keeps the Dialog_Tabulati text. Then, for every tab of Dialog_Combinazioni, it matches
''' each grid row in order against the lines under the tab's caption. The rows of all tabs must add
''' up to the main form's total.
''' </summary>
Public Class TestTabulati

    <Fact>
    Public Sub I_tabulati_elencano_le_combinazioni_numeriche()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 10)
               Aggiungi_gruppo("Gruppo1", "G1", "Q1", "Q2")
               Dim testo As String = ""
               Rispondi(Of COMB.Dialog_Tabulati)(Sub(d)
                                                     testo = d.TextBox1.Text
                                                     d.OK_Button.PerformClick()
                                                 End Sub)
               Main.ToolStripButton12.PerformClick()
               Dim righe = testo.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
               Dim totale = 0
               For Each scheda As TabPage In COMB.My.MyProject.Forms.Dialog_Combinazioni.TabControl1.TabPages
                   Dim griglia As DataGridView = scheda.Controls(0)
                   Dim inizio = Array.IndexOf(righe, scheda.Text)
                   For r = 0 To griglia.Rows.Count - 1
                       ' xUnit's StartsWith takes the expected start first: row r must open line r
                       ' + 1 after the caption, its first and third cells around the group name.
                       Assert.StartsWith(griglia(0, r).Value & "  Gruppo1  " & griglia(2, r).Value & "  ", righe(inizio + 1 + r))
                   Next
                   totale += griglia.Rows.Count
               Next
               Assert.Equal(Main.TextBox_TOT.Text, CStr(totale))
               Assert.Contains("STR 2  Gruppo1  Q1  1.3·G1 + 1.5·Q1 + 0.75·Q2", righe)
               Assert.Contains("QP 1  Gruppo1  -  1·G1", righe)
           End Sub)
    End Sub

    <Fact>
    Public Sub Informazioni_su_si_apre_e_si_chiude()
        UI(Sub()
               Dim testo As String = ""
               Rispondi(Of COMB.Dialog_Info)(Sub(d)
                                                 testo = d.Label1.Text
                                                 d.OK_Button.PerformClick()
                                             End Sub)
               Main.InformazionisuToolStripMenuItem.PerformClick()
               Assert.StartsWith("COMB 1.0", testo)
               Assert.False(COMB.My.MyProject.Forms.Dialog_Info.Visible)
           End Sub)
    End Sub

End Class
