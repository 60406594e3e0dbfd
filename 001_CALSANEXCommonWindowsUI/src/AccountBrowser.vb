''' <summary>
''' Wraps frmAccountSelector: the Show and selection settings are copied onto a new selector form
''' each time ShowBrowser runs, so changing them affects only later calls.
''' </summary>
Public Class AccountBrowser

    '*******************************************************************
    '** Key Classes: AccountBrowser
    '** Description: This control can be used to browse the AD and
    '** shows various properties which can be set to ensure the
    '** correct list of accounts are displayed correctly. It can
    '** also be set to only show single accounts or multiple.
    '*******************************************************************

    Private _ShowGroups As Boolean = True
    Private _ShowUsers As Boolean = True
    Private _ShowComputers As Boolean = False
    Private _SingleAccount As Boolean = False
    Private _AllowInput As Boolean = True
    ''' <summary>
    ''' Starts empty and is replaced by the selector's collection after every ShowBrowser call.
    ''' </summary>
    Private oAccountsSelected As New Specialized.StringCollection

    Public Property AllowInput() As Boolean
        Get
            Return _AllowInput
        End Get
        Set(ByVal value As Boolean)
            _AllowInput = value
        End Set
    End Property

    Public Property ShowGroups() As Boolean
        Get
            Return _ShowGroups
        End Get
        Set(ByVal value As Boolean)
            _ShowGroups = value
        End Set
    End Property

    Public Property ShowUsers() As Boolean
        Get
            Return _ShowUsers
        End Get
        Set(ByVal value As Boolean)
            _ShowUsers = value
        End Set
    End Property

    Public Property ShowComputers() As Boolean
        Get
            Return _ShowComputers
        End Get
        Set(ByVal value As Boolean)
            _ShowComputers = value
        End Set
    End Property

    Public Property SingleAccount() As Boolean
        Get
            Return _SingleAccount
        End Get
        Set(ByVal value As Boolean)
            _SingleAccount = value
        End Set
    End Property

    ''' <summary>
    ''' Callers holding an earlier reference keep the old collection, because ShowBrowser swaps in a
    ''' new one rather than filling this one.
    ''' </summary>
    Public ReadOnly Property AccountsSelected() As Specialized.StringCollection
        Get
            Return oAccountsSelected
        End Get
    End Property

    ''' <summary>
    ''' The selection is replaced even when the dialog is cancelled, so check the returned
    ''' DialogResult before using AccountsSelected.
    ''' </summary>
    Public Function ShowBrowser() As DialogResult
        Dim frmAS As New frmAccountSelector

        'See if we need to include groups in search
        frmAS.ShowGroups = ShowGroups

        'See if we need to include Users in search
        frmAS.ShowUsers = ShowUsers

        'See if we need to include Computers in search
        frmAS.ShowComputers = ShowComputers

        'See if only a single account may be selected
        frmAS.SingleAccount = Me.SingleAccount

        'See if typing a value can be allowed
        frmAS.txtSelectedAccounts.Enabled = Me.AllowInput

        'Show Browser form
        frmAS.ShowDialog()

        'Set the accounts selected by the user to the collection on the browser form
        oAccountsSelected = frmAS.AccountsSelected

        'Return result of dialog (Ok/Cancel)
        ShowBrowser = frmAS.DialogResult
        frmAS.Dispose()
    End Function

End Class
