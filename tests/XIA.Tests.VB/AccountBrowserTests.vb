Imports System.Reflection
Imports CALSANEX.Common.Windows.UI

''' <summary>
''' 001's account selector against the directory stand-in (slapd on 127.0.0.1, domain xia.test),
''' reached by typing 127.0.0.1 as the location (on Mono the location box takes typing).
''' </summary>
Public Class AccountBrowserTests

    Private Const Location As String = "127.0.0.1"

    Private Shared Sub RequireDirectory()
        Using Probe As New Net.Sockets.TcpClient
            Probe.Connect(Location, 389) ' fails fast when the stand-in is not running
        End Using
    End Sub

    Private Shared Function Search(ByVal Filter As String, ByVal Users As Boolean, ByVal Groups As Boolean, ByVal Computers As Boolean) As String()
        RequireDirectory()
        Using Selector As New frmAccountSelector With {.ShowUsers = Users, .ShowGroups = Groups, .ShowComputers = Computers}
            Selector.txtAccountSource.Text = Location
            Selector.txtSearchFilter.Text = Filter
            Selector.EnumerateAccounts()
            Return Selector.lstvAccounts.Items.Cast(Of ListViewItem).Select(Function(I) I.Tag.ToString & "/" & I.SubItems(I.SubItems.Count - 1).Text).OrderBy(Function(S) S).ToArray
        End Using
    End Function

    <Fact>
    Public Sub TheDirectoryIsSearchedByPartOfTheNameForTheShownKinds()
        Assert.Equal(New String() {"alice/User", "carol/User"}, Search("a", True, False, False))
        Assert.Equal(New String() {"helpdesk/Group", "sales/Group"}, Search("", False, True, False))
        Assert.Equal(New String() {"sales/Group", "SALES-PC1$/Computer"}, Search("sales", False, True, True))
        Assert.Equal(New String() {"HELP-PC2$/Computer", "SALES-PC1$/Computer"}, Search("PC", True, False, True))
        Assert.Empty(Search("nobody-here", True, True, True))
    End Sub

    <Fact>
    Public Sub TypedAccountsAreSplitOnSemicolons()
        Using Selector As New frmAccountSelector
            Selector.txtSelectedAccounts.Text = "DOM\alice; ; DOM\bob;DOM\alice; "
            Assert.Equal(New String() {"DOM\alice", "DOM\bob", "DOM\alice"}, Selector.AccountsSelected.Cast(Of String).ToArray)
            Selector.txtSelectedAccounts.Text = "   "
            Assert.Empty(Selector.AccountsSelected)
        End Using
    End Sub

    ''' <summary>In the selector that ShowBrowser opens: types the location by keyboard, searches
    ''' with Find Now, picks these accounts, then presses OK.</summary>
    Friend Shared Sub PickInTheBrowser(ByVal Filter As String, ByVal ParamArray Accounts() As String)
        Dim Poll As New Timer With {.Interval = 200}
        Dim Dismiss As Task(Of Boolean) = Nothing, Typing As Task = Nothing
        AddHandler Poll.Tick, Sub()
                                  Dim Selector As frmAccountSelector = Application.OpenForms.OfType(Of frmAccountSelector).FirstOrDefault
                                  If Selector Is Nothing OrElse Selector.txtObjectTypes.Text = "" Then Return
                                  If Selector.Cursor Is Cursors.WaitCursor Then
                                      ' The local computer's list needs WinNT://, which Mono lacks: its error box is closed.
                                      If Dismiss Is Nothing Then Dismiss = ClientStartTests.Answer("XIA was unable")
                                      Return
                                  End If
                                  If Typing Is Nothing Then
                                      Selector.txtAccountSource.Focus()
                                      Selector.txtAccountSource.SelectAll()
                                      Typing = Task.Run(Sub()
                                                            ClientStartTests.Xdo("windowfocus --sync " & ClientStartTests.WindowAppears("Account Selector"))
                                                            ClientStartTests.Xdo("type --delay 50 " & Location)
                                                            Threading.Thread.Sleep(500)
                                                        End Sub)
                                  End If
                                  If Not Typing.IsCompleted Then Return
                                  Poll.Stop()
                                  If Selector.txtAccountSource.Text <> Location Then Selector.btnCancel.PerformClick() : Return
                                  Selector.txtSearchFilter.Text = Filter
                                  If Filter = "" Then ClientStartTests.Answer("Search without Filter")
                                  Selector.btnFindNow.PerformClick()
                                  For Each Item As ListViewItem In Selector.lstvAccounts.Items
                                      If Not Accounts.Contains(Item.Tag.ToString) Then Continue For
                                      Selector.lstvAccounts.SelectedItems.Clear()
                                      Item.Selected = True
                                      GetType(frmAccountSelector).GetMethod("lstvAccounts_DoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Selector, New Object() {Selector.lstvAccounts, EventArgs.Empty})
                                  Next
                                  If Selector.btnOK.Enabled Then Selector.btnOK.PerformClick() Else Selector.btnCancel.PerformClick()
                              End Sub
        Poll.Start()
    End Sub

    <Fact>
    Public Sub TheBrowserHandsBackThePickedAccounts()
        RequireDirectory()
        Dim Browser As New AccountBrowser With {.ShowUsers = True, .ShowGroups = True, .ShowComputers = True}
        PickInTheBrowser("", "alice", "sales", "SALES-PC1$")
        Assert.Equal(DialogResult.OK, Browser.ShowBrowser())
        Assert.Equal(New String() {"127.0.0.1\alice", "127.0.0.1\sales", "SALES-PC1$"}, Browser.AccountsSelected.Cast(Of String).OrderBy(Function(S) S).ToArray)
    End Sub

    <Fact>
    Public Sub OKInLocationsHandsTheLocalComputerToTheSelector()
        Using Selector As New frmAccountSelector
            Selector.txtAccountSource.Text = Location
            ' Mono lists no domains, and the local computer's list needs WinNT://: both error boxes are closed.
            Dim Errors As Task(Of Boolean) = Task.Run(Function() ClientStartTests.Answer("Account Browser").Result AndAlso ClientStartTests.Answer("XIA was unable").Result)
            Dim Poll As New Timer With {.Interval = 200}
            AddHandler Poll.Tick, Sub()
                                      Dim Locations As frmAccountLocations = Application.OpenForms.OfType(Of frmAccountLocations).FirstOrDefault
                                      If Locations Is Nothing OrElse Locations.Cursor Is Cursors.WaitCursor Then Return
                                      Poll.Stop()
                                      Locations.btnOK.PerformClick()
                                  End Sub
            Poll.Start()
            GetType(frmAccountSelector).GetMethod("btnSelectLocation_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Selector, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal(Environment.MachineName & " (Local Computer)", Selector.txtAccountSource.Text)
            Assert.True(Errors.Result)
        End Using
    End Sub

    <Fact>
    Public Sub TheMachineTargetKeepsThePlainComputerName()
        RequireDirectory()
        Using Target As New XIALinks.frmMachineTarget
            PickInTheBrowser("PC", "SALES-PC1$", "HELP-PC2$")
            GetType(XIALinks.frmMachineTarget).GetMethod("btnBrowseUserGroupAccount_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, New Object() {Nothing, EventArgs.Empty})
            Assert.Equal(New String() {"HELP-PC2", "SALES-PC1"}, Target.MachineAccounts.OrderBy(Function(S) S).ToArray)
        End Using
    End Sub

End Class
