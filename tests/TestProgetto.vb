Imports System.Reflection

''' <summary>Active analyses, the tables, the project data, files and the panels of the main window.</summary>
Public Class TestProgetto

    ''' <summary>
    ''' Finds a non-public instance method of COMB.Main by name and runs it on Main, so a test can
    ''' fire a handler such as SaveFileDialog1_FileOk without the file dialog. These flags skip
    ''' public methods. An unknown name leaves GetMethod returning Nothing, so the call fails with a
    ''' NullReferenceException. An exception inside the handler reaches the test wrapped in a
    ''' TargetInvocationException.
    ''' </summary>
    Private Sub Gestore(ByVal nome As String, ByVal ParamArray argomenti As Object())
        GetType(COMB.Main).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, argomenti)
    End Sub

    <Fact>
    Public Sub Le_analisi_spuntate_sono_salvate_con_OK()
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_gruppo("Gruppo1", "G1", "Q1")
               ' With G1 and Q1 in one group the STR counter starts at 2; after OK only the
               ' unchecked analysis may lose its combinations, so STR falls to 0 while EQU keeps
               ' 2.
               Assert.Equal("2", Main.TextBox_STR.Text)
               ' The answer for Dialog_Analisi is set up before the toolbar click that brings the
               ' dialog up; it clears the cell in column 2 of row 0 and confirms.
               Rispondi(Of COMB.Dialog_Analisi)(Sub(d)
                                                    d.DataGridView_Analisi_Attive(2, 0).Value = False
                                                    d.OK_Button.PerformClick()
                                                End Sub)
               Main.ToolStripButton1.PerformClick()
               Assert.Equal("0", Main.DataSet_archivio_analisi.Tables(0).Rows(0).Item(1))
               Assert.Equal("1", Main.DataSet_archivio_analisi.Tables(0).Rows(0).Item(0))
               Assert.Equal("0", Main.TextBox_STR.Text)
               Assert.Equal("2", Main.TextBox_EQU.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub Le_tabelle_mostrano_i_dati_del_progetto()
        UI(Sub()
               Nuovo_progetto()
               ' With an empty project each table button only shows a message. Conferma is called
               ' before every click, and Messaggi must hold the four texts in click order. The
               ' last button, which opens Dialog_vincoli further down, also reports missing loads.
               For Each tasto In {Main.ToolStripButton2, Main.ToolStripButton3, Main.ToolStripButton4, Main.ToolStripButton5}
                   Conferma()
                   tasto.PerformClick()
               Next
               Assert.Equal({"Nessun carico definito", "Nessuna origine definita", "Nessun gruppo definito", "Nessun carico definito"}, Messaggi)

               ' G1 uses neither γ of EQU, STR and GEO: the table shows a dash for each
               Rispondi(Of COMB.def_Load)(Sub(d)
                                              d.TextBox_nome_carico.Text = "G1"
                                              For Each casella In {d.CheckBox_EQU_min, d.CheckBox_EQU_max, d.CheckBox_STR_min, d.CheckBox_STR_max, d.CheckBox_GEO_min, d.CheckBox_GEO_max}
                                                  casella.Checked = False
                                              Next
                                              d.Button1.PerformClick()
                                          End Sub)
               Main.Button1.PerformClick()
               Aggiungi_carico("Q1", 0, 2)
               ' Adds two more loads of action type 2, QP flagged principal only and QS secondary
               ' only, so with G1 and Q1 the loads table holds four rows: G1, Q1, QP, QS.
               For Each principale In {True, False}
                   Rispondi(Of COMB.def_Load)(Sub(d)
                                                  d.ComboBox_tipo_azione.SelectedIndex = 2
                                                  d.TextBox_nome_carico.Text = If(principale, "QP", "QS")
                                                  d.CheckBox_princ.Checked = principale
                                                  d.CheckBox_sec.Checked = Not principale
                                                  d.Button1.PerformClick()
                                              End Sub)
                   Main.Button1.PerformClick()
               Next
               ' An origin with an empty name still gets marks: Q1, in row 1, is marked X and G1
               ' in row 0 is left blank.
               Aggiungi_origine("", "Q1")
               Aggiungi_gruppo("Gruppo1", "Q1")
               ' Each answer below is set up before the toolbar click that opens its dialog:
               ' buttons 2 to 5 bring up the loads, origins, groups and constraints tables in
               ' turn.
               Rispondi(Of COMB.Dialog_Load)(Sub(d)
                                                 Assert.Equal("Q1", d.DataGridView_carichi(1, 1).Value)
                                                 Assert.Equal("Gruppo1", d.DataGridView_carichi(5, 1).Value)
                                                 ' Column 19 gives the role of each load in insertion
                                                 ' order, with Q1 shown as both principal and
                                                 ' secondary.
                                                 Assert.Equal({"Permanente", "Princ/Sec", "Principale", "Secondario"},
                                                              Enumerable.Range(0, 4).Select(Function(i) d.DataGridView_carichi(19, i).Value))
                                                 Assert.Equal({"-", "-", "-", "-", "-", "-"}, Enumerable.Range(8, 6).Select(Function(j) d.DataGridView_carichi(j, 0).Value))
                                                 ' Q1 keeps its factors: column 11, the fourth of the
                                                 ' six γ columns, reads 1.5.
                                                 Assert.Equal("1.5", d.DataGridView_carichi(11, 1).Value)
                                                 d.OK_Button.PerformClick()
                                             End Sub)
               Main.ToolStripButton2.PerformClick()
               Rispondi(Of COMB.Dialog_origini)(Sub(d)
                                                    Assert.Equal("X", d.DataGridView_origini(1, 1).Value)
                                                    Assert.Equal("", d.DataGridView_origini(1, 0).Value)
                                                    d.OK_Button.PerformClick()
                                                End Sub)
               Main.ToolStripButton3.PerformClick()
               Rispondi(Of COMB.Dialog_gruppi)(Sub(d)
                                                   Assert.Equal("-", d.DataGridView_gruppi(1, 0).Value)
                                                   Assert.Equal("1", d.DataGridView_gruppi(1, 1).Value)
                                                   d.OK_Button.PerformClick()
                                               End Sub)
               Main.ToolStripButton4.PerformClick()
               Rispondi(Of COMB.Dialog_vincoli)(Sub(d)
                                                    Assert.Equal("G1", d.DataGridView_vincoli(0, 0).Value)
                                                    d.OK_Button.PerformClick()
                                                End Sub)
               Main.ToolStripButton5.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub Dati_generali_del_progetto()
        UI(Sub()
               Nuovo_progetto()
               Main.DataSet_archivio_dati.Tables(0).Rows.Clear()
               Main.ToolStripButton11.PerformClick()
               ' A My.Forms default instance is the same object on every read until it is
               ' disposed, so the text and the OK clicks below act on one form.
               Dim d = COMB.My.MyProject.Forms.Dialog_dati_progetto
               d.TextBox_dati_comune.Text = "Pisa*"
               ' The asterisk is refused with a message and the table stays empty; the second OK
               ' on the same form then stores the row.
               Conferma()
               d.OK_Button.PerformClick()
               Assert.Equal({"Non è possibile utilizzare il simbolo * "}, Messaggi)
               Assert.Equal(0, Main.DataSet_archivio_dati.Tables(0).Rows.Count)
               ' The demonstration version keeps its own texts in the disabled fields.
               Assert.False(d.TextBox_dati_titolo.Enabled)
               d.TextBox_dati_comune.Text = "Comune"
               d.OK_Button.PerformClick()
               Assert.Equal("Comune", Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(1))
               Assert.Equal("COMB 1.0 - versione dimostrativa di prova.", Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(7))
               Assert.False(d.Visible)
           End Sub)
    End Sub

    <Fact>
    Public Sub Salva_nuovo_e_apri_riportano_lo_stesso_progetto()
        Dim file = File_temporaneo(".cmb")
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               Aggiungi_carico("Q2", 0, 10)
               Aggiungi_origine("Traffico", "Q2")
               ' Gruppo1 is built in def_gruppi, opened by Main.Button10 below, with 2.5 typed for
               ' Q1; after the reopen that 2.5 must come back in table 1 of the groups archive.
               Rispondi(Of COMB.def_gruppi)(Sub(d)
                                                d.Button6.PerformClick()
                                                d.ListBox2.SelectedItem = "Q1"
                                                d.TextBox2.Text = "2.5"
                                                d.Button3.PerformClick()
                                                d.OK_Button.PerformClick()
                                            End Sub)
               Main.Button10.PerformClick()
               Aggiungi_gruppo("Gruppo2", "G1")
               Aggiungi_vincolo(0, 1, 2)
               Main.ToolStripButton11.PerformClick()
               COMB.My.MyProject.Forms.Dialog_dati_progetto.TextBox_dati_comune.Text = "Comune"
               COMB.My.MyProject.Forms.Dialog_dati_progetto.OK_Button.PerformClick()
               Dim conteggi_salvati = Conteggi()

               ' Salva con nome, then Salva writes the same file again
               Main.SaveFileDialog1.FileName = file
               ' Save As runs through its FileOk handler with a fresh CancelEventArgs, whose
               ' Cancel is False, so no file dialog opens.
               Gestore("SaveFileDialog1_FileOk", Main.SaveFileDialog1, New ComponentModel.CancelEventArgs())
               ' The saved file is moved aside and replaced by an empty one, so the comparison
               ' sees only what Salva writes to the remembered path. File.Move fails if the target
               ' exists, hence the delete first; File.Delete does not fail on a missing file.
               IO.File.Delete(file & ".old")
               IO.File.Move(file, file & ".old")
               IO.File.WriteAllText(file, "")
               Main.SalvaToolStripButton.PerformClick()
               Assert.Equal(IO.File.ReadAllText(file & ".old"), IO.File.ReadAllText(file))

               ' Nuovo asks first: Annulla keeps the project
               Rispondi(Sub(f) f.DialogResult = DialogResult.Cancel)
               Main.NuovoToolStripButton.PerformClick()
               Assert.Equal(3, Main.DataGridView_carichi.Rows.Count)
               ' and so does Apri: Annulla keeps the project and the file it was saved to
               Main.OpenFileDialog1.FileName = Dati("esempio.cmb")
               Rispondi(Sub(f) f.DialogResult = DialogResult.Cancel)
               Gestore("OpenFileDialog1_FileOk", Main.OpenFileDialog1, New ComponentModel.CancelEventArgs())
               Assert.Equal(3, Main.DataGridView_carichi.Rows.Count)
               Assert.Equal("COMB 1.0 - " & file, Main.Text)
               Nuovo_progetto()
               Assert.Equal(0, Main.DataGridView_carichi.Rows.Count)
               ' With the data table emptied here, the Comune checked after Apri can only come
               ' from the file.
               Main.DataSet_archivio_dati.Tables(0).Rows.Clear()

               ' Apri
               Main.OpenFileDialog1.FileName = file
               ' This time the prompt is confirmed, so the saved file replaces the empty project.
               Conferma()
               Gestore("OpenFileDialog1_FileOk", Main.OpenFileDialog1, New ComponentModel.CancelEventArgs())
               Assert.Equal({"G1", "Q1", "Q2"}, Main.DataGridView_carichi.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
               ' Names in these cells end with a comma and a space each, the last included: Q2 in
               ' Traffico gives "Traffico, ".
               Assert.Equal("Traffico, ", Main.DataGridView_carichi(4, 2).Value)
               Assert.Equal("Gruppo1, Gruppo2, ", Main.DataGridView_carichi(5, 0).Value)
               Assert.Equal("2.5", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(0))
               Assert.Equal("0", Main.DataSet_archivio_gruppi.Tables(1).Rows(2).Item(1))
               Assert.Equal("Discorde", Main.DataGridView_vincoli(1, 0).Value)
               Assert.Equal(conteggi_salvati, Conteggi())
               Assert.Equal("Comune", Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(1))
               Assert.Equal("COMB 1.0 - " & file, Main.Text)
           End Sub)
        IO.File.Delete(file)
        IO.File.Delete(file & ".old")
    End Sub

    <Fact>
    Public Sub Apri_un_file_senza_dati_di_progetto_non_tiene_quelli_del_progetto_di_prima()
        Dim file = File_temporaneo(".cmb")
        Dim testo = IO.File.ReadAllText(Dati("esempio.cmb"))
        ' The sample is cut just before its "---Dati:" section, so the opened file has no project
        ' data; IndexOf must find the marker, as Substring throws on a length of -1.
        IO.File.WriteAllText(file, testo.Substring(0, testo.IndexOf("---Dati:")))
        UI(Sub()
               Nuovo_progetto()
               Aggiungi_carico("G1", 0, 0)
               Aggiungi_carico("Q1", 0, 2)
               ' The two groups and the Pisa data row are set up first, so the test can see that
               ' neither is carried into the opened project.
               Aggiungi_gruppo("A", "G1")
               Aggiungi_gruppo("B", "Q1")
               Main.DataSet_archivio_dati.Tables(0).Rows.Clear()
               Main.DataSet_archivio_dati.Tables(0).Rows.Add()
               Main.DataSet_archivio_dati.Tables(0).Rows(0).Item(1) = "Pisa"
               Main.OpenFileDialog1.FileName = file
               Conferma()
               Gestore("OpenFileDialog1_FileOk", Main.OpenFileDialog1, New ComponentModel.CancelEventArgs())
               Assert.Equal("16 16 8 2 3 4 2 0 51", Conteggi())
               Assert.Equal(0, Main.DataSet_archivio_dati.Tables(0).Rows.Count)
               ' the coefficients of the groups are laid out like their flags, with nothing left from before
               Assert.Equal(1, Main.DataSet_archivio_gruppi.Tables(1).Columns.Count)
               Assert.Equal(6, Main.DataSet_archivio_gruppi.Tables(1).Rows.Count)
           End Sub)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub Salva_con_nome_scrive_il_file_scelto()
        Dim aperto = File_temporaneo(".cmb"), copia = File_temporaneo(".cmb")
        ' The sample is copied so it can be opened without touching it; after Save As the opened
        ' copy must still equal the sample, the second file must equal it too, and the title must
        ' switch to the second file.
        IO.File.Copy(Dati("esempio.cmb"), aperto)
        UI(Sub()
               Main.OpenFileDialog1.FileName = aperto
               Conferma()
               Gestore("OpenFileDialog1_FileOk", Main.OpenFileDialog1, New ComponentModel.CancelEventArgs())
               Main.SaveFileDialog1.FileName = copia
               Gestore("SaveFileDialog1_FileOk", Main.SaveFileDialog1, New ComponentModel.CancelEventArgs())
               Assert.Equal("COMB 1.0 - " & copia, Main.Text)
           End Sub)
        Assert.Equal(IO.File.ReadAllText(Dati("esempio.cmb")), IO.File.ReadAllText(aperto))
        Assert.Equal(IO.File.ReadAllText(aperto), IO.File.ReadAllText(copia))
        IO.File.Delete(aperto)
        IO.File.Delete(copia)
    End Sub

    <Fact>
    Public Sub I_pulsanti_dei_pannelli_dispongono_le_finestre()
        UI(Sub()
               ' quarto is a quarter of the height less 101, and the Integer conversion rounds
               ' halves to even: a form 701 high gives 600 and 150, one 703 high gives 602 and
               ' 150.5, which becomes 150.
               Dim disponibile As Integer = Main.Height - 101
               Dim quarto As Integer = disponibile / 4
               Main.Button112.PerformClick()
               Main.Button121.PerformClick()
               Dim altezze = Main.TableLayoutPanel1.RowStyles.Cast(Of RowStyle).Select(Function(r) CInt(r.Height)).ToArray()
               ' Button112 and Button121 leave row 1 at 38 and row 2 with the rest: with 600
               ' available and quarto 150, the rows read 150, 38, 262, 150.
               Assert.Equal({quarto, 38, disponibile - 38 - 2 * quarto, quarto}, altezze)
               Main.Button131.PerformClick()
               altezze = Main.TableLayoutPanel1.RowStyles.Cast(Of RowStyle).Select(Function(r) CInt(r.Height)).ToArray()
               ' Button131 folds row 2 to 38 as well, so row 3 takes what is left: 600 - 76 - 150
               ' = 374.
               Assert.Equal({quarto, 38, 38, disponibile - 38 - 38 - quarto}, altezze)
               Main.Height += 40
               ' The 40 extra pixels go wholly to row 3, the expected value taking a further 10
               ' off: at 741 high that is 640 - 76 - 150 - 10 = 404.
               Assert.Equal(Main.Height - 101 - 38 - 38 - quarto - 10, CInt(Main.TableLayoutPanel1.RowStyles(3).Height))
               ' The four buttons give each row a quarter again; the check waits until the form is
               ' back at its first height, where quarto was computed.
               For Each tasto In {Main.Button103, Main.Button113, Main.Button123, Main.Button133}
                   tasto.PerformClick()
               Next
               Main.Height -= 40
               Assert.True(Main.TableLayoutPanel1.RowStyles.Cast(Of RowStyle).All(Function(r) CInt(r.Height) = quarto))
           End Sub)
    End Sub

End Class
