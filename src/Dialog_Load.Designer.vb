<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_Load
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog_Load))
		Me.OK_Button = New System.Windows.Forms.Button()
		Me.DataGridView_carichi = New System.Windows.Forms.DataGridView()
		Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
		Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
		CType(Me.DataGridView_carichi, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ToolStrip2.SuspendLayout()
		Me.SuspendLayout()
		'
		'OK_Button
		'
		Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.OK_Button.Location = New System.Drawing.Point(1018, 539)
		Me.OK_Button.Name = "OK_Button"
		Me.OK_Button.Size = New System.Drawing.Size(67, 23)
		Me.OK_Button.TabIndex = 1
		Me.OK_Button.Text = "Chiudi"
		'
		'DataGridView_carichi
		'
		Me.DataGridView_carichi.AllowUserToAddRows = False
		Me.DataGridView_carichi.AllowUserToDeleteRows = False
		Me.DataGridView_carichi.AllowUserToResizeColumns = False
		Me.DataGridView_carichi.AllowUserToResizeRows = False
		DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.DataGridView_carichi.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
		Me.DataGridView_carichi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridView_carichi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
		Me.DataGridView_carichi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.DataGridView_carichi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27})
		Me.DataGridView_carichi.Location = New System.Drawing.Point(12, 28)
		Me.DataGridView_carichi.Name = "DataGridView_carichi"
		DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.ControlDarkDark
		DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.Menu
		DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DataGridView_carichi.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
		Me.DataGridView_carichi.Size = New System.Drawing.Size(1073, 505)
		Me.DataGridView_carichi.TabIndex = 0
		'
		'Column8
		'
		Me.Column8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column8.DefaultCellStyle = DataGridViewCellStyle24
		Me.Column8.HeaderText = "Numero"
		Me.Column8.Name = "Column8"
		Me.Column8.ReadOnly = True
		Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column8.Width = 50
		'
		'Column9
		'
		Me.Column9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column9.DefaultCellStyle = DataGridViewCellStyle25
		Me.Column9.HeaderText = "Nome"
		Me.Column9.Name = "Column9"
		Me.Column9.ReadOnly = True
		Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column9.Width = 41
		'
		'Column10
		'
		Me.Column10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column10.DefaultCellStyle = DataGridViewCellStyle26
		Me.Column10.HeaderText = "Tipo di struttura"
		Me.Column10.Name = "Column10"
		Me.Column10.ReadOnly = True
		Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column10.Width = 78
		'
		'Column11
		'
		Me.Column11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		Me.Column11.DefaultCellStyle = DataGridViewCellStyle27
		Me.Column11.HeaderText = "Tipo di azione"
		Me.Column11.Name = "Column11"
		Me.Column11.ReadOnly = True
		Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column11.Width = 71
		'
		'Column12
		'
		Me.Column12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column12.DefaultCellStyle = DataGridViewCellStyle28
		Me.Column12.HeaderText = "Origine"
		Me.Column12.Name = "Column12"
		Me.Column12.ReadOnly = True
		Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column12.Width = 46
		'
		'Column13
		'
		Me.Column13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column13.DefaultCellStyle = DataGridViewCellStyle29
		Me.Column13.HeaderText = "Gruppi"
		Me.Column13.Name = "Column13"
		Me.Column13.ReadOnly = True
		Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column13.Width = 44
		'
		'Column14
		'
		Me.Column14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column14.DefaultCellStyle = DataGridViewCellStyle30
		Me.Column14.HeaderText = "Carichi concordi"
		Me.Column14.Name = "Column14"
		Me.Column14.ReadOnly = True
		Me.Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column14.Width = 80
		'
		'Column15
		'
		Me.Column15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column15.DefaultCellStyle = DataGridViewCellStyle3
		Me.Column15.HeaderText = "Carichi discordi"
		Me.Column15.Name = "Column15"
		Me.Column15.ReadOnly = True
		Me.Column15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column15.Width = 76
		'
		'Column16
		'
		Me.Column16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column16.DefaultCellStyle = DataGridViewCellStyle6
		Me.Column16.HeaderText = "γE,min"
		Me.Column16.Name = "Column16"
		Me.Column16.ReadOnly = True
		Me.Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column16.Width = 45
		'
		'Column17
		'
		Me.Column17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column17.DefaultCellStyle = DataGridViewCellStyle7
		Me.Column17.HeaderText = "γE,max"
		Me.Column17.Name = "Column17"
		Me.Column17.ReadOnly = True
		Me.Column17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column17.Width = 48
		'
		'Column18
		'
		Me.Column18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column18.DefaultCellStyle = DataGridViewCellStyle8
		Me.Column18.HeaderText = "γS,min"
		Me.Column18.Name = "Column18"
		Me.Column18.ReadOnly = True
		Me.Column18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column18.Width = 45
		'
		'Column19
		'
		Me.Column19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column19.DefaultCellStyle = DataGridViewCellStyle9
		Me.Column19.HeaderText = "γS,max"
		Me.Column19.Name = "Column19"
		Me.Column19.ReadOnly = True
		Me.Column19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column19.Width = 48
		'
		'Column20
		'
		Me.Column20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column20.DefaultCellStyle = DataGridViewCellStyle10
		Me.Column20.HeaderText = "γG,min"
		Me.Column20.Name = "Column20"
		Me.Column20.ReadOnly = True
		Me.Column20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column20.Width = 46
		'
		'Column21
		'
		Me.Column21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column21.DefaultCellStyle = DataGridViewCellStyle11
		Me.Column21.HeaderText = "γG,max"
		Me.Column21.Name = "Column21"
		Me.Column21.ReadOnly = True
		Me.Column21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column21.Width = 49
		'
		'Column22
		'
		Me.Column22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column22.DefaultCellStyle = DataGridViewCellStyle12
		Me.Column22.HeaderText = "ψ0"
		Me.Column22.Name = "Column22"
		Me.Column22.ReadOnly = True
		Me.Column22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column22.Width = 27
		'
		'Column23
		'
		Me.Column23.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column23.DefaultCellStyle = DataGridViewCellStyle32
		Me.Column23.HeaderText = "ψ1"
		Me.Column23.Name = "Column23"
		Me.Column23.ReadOnly = True
		Me.Column23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column23.Width = 27
		'
		'Column24
		'
		Me.Column24.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column24.DefaultCellStyle = DataGridViewCellStyle31
		Me.Column24.HeaderText = "ψ2"
		Me.Column24.Name = "Column24"
		Me.Column24.ReadOnly = True
		Me.Column24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column24.Width = 27
		'
		'Column25
		'
		Me.Column25.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column25.DefaultCellStyle = DataGridViewCellStyle4
		Me.Column25.HeaderText = "ψ2,sis"
		Me.Column25.Name = "Column25"
		Me.Column25.ReadOnly = True
		Me.Column25.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column25.Width = 42
		'
		'Column26
		'
		Me.Column26.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column26.DefaultCellStyle = DataGridViewCellStyle33
		Me.Column26.HeaderText = "γSLE"
		Me.Column26.Name = "Column26"
		Me.Column26.ReadOnly = True
		Me.Column26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column26.Width = 39
		'
		'Column27
		'
		Me.Column27.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
		DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.Column27.DefaultCellStyle = DataGridViewCellStyle34
		Me.Column27.HeaderText = "Tipo combinazione"
		Me.Column27.Name = "Column27"
		Me.Column27.ReadOnly = True
		Me.Column27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column27.Width = 92
		'
		'ToolStrip2
		'
		Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton9})
		Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
		Me.ToolStrip2.Name = "ToolStrip2"
		Me.ToolStrip2.Size = New System.Drawing.Size(1097, 25)
		Me.ToolStrip2.TabIndex = 4
		Me.ToolStrip2.Text = "ToolStrip2"
		'
		'ToolStripButton9
		'
		Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
		Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButton9.Name = "ToolStripButton9"
		Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
		Me.ToolStripButton9.Text = "ToolStripButton9"
		'
		'Dialog_Load
		'
		Me.AcceptButton = Me.OK_Button
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1097, 574)
		Me.Controls.Add(Me.ToolStrip2)
		Me.Controls.Add(Me.DataGridView_carichi)
		Me.Controls.Add(Me.OK_Button)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(600, 350)
		Me.Name = "Dialog_Load"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Carichi"
		CType(Me.DataGridView_carichi, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ToolStrip2.ResumeLayout(False)
		Me.ToolStrip2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents DataGridView_carichi As System.Windows.Forms.DataGridView
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton

End Class
