' Lets the user move sections in the menu tree by drag and drop. DragOver tints the node under the
' cursor and stores it in CurrentHoverNode, and DragLeave and DragDrop reset it to white. On drop,
' the dragged node's Tag is the section ID and the target's Tag becomes its new parent ID. The
' service record is saved through GET_SectionByID and SET_Section before the tree is changed and
' re-sorted by text. The file also starts the repair command for the selected application and
' refocuses a panel after the splitter moves.
Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

#Region "Menu tree drag/drop code"

    ''' <summary>
    ''' Orders nodes by their Text with a culture-sensitive String.Compare, and assumes both
    ''' arguments are TreeNodes.
    ''' </summary>
    Public Class NodeSorter
        Implements IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim tx As TreeNode = CType(x, TreeNode)
            Dim ty As TreeNode = CType(y, TreeNode)

            Return String.Compare(tx.Text, ty.Text)
        End Function

    End Class

    Private Sub tvMenuTree_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvMenuTree.DragDrop
        'Show the user that the node is not being hovered.
        If Me.CurrentHoverNode IsNot Nothing Then
            ' The highlight is cleared first, so even a rejected drop leaves no tinted node.
            Me.CurrentHoverNode.BackColor = Color.White
        End If

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            Dim tTree As TreeView = CType(sender, TreeView)
            Dim draggedNode As TreeNode
            Dim newSectionID As Integer
            Dim iNewSectionParentID As Integer

            Dim loc As New Point(e.X, e.Y)
            ' Drag coordinates are in screen space, and GetNodeAt needs client coordinates.
            Dim dropPoint As Point = tTree.PointToClient(loc)

            Dim droppedNode As TreeNode = CType(sender, TreeView).GetNodeAt(dropPoint)
            draggedNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

            If droppedNode Is Nothing Then Exit Sub 'Dropped onto empty space: nothing to do

            If Not draggedNode.TreeView Is droppedNode.TreeView Then Exit Sub 'Dropped into other treeview: lets get outta there

            If Not draggedNode Is droppedNode Then

                ' Refuses a drop onto a descendant of the dragged node, which would make a section
                ' its own ancestor.
                If Not IsChildNode(draggedNode, droppedNode) Then

                    Dim oSection As XIALinksService.Section

                    newSectionID = CType(draggedNode.Tag, Integer)

                    ' A target whose Tag is not an Integer leaves the parent ID at 0, so the
                    ' section moves to the top level. A target tagged with the Integer 0 returns
                    ' without moving anything.
                    iNewSectionParentID = 0
                    If TypeOf (droppedNode.Tag) Is Integer Then
                        iNewSectionParentID = CType(droppedNode.Tag, Integer)

                        If iNewSectionParentID = 0 Then
                            Return
                        End If

                    End If

                    ' Dropping onto the current parent changes nothing, so the service is not
                    ' called.
                    If Not draggedNode.Parent Is droppedNode Then

                        oSection = oXIALinksService.GET_SectionByID(newSectionID)
                        oSection.ParentSectionID = iNewSectionParentID
                        oXIALinksService.SET_Section(oSection)

                        ' Clone copies the whole subtree, so child sections move with it before
                        ' the original is removed.
                        droppedNode.Nodes.Add(CType(draggedNode.Clone(), TreeNode))
                        droppedNode.ExpandAll()

                        draggedNode.Remove()

                        ' The whole tree is re-sorted so the moved node lands in alphabetical
                        ' order.
                        tvMenuTree.TreeViewNodeSorter = New NodeSorter
                        tvMenuTree.Sort()

                    End If

                Else
                    MessageBox.Show("You cannot drop sections onto their children", "Cannot move section", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If

        End If
    End Sub

    'Recursive function to determine if the selected node is one of the child nodes
    Private Function IsChildNode(ByVal ParentNode As TreeNode, ByVal PossibleChildNode As TreeNode) As Boolean
        ' Depth-first search stops at the first match. A node with no children returns False.
        For Each child As TreeNode In ParentNode.Nodes
            If child Is PossibleChildNode Then
                Return True
            Else
                If IsChildNode(child, PossibleChildNode) Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Handles highlighting of nodes
    ''' </summary>
    Private Sub tvMenuTree_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvMenuTree.DragOver

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            Dim tTree As TreeView = CType(sender, TreeView)
            Dim loc As New Point(e.X, e.Y)
            Dim clientPoint As Point = tTree.PointToClient(loc)

            Dim targetNode As TreeNode = CType(sender, TreeView).GetNodeAt(clientPoint)

            If Not targetNode Is Nothing Then
                If Me.CurrentHoverNode IsNot Nothing Then
                    ' Resetting the previous node keeps at most one node tinted.
                    Me.CurrentHoverNode.BackColor = Color.White
                End If

                targetNode.BackColor = Color.FromArgb(230, 230, 255)

                Me.CurrentHoverNode = targetNode
            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles removing the highlight on a node.
    ''' </summary>
    Private Sub tvMenuTree_DragLeave(sender As Object, e As EventArgs) Handles tvMenuTree.DragLeave
        If Me.CurrentHoverNode IsNot Nothing Then
            Me.CurrentHoverNode.BackColor = Color.White
        End If
    End Sub

#End Region

    Private Sub ctxmApplication_Repair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmApplication_Repair.Click
        RunRepair()
    End Sub

    Private Sub RunRepair()
        Try
            ' Having no selected item throws here, and the error is reported through the catch
            ' below.
            Dim iAppID As Integer = CInt(lvApplications.SelectedItems(0).Tag)
            Dim oApplication As XIALinksService.ClientApplication = FindApplicationByID(iAppID)

            Dim startInfo As New System.Diagnostics.ProcessStartInfo

            ' A non-empty RepairPath is started. Otherwise the application's own location is
            ' started, and RepairParameters is passed in both cases.
            If oApplication.RepairPath <> "" Then
                startInfo.FileName = oApplication.RepairPath
            Else
                startInfo.FileName = oApplication.ApplicationLocationPath
            End If
            startInfo.Arguments = oApplication.RepairParameters
            System.Diagnostics.Process.Start(startInfo)
        Catch ex As Exception
            ' Any failure, including a missing application, is wrapped in a message built from the
            ' ErrorStartingRepair resource.
            HandleError(New ApplicationException(String.Format(My.Resources.Common.ErrorStartingRepair, ex.Message)))
        End Try
    End Sub

    ''' <summary>
    ''' User manually resized the panes.
    ''' Keep the PANEL2 focused.
    ''' </summary>
    ''' <param name="sender">    the calling object</param>
    ''' <param name="e">    the event arguments</param>
    Private Sub splitterLeftPanel_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitterLeftPanel.SplitterMoved
        splitterLeftPanel.Panel2.Focus() ' ensure that STRUCTURE pane has the focus 
    End Sub

End Class
