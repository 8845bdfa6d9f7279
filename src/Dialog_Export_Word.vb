' Keeps a three-state tick (0 none, 1 partial, 2 all) for every node of a two-root tree, and shows
' each state as that node's image. The first root has five children. The second has three children
' with eight leaves each. Selecting a node, or clicking the node that is already selected, calls
' cambia_stato to flip that node. It then calls combinazioni, which pushes the change down to
' descendants, recomputes ancestors from their children, redraws through carica_immagini and
' records the result as the previous state. The "all" checkbox sets every state at once, the two
' selezionati functions hand out current states, and the export button runs Crea_file_word before
' closing.
Option Compare Text

Public Class Dialog_Export_Word

    ''' <summary>
    ''' Only row 0 is used, for the first root. Column 0 holds the current state and column 1 the
    ''' state recorded at the end of the last combinazioni run. Comparing the two columns is how a
    ''' change is detected. The values 0, 1 and 2 double as image indices.
    ''' </summary>
    Private i_input_w_0(1, 2) As Integer
    ''' <summary>
    ''' States of the first root's five children in rows 0 to 4, with the same current and previous
    ''' columns.
    ''' </summary>
    Private i_input_w_1(5, 2) As Integer
    ''' <summary>
    ''' The second root's state in row 0, with current and previous columns.
    ''' </summary>
    Private i_output_w_0(1, 2) As Integer
    ''' <summary>
    ''' States of the second root's three children in rows 0 to 2, with current and previous
    ''' columns.
    ''' </summary>
    Private i_output_w_1(3, 2) As Integer
    ''' <summary>
    ''' Leaf states indexed by child (0 to 2), leaf (0 to 7) and then the current or previous
    ''' column.
    ''' </summary>
    Private i_output_w_2(3, 8, 2) As Integer


    ''' <summary>
    ''' Encodes a node's position as hundreds = root index + 1, tens = child index + 1 and units =
    ''' leaf index + 1. For example, leaf 4 under child 2 of the second root gives 200 + 30 + 5 =
    ''' 235. The node is toggled only when this code equals the code of the currently selected node.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim codice_nodo As Integer
        Dim codice_selezionato As Integer

        If e.Node.Level = 0 Then
            codice_nodo = 100 * (e.Node.Index + 1)
        ElseIf e.Node.Level = 1 Then
            codice_nodo = 10 * (e.Node.Index + 1) + 100 * (e.Node.Parent.Index + 1)
        ElseIf e.Node.Level = 2 Then
            codice_nodo = e.Node.Index + 1 + 10 * (e.Node.Parent.Index + 1) + 100 * (e.Node.Parent.Parent.Index + 1)
        End If

        ' With no selected node, codice_selezionato stays 0. Every node code is at least 100, so
        ' the comparison fails and nothing is toggled.
        If TreeView1.SelectedNode Is Nothing Then

        ElseIf TreeView1.SelectedNode.Level = 0 Then
            codice_selezionato = 100 * (TreeView1.SelectedNode.Index + 1)
        ElseIf TreeView1.SelectedNode.Level = 1 Then
            codice_selezionato = 10 * (TreeView1.SelectedNode.Index + 1) + 100 * (TreeView1.SelectedNode.Parent.Index + 1)
        ElseIf TreeView1.SelectedNode.Level = 2 Then
            codice_selezionato = TreeView1.SelectedNode.Index + 1 + 10 * (TreeView1.SelectedNode.Parent.Index + 1) + 100 * (TreeView1.SelectedNode.Parent.Parent.Index + 1)
        End If

        ' Passes the root, child and leaf indices in the order cambia_stato expects, filling
        ' unused positions with 0.
        If codice_nodo = codice_selezionato Then
            If TreeView1.SelectedNode.Level = 0 Then
                cambia_stato(TreeView1.SelectedNode.Level, TreeView1.SelectedNode.Index, 0, 0)
            ElseIf TreeView1.SelectedNode.Level = 1 Then
                cambia_stato(TreeView1.SelectedNode.Level, TreeView1.SelectedNode.Parent.Index, TreeView1.SelectedNode.Index, 0)
            ElseIf TreeView1.SelectedNode.Level = 2 Then
                cambia_stato(TreeView1.SelectedNode.Level, TreeView1.SelectedNode.Parent.Parent.Index, TreeView1.SelectedNode.Parent.Index, TreeView1.SelectedNode.Index)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the codes for e.Node and for SelectedNode with identical formulas. So when e.Node is
    ''' the tree's selected node the codes match, and the newly selected node is toggled.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim codice_nodo As Integer
        Dim codice_selezionato As Integer

        If e.Node.Level = 0 Then
            codice_nodo = 100 * (e.Node.Index + 1)
        ElseIf e.Node.Level = 1 Then
            codice_nodo = 10 * (e.Node.Index + 1) + 100 * (e.Node.Parent.Index + 1)
        ElseIf e.Node.Level = 2 Then
            codice_nodo = e.Node.Index + 10 * (e.Node.Parent.Index + 1) + 100 * (e.Node.Parent.Parent.Index + 1)
        End If

        If TreeView1.SelectedNode Is Nothing Then

        ElseIf TreeView1.SelectedNode.Level = 0 Then
            codice_selezionato = 100 * (TreeView1.SelectedNode.Index + 1)
        ElseIf TreeView1.SelectedNode.Level = 1 Then
            codice_selezionato = 10 * (TreeView1.SelectedNode.Index + 1) + 100 * (TreeView1.SelectedNode.Parent.Index + 1)
        ElseIf TreeView1.SelectedNode.Level = 2 Then
            codice_selezionato = TreeView1.SelectedNode.Index + 10 * (TreeView1.SelectedNode.Parent.Index + 1) + 100 * (TreeView1.SelectedNode.Parent.Parent.Index + 1)
        End If

        If codice_nodo = codice_selezionato Then
            If TreeView1.SelectedNode.Level = 0 Then
                cambia_stato(TreeView1.SelectedNode.Level, TreeView1.SelectedNode.Index, 0, 0)
            ElseIf TreeView1.SelectedNode.Level = 1 Then
                cambia_stato(TreeView1.SelectedNode.Level, TreeView1.SelectedNode.Parent.Index, TreeView1.SelectedNode.Index, 0)
            ElseIf TreeView1.SelectedNode.Level = 2 Then
                cambia_stato(TreeView1.SelectedNode.Level, TreeView1.SelectedNode.Parent.Parent.Index, TreeView1.SelectedNode.Parent.Index, TreeView1.SelectedNode.Index)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Flips one node: 0 becomes 2, while 1 and 2 both become 0, so clicking a partly ticked node
    ''' clears it. livello picks the array, nodo_0 the root, and nodo_1 and nodo_2 the child and
    ''' leaf.
    ''' </summary>
    Public Sub cambia_stato(ByVal livello As Integer, ByVal nodo_0 As Integer, ByVal nodo_1 As Integer, ByVal nodo_2 As Integer)
        If livello = 0 Then
            If nodo_0 = 0 Then
                If i_input_w_0(0, 0) = 0 Then
                    i_input_w_0(0, 0) = 2
                ElseIf i_input_w_0(0, 0) = 1 Then
                    i_input_w_0(0, 0) = 0
                ElseIf i_input_w_0(0, 0) = 2 Then
                    i_input_w_0(0, 0) = 0
                End If
            ElseIf nodo_0 = 1 Then
                If i_output_w_0(0, 0) = 0 Then
                    i_output_w_0(0, 0) = 2
                ElseIf i_output_w_0(0, 0) = 1 Then
                    i_output_w_0(0, 0) = 0
                ElseIf i_output_w_0(0, 0) = 2 Then
                    i_output_w_0(0, 0) = 0
                End If
            End If
        ElseIf livello = 1 Then
            If nodo_0 = 0 Then
                If i_input_w_1(nodo_1, 0) = 0 Then
                    i_input_w_1(nodo_1, 0) = 2
                ElseIf i_input_w_1(nodo_1, 0) = 1 Then
                    i_input_w_1(nodo_1, 0) = 0
                ElseIf i_input_w_1(nodo_1, 0) = 2 Then
                    i_input_w_1(nodo_1, 0) = 0
                End If
            ElseIf nodo_0 = 1 Then
                If i_output_w_1(nodo_1, 0) = 0 Then
                    i_output_w_1(nodo_1, 0) = 2
                ElseIf i_output_w_1(nodo_1, 0) = 1 Then
                    i_output_w_1(nodo_1, 0) = 0
                ElseIf i_output_w_1(nodo_1, 0) = 2 Then
                    i_output_w_1(nodo_1, 0) = 0
                End If
            End If
        ElseIf livello = 2 Then
            ' carica_immagini gives the first root no leaves, so a level-2 call for it changes no
            ' state here.
            If nodo_0 = 0 Then

            ElseIf nodo_0 = 1 Then
                If i_output_w_2(nodo_1, nodo_2, 0) = 0 Then
                    i_output_w_2(nodo_1, nodo_2, 0) = 2
                ElseIf i_output_w_2(nodo_1, nodo_2, 0) = 1 Then
                    i_output_w_2(nodo_1, nodo_2, 0) = 0
                ElseIf i_output_w_2(nodo_1, nodo_2, 0) = 2 Then
                    i_output_w_2(nodo_1, nodo_2, 0) = 0
                End If
            End If
        End If
        ' combinazioni must run after the flip: it compares column 0 with column 1, which still
        ' holds the state from before this flip.
        carica_immagini()
        combinazioni(livello, nodo_0, nodo_1, nodo_2)
    End Sub

    ''' <summary>
    ''' Pushes a change down to children and up to parents. Column 1 holds the states from the
    ''' previous call. A parent passes its state to its children only when it goes from 0 to 2 or
    ''' from 1 or 2 to 0, so other calls that merely recompute the parent leave the children alone.
    ''' </summary>
    Public Sub combinazioni(ByVal livello As Integer, ByVal nodo_0 As Integer, ByVal nodo_1 As Integer, ByVal nodo_2 As Integer)
        Dim i As Integer
        Dim count_input As Integer
        Dim count_output As Integer
        Dim istate(3) As Integer
        count_input = 0
        count_output = 0
        istate(0) = 0
        istate(1) = 0
        istate(2) = 0

        ' Root case. For example, if the second root was 0 on the last run and is now 2, its three
        ' children and all 24 leaves are set to 2.
        If livello = 0 Then
            If i_input_w_0(0, 0) = 0 Then
                If i_input_w_0(0, 1) <> 0 Then
                    For i = 1 To 5
                        i_input_w_1(i - 1, 0) = 0
                    Next i
                End If
            ElseIf i_input_w_0(0, 0) = 2 Then
                If i_input_w_0(0, 1) = 0 Then
                    For i = 1 To 5
                        i_input_w_1(i - 1, 0) = 2
                    Next i
                End If
            End If
            If i_output_w_0(0, 0) = 0 Then
                If i_output_w_0(0, 1) <> 0 Then
                    For i = 1 To 3
                        i_output_w_1(i - 1, 0) = 0
                        For j = 1 To 8
                            i_output_w_2(i - 1, j - 1, 0) = 0
                        Next j
                    Next i
                End If
            ElseIf i_output_w_0(0, 0) = 2 Then
                If i_output_w_0(0, 1) = 0 Then
                    For i = 1 To 3
                        i_output_w_1(i - 1, 0) = 2
                        For j = 1 To 8
                            i_output_w_2(i - 1, j - 1, 0) = 2
                        Next j
                    Next i
                End If
            End If
        ElseIf livello = 1 Then
            ' Child case. The first root's children are only ever set to 0 or 2 in this class, so
            ' a sum of 10 means all five are ticked and any other non-zero sum means partly
            ' ticked.
            For i = 1 To 5

                count_input = count_input + i_input_w_1(i - 1, 0)
            Next i

            If count_input = 0 Then
                i_input_w_0(0, 0) = 0
            ElseIf count_input = 10 Then
                i_input_w_0(0, 0) = 2
            Else
                i_input_w_0(0, 0) = 1
            End If

            ' Each child is at most 2, so a sum of 6 happens only when all three are at 2. For
            ' example, states 2, 2, 0 sum to 4 and give 1.
            For i = 1 To 3
                count_output = count_output + i_output_w_1(i - 1, 0)
            Next i

            If count_output = 0 Then
                i_output_w_0(0, 0) = 0
            ElseIf count_output = 6 Then
                i_output_w_0(0, 0) = 2
            Else
                i_output_w_0(0, 0) = 1
            End If

            ' Handles a click on a middle output node by cascading it to its eight leaves, again
            ' only when it has been ticked or unticked since the last call.
            For i = 1 To 3
                If i_output_w_1(i - 1, 0) = 0 Then
                    If i_output_w_1(i - 1, 1) <> 0 Then
                        For j = 1 To 8
                            i_output_w_2(i - 1, j - 1, 0) = 0
                        Next j
                    End If
                ElseIf i_output_w_1(i - 1, 0) = 2 Then
                    If i_output_w_1(i - 1, 1) = 0 Then
                        For j = 1 To 8
                            i_output_w_2(i - 1, j - 1, 0) = 2
                        Next j
                    End If
                End If
            Next i

            For i = 1 To 3
                i_output_w_1(i - 1, 1) = i_output_w_1(i - 1, 0)
            Next i

        ElseIf livello = 2 Then

            ' Leaf case. Each child is recomputed from its eight leaves, where 16 means all are at
            ' 2. For example, three ticked leaves sum to 6, giving 1. Children 2, 1, 0 then sum to
            ' 3, so the second root also becomes 1.
            For i = 1 To 3

                For j = 1 To 8
                    istate(i - 1) = istate(i - 1) + i_output_w_2(i - 1, j - 1, 0)
                Next j

                If istate(i - 1) = 0 Then
                    i_output_w_1(i - 1, 0) = 0
                ElseIf istate(i - 1) = 16 Then
                    i_output_w_1(i - 1, 0) = 2
                Else
                    i_output_w_1(i - 1, 0) = 1
                End If
            Next i

            For i = 1 To 3
                count_output = count_output + i_output_w_1(i - 1, 0)
            Next i

            If count_output = 0 Then
                i_output_w_0(0, 0) = 0
            ElseIf count_output = 6 Then
                i_output_w_0(0, 0) = 2
            Else
                i_output_w_0(0, 0) = 1
            End If
        End If

        ' Redraws after the cascade and recomputation, so every image shows the final state of
        ' this call.
        carica_immagini()

        ' Snapshots every current state into column 1. The next call detects changes against this
        ' snapshot, so nodes already set by this cascade are not cascaded again.
        i_input_w_0(0, 1) = i_input_w_0(0, 0)
        i_output_w_0(0, 1) = i_output_w_0(0, 0)

        For i = 1 To 5
            i_input_w_1(i - 1, 1) = i_input_w_1(i - 1, 0)
        Next i

        For i = 1 To 3
            i_output_w_1(i - 1, 1) = i_output_w_1(i - 1, 0)
        Next i

        For i = 1 To 3
            For j = 1 To 8
                i_output_w_2(i - 1, j - 1, 1) = i_output_w_2(i - 1, j - 1, 0)
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Writes each current state to both ImageIndex and SelectedImageIndex, so a node keeps its
    ''' tick image while selected. The tree needs at least two roots, five children under the first,
    ''' and three children under the second with eight leaves each; otherwise the Nodes indexer
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub carica_immagini()

        TreeView1.Nodes(0).SelectedImageIndex = i_input_w_0(0, 0)
        TreeView1.Nodes(0).ImageIndex = i_input_w_0(0, 0)
        For i = 1 To 5
            TreeView1.Nodes(0).Nodes(i - 1).SelectedImageIndex = i_input_w_1(i - 1, 0)
            TreeView1.Nodes(0).Nodes(i - 1).ImageIndex = i_input_w_1(i - 1, 0)

        Next i

        TreeView1.Nodes(1).SelectedImageIndex = i_output_w_0(0, 0)
        TreeView1.Nodes(1).ImageIndex = i_output_w_0(0, 0)
        For i = 1 To 3
            TreeView1.Nodes(1).Nodes(i - 1).SelectedImageIndex = i_output_w_1(i - 1, 0)
            TreeView1.Nodes(1).Nodes(i - 1).ImageIndex = i_output_w_1(i - 1, 0)
        Next i

        For i = 1 To 3
            For j = 1 To 8
                TreeView1.Nodes(1).Nodes(i - 1).Nodes(j - 1).SelectedImageIndex = i_output_w_2(i - 1, j - 1, 0)
                TreeView1.Nodes(1).Nodes(i - 1).Nodes(j - 1).ImageIndex = i_output_w_2(i - 1, j - 1, 0)
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Sets both columns of every state to the same value, so the next combinazioni run sees no
    ''' pending change and cascades nothing. It only redraws and does not call combinazioni.
    ''' </summary>
    Private Sub CheckBox_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_All.CheckedChanged
        If CheckBox_All.Checked = True Then

            i_input_w_0(0, 0) = 2
            i_input_w_0(0, 1) = 2
            i_output_w_0(0, 0) = 2
            i_output_w_0(0, 1) = 2

            For i = 1 To 5
                i_input_w_1(i - 1, 0) = 2
                i_input_w_1(i - 1, 1) = 2
            Next i

            For i = 1 To 3
                i_output_w_1(i - 1, 0) = 2
                i_output_w_1(i - 1, 1) = 2
            Next i

            For i = 1 To 3
                For j = 1 To 8
                    i_output_w_2(i - 1, j - 1, 0) = 2
                    i_output_w_2(i - 1, j - 1, 1) = 2
                Next j
            Next i

        ElseIf CheckBox_All.Checked = False Then

            i_input_w_0(0, 0) = 0
            i_input_w_0(0, 1) = 0
            i_output_w_0(0, 0) = 0
            i_output_w_0(0, 1) = 0

            For i = 1 To 5
                i_input_w_1(i - 1, 0) = 0
                i_input_w_1(i - 1, 1) = 0
            Next i

            For i = 1 To 3
                i_output_w_1(i - 1, 0) = 0
                i_output_w_1(i - 1, 1) = 0
            Next i

            For i = 1 To 3
                For j = 1 To 8
                    i_output_w_2(i - 1, j - 1, 0) = 0
                    i_output_w_2(i - 1, j - 1, 1) = 0
                Next j
            Next i

        End If

        carica_immagini()

    End Sub

    ''' <summary>
    ''' Close is reached only after Crea_file_word returns. If that call throws, the dialog stays
    ''' open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Module_Export_Word.Crea_file_word()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns, typed as Object, an array of six integers. The first five hold the current states
    ''' of the first root's children; the last stays 0.
    ''' </summary>
    Public Function selezionati_i()
        Dim cap_i_sel_w_1(5) As Integer

        For i = 1 To 5
            cap_i_sel_w_1(i - 1) = i_input_w_1(i - 1, 0)
        Next i

        Return (cap_i_sel_w_1)

    End Function

    ''' <summary>
    ''' Returns, typed as Object, a 4 by 9 array. The cells for children 0 to 2 and leaves 0 to 7
    ''' hold the current leaf states; the extra row and column stay 0.
    ''' </summary>
    Public Function selezionati_o()
        Dim cap_o_sel_w_2(3, 8) As Integer

        For i = 1 To 3
            For j = 1 To 8
                cap_o_sel_w_2(i - 1, j - 1) = i_output_w_2(i - 1, j - 1, 0)
            Next j
        Next i

        Return (cap_o_sel_w_2)

    End Function

    ''' <summary>
    ''' Closes the dialog without calling Crea_file_word.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
