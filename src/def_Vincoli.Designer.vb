<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class def_Vincoli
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(def_Vincoli))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Button_delete_vincolo = New System.Windows.Forms.Button()
        Me.Button_add_vincolo = New System.Windows.Forms.Button()
        Me.DataGridView_vincoli = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_matrix_vincoli = New System.Windows.Forms.Button()
        Me.ComboBox_carico2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_carico1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_vincolo = New System.Windows.Forms.ComboBox()
        Me.Button_modifica_vincolo = New System.Windows.Forms.Button()
        CType(Me.DataGridView_vincoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(426, 339)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(507, 339)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "Annulla"
        '
        'Button_delete_vincolo
        '
        Me.Button_delete_vincolo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_delete_vincolo.Location = New System.Drawing.Point(426, 71)
        Me.Button_delete_vincolo.Name = "Button_delete_vincolo"
        Me.Button_delete_vincolo.Size = New System.Drawing.Size(156, 23)
        Me.Button_delete_vincolo.TabIndex = 3
        Me.Button_delete_vincolo.Tag = "Elimina il vincolo selezionato"
        Me.Button_delete_vincolo.Text = "Elimina vincolo"
        '
        'Button_add_vincolo
        '
        Me.Button_add_vincolo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_add_vincolo.Location = New System.Drawing.Point(12, 71)
        Me.Button_add_vincolo.Name = "Button_add_vincolo"
        Me.Button_add_vincolo.Size = New System.Drawing.Size(156, 23)
        Me.Button_add_vincolo.TabIndex = 1
        Me.Button_add_vincolo.Tag = "Aggiunge il vincolo"
        Me.Button_add_vincolo.Text = "Aggiungi vincolo"
        '
        'DataGridView_vincoli
        '
        Me.DataGridView_vincoli.AllowUserToAddRows = False
        Me.DataGridView_vincoli.AllowUserToDeleteRows = False
        Me.DataGridView_vincoli.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.DataGridView_vincoli.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_vincoli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView_vincoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_vincoli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DataGridView_vincoli.Location = New System.Drawing.Point(12, 100)
        Me.DataGridView_vincoli.Name = "DataGridView_vincoli"
        Me.DataGridView_vincoli.Size = New System.Drawing.Size(570, 233)
        Me.DataGridView_vincoli.TabIndex = 4
        Me.DataGridView_vincoli.Tag = "Tabella vincoli"
        '
        'Column1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "Carico 1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 200
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "Vincolo"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "Carico 2"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 200
        '
        'Button_matrix_vincoli
        '
        Me.Button_matrix_vincoli.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_matrix_vincoli.Location = New System.Drawing.Point(12, 339)
        Me.Button_matrix_vincoli.Name = "Button_matrix_vincoli"
        Me.Button_matrix_vincoli.Size = New System.Drawing.Size(156, 23)
        Me.Button_matrix_vincoli.TabIndex = 5
        Me.Button_matrix_vincoli.Tag = "Visualizza schema vincoli"
        Me.Button_matrix_vincoli.Text = "Matrice vincoli"
        '
        'ComboBox_carico2
        '
        Me.ComboBox_carico2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_carico2.FormattingEnabled = True
        Me.ComboBox_carico2.Location = New System.Drawing.Point(353, 19)
        Me.ComboBox_carico2.Name = "ComboBox_carico2"
        Me.ComboBox_carico2.Size = New System.Drawing.Size(210, 21)
        Me.ComboBox_carico2.TabIndex = 2
        Me.ComboBox_carico2.Tag = "Seleziona carico 2"
        '
        'ComboBox_carico1
        '
        Me.ComboBox_carico1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_carico1.FormattingEnabled = True
        Me.ComboBox_carico1.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox_carico1.Name = "ComboBox_carico1"
        Me.ComboBox_carico1.Size = New System.Drawing.Size(210, 21)
        Me.ComboBox_carico1.TabIndex = 0
        Me.ComboBox_carico1.Tag = "Seleziona carico 1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox_carico1)
        Me.GroupBox1.Controls.Add(Me.ComboBox_vincolo)
        Me.GroupBox1.Controls.Add(Me.ComboBox_carico2)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(569, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Definizione vincoli"
        '
        'ComboBox_vincolo
        '
        Me.ComboBox_vincolo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_vincolo.FormattingEnabled = True
        Me.ComboBox_vincolo.Items.AddRange(New Object() {"Concorde", "Discorde"})
        Me.ComboBox_vincolo.Location = New System.Drawing.Point(222, 19)
        Me.ComboBox_vincolo.Name = "ComboBox_vincolo"
        Me.ComboBox_vincolo.Size = New System.Drawing.Size(125, 21)
        Me.ComboBox_vincolo.TabIndex = 1
        Me.ComboBox_vincolo.Tag = "Seleziona tipo di vincolo"
        '
        'Button_modifica_vincolo
        '
        Me.Button_modifica_vincolo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_modifica_vincolo.Location = New System.Drawing.Point(174, 71)
        Me.Button_modifica_vincolo.Name = "Button_modifica_vincolo"
        Me.Button_modifica_vincolo.Size = New System.Drawing.Size(156, 23)
        Me.Button_modifica_vincolo.TabIndex = 2
        Me.Button_modifica_vincolo.Tag = "Modifica il vincolo selezionato"
        Me.Button_modifica_vincolo.Text = "Modifica vincolo"
        '
        'def_Vincoli
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(594, 374)
        Me.Controls.Add(Me.Button_modifica_vincolo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_matrix_vincoli)
        Me.Controls.Add(Me.Button_delete_vincolo)
        Me.Controls.Add(Me.DataGridView_vincoli)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Button_add_vincolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "def_Vincoli"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vincoli tra carichi"
        CType(Me.DataGridView_vincoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Button_delete_vincolo As System.Windows.Forms.Button
    Friend WithEvents Button_add_vincolo As System.Windows.Forms.Button
    Friend WithEvents DataGridView_vincoli As System.Windows.Forms.DataGridView
    Friend WithEvents Button_matrix_vincoli As System.Windows.Forms.Button
    Friend WithEvents ComboBox_carico2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_vincolo As System.Windows.Forms.ComboBox
    Friend WithEvents Button_modifica_vincolo As System.Windows.Forms.Button
    Protected WithEvents ComboBox_carico1 As System.Windows.Forms.ComboBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
