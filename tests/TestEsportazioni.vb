''' <summary>The Excel export and the Word report, read back from the Office stand-ins' files.</summary>
Public Class TestEsportazioni

    ''' <summary>Three loads, an origin, a group and a constraint; the stand-ins write into a new folder.</summary>
    Private Function Progetto_piccolo() As String
        ' The path is made into a folder and set in OFFICE_STUB_DIR before any export, since Fogli
        ' later reads every file in it.
        Dim cartella = File_temporaneo("")
        IO.Directory.CreateDirectory(cartella)
        Environment.SetEnvironmentVariable("OFFICE_STUB_DIR", cartella)
        Nuovo_progetto()
        Aggiungi_carico("G1", 0, 0)
        Aggiungi_carico("Q1", 0, 2)
        Aggiungi_carico("Q2", 0, 10)
        Aggiungi_origine("Traffico", "Q1")
        Aggiungi_gruppo("Solaio", "G1", "Q1", "Q2")
        ' Arguments as in the combination tests: load positions 0 and 2 (G1 and Q2) with kind 1.
        Aggiungi_vincolo(0, 1, 2)
        Return cartella
    End Function

    ''' <summary>The files written in the folder, by name without the workbook or document prefix.</summary>
    Private Function Fogli(ByVal cartella As String) As Dictionary(Of String, String)
        ' The key is the file name without extension after its first underscore, so
        ' "X_Numeriche_comb_STR" gives "Numeriche_comb_STR"; a name with no underscore keeps its
        ' whole name, since IndexOf gives -1. Two files with the same key make ToDictionary throw.
        Return IO.Directory.GetFiles(cartella).ToDictionary(Function(f) IO.Path.GetFileNameWithoutExtension(f).Substring(IO.Path.GetFileNameWithoutExtension(f).IndexOf("_") + 1),
                                                            Function(f) IO.File.ReadAllText(f))
    End Function

    <Fact>
    Public Sub Esporta_in_Excel_tutte_le_tabelle()
        UI(Sub()
               Dim cartella = Progetto_piccolo()
               Rispondi(Of COMB.Dialog_Export_Excel)(Sub(d)
                                                         ' With every table ticked, one file per table
                                                         ' appears, 29 in all.
                                                         d.CheckBox_All.Checked = True
                                                         d.Button1.PerformClick()
                                                     End Sub)
               Main.ToolStripButton9.PerformClick()
               Dim f = Fogli(cartella)
               Assert.Equal(29, f.Count)
               Assert.Contains("Q2", f("Carichi"))
               Assert.Contains("Traffico", f("Origini"))
               Assert.Contains("Solaio", f("Gruppi"))
               Assert.Contains("Q2" & vbTab & "-1", f("Vincoli"))
               Assert.StartsWith("GRUPPI" & vbTab & "ANALISI", f("Analisi"))
               Dim righe = f("Numeriche_comb_STR").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
               Assert.Equal("COMBINAZIONI" & vbTab & "GRUPPO" & vbTab & "ORIGINE/CARICO PRINCIPALE" & vbTab & "CARICHI" & vbTab & vbTab, righe(0))
               Assert.Equal(vbTab & vbTab & vbTab & "G1" & vbTab & "Q1" & vbTab & "Q2", righe(1))
               Assert.Equal(2 + CInt(Main.TextBox_STR.Text), righe.Length)
               Assert.Contains("STR 2" & vbTab & "Solaio" & vbTab & "Traffico" & vbTab & "1.3" & vbTab & "1.5" & vbTab & "0", righe)
               ' The symbolic sheet repeats STR 2 with γmax, γmax, γmin where the numeric one has
               ' 1.3, 1.5, 0.
               Assert.Contains("STR 2" & vbTab & "Solaio" & vbTab & "Traffico" & vbTab & "γmax" & vbTab & "γmax" & vbTab & "γmin", f("Algebriche_alg_STR"))
               ' The progress dialog must be hidden again once the export returns.
               Assert.False(COMB.My.MyProject.Forms.Dialog_progressive_bar.Visible)
           End Sub)
    End Sub

    <Fact>
    Public Sub Esporta_in_Excel_senza_nulla_spuntato()
        UI(Sub()
               Dim cartella = Progetto_piccolo()
               Rispondi(Of COMB.Dialog_Export_Excel)(Sub(d)
                                                         d.CheckBox_All.Checked = False
                                                         d.Button1.PerformClick()
                                                     End Sub)
               Main.ExcelToolStripMenuItem.PerformClick()
               ' With nothing ticked exactly one file is still written, and it is empty.
               Assert.Equal({""}, Fogli(cartella).Values)
           End Sub)
    End Sub

    <Fact>
    Public Sub I_pulsanti_XLS_delle_tabelle_esportano_la_loro_tabella()
        UI(Sub()
               Dim cartella = Progetto_piccolo()
               ' Each table window is opened in turn, and the answer clicks ToolStripButton9 on
               ' its first ToolStrip and then closes it.
               Dim tabelle = {Main.ToolStripButton2, Main.ToolStripButton3, Main.ToolStripButton4, Main.ToolStripButton5, Main.ToolStripButton1}
               For Each tabella In tabelle
                   Rispondi(Sub(d)
                                d.Controls.OfType(Of ToolStrip).First().Items("ToolStripButton9").PerformClick()
                                d.Close()
                            End Sub)
                   tabella.PerformClick()
               Next
               Dim f = Fogli(cartella)
               ' The keys are sorted, so the order of the buttons does not matter; each button
               ' adds exactly its own table.
               Assert.Equal({"Analisi", "Carichi", "Gruppi", "Origini", "Vincoli"}, f.Keys.OrderBy(Function(k) k))
               Assert.Contains("Solaio" & vbTab & "X" & vbTab & "X", f("Analisi"))
           End Sub)
    End Sub

    <Fact>
    Public Sub Relazione_con_le_sole_combinazioni_numeriche_STR()
        UI(Sub()
               Dim cartella = Progetto_piccolo()
               ' The data table is reset to a single row whose column 5 becomes the report's first
               ' line.
               Main.DataSet_archivio_dati.Tables(0).Rows.Clear()
               Main.DataSet_archivio_dati.Tables(0).Rows.Add()
               Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(5) = "Edificio A"
               Rispondi(Of COMB.Dialog_Export_Word)(Sub(d)
                                                        d.CheckBox_All.Checked = True
                                                        ' Ticking then unticking everything leaves the tree
                                                        ' bare, so only the selections below decide what is
                                                        ' printed.
                                                        d.CheckBox_All.Checked = False
                                                        ' A click on a partly ticked node unticks all that is below it
                                                        Dim nodi = d.TreeView1.Nodes
                                                        ' The order matters: some nodes are selected at a
                                                        ' deeper level and then through their parent, and
                                                        ' the final state must leave only the numeric STR
                                                        ' table, as the asserted lines show.
                                                        For Each nodo In {nodi(1).Nodes(1).Nodes(0), nodi(1), nodi(1).Nodes(0).Nodes(0), nodi(1).Nodes(0),
                                                                          nodi(0).Nodes(0), nodi(0), nodi(1).Nodes(2).Nodes(1)}
                                                            d.TreeView1.SelectedNode = nodo
                                                        Next
                                                        d.Button1.PerformClick()
                                                    End Sub)
               Main.ToolStripButton10.PerformClick()
               ' Single makes sure the report is the only file written.
               Dim righe = Fogli(cartella).Values.Single().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
               Assert.Equal({"Edificio A", "Combinazioni numeriche - SLU - STR",
                             "COMBINAZIONE" & vbTab & "GRUPPO" & vbTab & "ORIGINE/CARICO PRINCIPALE" & vbTab & "G1" & vbTab & "Q1" & vbTab & "Q2",
                             "STR 1" & vbTab & "Solaio" & vbTab & "Traffico" & vbTab & "1" & vbTab & "1.5" & vbTab & "0"}, righe.Take(4))
               ' Three lines come before the rows, namely the column-5 text, the section title and
               ' the column header, then one line per STR combination.
               Assert.Equal(3 + CInt(Main.TextBox_STR.Text), righe.Length)
               Assert.False(COMB.My.MyProject.Forms.Dialog_progressive_bar.Visible)
           End Sub)
    End Sub

End Class
