' Propagates a node's check state down its subtree and collects the names of checked nodes into a
' comma-separated string. Both tasks share the module-level TreeView_CheckList.
' TreeView_OddajChecked clears it, fills it through the recursive TreeView_OddajChecked1, and
' falls back to the selected node's name or "-1" when nothing is checked.
Imports JK_Bibliotekax_4

Module Module_TreeView

    Public TreeView_CheckBegin As Boolean = False
    Public TreeView_CheckList As String = ""


    Public Sub TreeView_AfterCheck(_Node As TreeNode)


        ' The list is cleared only on the first call, because TreeView_CheckBegin is set here and
        ' never reset in this module.
        If TreeView_CheckBegin = False Then
            TreeView_CheckList = ""
            TreeView_CheckBegin = True
        End If


        For Each p As TreeNode In _Node.Nodes
            p.Checked = _Node.Checked

            If p.Nodes.Count > 0 Then
                TreeView_AfterCheck(p)
            End If
        Next


    End Sub

    Public Function TreeView_OddajChecked(_TreeView As TreeView) As String


        Try
            TreeView_CheckList = ""
            ' Only the first root and its subtree are scanned; an empty tree gives "-1" below.
            If _TreeView.Nodes.Count > 0 Then TreeView_OddajChecked1(_TreeView.Nodes(0))

            If TreeView_CheckList.Trim = "" Then
                If Not IsNothing(_TreeView.SelectedNode) Then
                    TreeView_CheckList = _TreeView.SelectedNode.Name
                Else
                    TreeView_CheckList = "-1"
                End If

            End If


            Return TreeView_CheckList

        Catch ex As Exception
            oo()
        End Try

    End Function

    Public Sub TreeView_OddajChecked1(_Node As TreeNode)


        Try

            If _Node.Checked = True Then


                ' sprawdzam czy juz jest dany nazwa

                Dim x As String() = TreeView_CheckList.Split(",")

                ' Splitting on commas and searching keeps each name once; with the list "a,b" and
                ' a node named "b", nothing is appended.
                If Array.IndexOf(x, _Node.Name) = -1 Then
                    TreeView_CheckList &= IIf(TreeView_CheckList.Trim <> "", ",", "") & _Node.Name
                End If
            End If

            For Each p As TreeNode In _Node.Nodes

                ' Children are added here and again when the recursion visits them as _Node, so
                ' the duplicate check makes the second pass add nothing.
                If p.Checked = True Then

                    Dim x1 As String() = TreeView_CheckList.Split(",")

                    If Array.IndexOf(x1, p.Name) = -1 Then
                        TreeView_CheckList &= IIf(TreeView_CheckList.Trim <> "", ",", "") & p.Name
                    End If
                End If

                If p.Nodes.Count > 0 Then
                    TreeView_OddajChecked1(p)
                End If

            Next
        Catch ex As Exception
            oo()
        End Try
    End Sub
End Module
