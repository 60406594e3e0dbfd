' Runs an account-picking dialog. On first show, a timer fills the object-type box, points the
' location at the local computer and lists its accounts. Picking a location either lists WinNT
' accounts straight away, for names without a dot, or enables the filter so Find Now runs an LDAP
' subtree search, for dotted names. EnumerateAccounts clears and refills the list view, and the
' location text decides which source it uses. Double-clicking an item appends it to the
' semicolon-separated selection box, which AccountsSelected splits back into trimmed names after
' OK closes the form.
Imports System.Windows.Forms
Imports System.Collections.Specialized

Friend Class frmAccountSelector

    ''' <summary>
    ''' Builds a fresh collection on every read by splitting the selection text on semicolons and
    ''' dropping blank pieces; e.g. "CORP\ann; Users; " gives "CORP\ann" and "Users", and the
    ''' trailing empty piece is skipped.
    ''' </summary>
    Public ReadOnly Property AccountsSelected() As System.Collections.Specialized.StringCollection
        Get
            Dim AccountList() As String, strAcc As String
            AccountsSelected = New StringCollection
            AccountList = txtSelectedAccounts.Text.Split(";"c)
            For Each strAcc In AccountList
                strAcc = strAcc.Trim
                If strAcc <> "" Then AccountsSelected.Add(strAcc)
            Next
        End Get
    End Property

    ''' <summary>
    ''' Set by the caller before the form is shown; they choose which account kinds each enumeration
    ''' queries, and ShowComputers is only used by the LDAP branch.
    ''' </summary>
    Public ShowGroups As Boolean = True
    Public ShowUsers As Boolean = True
    Public ShowComputers As Boolean = False
    ''' <summary>
    ''' When True the selection box is made single-line on Shown, and a double-click replaces the
    ''' selection instead of appending to it.
    ''' </summary>
    Public SingleAccount As Boolean = False

    ''' <summary>
    ''' The filter box and Find Now button are switched together; the location handlers enable them
    ''' only for dotted locations.
    ''' </summary>
    Private Sub EnableFilter(ByVal Enable As Boolean)
        Me.txtSearchFilter.Enabled = Enable
        Me.btnFindNow.Enabled = Enable
    End Sub

    Private Sub txtSelectedAccounts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelectedAccounts.TextChanged
        ' Line breaks become separators so AccountsSelected still sees one entry per line; OK
        ' stays disabled while the box is empty.
        txtSelectedAccounts.Text = txtSelectedAccounts.Text.Replace(System.Environment.NewLine, ";")
        Me.btnOK.Enabled = (Not txtSelectedAccounts.Text = "")

    End Sub

    Private Sub frmAccountSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono cannot list the domains in Locations (its System.DirectoryServices.ActiveDirectory is
        ' not implemented), so there the directory's name is typed into the location box.
        Me.txtAccountSource.ReadOnly = (Type.GetType("Mono.Runtime") Is Nothing)

    End Sub

    Private Sub txtAccountSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountSource.TextChanged
        ' A typed directory location waits for Find Now, as one picked in Locations does.
        Me.EnableFilter(Me.txtAccountSource.Text.Contains("."))
    End Sub

    Private Sub frmAccountSelector_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        ' Enumeration is deferred to a timer tick so the form can paint before a possibly slow
        ' directory query; EnumerateAccounts' Finally restores the cursor.
        Me.tmrStartUpdate.Enabled = True
        Me.txtSelectedAccounts.Multiline = (Not SingleAccount)

    End Sub

    Private Sub tmrStartUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStartUpdate.Tick
        ' Disabling the timer first makes this a one-shot start-up step.
        Me.tmrStartUpdate.Enabled = False
        Me.txtObjectTypes.Text = ""

        If Me.ShowGroups Then Me.txtObjectTypes.Text = Me.txtObjectTypes.Text & "Groups; "
        If Me.ShowUsers Then Me.txtObjectTypes.Text = Me.txtObjectTypes.Text & "Users; "
        If Me.ShowComputers Then Me.txtObjectTypes.Text = Me.txtObjectTypes.Text & "Computers; "

        ' The " (Local Computer)" suffix is what EnumerateAccounts and the double-click handler
        ' test for; setting it also raises txtAccountSource_TextChanged, which disables the filter
        ' unless the computer name contains a dot.
        Me.txtAccountSource.Text = My.Computer.Name & " (Local Computer)"
        EnumerateAccounts()
        ' The selection is cleared last, so the box starts empty and TextChanged leaves OK
        ' disabled.
        Me.txtSelectedAccounts.Text = ""
    End Sub

    ''' <summary>
    ''' Chooses the source from the location text: the local-computer suffix, a name without a dot
    ''' treated as a WinNT domain, or otherwise a dotted name searched over LDAP. Any exception
    ''' stops the listing with an error box, leaving rows already added in place.
    ''' </summary>
    Public Sub EnumerateAccounts()
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.lstvAccounts.Items.Clear()


            If Me.txtAccountSource.Text.Contains("Local Computer") Then


                ' These well-known principals are listed only when users are shown, using the
                ' group icon index 1.
                If ShowUsers Then Me.AddAccount("NT AUTHORITY\SYSTEM", "BUILTIN", 1)
                If ShowUsers Then Me.AddAccount("Everyone", "BUILTIN", 1)
                If ShowUsers Then Me.AddAccount("Authenticated Users", "BUILTIN", 1)
                ' Removing the suffix gives the bare computer name, e.g. "PC1 (Local Computer)"
                ' becomes "PC1".
                Me.EnumerateNT(Me.txtAccountSource.Text.Replace(" (Local Computer)", ""), "computer")


            ElseIf Me.txtAccountSource.Text.Contains(".") = False Then

                Me.EnumerateNT(Me.txtAccountSource.Text, "Domain")


            Else

                Dim searchTerm As String = "*"
                ' Backslash is escaped first so the hex escapes added for parentheses and NUL are
                ' not escaped again, then the text is wrapped in wildcards; e.g. "a(b" becomes
                ' "*a\28b*". A typed asterisk stays a wildcard.
                If Me.txtSearchFilter.Text <> "" Then searchTerm = "*" & Me.txtSearchFilter.Text.Replace("\", "\5c").Replace("(", "\28").Replace(")", "\29").Replace(ControlChars.NullChar, "\00") & "*"
                ' Image indices 0 and 1 match the icons EnumerateNT uses for users and groups;
                ' computers use 2.
                If ShowUsers Then EnumerateActiveDirectory("(&(objectClass=user)(objectCategory=person)(samAccountName=" & searchTerm & "))", "User", 0)
                If ShowGroups Then EnumerateActiveDirectory("(&(objectClass=group)(samAccountName=" & searchTerm & "))", "Group", 1)
                If ShowComputers Then EnumerateActiveDirectory("(&(objectClass=computer)(samAccountName=" & searchTerm & "))", "Computer", 2)

            End If

            Me.lstvAccounts.Sort()

        Catch ex As Exception
            MessageBox.Show("Error showing User Accounts", "XIA was unable to display the user accounts", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Tag holds the name the double-click handler copies into the selection; the type goes into
    ''' the second column, whereas LDAP rows hold the account name there and the type in the third.
    ''' </summary>
    Private Sub AddAccount(ByVal AccountName As String, ByVal AccountType As String, ByVal IconIndex As Integer)
        Dim ListItem As System.Windows.Forms.ListViewItem = Me.lstvAccounts.Items.Add(AccountName, IconIndex)
        ListItem.Tag = AccountName
        ListItem.SubItems.Add(AccountType)
    End Sub

    Public Sub EnumerateNT(ByVal DomainName As String, ByVal AccountType As String)
        Dim ListItem As ListViewItem
        ' The text after the comma in the WinNT path tells the provider whether DomainName is a
        ' "computer" or a "Domain" container.
        Dim NTEntry As New System.DirectoryServices.DirectoryEntry("WinNT://" & DomainName & "," & AccountType)


        If ShowUsers Then
            ' The schema filter limits child enumeration to one class; it is removed after the
            ' loop so the group pass lists groups alone rather than users and groups.
            NTEntry.Children.SchemaFilter.Add("user")
            For Each User As System.DirectoryServices.DirectoryEntry In NTEntry.Children
                ListItem = Me.lstvAccounts.Items.Add(User.Name, 0)
                ListItem.Tag = User.Name
                ListItem.SubItems.Add("User")
                ' Each child entry is disposed once its name has been copied into the list.
                User.Dispose()
            Next
            NTEntry.Children.SchemaFilter.Remove("user")
        End If


        If ShowGroups Then
            NTEntry.Children.SchemaFilter.Add("group")
            For Each Group As System.DirectoryServices.DirectoryEntry In NTEntry.Children
                ListItem = Me.lstvAccounts.Items.Add(Group.Name, 1)
                ListItem.Tag = Group.Name
                ListItem.SubItems.Add("Group")
                Group.Dispose()
            Next
            NTEntry.Children.SchemaFilter.Remove("group")
        End If
        NTEntry.Dispose()

    End Sub

    Public Sub EnumerateActiveDirectory(ByVal SearcherFilter As String, ByVal AccountType As String, ByVal ImageIndex As Integer)
        '//create ADSI searcher object and set the filter and scope and path to use
        Dim objSearcher As New System.DirectoryServices.DirectorySearcher(New System.DirectoryServices.DirectoryEntry("LDAP://" & Me.txtAccountSource.Text))
        ' A nonzero page size makes the searcher fetch results page by page, so matches beyond a
        ' server's per-request limit are still returned.
        objSearcher.PageSize = 500

        '// get search results
        Dim results As System.DirectoryServices.SearchResultCollection
        Dim result As System.DirectoryServices.SearchResult
        Dim oListViewItem As System.Windows.Forms.ListViewItem

        objSearcher.Filter = SearcherFilter

        objSearcher.SearchScope = System.DirectoryServices.SearchScope.Subtree

        objSearcher.PropertiesToLoad.AddRange(New String() {"sAMAccountName", "displayName", "name", "cn", "sn"})
        '//run the search
        results = objSearcher.FindAll()

        Dim myCount As Int64 = 0
        For Each result In results
            myCount += 1
            ' The row shows the object's name, while the Tag and second column hold
            ' sAMAccountName, the form that is copied into the selection.
            oListViewItem = Me.lstvAccounts.Items.Add(result.Properties("name")(0).ToString, ImageIndex)
            oListViewItem.Tag = result.Properties("sAMAccountName")(0).ToString
            oListViewItem.SubItems.Add(result.Properties("sAMAccountName")(0).ToString)
            oListViewItem.SubItems.Add(AccountType)
            ' Every 100 rows the form repaints and pumps messages so a long search keeps the
            ' window responsive; resetting myCount to 0 starts counting the next batch.
            If myCount = 100 Then
                myCount = 0
                Me.Update()
                Me.Refresh()
                Application.DoEvents()

            End If

        Next
        results.Dispose()
        ' The root entry was created inline in the searcher's constructor, so it is reached
        ' through SearchRoot to be disposed.
        objSearcher.SearchRoot.Dispose()
        objSearcher.Dispose()

    End Sub

    Private Sub lstvAccounts_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstvAccounts.ColumnClick
        ' Any column click only flips the order; the list view sorts on item text, which is the
        ' first column.
        If Me.lstvAccounts.Sorting = System.Windows.Forms.SortOrder.Ascending Then
            Me.lstvAccounts.Sorting = System.Windows.Forms.SortOrder.Descending
        Else
            Me.lstvAccounts.Sorting = System.Windows.Forms.SortOrder.Ascending
        End If

    End Sub

    Private Sub lstvAccounts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstvAccounts.DoubleClick
        If Me.lstvAccounts.SelectedItems.Count <> 0 Then
            ' A separator is appended first unless the text is blank or already ends in ";".
            If Not Me.txtSelectedAccounts.Text.Trim = "" AndAlso Me.txtSelectedAccounts.Text.Trim.Substring(Me.txtSelectedAccounts.Text.Trim.Length - 1, 1) <> ";" Then Me.txtSelectedAccounts.Text = Me.txtSelectedAccounts.Text & "; "
            Dim strDirectory As String = ""
            ' Non-local sources prefix the name with the location and a backslash, e.g. location
            ' "CORP" and tag "ann" give "CORP\ann; "; computers never get the prefix.
            If Not Me.txtAccountSource.Text.Contains(" (Local Computer)") Then strDirectory = Me.txtAccountSource.Text & "\"
            ' The type is read from the last subitem because WinNT rows and LDAP rows keep it in
            ' different columns.
            If Me.lstvAccounts.SelectedItems(0).SubItems(Me.lstvAccounts.SelectedItems(0).SubItems.Count - 1).Text = "Computer" Then strDirectory = ""
            If Not Me.SingleAccount Then
                Me.txtSelectedAccounts.Text = Me.txtSelectedAccounts.Text & strDirectory & Me.lstvAccounts.SelectedItems(0).Tag.ToString & "; "
            Else
                Me.txtSelectedAccounts.Text = strDirectory & Me.lstvAccounts.SelectedItems(0).Tag.ToString & "; "
            End If
        End If
        Me.txtSelectedAccounts.ScrollToCaret()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSelectLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectLocation.Click

        Dim SelectedLocation As String

        SelectedLocation = New frmAccountLocations().ShowDialog()

        If Not SelectedLocation Is Nothing Then
            Me.txtAccountSource.Text = SelectedLocation

            ' A dotted location is a directory: the list is cleared and waits for Find Now, while
            ' any other location is enumerated at once with the filter off.
            If Me.txtAccountSource.Text.Contains(".") Then
                Me.lstvAccounts.Items.Clear()
                Me.EnableFilter(True)
                Me.txtSearchFilter.Focus()
            Else
                Me.EnableFilter(False)
                Me.EnumerateAccounts()
            End If
        End If

    End Sub

    Private Sub btnFindNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindNow.Click

        Me.FindADAccounts()

    End Sub

    Private Sub txtSearchFilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchFilter.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.Return Then
            Me.FindADAccounts()
        End If

    End Sub

    Private Sub FindADAccounts()

        ' An empty filter makes the search term "*", which matches every object of the chosen
        ' kinds, so the user confirms first; answering No leaves the list unchanged.
        If Me.txtSearchFilter.Text = "" Then

            Select Case MessageBox.Show("You are not filtering your search, this may take some time to return results on a large network" & System.Environment.NewLine & System.Environment.NewLine & "Would you like to Proceed?", "Search without Filter", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case System.Windows.Forms.DialogResult.No
                    Exit Sub
            End Select
        End If

        Me.EnumerateAccounts()

        ' Focus returns to the filter box so another search can be typed straight away.
        Me.txtSearchFilter.Focus()

    End Sub

    Private Sub lstvAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstvAccounts.SelectedIndexChanged

    End Sub

End Class
