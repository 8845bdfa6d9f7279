<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
   Partial Class Dialog_Export_Word
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Carichi")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Origini")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gruppi")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vincoli")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Analisi")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati di Input", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - EQU")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - STR")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - GEO")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Quasi Permanente")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Frequente")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Caratteristica")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sismica")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eccezionale")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Indici di combinazione", New System.Windows.Forms.TreeNode() {TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14})
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - EQU")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - STR")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - GEO")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Quasi Permanente")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Frequente")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Caratteristica")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sismica")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eccezionale")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Combinazioni algebriche", New System.Windows.Forms.TreeNode() {TreeNode16, TreeNode17, TreeNode18, TreeNode19, TreeNode20, TreeNode21, TreeNode22, TreeNode23})
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - EQU")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - STR")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLU - GEO")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Quasi Permanente")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Frequente")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SLE - Caratteristica")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sismica")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Eccezionale")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Combinazioni numeriche", New System.Windows.Forms.TreeNode() {TreeNode25, TreeNode26, TreeNode27, TreeNode28, TreeNode29, TreeNode30, TreeNode31, TreeNode32})
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati di Output", New System.Windows.Forms.TreeNode() {TreeNode15, TreeNode24, TreeNode33})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog_Export_Word))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_All = New System.Windows.Forms.CheckBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.CheckBox_All)
        Me.GroupBox3.Controls.Add(Me.TreeView1)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(310, 311)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Capitoli da esportare"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(7, 288)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(233, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Visualizza il file Word mentre viene generato"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox_All
        '
        Me.CheckBox_All.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_All.AutoSize = True
        Me.CheckBox_All.Location = New System.Drawing.Point(7, 265)
        Me.CheckBox_All.Name = "CheckBox_All"
        Me.CheckBox_All.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox_All.TabIndex = 1
        Me.CheckBox_All.Text = "Seleziona/deseleziona tutti"
        Me.CheckBox_All.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(7, 20)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "N0_1"
        TreeNode1.Text = "Carichi"
        TreeNode2.Name = "N0_2"
        TreeNode2.Text = "Origini"
        TreeNode3.Name = "N0_3"
        TreeNode3.Text = "Gruppi"
        TreeNode4.Name = "N0_4"
        TreeNode4.Text = "Vincoli"
        TreeNode5.Name = "N0_5"
        TreeNode5.Text = "Analisi"
        TreeNode6.Name = "N0"
        TreeNode6.Text = "Dati di Input"
        TreeNode7.Name = "N1_1_1"
        TreeNode7.Text = "SLU - EQU"
        TreeNode8.Name = "N1_1_2"
        TreeNode8.Text = "SLU - STR"
        TreeNode9.Name = "N1_1_3"
        TreeNode9.Text = "SLU - GEO"
        TreeNode10.Name = "N1_1_4"
        TreeNode10.Text = "SLE - Quasi Permanente"
        TreeNode11.Name = "N1_1_5"
        TreeNode11.Text = "SLE - Frequente"
        TreeNode12.Name = "N1_1_6"
        TreeNode12.Text = "SLE - Caratteristica"
        TreeNode13.Name = "N1_1_7"
        TreeNode13.Text = "Sismica"
        TreeNode14.Name = "N1_1_8"
        TreeNode14.Text = "Eccezionale"
        TreeNode15.Name = "N1_1"
        TreeNode15.Text = "Indici di combinazione"
        TreeNode16.Name = "N1_2_1"
        TreeNode16.Text = "SLU - EQU"
        TreeNode17.Name = "N1_2_2"
        TreeNode17.Text = "SLU - STR"
        TreeNode18.Name = "N1_2_3"
        TreeNode18.Text = "SLU - GEO"
        TreeNode19.Name = "N1_2_4"
        TreeNode19.Text = "SLE - Quasi Permanente"
        TreeNode20.Name = "N1_2_5"
        TreeNode20.Text = "SLE - Frequente"
        TreeNode21.Name = "N1_2_6"
        TreeNode21.Text = "SLE - Caratteristica"
        TreeNode22.Name = "N1_2_7"
        TreeNode22.Text = "Sismica"
        TreeNode23.Name = "N1_2_8"
        TreeNode23.Text = "Eccezionale"
        TreeNode24.Name = "N1_2"
        TreeNode24.Text = "Combinazioni algebriche"
        TreeNode25.Name = "N1_3_1"
        TreeNode25.Text = "SLU - EQU"
        TreeNode26.Name = "N1_3_2"
        TreeNode26.Text = "SLU - STR"
        TreeNode27.Name = "N1_3_3"
        TreeNode27.Text = "SLU - GEO"
        TreeNode28.Name = "N1_3_4"
        TreeNode28.Text = "SLE - Quasi Permanente"
        TreeNode29.Name = "N1_3_5"
        TreeNode29.Text = "SLE - Frequente"
        TreeNode30.Name = "N1_3_6"
        TreeNode30.Text = "SLE - Caratteristica"
        TreeNode31.Name = "N1_3_7"
        TreeNode31.Text = "Sismica"
        TreeNode32.Name = "N1_3_8"
        TreeNode32.Text = "Eccezionale"
        TreeNode33.Name = "N1_3"
        TreeNode33.Text = "Combinazioni numeriche"
        TreeNode34.Name = "N1"
        TreeNode34.Text = "Dati di Output"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode34})
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(297, 239)
        Me.TreeView1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "chk_F.png")
        Me.ImageList1.Images.SetKeyName(1, "chk_I.png")
        Me.ImageList1.Images.SetKeyName(2, "chk_T.png")
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(247, 329)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Annulla"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(166, 329)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Esporta"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Dialog_Export_Word
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 364)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 400)
        Me.Name = "Dialog_Export_Word"
        Me.Text = "Esporta in Word"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_All As System.Windows.Forms.CheckBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
