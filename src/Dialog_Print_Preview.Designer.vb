<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_Print_Preview
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Carichi = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Origini = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Gruppi = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Vincoli = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Analisi = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Combinazioni = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown_pagina = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_aggiorna = New System.Windows.Forms.Button()
        Me.Button_stampa = New System.Windows.Forms.Button()
        Me.Button_chiudi = New System.Windows.Forms.Button()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintPreviewControl1.AutoZoom = True
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(190, 12)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(582, 637)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox_Carichi, Me.CheckBox_Origini, Me.CheckBox_Gruppi, Me.CheckBox_Vincoli, Me.CheckBox_Analisi, Me.CheckBox_Combinazioni})
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(170, 170)
        Me.GroupBox4.Text = "Sezioni da stampare"
        '
        'CheckBox_Carichi
        '
        Me.CheckBox_Carichi.AutoSize = True
        Me.CheckBox_Carichi.Checked = True
        Me.CheckBox_Carichi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Carichi.Location = New System.Drawing.Point(10, 20)
        Me.CheckBox_Carichi.Name = "CheckBox_Carichi"
        Me.CheckBox_Carichi.Text = "Carichi"
        '
        'CheckBox_Origini
        '
        Me.CheckBox_Origini.AutoSize = True
        Me.CheckBox_Origini.Checked = True
        Me.CheckBox_Origini.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Origini.Location = New System.Drawing.Point(10, 44)
        Me.CheckBox_Origini.Name = "CheckBox_Origini"
        Me.CheckBox_Origini.Text = "Origini"
        '
        'CheckBox_Gruppi
        '
        Me.CheckBox_Gruppi.AutoSize = True
        Me.CheckBox_Gruppi.Checked = True
        Me.CheckBox_Gruppi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Gruppi.Location = New System.Drawing.Point(10, 68)
        Me.CheckBox_Gruppi.Name = "CheckBox_Gruppi"
        Me.CheckBox_Gruppi.Text = "Gruppi"
        '
        'CheckBox_Vincoli
        '
        Me.CheckBox_Vincoli.AutoSize = True
        Me.CheckBox_Vincoli.Checked = True
        Me.CheckBox_Vincoli.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Vincoli.Location = New System.Drawing.Point(10, 92)
        Me.CheckBox_Vincoli.Name = "CheckBox_Vincoli"
        Me.CheckBox_Vincoli.Text = "Vincoli"
        '
        'CheckBox_Analisi
        '
        Me.CheckBox_Analisi.AutoSize = True
        Me.CheckBox_Analisi.Checked = True
        Me.CheckBox_Analisi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Analisi.Location = New System.Drawing.Point(10, 116)
        Me.CheckBox_Analisi.Name = "CheckBox_Analisi"
        Me.CheckBox_Analisi.Text = "Analisi"
        '
        'CheckBox_Combinazioni
        '
        Me.CheckBox_Combinazioni.AutoSize = True
        Me.CheckBox_Combinazioni.Checked = True
        Me.CheckBox_Combinazioni.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Combinazioni.Location = New System.Drawing.Point(10, 140)
        Me.CheckBox_Combinazioni.Name = "CheckBox_Combinazioni"
        Me.CheckBox_Combinazioni.Text = "Combinazioni"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.NumericUpDown1, Me.Label4, Me.NumericUpDown2, Me.Label5, Me.NumericUpDown3})
        Me.GroupBox5.Location = New System.Drawing.Point(12, 190)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(170, 100)
        Me.GroupBox5.Text = "Colonne dei carichi"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Per pagina"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(100, 20)
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Dal carico"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(100, 46)
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Al carico"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(100, 72)
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 303)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Pagina"
        '
        'NumericUpDown_pagina
        '
        Me.NumericUpDown_pagina.Location = New System.Drawing.Point(60, 300)
        Me.NumericUpDown_pagina.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown_pagina.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_pagina.Name = "NumericUpDown_pagina"
        Me.NumericUpDown_pagina.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown_pagina.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(116, 303)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "di 1"
        '
        'Button_aggiorna
        '
        Me.Button_aggiorna.Location = New System.Drawing.Point(12, 335)
        Me.Button_aggiorna.Name = "Button_aggiorna"
        Me.Button_aggiorna.Size = New System.Drawing.Size(170, 23)
        Me.Button_aggiorna.Text = "Aggiorna anteprima"
        '
        'Button_stampa
        '
        Me.Button_stampa.Location = New System.Drawing.Point(12, 364)
        Me.Button_stampa.Name = "Button_stampa"
        Me.Button_stampa.Size = New System.Drawing.Size(170, 23)
        Me.Button_stampa.Text = "Stampa..."
        '
        'Button_chiudi
        '
        Me.Button_chiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_chiudi.Location = New System.Drawing.Point(12, 393)
        Me.Button_chiudi.Name = "Button_chiudi"
        Me.Button_chiudi.Size = New System.Drawing.Size(170, 23)
        Me.Button_chiudi.Text = "Chiudi"
        '
        'Dialog_Print_Preview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_chiudi
        Me.ClientSize = New System.Drawing.Size(784, 661)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PrintPreviewControl1, Me.GroupBox4, Me.GroupBox5, Me.Label1, Me.NumericUpDown_pagina, Me.Label2, Me.Button_aggiorna, Me.Button_stampa, Me.Button_chiudi})
        Me.Name = "Dialog_Print_Preview"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Anteprima di stampa"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Carichi As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Origini As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Gruppi As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Vincoli As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Analisi As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Combinazioni As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_pagina As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_aggiorna As System.Windows.Forms.Button
    Friend WithEvents Button_stampa As System.Windows.Forms.Button
    Friend WithEvents Button_chiudi As System.Windows.Forms.Button
End Class
