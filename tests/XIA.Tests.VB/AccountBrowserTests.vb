Imports CALSANEX.Common.Windows.UI

Public Class AccountBrowserTests

    <Fact>
    Public Sub TypedAccountsAreSplitOnSemicolons()
        Using Selector As New frmAccountSelector
            Selector.txtSelectedAccounts.Text = "DOM\alice; ; DOM\bob;DOM\alice; "
            Assert.Equal(New String() {"DOM\alice", "DOM\bob", "DOM\alice"}, Selector.AccountsSelected.Cast(Of String).ToArray)
            Selector.txtSelectedAccounts.Text = "   "
            Assert.Empty(Selector.AccountsSelected)
        End Using
    End Sub

End Class
