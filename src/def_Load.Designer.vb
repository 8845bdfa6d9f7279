<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class def_Load
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(def_Load))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_nome_carico = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox_tipo_azione = New System.Windows.Forms.ComboBox()
        Me.ComboBox_tipo_struttura = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_GEO_max = New System.Windows.Forms.CheckBox()
        Me.TextBox_GEO0 = New System.Windows.Forms.TextBox()
        Me.CheckBox_GEO_min = New System.Windows.Forms.CheckBox()
        Me.TextBox_GEO1 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_STR_max = New System.Windows.Forms.CheckBox()
        Me.TextBox_STR0 = New System.Windows.Forms.TextBox()
        Me.CheckBox_STR_min = New System.Windows.Forms.CheckBox()
        Me.TextBox_STR1 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_EQU_max = New System.Windows.Forms.CheckBox()
        Me.TextBox_EQU0 = New System.Windows.Forms.TextBox()
        Me.CheckBox_EQU_min = New System.Windows.Forms.CheckBox()
        Me.TextBox_EQU1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_accidentale_SLE_1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox_accidentale_SLE_11 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox_accidentale_SLE_01 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TextBox_PSI2_sis = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox_PSI2 = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox_PSI0 = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox_PSI1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox_descrizione = New System.Windows.Forms.RichTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox_princ = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox_sec = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Nome carico"
        '
        'TextBox_nome_carico
        '
        Me.TextBox_nome_carico.Location = New System.Drawing.Point(99, 11)
        Me.TextBox_nome_carico.Name = "TextBox_nome_carico"
        Me.TextBox_nome_carico.Size = New System.Drawing.Size(383, 20)
        Me.TextBox_nome_carico.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Tipo di azione"
        '
        'ComboBox_tipo_azione
        '
        Me.ComboBox_tipo_azione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_tipo_azione.FormattingEnabled = True
        Me.ComboBox_tipo_azione.Items.AddRange(New Object() {1})
        Me.ComboBox_tipo_azione.Location = New System.Drawing.Point(99, 64)
        Me.ComboBox_tipo_azione.Name = "ComboBox_tipo_azione"
        Me.ComboBox_tipo_azione.Size = New System.Drawing.Size(383, 21)
        Me.ComboBox_tipo_azione.TabIndex = 2
        '
        'ComboBox_tipo_struttura
        '
        Me.ComboBox_tipo_struttura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_tipo_struttura.FormattingEnabled = True
        Me.ComboBox_tipo_struttura.Items.AddRange(New Object() {"Azioni generali e sugli edifici", "Azioni sui ponti stradali", "Azioni sui ponti ferroviari", "Azioni geotecniche"})
        Me.ComboBox_tipo_struttura.Location = New System.Drawing.Point(99, 37)
        Me.ComboBox_tipo_struttura.Name = "ComboBox_tipo_struttura"
        Me.ComboBox_tipo_struttura.Size = New System.Drawing.Size(383, 21)
        Me.ComboBox_tipo_struttura.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Tipo di struttura"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 190)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 110)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Coefficienti parziali di sicurezza per le azioni agli SLU"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox_GEO_max)
        Me.GroupBox5.Controls.Add(Me.TextBox_GEO0)
        Me.GroupBox5.Controls.Add(Me.CheckBox_GEO_min)
        Me.GroupBox5.Controls.Add(Me.TextBox_GEO1)
        Me.GroupBox5.Location = New System.Drawing.Point(339, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(125, 80)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Insieme A2 (GEO)"
        '
        'CheckBox_GEO_max
        '
        Me.CheckBox_GEO_max.AutoSize = True
        Me.CheckBox_GEO_max.Checked = True
        Me.CheckBox_GEO_max.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_GEO_max.Location = New System.Drawing.Point(104, 48)
        Me.CheckBox_GEO_max.Name = "CheckBox_GEO_max"
        Me.CheckBox_GEO_max.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_GEO_max.TabIndex = 3
        Me.CheckBox_GEO_max.UseVisualStyleBackColor = True
        '
        'TextBox_GEO0
        '
        Me.TextBox_GEO0.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_GEO0.Name = "TextBox_GEO0"
        Me.TextBox_GEO0.Size = New System.Drawing.Size(92, 20)
        Me.TextBox_GEO0.TabIndex = 0
        '
        'CheckBox_GEO_min
        '
        Me.CheckBox_GEO_min.AutoSize = True
        Me.CheckBox_GEO_min.Checked = True
        Me.CheckBox_GEO_min.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_GEO_min.Location = New System.Drawing.Point(104, 22)
        Me.CheckBox_GEO_min.Name = "CheckBox_GEO_min"
        Me.CheckBox_GEO_min.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_GEO_min.TabIndex = 2
        Me.CheckBox_GEO_min.UseVisualStyleBackColor = True
        '
        'TextBox_GEO1
        '
        Me.TextBox_GEO1.Location = New System.Drawing.Point(6, 45)
        Me.TextBox_GEO1.Name = "TextBox_GEO1"
        Me.TextBox_GEO1.Size = New System.Drawing.Size(92, 20)
        Me.TextBox_GEO1.TabIndex = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox_STR_max)
        Me.GroupBox4.Controls.Add(Me.TextBox_STR0)
        Me.GroupBox4.Controls.Add(Me.CheckBox_STR_min)
        Me.GroupBox4.Controls.Add(Me.TextBox_STR1)
        Me.GroupBox4.Location = New System.Drawing.Point(208, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(125, 80)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Insieme A1 (STR)"
        '
        'CheckBox_STR_max
        '
        Me.CheckBox_STR_max.AutoSize = True
        Me.CheckBox_STR_max.Checked = True
        Me.CheckBox_STR_max.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_STR_max.Location = New System.Drawing.Point(104, 47)
        Me.CheckBox_STR_max.Name = "CheckBox_STR_max"
        Me.CheckBox_STR_max.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_STR_max.TabIndex = 3
        Me.CheckBox_STR_max.UseVisualStyleBackColor = True
        '
        'TextBox_STR0
        '
        Me.TextBox_STR0.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_STR0.Name = "TextBox_STR0"
        Me.TextBox_STR0.Size = New System.Drawing.Size(92, 20)
        Me.TextBox_STR0.TabIndex = 0
        '
        'CheckBox_STR_min
        '
        Me.CheckBox_STR_min.AutoSize = True
        Me.CheckBox_STR_min.Checked = True
        Me.CheckBox_STR_min.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_STR_min.Location = New System.Drawing.Point(104, 21)
        Me.CheckBox_STR_min.Name = "CheckBox_STR_min"
        Me.CheckBox_STR_min.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_STR_min.TabIndex = 2
        Me.CheckBox_STR_min.UseVisualStyleBackColor = True
        '
        'TextBox_STR1
        '
        Me.TextBox_STR1.Location = New System.Drawing.Point(6, 45)
        Me.TextBox_STR1.Name = "TextBox_STR1"
        Me.TextBox_STR1.Size = New System.Drawing.Size(92, 20)
        Me.TextBox_STR1.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox_EQU_max)
        Me.GroupBox3.Controls.Add(Me.TextBox_EQU0)
        Me.GroupBox3.Controls.Add(Me.CheckBox_EQU_min)
        Me.GroupBox3.Controls.Add(Me.TextBox_EQU1)
        Me.GroupBox3.Location = New System.Drawing.Point(77, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(125, 80)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EQU"
        '
        'CheckBox_EQU_max
        '
        Me.CheckBox_EQU_max.AutoSize = True
        Me.CheckBox_EQU_max.Checked = True
        Me.CheckBox_EQU_max.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_EQU_max.Location = New System.Drawing.Point(104, 47)
        Me.CheckBox_EQU_max.Name = "CheckBox_EQU_max"
        Me.CheckBox_EQU_max.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_EQU_max.TabIndex = 3
        Me.CheckBox_EQU_max.UseVisualStyleBackColor = True
        '
        'TextBox_EQU0
        '
        Me.TextBox_EQU0.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_EQU0.Name = "TextBox_EQU0"
        Me.TextBox_EQU0.Size = New System.Drawing.Size(92, 20)
        Me.TextBox_EQU0.TabIndex = 0
        '
        'CheckBox_EQU_min
        '
        Me.CheckBox_EQU_min.AutoSize = True
        Me.CheckBox_EQU_min.Checked = True
        Me.CheckBox_EQU_min.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_EQU_min.Location = New System.Drawing.Point(104, 21)
        Me.CheckBox_EQU_min.Name = "CheckBox_EQU_min"
        Me.CheckBox_EQU_min.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_EQU_min.TabIndex = 2
        Me.CheckBox_EQU_min.UseVisualStyleBackColor = True
        '
        'TextBox_EQU1
        '
        Me.TextBox_EQU1.Location = New System.Drawing.Point(6, 45)
        Me.TextBox_EQU1.Name = "TextBox_EQU1"
        Me.TextBox_EQU1.Size = New System.Drawing.Size(92, 20)
        Me.TextBox_EQU1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Sfavorevole"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Favorevole"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox_accidentale_SLE_1)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.CheckBox_accidentale_SLE_11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.CheckBox_accidentale_SLE_01)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 306)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(470, 150)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Coefficienti di combinazione dei carichi"
        '
        'CheckBox_accidentale_SLE_1
        '
        Me.CheckBox_accidentale_SLE_1.AutoSize = True
        Me.CheckBox_accidentale_SLE_1.Location = New System.Drawing.Point(9, 84)
        Me.CheckBox_accidentale_SLE_1.Name = "CheckBox_accidentale_SLE_1"
        Me.CheckBox_accidentale_SLE_1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_accidentale_SLE_1.TabIndex = 17
        Me.CheckBox_accidentale_SLE_1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(30, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(199, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Combinazioni agli SLE con coefficiente 1"
        '
        'CheckBox_accidentale_SLE_11
        '
        Me.CheckBox_accidentale_SLE_11.AutoSize = True
        Me.CheckBox_accidentale_SLE_11.Location = New System.Drawing.Point(9, 124)
        Me.CheckBox_accidentale_SLE_11.Name = "CheckBox_accidentale_SLE_11"
        Me.CheckBox_accidentale_SLE_11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_accidentale_SLE_11.TabIndex = 15
        Me.CheckBox_accidentale_SLE_11.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(30, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(209, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Combinazioni agli SLE con coefficienti -1/1"
        '
        'CheckBox_accidentale_SLE_01
        '
        Me.CheckBox_accidentale_SLE_01.AutoSize = True
        Me.CheckBox_accidentale_SLE_01.Checked = True
        Me.CheckBox_accidentale_SLE_01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_accidentale_SLE_01.Location = New System.Drawing.Point(9, 104)
        Me.CheckBox_accidentale_SLE_01.Name = "CheckBox_accidentale_SLE_01"
        Me.CheckBox_accidentale_SLE_01.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_accidentale_SLE_01.TabIndex = 0
        Me.CheckBox_accidentale_SLE_01.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(206, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Combinazioni agli SLE con coefficienti 0/1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(30, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 14
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TextBox_PSI2_sis)
        Me.GroupBox10.Location = New System.Drawing.Point(354, 22)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(109, 56)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ψ2,sismca"
        '
        'TextBox_PSI2_sis
        '
        Me.TextBox_PSI2_sis.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_PSI2_sis.Name = "TextBox_PSI2_sis"
        Me.TextBox_PSI2_sis.Size = New System.Drawing.Size(90, 20)
        Me.TextBox_PSI2_sis.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox_PSI2)
        Me.GroupBox6.Location = New System.Drawing.Point(239, 22)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(109, 56)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ψ2"
        '
        'TextBox_PSI2
        '
        Me.TextBox_PSI2.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_PSI2.Name = "TextBox_PSI2"
        Me.TextBox_PSI2.Size = New System.Drawing.Size(90, 20)
        Me.TextBox_PSI2.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TextBox_PSI0)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 22)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(109, 56)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "ψ0"
        '
        'TextBox_PSI0
        '
        Me.TextBox_PSI0.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_PSI0.Name = "TextBox_PSI0"
        Me.TextBox_PSI0.Size = New System.Drawing.Size(90, 20)
        Me.TextBox_PSI0.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox_PSI1)
        Me.GroupBox7.Location = New System.Drawing.Point(124, 22)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(109, 56)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ψ1"
        '
        'TextBox_PSI1
        '
        Me.TextBox_PSI1.Location = New System.Drawing.Point(6, 19)
        Me.TextBox_PSI1.Name = "TextBox_PSI1"
        Me.TextBox_PSI1.Size = New System.Drawing.Size(90, 20)
        Me.TextBox_PSI1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(326, 509)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(407, 509)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Annulla"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RichTextBox_descrizione)
        Me.GroupBox9.Location = New System.Drawing.Point(12, 91)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(470, 93)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Descrizione"
        '
        'RichTextBox_descrizione
        '
        Me.RichTextBox_descrizione.Location = New System.Drawing.Point(7, 20)
        Me.RichTextBox_descrizione.MaxLength = 300
        Me.RichTextBox_descrizione.Name = "RichTextBox_descrizione"
        Me.RichTextBox_descrizione.Size = New System.Drawing.Size(456, 67)
        Me.RichTextBox_descrizione.TabIndex = 0
        Me.RichTextBox_descrizione.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 462)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Carico accidentale principale"
        '
        'CheckBox_princ
        '
        Me.CheckBox_princ.AutoSize = True
        Me.CheckBox_princ.Checked = True
        Me.CheckBox_princ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_princ.Location = New System.Drawing.Point(21, 462)
        Me.CheckBox_princ.Name = "CheckBox_princ"
        Me.CheckBox_princ.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_princ.TabIndex = 3
        Me.CheckBox_princ.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(42, 482)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Carico accidentale secondario"
        '
        'CheckBox_sec
        '
        Me.CheckBox_sec.AutoSize = True
        Me.CheckBox_sec.Checked = True
        Me.CheckBox_sec.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_sec.Location = New System.Drawing.Point(21, 482)
        Me.CheckBox_sec.Name = "CheckBox_sec"
        Me.CheckBox_sec.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_sec.TabIndex = 4
        Me.CheckBox_sec.UseVisualStyleBackColor = True
        '
        'def_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 544)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CheckBox_sec)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBox_princ)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox_tipo_struttura)
        Me.Controls.Add(Me.ComboBox_tipo_azione)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_nome_carico)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "def_Load"
        Me.Text = "Aggiungi Carico"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_nome_carico As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_tipo_azione As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_tipo_struttura As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_EQU1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_EQU0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_GEO0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_GEO1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_STR0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_STR1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_PSI2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_PSI0 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_PSI1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox_descrizione As System.Windows.Forms.RichTextBox
    Friend WithEvents CheckBox_EQU_max As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_EQU_min As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_GEO_max As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_GEO_min As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_STR_max As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_STR_min As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_PSI2_sis As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_princ As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_sec As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_accidentale_SLE_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_accidentale_SLE_11 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_accidentale_SLE_01 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
