Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaconnomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnteprimadistampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SommarioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformazionisuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NuovoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ApriToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StampaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataSet_archivio_carichi As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataSet_archivio_gruppi As System.Data.DataSet
    Friend WithEvents DataSet_archivio_origine As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataSet_archivio_vincoli As System.Data.DataSet
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents DataColumn33 As System.Data.DataColumn
    Friend WithEvents DataColumn34 As System.Data.DataColumn
    Friend WithEvents DataColumn35 As System.Data.DataColumn
    Friend WithEvents DataColumn36 As System.Data.DataColumn
    Friend WithEvents DataColumn37 As System.Data.DataColumn
    Friend WithEvents DataColumn38 As System.Data.DataColumn
    Friend WithEvents DataColumn39 As System.Data.DataColumn
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    Friend WithEvents DataColumn42 As System.Data.DataColumn
    Friend WithEvents DataColumn43 As System.Data.DataColumn
    Friend WithEvents DataColumn44 As System.Data.DataColumn
    Friend WithEvents DataColumn45 As System.Data.DataColumn
    Friend WithEvents DataColumn46 As System.Data.DataColumn
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents DataColumn49 As System.Data.DataColumn
    Friend WithEvents DataTable4 As System.Data.DataTable
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_TOT As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ECC As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_SIS As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaconnomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnteprimadistampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostaPaginaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcolaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CombinazionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GruppiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VincoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalisiAttiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CombinazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndiciDiCombinazioneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimboliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabellaindiciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabulatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniGeneraliProgettoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SommarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazionisuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.NuovoToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ApriToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StampaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button101 = New System.Windows.Forms.Button()
        Me.Button102 = New System.Windows.Forms.Button()
        Me.Button103 = New System.Windows.Forms.Button()
        Me.Button111 = New System.Windows.Forms.Button()
        Me.Button112 = New System.Windows.Forms.Button()
        Me.Button113 = New System.Windows.Forms.Button()
        Me.Button121 = New System.Windows.Forms.Button()
        Me.Button122 = New System.Windows.Forms.Button()
        Me.Button123 = New System.Windows.Forms.Button()
        Me.Button131 = New System.Windows.Forms.Button()
        Me.Button132 = New System.Windows.Forms.Button()
        Me.Button133 = New System.Windows.Forms.Button()
        Me.DataGridView_carichi = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_origine = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_gruppi = New System.Windows.Forms.DataGridView()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_vincoli = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TextBox_EQU = New System.Windows.Forms.TextBox()
        Me.TextBox_STR = New System.Windows.Forms.TextBox()
        Me.TextBox_GEO = New System.Windows.Forms.TextBox()
        Me.TextBox_QP = New System.Windows.Forms.TextBox()
        Me.TextBox_FR = New System.Windows.Forms.TextBox()
        Me.TextBox_CAR = New System.Windows.Forms.TextBox()
        Me.TextBox_SIS = New System.Windows.Forms.TextBox()
        Me.TextBox_ECC = New System.Windows.Forms.TextBox()
        Me.TextBox_TOT = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.DataSet_archivio_carichi = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataSet_archivio_origine = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataSet_archivio_gruppi = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataTable7 = New System.Data.DataTable()
        Me.DataSet_archivio_vincoli = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataSet_archivio_analisi = New System.Data.DataSet()
        Me.DataTable5 = New System.Data.DataTable()
        Me.DataSet_archivio_dati = New System.Data.DataSet()
        Me.DataTable6 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn50 = New System.Data.DataColumn()
        Me.DataColumn51 = New System.Data.DataColumn()
        Me.DataColumn52 = New System.Data.DataColumn()
        Me.DataColumn53 = New System.Data.DataColumn()
        Me.DataColumn54 = New System.Data.DataColumn()
        Me.DataColumn55 = New System.Data.DataColumn()
        Me.DataColumn56 = New System.Data.DataColumn()
        Me.DataColumn57 = New System.Data.DataColumn()
        Me.DataColumn58 = New System.Data.DataColumn()
        Me.DataColumn59 = New System.Data.DataColumn()
        Me.DataColumn60 = New System.Data.DataColumn()
        Me.DataColumn61 = New System.Data.DataColumn()
        Me.DataColumn62 = New System.Data.DataColumn()
        Me.DataColumn63 = New System.Data.DataColumn()
        Me.DataColumn64 = New System.Data.DataColumn()
        Me.DataColumn65 = New System.Data.DataColumn()
        Me.DataColumn66 = New System.Data.DataColumn()
        Me.DataColumn67 = New System.Data.DataColumn()
        Me.DataColumn68 = New System.Data.DataColumn()
        Me.DataColumn69 = New System.Data.DataColumn()
        Me.DataColumn70 = New System.Data.DataColumn()
        Me.DataColumn71 = New System.Data.DataColumn()
        Me.DataColumn72 = New System.Data.DataColumn()
        Me.DataColumn73 = New System.Data.DataColumn()
        Me.DataColumn74 = New System.Data.DataColumn()
        Me.DataColumn75 = New System.Data.DataColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CalcolaToolStripMenuItem, Me.CombinazioniToolStripMenuItem, Me.OutputToolStripMenuItem, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripMenuItem, Me.ApriToolStripMenuItem, Me.toolStripSeparator2, Me.SalvaToolStripMenuItem, Me.SalvaconnomeToolStripMenuItem, Me.toolStripSeparator3, Me.StampaToolStripMenuItem, Me.AnteprimadistampaToolStripMenuItem, Me.ImpostaPaginaToolStripMenuItem, Me.toolStripSeparator4, Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NuovoToolStripMenuItem
        '
        Me.NuovoToolStripMenuItem.Name = "NuovoToolStripMenuItem"
        Me.NuovoToolStripMenuItem.Text = "&Nuovo"
        '
        'ApriToolStripMenuItem
        '
        Me.ApriToolStripMenuItem.Name = "ApriToolStripMenuItem"
        Me.ApriToolStripMenuItem.Text = "&Apri..."
        '
        'SalvaToolStripMenuItem
        '
        Me.SalvaToolStripMenuItem.Name = "SalvaToolStripMenuItem"
        Me.SalvaToolStripMenuItem.Text = "&Salva"
        '
        'SalvaconnomeToolStripMenuItem
        '
        Me.SalvaconnomeToolStripMenuItem.Name = "SalvaconnomeToolStripMenuItem"
        Me.SalvaconnomeToolStripMenuItem.Text = "Salva con &nome..."
        '
        'StampaToolStripMenuItem
        '
        Me.StampaToolStripMenuItem.Name = "StampaToolStripMenuItem"
        Me.StampaToolStripMenuItem.Text = "S&tampa..."
        '
        'AnteprimadistampaToolStripMenuItem
        '
        Me.AnteprimadistampaToolStripMenuItem.Name = "AnteprimadistampaToolStripMenuItem"
        Me.AnteprimadistampaToolStripMenuItem.Text = "&Anteprima di stampa"
        '
        'ImpostaPaginaToolStripMenuItem
        '
        Me.ImpostaPaginaToolStripMenuItem.Name = "ImpostaPaginaToolStripMenuItem"
        Me.ImpostaPaginaToolStripMenuItem.Text = "&Imposta pagina..."
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Text = "&Esci"
        '
        'CalcolaToolStripMenuItem
        '
        Me.CalcolaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CombinazionToolStripMenuItem, Me.MatriceToolStripMenuItem, Me.GruppiToolStripMenuItem, Me.VincoliToolStripMenuItem, Me.ToolStripSeparator1, Me.AnalisiAttiveToolStripMenuItem})
        Me.CalcolaToolStripMenuItem.Name = "CalcolaToolStripMenuItem"
        Me.CalcolaToolStripMenuItem.Text = "&Dati"
        '
        'CombinazionToolStripMenuItem
        '
        Me.CombinazionToolStripMenuItem.Name = "CombinazionToolStripMenuItem"
        Me.CombinazionToolStripMenuItem.Text = "Tabella &carichi"
        '
        'MatriceToolStripMenuItem
        '
        Me.MatriceToolStripMenuItem.Name = "MatriceToolStripMenuItem"
        Me.MatriceToolStripMenuItem.Text = "Matrice &origini"
        '
        'GruppiToolStripMenuItem
        '
        Me.GruppiToolStripMenuItem.Name = "GruppiToolStripMenuItem"
        Me.GruppiToolStripMenuItem.Text = "&Gruppi"
        '
        'VincoliToolStripMenuItem
        '
        Me.VincoliToolStripMenuItem.Name = "VincoliToolStripMenuItem"
        Me.VincoliToolStripMenuItem.Text = "&Vincoli"
        '
        'AnalisiAttiveToolStripMenuItem
        '
        Me.AnalisiAttiveToolStripMenuItem.Name = "AnalisiAttiveToolStripMenuItem"
        Me.AnalisiAttiveToolStripMenuItem.Text = "&Analisi attive"
        '
        'CombinazioniToolStripMenuItem
        '
        Me.CombinazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndiciDiCombinazioneToolStripMenuItem1, Me.SimboliToolStripMenuItem, Me.ValoriToolStripMenuItem, Me.ToolStripSeparator5, Me.TabellaindiciToolStripMenuItem})
        Me.CombinazioniToolStripMenuItem.Name = "CombinazioniToolStripMenuItem"
        Me.CombinazioniToolStripMenuItem.Text = "&Combinazioni"
        '
        'IndiciDiCombinazioneToolStripMenuItem1
        '
        Me.IndiciDiCombinazioneToolStripMenuItem1.Name = "IndiciDiCombinazioneToolStripMenuItem1"
        Me.IndiciDiCombinazioneToolStripMenuItem1.Text = "&Indici di combinazione"
        '
        'SimboliToolStripMenuItem
        '
        Me.SimboliToolStripMenuItem.Name = "SimboliToolStripMenuItem"
        Me.SimboliToolStripMenuItem.Text = "Combinazioni &algebriche (simboli)"
        '
        'ValoriToolStripMenuItem
        '
        Me.ValoriToolStripMenuItem.Name = "ValoriToolStripMenuItem"
        Me.ValoriToolStripMenuItem.Text = "Combinazioni &numeriche (valori)"
        '
        'TabellaindiciToolStripMenuItem
        '
        Me.TabellaindiciToolStripMenuItem.Name = "TabellaindiciToolStripMenuItem"
        Me.TabellaindiciToolStripMenuItem.Text = "&Tabella indici"
        '
        'OutputToolStripMenuItem
        '
        Me.OutputToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExcelToolStripMenuItem, Me.RelazioneToolStripMenuItem, Me.TabulatiToolStripMenuItem})
        Me.OutputToolStripMenuItem.Name = "OutputToolStripMenuItem"
        Me.OutputToolStripMenuItem.Text = "&Output"
        '
        'ExcelToolStripMenuItem
        '
        Me.ExcelToolStripMenuItem.Name = "ExcelToolStripMenuItem"
        Me.ExcelToolStripMenuItem.Text = "Esporta in &Excel..."
        '
        'RelazioneToolStripMenuItem
        '
        Me.RelazioneToolStripMenuItem.Name = "RelazioneToolStripMenuItem"
        Me.RelazioneToolStripMenuItem.Text = "&Relazione (Word)..."
        '
        'TabulatiToolStripMenuItem
        '
        Me.TabulatiToolStripMenuItem.Name = "TabulatiToolStripMenuItem"
        Me.TabulatiToolStripMenuItem.Text = "&Tabulati"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformazioniGeneraliProgettoToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Text = "&Strumenti"
        '
        'InformazioniGeneraliProgettoToolStripMenuItem
        '
        Me.InformazioniGeneraliProgettoToolStripMenuItem.Name = "InformazioniGeneraliProgettoToolStripMenuItem"
        Me.InformazioniGeneraliProgettoToolStripMenuItem.Text = "&Dati generali del progetto..."
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SommarioToolStripMenuItem, Me.toolStripSeparator7, Me.InformazionisuToolStripMenuItem})
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.Text = "&?"
        '
        'SommarioToolStripMenuItem
        '
        Me.SommarioToolStripMenuItem.Name = "SommarioToolStripMenuItem"
        Me.SommarioToolStripMenuItem.Text = "&Sommario"
        '
        'InformazionisuToolStripMenuItem
        '
        Me.InformazionisuToolStripMenuItem.Name = "InformazionisuToolStripMenuItem"
        Me.InformazionisuToolStripMenuItem.Text = "&Informazioni su..."
        Me.NuovoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ApriToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.SalvaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.StampaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripButton, Me.ApriToolStripButton, Me.SalvaToolStripButton, Me.StampaToolStripButton, Me.ToolStripMenuItem1, Me.toolStripSeparator, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton1, Me.ToolStripSeparator6, Me.ToolStripButton8, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton12, Me.ToolStripButton11})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Anteprima"
        Me.ToolStripMenuItem1.ToolTipText = "Anteprima di stampa"
        '
        'NuovoToolStripButton
        '
        Me.NuovoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NuovoToolStripButton.Name = "NuovoToolStripButton"
        Me.NuovoToolStripButton.Text = "Nuovo"
        Me.NuovoToolStripButton.ToolTipText = "Nuovo progetto"
        '
        'ApriToolStripButton
        '
        Me.ApriToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ApriToolStripButton.Name = "ApriToolStripButton"
        Me.ApriToolStripButton.Text = "Apri"
        Me.ApriToolStripButton.ToolTipText = "Apri un progetto"
        '
        'SalvaToolStripButton
        '
        Me.SalvaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
        Me.SalvaToolStripButton.Text = "Salva"
        Me.SalvaToolStripButton.ToolTipText = "Salva il progetto"
        '
        'StampaToolStripButton
        '
        Me.StampaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.StampaToolStripButton.Name = "StampaToolStripButton"
        Me.StampaToolStripButton.Text = "Stampa"
        Me.StampaToolStripButton.ToolTipText = "Stampa i dati del progetto"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Carichi"
        Me.ToolStripButton2.ToolTipText = "Tabella dei carichi"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Origini"
        Me.ToolStripButton3.ToolTipText = "Matrice delle origini"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Gruppi"
        Me.ToolStripButton4.ToolTipText = "Tabella dei gruppi"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Vincoli"
        Me.ToolStripButton5.ToolTipText = "Tabella dei vincoli"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Analisi"
        Me.ToolStripButton1.ToolTipText = "Analisi attive per gruppo"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Indici"
        Me.ToolStripButton8.ToolTipText = "Indici di combinazione"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Simboli"
        Me.ToolStripButton6.ToolTipText = "Combinazioni algebriche"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Valori"
        Me.ToolStripButton7.ToolTipText = "Combinazioni numeriche"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Excel"
        Me.ToolStripButton9.ToolTipText = "Esporta in Excel"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "Relazione"
        Me.ToolStripButton10.ToolTipText = "Relazione in Word"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Tabulati"
        Me.ToolStripButton12.ToolTipText = "Tabulati delle combinazioni"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Dati progetto"
        Me.ToolStripButton11.ToolTipText = "Dati generali del progetto"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel8, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(790, 620)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.DataGridView_carichi)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel3.Size = New System.Drawing.Size(782, 30)
        Me.Panel3.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label8, Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button101, Me.Button102, Me.Button103})
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Name = "Panel3"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(6, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Carichi"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(100, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 23)
        Me.Button1.Text = "Aggiungi"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(174, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 23)
        Me.Button2.Text = "Modifica"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(248, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 23)
        Me.Button3.Text = "Elimina"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(322, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 23)
        Me.Button4.Text = "Su"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(396, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 23)
        Me.Button5.Text = "Giù"
        '
        'Button101
        '
        Me.Button101.Location = New System.Drawing.Point(600, 3)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(24, 23)
        Me.Button101.Text = "+"
        '
        'Button102
        '
        Me.Button102.Location = New System.Drawing.Point(626, 3)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(24, 23)
        Me.Button102.Text = "-"
        '
        'Button103
        '
        Me.Button103.Location = New System.Drawing.Point(652, 3)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(24, 23)
        Me.Button103.Text = "="
        '
        'DataGridView_carichi
        '
        Me.DataGridView_carichi.AllowUserToAddRows = False
        Me.DataGridView_carichi.AllowUserToDeleteRows = False
        Me.DataGridView_carichi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_carichi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_carichi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column6, Me.Column7, Me.Column8})
        Me.DataGridView_carichi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_carichi.MultiSelect = False
        Me.DataGridView_carichi.Name = "DataGridView_carichi"
        Me.DataGridView_carichi.ReadOnly = True
        Me.DataGridView_carichi.RowHeadersVisible = False
        Me.DataGridView_carichi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Column14
        '
        Me.Column14.HeaderText = "N."
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.FillWeight = 25.0!
        '
        'Column15
        '
        Me.Column15.HeaderText = "Nome"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column16
        '
        Me.Column16.HeaderText = "Tipo di struttura"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'Column17
        '
        Me.Column17.HeaderText = "Tipo di azione"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "Origini"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "Gruppi"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.HeaderText = "Vincoli"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.DataGridView_origine)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel5.Size = New System.Drawing.Size(782, 30)
        Me.Panel5.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label10, Me.Button6, Me.Button7, Me.Button8, Me.Button13, Me.Button9, Me.Button111, Me.Button112, Me.Button113})
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Name = "Panel5"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(6, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Origini"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(100, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 23)
        Me.Button6.Text = "Aggiungi"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(174, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 23)
        Me.Button7.Text = "Modifica"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(248, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 23)
        Me.Button8.Text = "Elimina"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(322, 3)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(70, 23)
        Me.Button13.Text = "Su"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(396, 3)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(70, 23)
        Me.Button9.Text = "Giù"
        '
        'Button111
        '
        Me.Button111.Location = New System.Drawing.Point(600, 3)
        Me.Button111.Name = "Button111"
        Me.Button111.Size = New System.Drawing.Size(24, 23)
        Me.Button111.Text = "+"
        '
        'Button112
        '
        Me.Button112.Location = New System.Drawing.Point(626, 3)
        Me.Button112.Name = "Button112"
        Me.Button112.Size = New System.Drawing.Size(24, 23)
        Me.Button112.Text = "-"
        '
        'Button113
        '
        Me.Button113.Location = New System.Drawing.Point(652, 3)
        Me.Button113.Name = "Button113"
        Me.Button113.Size = New System.Drawing.Size(24, 23)
        Me.Button113.Text = "="
        '
        'DataGridView_origine
        '
        Me.DataGridView_origine.AllowUserToAddRows = False
        Me.DataGridView_origine.AllowUserToDeleteRows = False
        Me.DataGridView_origine.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_origine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_origine.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.DataGridView_origine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_origine.MultiSelect = False
        Me.DataGridView_origine.Name = "DataGridView_origine"
        Me.DataGridView_origine.ReadOnly = True
        Me.DataGridView_origine.RowHeadersVisible = False
        Me.DataGridView_origine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "N."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.FillWeight = 25.0!
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Carichi"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.DataGridView_gruppi)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Name = "Panel6"
        Me.Panel6.TabIndex = 2
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel7.Size = New System.Drawing.Size(782, 30)
        Me.Panel7.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.Button10, Me.Button11, Me.Button12, Me.Button16, Me.Button15, Me.Button121, Me.Button122, Me.Button123})
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Name = "Panel7"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(6, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Gruppi"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(100, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(70, 23)
        Me.Button10.Text = "Aggiungi"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(174, 3)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(70, 23)
        Me.Button11.Text = "Modifica"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(248, 3)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(70, 23)
        Me.Button12.Text = "Elimina"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(322, 3)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 23)
        Me.Button16.Text = "Su"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(396, 3)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(70, 23)
        Me.Button15.Text = "Giù"
        '
        'Button121
        '
        Me.Button121.Location = New System.Drawing.Point(600, 3)
        Me.Button121.Name = "Button121"
        Me.Button121.Size = New System.Drawing.Size(24, 23)
        Me.Button121.Text = "+"
        '
        'Button122
        '
        Me.Button122.Location = New System.Drawing.Point(626, 3)
        Me.Button122.Name = "Button122"
        Me.Button122.Size = New System.Drawing.Size(24, 23)
        Me.Button122.Text = "-"
        '
        'Button123
        '
        Me.Button123.Location = New System.Drawing.Point(652, 3)
        Me.Button123.Name = "Button123"
        Me.Button123.Size = New System.Drawing.Size(24, 23)
        Me.Button123.Text = "="
        '
        'DataGridView_gruppi
        '
        Me.DataGridView_gruppi.AllowUserToAddRows = False
        Me.DataGridView_gruppi.AllowUserToDeleteRows = False
        Me.DataGridView_gruppi.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_gruppi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_gruppi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column9, Me.Column10, Me.Column11})
        Me.DataGridView_gruppi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_gruppi.MultiSelect = False
        Me.DataGridView_gruppi.Name = "DataGridView_gruppi"
        Me.DataGridView_gruppi.ReadOnly = True
        Me.DataGridView_gruppi.RowHeadersVisible = False
        Me.DataGridView_gruppi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Column9
        '
        Me.Column9.HeaderText = "N."
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.FillWeight = 25.0!
        '
        'Column10
        '
        Me.Column10.HeaderText = "Nome"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.HeaderText = "Carichi"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.DataGridView_vincoli)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Name = "Panel8"
        Me.Panel8.TabIndex = 3
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel9.Size = New System.Drawing.Size(782, 30)
        Me.Panel9.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label12, Me.Button14, Me.Button131, Me.Button132, Me.Button133})
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Name = "Panel9"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(6, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Vincoli"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(100, 3)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 23)
        Me.Button14.Text = "Definisci"
        '
        'Button131
        '
        Me.Button131.Location = New System.Drawing.Point(600, 3)
        Me.Button131.Name = "Button131"
        Me.Button131.Size = New System.Drawing.Size(24, 23)
        Me.Button131.Text = "+"
        '
        'Button132
        '
        Me.Button132.Location = New System.Drawing.Point(626, 3)
        Me.Button132.Name = "Button132"
        Me.Button132.Size = New System.Drawing.Size(24, 23)
        Me.Button132.Text = "-"
        '
        'Button133
        '
        Me.Button133.Location = New System.Drawing.Point(652, 3)
        Me.Button133.Name = "Button133"
        Me.Button133.Size = New System.Drawing.Size(24, 23)
        Me.Button133.Text = "="
        '
        'DataGridView_vincoli
        '
        Me.DataGridView_vincoli.AllowUserToAddRows = False
        Me.DataGridView_vincoli.AllowUserToDeleteRows = False
        Me.DataGridView_vincoli.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_vincoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_vincoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.DataGridView_vincoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_vincoli.MultiSelect = False
        Me.DataGridView_vincoli.Name = "DataGridView_vincoli"
        Me.DataGridView_vincoli.ReadOnly = True
        Me.DataGridView_vincoli.RowHeadersVisible = False
        Me.DataGridView_vincoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Carico 1"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Vincolo"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Carico 2"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.Controls.Add(Me.GroupBox5)
        Me.Panel10.Location = New System.Drawing.Point(794, 49)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(200, 420)
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox6, Me.GroupBox7, Me.GroupBox8, Me.GroupBox9, Me.GroupBox10})
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Text = "Numero di combinazioni"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.TextBox_EQU, Me.Label2, Me.TextBox_STR, Me.Label3, Me.TextBox_GEO})
        Me.GroupBox6.Location = New System.Drawing.Point(8, 20)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(184, 100)
        Me.GroupBox6.Text = "SLU"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "EQU"
        '
        'TextBox_EQU
        '
        Me.TextBox_EQU.Location = New System.Drawing.Point(70, 18)
        Me.TextBox_EQU.Name = "TextBox_EQU"
        Me.TextBox_EQU.ReadOnly = True
        Me.TextBox_EQU.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_EQU.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "STR"
        '
        'TextBox_STR
        '
        Me.TextBox_STR.Location = New System.Drawing.Point(70, 44)
        Me.TextBox_STR.Name = "TextBox_STR"
        Me.TextBox_STR.ReadOnly = True
        Me.TextBox_STR.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_STR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "GEO"
        '
        'TextBox_GEO
        '
        Me.TextBox_GEO.Location = New System.Drawing.Point(70, 70)
        Me.TextBox_GEO.Name = "TextBox_GEO"
        Me.TextBox_GEO.ReadOnly = True
        Me.TextBox_GEO.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_GEO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.TextBox_QP, Me.Label5, Me.TextBox_FR, Me.Label6, Me.TextBox_CAR})
        Me.GroupBox7.Location = New System.Drawing.Point(8, 126)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(184, 100)
        Me.GroupBox7.Text = "SLE"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "QP"
        '
        'TextBox_QP
        '
        Me.TextBox_QP.Location = New System.Drawing.Point(70, 18)
        Me.TextBox_QP.Name = "TextBox_QP"
        Me.TextBox_QP.ReadOnly = True
        Me.TextBox_QP.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_QP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "FR"
        '
        'TextBox_FR
        '
        Me.TextBox_FR.Location = New System.Drawing.Point(70, 44)
        Me.TextBox_FR.Name = "TextBox_FR"
        Me.TextBox_FR.ReadOnly = True
        Me.TextBox_FR.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_FR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "CAR"
        '
        'TextBox_CAR
        '
        Me.TextBox_CAR.Location = New System.Drawing.Point(70, 70)
        Me.TextBox_CAR.Name = "TextBox_CAR"
        Me.TextBox_CAR.ReadOnly = True
        Me.TextBox_CAR.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_CAR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label9, Me.TextBox_SIS})
        Me.GroupBox8.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(184, 48)
        Me.GroupBox8.Text = "Sismiche"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "SIS"
        '
        'TextBox_SIS
        '
        Me.TextBox_SIS.Location = New System.Drawing.Point(70, 18)
        Me.TextBox_SIS.Name = "TextBox_SIS"
        Me.TextBox_SIS.ReadOnly = True
        Me.TextBox_SIS.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_SIS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.TextBox_ECC})
        Me.GroupBox9.Location = New System.Drawing.Point(8, 286)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(184, 48)
        Me.GroupBox9.Text = "Eccezionali"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "ECC"
        '
        'TextBox_ECC
        '
        Me.TextBox_ECC.Location = New System.Drawing.Point(70, 18)
        Me.TextBox_ECC.Name = "TextBox_ECC"
        Me.TextBox_ECC.ReadOnly = True
        Me.TextBox_ECC.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_ECC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox_TOT})
        Me.GroupBox10.Location = New System.Drawing.Point(8, 340)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(184, 48)
        Me.GroupBox10.Text = "Totale"
        '
        'TextBox_TOT
        '
        Me.TextBox_TOT.Location = New System.Drawing.Point(70, 18)
        Me.TextBox_TOT.Name = "TextBox_TOT"
        Me.TextBox_TOT.ReadOnly = True
        Me.TextBox_TOT.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_TOT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "cmb"
        Me.SaveFileDialog1.Filter = "Progetti COMB (*.cmb)|*.cmb|Tutti i file (*.*)|*.*"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Progetti COMB (*.cmb)|*.cmb|Tutti i file (*.*)|*.*"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "COMB"
        '
        'DataSet_archivio_carichi
        '
        Me.DataSet_archivio_carichi.DataSetName = "DataSet_archivio_carichi"
        Me.DataSet_archivio_carichi.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataSet_archivio_origine
        '
        Me.DataSet_archivio_origine.DataSetName = "DataSet_archivio_origine"
        Me.DataSet_archivio_origine.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataSet_archivio_gruppi
        '
        Me.DataSet_archivio_gruppi.DataSetName = "DataSet_archivio_gruppi"
        Me.DataSet_archivio_gruppi.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4, Me.DataTable7})
        '
        'DataSet_archivio_vincoli
        '
        Me.DataSet_archivio_vincoli.DataSetName = "DataSet_archivio_vincoli"
        Me.DataSet_archivio_vincoli.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataSet_archivio_analisi
        '
        Me.DataSet_archivio_analisi.DataSetName = "DataSet_archivio_analisi"
        Me.DataSet_archivio_analisi.Tables.AddRange(New System.Data.DataTable() {Me.DataTable5})
        '
        'DataSet_archivio_dati
        '
        Me.DataSet_archivio_dati.DataSetName = "DataSet_archivio_dati"
        Me.DataSet_archivio_dati.Tables.AddRange(New System.Data.DataTable() {Me.DataTable6})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25})
        Me.DataTable1.TableName = "DataTable1"
        '
        'DataTable2
        '
        Me.DataTable2.TableName = "DataTable2"
        '
        'DataTable4
        '
        Me.DataTable4.TableName = "DataTable4"
        '
        'DataTable7
        '
        Me.DataTable7.TableName = "DataTable7"
        '
        'DataTable3
        '
        Me.DataTable3.TableName = "DataTable3"
        '
        'DataTable5
        '
        Me.DataTable5.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn22, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53, Me.DataColumn54, Me.DataColumn55, Me.DataColumn56})
        Me.DataTable5.TableName = "DataTable5"
        '
        'DataTable6
        '
        Me.DataTable6.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn57, Me.DataColumn58, Me.DataColumn59, Me.DataColumn60, Me.DataColumn61, Me.DataColumn62, Me.DataColumn63, Me.DataColumn64, Me.DataColumn65, Me.DataColumn66, Me.DataColumn67, Me.DataColumn68, Me.DataColumn69, Me.DataColumn70, Me.DataColumn71, Me.DataColumn72, Me.DataColumn73, Me.DataColumn74, Me.DataColumn75})
        Me.DataTable6.TableName = "DataTable6"
        Me.DataColumn57.DefaultValue = ""
        Me.DataColumn58.DefaultValue = ""
        Me.DataColumn59.DefaultValue = ""
        Me.DataColumn60.DefaultValue = ""
        Me.DataColumn61.DefaultValue = ""
        Me.DataColumn62.DefaultValue = ""
        Me.DataColumn63.DefaultValue = ""
        Me.DataColumn64.DefaultValue = ""
        Me.DataColumn65.DefaultValue = ""
        Me.DataColumn66.DefaultValue = ""
        Me.DataColumn67.DefaultValue = ""
        Me.DataColumn68.DefaultValue = ""
        Me.DataColumn69.DefaultValue = ""
        Me.DataColumn70.DefaultValue = ""
        Me.DataColumn71.DefaultValue = ""
        Me.DataColumn72.DefaultValue = ""
        Me.DataColumn73.DefaultValue = ""
        Me.DataColumn74.DefaultValue = ""
        Me.DataColumn75.DefaultValue = ""
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(800, 700)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "COMB 1.0"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
