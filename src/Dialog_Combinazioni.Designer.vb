<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_Combinazioni
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_EQU = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_STR = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_GEO = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_QP = New System.Windows.Forms.DataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_FR = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_CAR = New System.Windows.Forms.DataGridView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_SIS = New System.Windows.Forms.DataGridView()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.DataGridView_COMB_ECC = New System.Windows.Forms.DataGridView()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Button_stampa = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.TabPage5, Me.TabPage6, Me.TabPage7, Me.TabPage8})
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(860, 500)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView_COMB_EQU)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "SLU - EQU"
        '
        'DataGridView_COMB_EQU
        '
        Me.DataGridView_COMB_EQU.AllowUserToAddRows = False
        Me.DataGridView_COMB_EQU.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_EQU.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_EQU.Name = "DataGridView_COMB_EQU"
        Me.DataGridView_COMB_EQU.ReadOnly = True
        Me.DataGridView_COMB_EQU.RowHeadersVisible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView_COMB_STR)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "SLU - STR"
        '
        'DataGridView_COMB_STR
        '
        Me.DataGridView_COMB_STR.AllowUserToAddRows = False
        Me.DataGridView_COMB_STR.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_STR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_STR.Name = "DataGridView_COMB_STR"
        Me.DataGridView_COMB_STR.ReadOnly = True
        Me.DataGridView_COMB_STR.RowHeadersVisible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.DataGridView_COMB_GEO)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "SLU - GEO"
        '
        'DataGridView_COMB_GEO
        '
        Me.DataGridView_COMB_GEO.AllowUserToAddRows = False
        Me.DataGridView_COMB_GEO.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_GEO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_GEO.Name = "DataGridView_COMB_GEO"
        Me.DataGridView_COMB_GEO.ReadOnly = True
        Me.DataGridView_COMB_GEO.RowHeadersVisible = False
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.DataGridView_COMB_QP)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "SLE - QP"
        '
        'DataGridView_COMB_QP
        '
        Me.DataGridView_COMB_QP.AllowUserToAddRows = False
        Me.DataGridView_COMB_QP.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_QP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_QP.Name = "DataGridView_COMB_QP"
        Me.DataGridView_COMB_QP.ReadOnly = True
        Me.DataGridView_COMB_QP.RowHeadersVisible = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DataGridView_COMB_FR)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "SLE - FR"
        '
        'DataGridView_COMB_FR
        '
        Me.DataGridView_COMB_FR.AllowUserToAddRows = False
        Me.DataGridView_COMB_FR.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_FR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_FR.Name = "DataGridView_COMB_FR"
        Me.DataGridView_COMB_FR.ReadOnly = True
        Me.DataGridView_COMB_FR.RowHeadersVisible = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.DataGridView_COMB_CAR)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = "SLE - CAR"
        '
        'DataGridView_COMB_CAR
        '
        Me.DataGridView_COMB_CAR.AllowUserToAddRows = False
        Me.DataGridView_COMB_CAR.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_CAR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_CAR.Name = "DataGridView_COMB_CAR"
        Me.DataGridView_COMB_CAR.ReadOnly = True
        Me.DataGridView_COMB_CAR.RowHeadersVisible = False
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.DataGridView_COMB_SIS)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = "Sismica - SIS"
        '
        'DataGridView_COMB_SIS
        '
        Me.DataGridView_COMB_SIS.AllowUserToAddRows = False
        Me.DataGridView_COMB_SIS.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_SIS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_SIS.Name = "DataGridView_COMB_SIS"
        Me.DataGridView_COMB_SIS.ReadOnly = True
        Me.DataGridView_COMB_SIS.RowHeadersVisible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.DataGridView_COMB_ECC)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = "Eccezionale - ECC"
        '
        'DataGridView_COMB_ECC
        '
        Me.DataGridView_COMB_ECC.AllowUserToAddRows = False
        Me.DataGridView_COMB_ECC.AllowUserToDeleteRows = False
        Me.DataGridView_COMB_ECC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView_COMB_ECC.Name = "DataGridView_COMB_ECC"
        Me.DataGridView_COMB_ECC.ReadOnly = True
        Me.DataGridView_COMB_ECC.RowHeadersVisible = False
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(797, 522)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "Chiudi"
        '
        'Button_stampa
        '
        Me.Button_stampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_stampa.Location = New System.Drawing.Point(716, 522)
        Me.Button_stampa.Name = "Button_stampa"
        Me.Button_stampa.Size = New System.Drawing.Size(75, 23)
        Me.Button_stampa.Text = "Stampa..."
        '
        'Dialog_Combinazioni
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 557)
        Me.Controls.Add(Me.Button_stampa)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Dialog_Combinazioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Combinazioni di carico"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_EQU As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_STR As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_GEO As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_QP As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_FR As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_CAR As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_SIS As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_COMB_ECC As System.Windows.Forms.DataGridView
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Button_stampa As System.Windows.Forms.Button
End Class
