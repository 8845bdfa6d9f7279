Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field can be reached by any code in the same assembly and starts as
    ''' Nothing, so reading a member of one before it is assigned throws NullReferenceException.
    ''' </summary>
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Because these fields are WithEvents, any handler declared with a Handles clause on a field
    ''' is detached from the old object and attached to the new one whenever the field is
    ''' reassigned, so swapping in a new control instance keeps its handlers wired.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents IndiciDiCombinazioneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The path in SaveFileDialog1 should be read only after ShowDialog returns DialogResult.OK,
    ''' since a cancelled dialog supplies no new choice.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' A DataGridViewColumn instance can belong to only one DataGridView at a time, so adding one
    ''' of these columns to a second grid's Columns collection throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' OpenFileDialog1 follows the same rule as SaveFileDialog1: FileName holds a new selection
    ''' only when ShowDialog returned DialogResult.OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabulatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniGeneraliProgettoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A DataTable can be owned by only one DataSet, so adding DataTable6 or DataTable7 to another
    ''' DataSet while it still belongs to this one throws ArgumentException.
    ''' </summary>
    Friend WithEvents DataSet_archivio_dati As System.Data.DataSet
    Friend WithEvents DataTable6 As System.Data.DataTable
    ''' <summary>
    ''' Each DataColumn can belong to only one DataTable, and column names within a table must be
    ''' unique, so placing one of these columns in a second table or giving two of them the same
    ''' ColumnName throws an exception.
    ''' </summary>
    Friend WithEvents DataColumn57 As System.Data.DataColumn
    Friend WithEvents DataColumn58 As System.Data.DataColumn
    Friend WithEvents DataColumn59 As System.Data.DataColumn
    Friend WithEvents DataColumn60 As System.Data.DataColumn
    Friend WithEvents DataColumn61 As System.Data.DataColumn
    Friend WithEvents DataColumn62 As System.Data.DataColumn
    Friend WithEvents DataColumn63 As System.Data.DataColumn
    Friend WithEvents DataColumn64 As System.Data.DataColumn
    Friend WithEvents DataColumn65 As System.Data.DataColumn
    Friend WithEvents DataColumn66 As System.Data.DataColumn
    Friend WithEvents DataColumn67 As System.Data.DataColumn
    Friend WithEvents DataColumn68 As System.Data.DataColumn
    Friend WithEvents DataColumn69 As System.Data.DataColumn
    Friend WithEvents DataColumn70 As System.Data.DataColumn
    Friend WithEvents DataColumn71 As System.Data.DataColumn
    Friend WithEvents DataColumn72 As System.Data.DataColumn
    Friend WithEvents DataColumn73 As System.Data.DataColumn
    Friend WithEvents DataColumn74 As System.Data.DataColumn
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataColumn75 As System.Data.DataColumn
    Friend WithEvents ImpostaPaginaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' When PrintDialog1 is given a Document, it edits that document's PrinterSettings, so it must
    ''' point at the same PrintDocument that is later printed for the user's printer choice to take
    ''' effect.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' PageSetupDialog1.ShowDialog throws ArgumentException if its Document, PageSettings and
    ''' PrinterSettings are all Nothing, so at least one of them must be set before the dialog is
    ''' shown.
    ''' </summary>
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' PrintDocument1 produces its output through PrintPage events: setting e.HasMorePages to True
    ''' in a handler asks for another page, and leaving it False ends the job after the current
    ''' page.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabellaindiciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A row made with DataTable7.NewRow stays detached until it is passed to Rows.Add, so a grid
    ''' bound to the table does not show it before then.
    ''' </summary>
    Friend WithEvents DataTable7 As System.Data.DataTable

    ''' <summary>
    ''' This field is separate from PrintDocument1 and starts as Nothing. It must be assigned before
    ''' any member is read, or the access throws NullReferenceException.
    ''' </summary>
    Private myDocumentToPrint As Printing.PrintDocument

    ''' <summary>
    ''' A Boolean field starts as False, so until it is set, the page is treated as not yet set up.
    ''' </summary>
    Private myPageAlreadySetUp As Boolean

    ''' <summary>
    ''' Dim at class level makes this field Private. It holds one state for each of the four
    ''' panels (carichi, origini, gruppi, vincoli), all 0 until Main_Load sets them.
    ''' </summary>
    Dim finestre(3) As Integer

    ''' <summary>
    ''' An Integer field starts at 0, so any code that reads it before the first assignment sees 0.
    ''' </summary>
    Dim oggetto_stampa As Integer

End Class
