' Lets the user pick one account location from a tree that lists the local computer, the domains
' of the current Active Directory forest and the targets of the current domain's trusts. Callers
' use the ShowDialog overload, which returns the chosen node text. The tree is filled in the Shown
' handler, so directory lookups run after the window is painted. Selection events gate the OK
' button, and OK copies the selected node's text into the field that ShowDialog hands back.
Imports System.DirectoryServices

Partial Friend Class frmAccountLocations

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ' Kept when OK is pressed: on Mono the tree has no selected node once the dialog has closed.
    Private _SelectedLocation As String

    'Provide readonly property to show what location was selected by user.
    Public ReadOnly Property SelectedLocation() As String
        Get
            Return _SelectedLocation
        End Get
    End Property

    ''' <summary>
    ''' Returns the stored node text when the base dialog reports OK, otherwise Nothing; the wait
    ''' cursor set here stays until the Shown handler's Finally resets it.
    ''' </summary>
    Public Overloads Function ShowDialog() As String
        Me.Cursor = Cursors.WaitCursor

        tvLocations.Focus()

        If MyBase.ShowDialog() = DialogResult.OK Then
            Return SelectedLocation
        Else
            Return Nothing
        End If
    End Function

    Private Sub tvLocations_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvLocations.AfterSelect
        e.Node.EnsureVisible()

        ' The Entire Directory node only groups the forest's domains, so OK is disabled while it
        ' is selected; picking any other node, including a domain under it, re-enables OK.
        btnOK.Enabled = (e.Node.Text <> "Entire Directory")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Guards against pressing OK while no node is selected.
        If tvLocations.SelectedNode Is Nothing Then
            MessageBox.Show("Please select a location to use", "XIA Server", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            _SelectedLocation = tvLocations.SelectedNode.Text
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmAccountLocations_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor

        ' Forces a repaint so the form is drawn before the blocking directory calls below.
        Me.Update()

        Me.Cursor = Cursors.WaitCursor

        Try
            'Clear the locations treeview
            tvLocations.Nodes.Clear()

            'Add Local Computer Node and set as selectednode
            Dim LocalMachine As TreeNode = tvLocations.Nodes.Add(My.Computer.Name + " (Local Computer)")
            LocalMachine.ImageIndex = 1
            LocalMachine.SelectedImageIndex = 1
            ' Selecting this node raises AfterSelect, which enables OK, so the local computer is
            ' the default choice.
            tvLocations.SelectedNode = LocalMachine

            ' Add Entire Directory Node                
            Dim SearchRootNode As TreeNode = tvLocations.Nodes.Add("Entire Directory")

            SearchRootNode.ImageIndex = 3
            SearchRootNode.SelectedImageIndex = 3

            Dim CurrentDomain As DirectoryServices.ActiveDirectory.Domain = DirectoryServices.ActiveDirectory.Domain.GetCurrentDomain
            Dim CurrentForest As DirectoryServices.ActiveDirectory.Forest = CurrentDomain.Forest

            Dim dom As DirectoryServices.ActiveDirectory.Domain
            Dim DomainNode As TreeNode

            For Each dom In CurrentForest.Domains
                DomainNode = SearchRootNode.Nodes.Add(dom.Name)
                DomainNode.ImageIndex = 2
                DomainNode.SelectedImageIndex = 2
            Next dom

            ' Enumerate all trusted domains in all trusting forests
            Dim Locations As New ArrayList
            Dim infoTR As DirectoryServices.ActiveDirectory.TrustRelationshipInformation
            ' Trust targets become top-level nodes, not children of Entire Directory like the
            ' forest domains.
            For Each infoTR In CurrentDomain.GetAllTrustRelationships
                Locations.Add(infoTR.TargetName)
            Next infoTR

            'Sort the collection
            Locations.Sort()

            'Enumerates all trusted forests and forests in enterprise
            Dim trustedForest As String
            For Each trustedForest In Locations
                Dim ForestNode As TreeNode = tvLocations.Nodes.Add(trustedForest)
                ForestNode.ImageIndex = 2
                ForestNode.SelectedImageIndex = 2
            Next
            CurrentForest.Dispose()
            CurrentDomain.Dispose()


            'Remove EntireDirectory Node if empty
            If SearchRootNode.Nodes.Count = 0 Then
                tvLocations.Nodes.Remove(SearchRootNode)
            End If

            tvLocations.Visible = True
            tvLocations.Focus()
        Catch ex As Exception
            Dim strMsg As String = "Error enumerating Account locations: " + System.Environment.NewLine + ex.Message
            MessageBox.Show(strMsg, "Account Browser", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success or failure, so neither the wait cursor nor the progress label stays
            ' after loading.
            Me.Cursor = Cursors.Default

            lblFindingLocations.Visible = False
        End Try

    End Sub

End Class
