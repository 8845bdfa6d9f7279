<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_dati_progetto
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Disposing per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog_dati_progetto))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TextBox_committente_ragione_sociale = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox_committente_cap = New System.Windows.Forms.TextBox
        Me.TextBox_committente_comune = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox_committente_indirizzo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox_progettista_indirizzo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox_progettista_cap = New System.Windows.Forms.TextBox
        Me.TextBox_progettista_comune = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox_progettista_ragione_sociale = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox_progettista_piva = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox_progettista_cf = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox_progettista_tel = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox_progettista_email = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TextBox_dati_titolo = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox_dati_descizione = New System.Windows.Forms.TextBox
        Me.TextBox_dati_provincia = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox_dati_comune = New System.Windows.Forms.TextBox
        Me.TextBox_dati_cap = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_dati_indirizzo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox_dati_località = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(446, 587)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(527, 587)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 4
        Me.Cancel_Button.Text = "Annulla"
        '
        'TextBox_committente_ragione_sociale
        '
        Me.TextBox_committente_ragione_sociale.Enabled = False
        Me.TextBox_committente_ragione_sociale.Location = New System.Drawing.Point(100, 8)
        Me.TextBox_committente_ragione_sociale.Name = "TextBox_committente_ragione_sociale"
        Me.TextBox_committente_ragione_sociale.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_committente_ragione_sociale.TabIndex = 0
        Me.TextBox_committente_ragione_sociale.Text = "COMB 1.0 - versione dimostrativa di prova."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Ragione sociale"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(421, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "C.A.P."
        '
        'TextBox_committente_cap
        '
        Me.TextBox_committente_cap.Enabled = False
        Me.TextBox_committente_cap.Location = New System.Drawing.Point(464, 34)
        Me.TextBox_committente_cap.Name = "TextBox_committente_cap"
        Me.TextBox_committente_cap.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_committente_cap.TabIndex = 2
        '
        'TextBox_committente_comune
        '
        Me.TextBox_committente_comune.Enabled = False
        Me.TextBox_committente_comune.Location = New System.Drawing.Point(100, 34)
        Me.TextBox_committente_comune.Name = "TextBox_committente_comune"
        Me.TextBox_committente_comune.Size = New System.Drawing.Size(306, 20)
        Me.TextBox_committente_comune.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Comune"
        '
        'TextBox_committente_indirizzo
        '
        Me.TextBox_committente_indirizzo.Enabled = False
        Me.TextBox_committente_indirizzo.Location = New System.Drawing.Point(100, 60)
        Me.TextBox_committente_indirizzo.Name = "TextBox_committente_indirizzo"
        Me.TextBox_committente_indirizzo.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_committente_indirizzo.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Indirizzo"
        '
        'TextBox_progettista_indirizzo
        '
        Me.TextBox_progettista_indirizzo.Enabled = False
        Me.TextBox_progettista_indirizzo.Location = New System.Drawing.Point(100, 60)
        Me.TextBox_progettista_indirizzo.Name = "TextBox_progettista_indirizzo"
        Me.TextBox_progettista_indirizzo.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_progettista_indirizzo.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Indirizzo"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(421, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "C.A.P."
        '
        'TextBox_progettista_cap
        '
        Me.TextBox_progettista_cap.Enabled = False
        Me.TextBox_progettista_cap.Location = New System.Drawing.Point(464, 34)
        Me.TextBox_progettista_cap.Name = "TextBox_progettista_cap"
        Me.TextBox_progettista_cap.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_progettista_cap.TabIndex = 2
        '
        'TextBox_progettista_comune
        '
        Me.TextBox_progettista_comune.Enabled = False
        Me.TextBox_progettista_comune.Location = New System.Drawing.Point(100, 34)
        Me.TextBox_progettista_comune.Name = "TextBox_progettista_comune"
        Me.TextBox_progettista_comune.Size = New System.Drawing.Size(306, 20)
        Me.TextBox_progettista_comune.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 37)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Comune"
        '
        'TextBox_progettista_ragione_sociale
        '
        Me.TextBox_progettista_ragione_sociale.Enabled = False
        Me.TextBox_progettista_ragione_sociale.Location = New System.Drawing.Point(100, 8)
        Me.TextBox_progettista_ragione_sociale.Name = "TextBox_progettista_ragione_sociale"
        Me.TextBox_progettista_ragione_sociale.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_progettista_ragione_sociale.TabIndex = 0
        Me.TextBox_progettista_ragione_sociale.Text = "COMB 1.0 - versione dimostrativa di prova."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Ragione sociale"
        '
        'TextBox_progettista_piva
        '
        Me.TextBox_progettista_piva.Enabled = False
        Me.TextBox_progettista_piva.Location = New System.Drawing.Point(100, 86)
        Me.TextBox_progettista_piva.Name = "TextBox_progettista_piva"
        Me.TextBox_progettista_piva.Size = New System.Drawing.Size(210, 20)
        Me.TextBox_progettista_piva.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 89)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "P.IVA"
        '
        'TextBox_progettista_cf
        '
        Me.TextBox_progettista_cf.Enabled = False
        Me.TextBox_progettista_cf.Location = New System.Drawing.Point(358, 86)
        Me.TextBox_progettista_cf.Name = "TextBox_progettista_cf"
        Me.TextBox_progettista_cf.Size = New System.Drawing.Size(210, 20)
        Me.TextBox_progettista_cf.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(326, 89)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "C.F."
        '
        'TextBox_progettista_tel
        '
        Me.TextBox_progettista_tel.Enabled = False
        Me.TextBox_progettista_tel.Location = New System.Drawing.Point(100, 112)
        Me.TextBox_progettista_tel.Name = "TextBox_progettista_tel"
        Me.TextBox_progettista_tel.Size = New System.Drawing.Size(210, 20)
        Me.TextBox_progettista_tel.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 115)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Tel."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(318, 115)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "E-mail"
        '
        'TextBox_progettista_email
        '
        Me.TextBox_progettista_email.Enabled = False
        Me.TextBox_progettista_email.Location = New System.Drawing.Point(358, 112)
        Me.TextBox_progettista_email.Name = "TextBox_progettista_email"
        Me.TextBox_progettista_email.Size = New System.Drawing.Size(210, 20)
        Me.TextBox_progettista_email.TabIndex = 7
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Location = New System.Drawing.Point(12, 396)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(590, 175)
        Me.Panel5.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 13)
        Me.Label27.TabIndex = 50
        Me.Label27.Text = "Dati Tecnico"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_ragione_sociale)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_email)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_tel)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_comune)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_cap)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_cf)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_piva)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.TextBox_progettista_indirizzo)
        Me.Panel6.Location = New System.Drawing.Point(6, 29)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(576, 139)
        Me.Panel6.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.TextBox_dati_titolo)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.TextBox_dati_descizione)
        Me.Panel2.Controls.Add(Me.TextBox_dati_provincia)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.TextBox_dati_comune)
        Me.Panel2.Controls.Add(Me.TextBox_dati_cap)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.TextBox_dati_indirizzo)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TextBox_dati_località)
        Me.Panel2.Location = New System.Drawing.Point(6, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(576, 216)
        Me.Panel2.TabIndex = 0
        '
        'TextBox_dati_titolo
        '
        Me.TextBox_dati_titolo.Enabled = False
        Me.TextBox_dati_titolo.Location = New System.Drawing.Point(100, 112)
        Me.TextBox_dati_titolo.Name = "TextBox_dati_titolo"
        Me.TextBox_dati_titolo.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_dati_titolo.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 115)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Titolo progetto"
        '
        'TextBox_dati_descizione
        '
        Me.TextBox_dati_descizione.Enabled = False
        Me.TextBox_dati_descizione.Location = New System.Drawing.Point(100, 138)
        Me.TextBox_dati_descizione.MaxLength = 500
        Me.TextBox_dati_descizione.Multiline = True
        Me.TextBox_dati_descizione.Name = "TextBox_dati_descizione"
        Me.TextBox_dati_descizione.Size = New System.Drawing.Size(468, 72)
        Me.TextBox_dati_descizione.TabIndex = 6
        Me.TextBox_dati_descizione.Text = "COMB 1.0 - versione dimostrativa di prova."
        '
        'TextBox_dati_provincia
        '
        Me.TextBox_dati_provincia.Enabled = False
        Me.TextBox_dati_provincia.Location = New System.Drawing.Point(100, 8)
        Me.TextBox_dati_provincia.Name = "TextBox_dati_provincia"
        Me.TextBox_dati_provincia.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_dati_provincia.TabIndex = 0
        Me.TextBox_dati_provincia.Text = "Provincia"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Descrizione"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Comune"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(421, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "C.A.P."
        '
        'TextBox_dati_comune
        '
        Me.TextBox_dati_comune.Enabled = False
        Me.TextBox_dati_comune.Location = New System.Drawing.Point(100, 34)
        Me.TextBox_dati_comune.Name = "TextBox_dati_comune"
        Me.TextBox_dati_comune.Size = New System.Drawing.Size(306, 20)
        Me.TextBox_dati_comune.TabIndex = 1
        Me.TextBox_dati_comune.Text = "Comune"
        '
        'TextBox_dati_cap
        '
        Me.TextBox_dati_cap.Enabled = False
        Me.TextBox_dati_cap.Location = New System.Drawing.Point(464, 34)
        Me.TextBox_dati_cap.Name = "TextBox_dati_cap"
        Me.TextBox_dati_cap.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_dati_cap.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Provincia"
        '
        'TextBox_dati_indirizzo
        '
        Me.TextBox_dati_indirizzo.Enabled = False
        Me.TextBox_dati_indirizzo.Location = New System.Drawing.Point(100, 86)
        Me.TextBox_dati_indirizzo.Name = "TextBox_dati_indirizzo"
        Me.TextBox_dati_indirizzo.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_dati_indirizzo.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Località"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Indirizzo"
        '
        'TextBox_dati_località
        '
        Me.TextBox_dati_località.Enabled = False
        Me.TextBox_dati_località.Location = New System.Drawing.Point(100, 60)
        Me.TextBox_dati_località.Name = "TextBox_dati_località"
        Me.TextBox_dati_località.Size = New System.Drawing.Size(468, 20)
        Me.TextBox_dati_località.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "Dati Opera"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Location = New System.Drawing.Point(12, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(590, 250)
        Me.Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Location = New System.Drawing.Point(12, 268)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(590, 122)
        Me.Panel1.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 13)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "Dati Committente"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.TextBox_committente_indirizzo)
        Me.Panel4.Controls.Add(Me.TextBox_committente_ragione_sociale)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TextBox_committente_cap)
        Me.Panel4.Controls.Add(Me.TextBox_committente_comune)
        Me.Panel4.Location = New System.Drawing.Point(6, 29)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(576, 86)
        Me.Panel4.TabIndex = 0
        '
        'Dialog_dati_progetto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(614, 622)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog_dati_progetto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dati generali del progetto"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TextBox_committente_indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_committente_cap As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_committente_comune As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_committente_ragione_sociale As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox_progettista_cf As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_progettista_piva As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox_progettista_indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox_progettista_cap As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_progettista_comune As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox_progettista_ragione_sociale As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox_progettista_email As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_progettista_tel As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_dati_descizione As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_dati_provincia As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_dati_comune As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_dati_cap As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_dati_indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox_dati_località As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox_dati_titolo As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label

End Class
