' Sets up the form layout when it loads and again on each resize, and opens the first command-line
' argument, if any, as a file. Loads are edited through the modal def_Load dialog. Clicking a grid
' row fills the dialog with that entry before showing it. Button1 starts a new entry, but only
' while the grid holds fewer than five rows.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        finestre(0) = 2
        finestre(1) = 2
        finestre(2) = 2
        finestre(3) = 2
        gestione_finestre()
        If My.Application.CommandLineArgs.Count > 0 Then
            ' Only the first command-line argument is passed to Aprifile; any others are ignored.
            Call Aprifile(My.Application.CommandLineArgs.Item(0))
        End If
    End Sub

    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        gestione_finestre()
    End Sub

    ''' <summary>
    ''' A single click on cell content opens the editor.
    ''' </summary>
    Private Sub DataGridView_carichi_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_carichi.CellContentClick
        def_Load.clear_def_Load()
        If DataGridView_carichi.Rows.Count = 0 Then Exit Sub
        If DataGridView_carichi.CurrentRow.Index = -1 Then Exit Sub
        Dim id As Integer = DataGridView_carichi.CurrentRow.Index
        ' Grid rows are zero-based but load_load and CaricaLoad take the index plus one, so
        ' clicking row 0 loads entry 1.
        def_Load.load_load(id + 1)
        def_Load.CaricaLoad(id + 1)
        def_Load.ShowDialog()
        ' CaricaLoad runs again only after the modal dialog has closed.
        def_Load.CaricaLoad(id + 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' More than four rows means five already exist, so a sixth is refused with a message.
        If DataGridView_carichi.Rows.Count > 4 Then
            MsgBox("Questa versione del software è limitata ad un massimo di 5 carichi", , "Errore")
            Exit Sub
        End If

        def_Load.clear_def_Load()
        def_Load.new_load()
        def_Load.ShowDialog()
    End Sub

End Class
