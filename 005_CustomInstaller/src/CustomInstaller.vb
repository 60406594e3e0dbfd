' Configures a web application after the standard install step has finished. It reads the setup
' parameters, creates the app_data folders, switches the IIS virtual directory to NTLM
' authentication and finds its application pool identity, rewrites the NTFS ACLs on the install
' folder and on app_data, and creates a local admin group. The steps share state through the
' private fields, so they must run in the order AfterInstall uses. For example, AppPoolUser is
' filled in ConfigureVirDir and read in SetNTFSPermissions. Most failures are rethrown as
' ApplicationException; a failed pool-identity lookup is reported and left empty instead.
Imports System.Configuration.Install
Imports CALSANEX.XIA.Support
Imports System.DirectoryServices
Imports System.Windows.Forms

''' <summary>
''' RunInstaller(True) lets installer tools such as InstallUtil or a setup custom action find and
''' run this class.
''' </summary>
<System.ComponentModel.RunInstaller(True)> Public Class CustomInstaller

    Inherits System.Configuration.Install.Installer

    ''' <summary>
    ''' Set by DetermineParameters from the TARGETVDIR parameter and used to build the IIS metabase
    ''' path.
    ''' </summary>
    Private VirtualDirectory As String
    Private DirectoryPath As String
    ''' <summary>
    ''' Holds only the numeric site id once DetermineParameters has stripped the "/LM/W3SVC/"
    ''' prefix.
    ''' </summary>
    Private TargetSite As String
    ''' <summary>
    ''' These start empty so that SetNTFSPermissions can test AppPoolUser against "" and fall back
    ''' to ASPNET when no identity was found.
    ''' </summary>
    Private AppPoolID As String = ""
    Private AppPoolUser As String = ""

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The order matters: the parameters must be known before anything runs, the folders must exist
    ''' before their ACLs are set, and the pool user must be resolved before the permissions are
    ''' written.
    ''' </summary>
    Private Sub CustomInstaller_AfterInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.AfterInstall

        DetermineParameters()
        DeploySourceFiles()
        ConfigureVirDir()
        SetNTFSPermissions()
        CreateXIAAdminGroup()

    End Sub

    Private Sub DetermineParameters()
        Me.VirtualDirectory = Context.Parameters("TARGETVDIR")
        Me.DirectoryPath = Context.Parameters("TARGETDIR")
        Me.TargetSite = Context.Parameters("TARGETSITE")

        ' For example, "/LM/W3SVC/1" becomes "1" and passes the check, while "/LM/W3SVC/1/Root"
        ' becomes "1/Root" and throws. The parsed number serves only as this check; TargetSite
        ' keeps its string form.
        Me.TargetSite = Me.TargetSite.Replace("/LM/W3SVC/", "")
        Dim SiteNumber As Integer

        If Integer.TryParse(Me.TargetSite, SiteNumber) = False Then
            Throw New ApplicationException("The installer could not determine the IIS Site number from the TargetSite " & Me.TargetSite)
        End If

    End Sub

    Private Sub DeploySourceFiles()

        ' Directory.CreateDirectory also creates missing parents and does nothing for folders that
        ' already exist, so a rerun does not fail here.
        System.IO.Directory.CreateDirectory(DirectoryPath & "\" & "app_data")
        System.IO.Directory.CreateDirectory(DirectoryPath & "\" & "app_data" & "\" & "licences")
        System.IO.Directory.CreateDirectory(DirectoryPath & "\" & "app_data" & "\" & "images")


        LogEvent("Deploy Source Files")

    End Sub

    Private Sub ConfigureVirDir()
        Dim strVDPath As String = ""
        Try
            ' Set the Directory Security to Integrated Windows Auth
            strVDPath = "IIS://" & System.Environment.MachineName & "/W3SVC/" & Me.TargetSite & "/root/" & Me.VirtualDirectory
            Dim VDEntry As DirectoryEntry = New DirectoryEntry(strVDPath)
            VDEntry.Properties("AuthFlags").Value = 4 ' 4 = NTLM, 1 = Basic Clear Text
            ' Get the AppPool
            Try
                ' A missing AppPoolId makes Value Nothing, and the ToString call then throws into
                ' the catch below. GetAppPoolUser handles its own errors and returns "" instead of
                ' throwing.
                Me.AppPoolID = VDEntry.Properties("AppPoolId").Value.ToString
                Me.AppPoolUser = Me.GetAppPoolUser()
            Catch ex As Exception
                Throw New ApplicationException("Could not determine AppPoolID for the Virtual Directory " & strVDPath & " - " & ex.Message)
            End Try


            ' The AuthFlags change is only written here, so if the app pool lookup throws first,
            ' the directory's authentication is left unchanged.
            VDEntry.CommitChanges()

        Catch ex As Exception
            Throw New ApplicationException("An exception was detected when configuring the XIA Links Virtual Directory: " & ex.Message & " Virtual Directory path: """ & strVDPath & """")
        End Try
    End Sub

    ''' <summary>
    ''' Writes explicit, protected ACLs to the root and to app_data, then makes every entry below
    ''' each folder inherit from it. The root is done first because its recursion resets app_data to
    ''' inheriting; the second block then protects app_data again, without the Users entry.
    ''' </summary>
    Private Sub SetNTFSPermissions()

        Try

            ' Set Permissions on the Root Folder
            Dim ACL As New System.Security.AccessControl.DirectorySecurity
            ' Break Inheritance first
            ACL.SetAccessRuleProtection(True, False)
            ' Add the Permissions for Local System, Administrators, Users and the AppPool User

            ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(SecuritySupport.LocalSystem, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(SecuritySupport.LocalAdministrators, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(SecuritySupport.LocalUsers, System.Security.AccessControl.FileSystemRights.ReadAndExecute, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            ' An empty AppPoolUser (the lookup failed or AppPoolID was empty) grants the rights to
            ' the ASPNET account instead.
            If Me.AppPoolUser <> "" Then
                ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Me.AppPoolUser, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            Else
                ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("ASPNET", System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))

            End If
            ' Apply the Security settings
            System.IO.Directory.SetAccessControl(Me.DirectoryPath, ACL)
            ' Re-Inherit in all existing subfolders and files
            Me.RecurseAndInherit(Me.DirectoryPath)

            ' Set Permissions on the app_data Folder
            ACL = New System.Security.AccessControl.DirectorySecurity
            ' Break Inheritance first
            ACL.SetAccessRuleProtection(True, False)

            ' Add the Permissions for Local System, Administrators and the AppPool User
            ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(SecuritySupport.LocalSystem, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(SecuritySupport.LocalAdministrators, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            If Me.AppPoolUser <> "" Then
                ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Me.AppPoolUser, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            Else
                ACL.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("ASPNET", System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit Or System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.None, System.Security.AccessControl.AccessControlType.Allow))
            End If



            ' Apply the Security settings
            System.IO.Directory.SetAccessControl(Me.DirectoryPath & "\" & "app_data", ACL)


            ' Re-Inherit in all existing subfolders and files
            Me.RecurseAndInherit(Me.DirectoryPath & "\" & "app_data")


        Catch ex As Exception
            ' The original exception is kept as InnerException, so its full detail is not lost.
            Throw New ApplicationException("Error when setting the NTFS permissions on the installation directory: " & Me.DirectoryPath & " - " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works depth-first through the tree. Each file and subfolder is given a security object with
    ''' no explicit rules and protection turned off, so it takes on the ACEs inherited from its
    ''' parent. This applies to whatever exists at that moment, including the app_data subfolders
    ''' created earlier.
    ''' </summary>
    Private Sub RecurseAndInherit(ByVal PathName As String)

        ' Recurse Downwards and Add Inherited ACEs

        ' Files
        For Each strFile As String In System.IO.Directory.GetFiles(PathName)
            Dim TmpFileSecurity As System.Security.AccessControl.FileSecurity = New System.Security.AccessControl.FileSecurity
            ' False turns protection off so that parent ACEs flow down; the second argument is not
            ' used when protection is off.
            TmpFileSecurity.SetAccessRuleProtection(False, True)
            System.IO.File.SetAccessControl(strFile, TmpFileSecurity)
        Next
        ' Directories
        For Each strFolder As String In System.IO.Directory.GetDirectories(PathName)
            Dim TmpDirectorySecurity As System.Security.AccessControl.DirectorySecurity = New System.Security.AccessControl.DirectorySecurity
            TmpDirectorySecurity.SetAccessRuleProtection(False, True)
            System.IO.Directory.SetAccessControl(strFolder, TmpDirectorySecurity)
            RecurseAndInherit(strFolder)
        Next

    End Sub

    ''' <summary>
    ''' Maps the pool's AppPoolIdentityType to an account name that an ACL rule can use. It returns
    ''' "" when AppPoolID is empty or on any error, including an unknown type, because the Case Else
    ''' throw is caught below.
    ''' </summary>
    Private Function GetAppPoolUser() As String
        Dim PoolIdentityType As String
        Try
            If Me.AppPoolID = "" Then Return ""
            Dim AppPoolEntry As New DirectoryEntry("IIS://" & System.Environment.MachineName & "/W3SVC/AppPools/" & Me.AppPoolID)

            PoolIdentityType = AppPoolEntry.Properties("AppPoolIdentityType").Value.ToString()
            ' 0 = LocalSystem, 1 = LocalService, 2 = NetworkService
            ' 3 = SpecificUser, then 'WAMUserName' has to be used
            ' 4 = ApplicationPoolIdentity - user is 'IIS APPPOOL\MyAppPool'

            Select Case PoolIdentityType

                Case "0"
                    ' 'NT AUTHORITY\SYSTEM'.
                    Return SecuritySupport.LocalSystem
                Case "1"
                    Return SecuritySupport.LocalService
                Case "2"
                    Return SecuritySupport.NetworkService
                Case "3"
                    ' Type 3 is a configured account, whose name is kept in WAMUserName.
                    Return AppPoolEntry.Properties("WAMUserName").Value.ToString
                Case "4"
                    ' For a pool named DefaultAppPool, this gives "IIS AppPool\DefaultAppPool".
                    Return "IIS AppPool\" & Me.AppPoolID
                Case Else
                    Throw New ApplicationException("Unknown AppPoolIdentityType: " & PoolIdentityType)
            End Select

        Catch ex As Exception
            ' Shows a dialog, so an unattended install waits here until someone clicks it.
            MessageBox.Show("Could not determine AppPool Identity: " & ex.Message)
            LogEvent("Could not determine AppPool Identity: " & ex.Message)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Safe to run again: an existing group is left as it is. The group is created empty, with only
    ''' a description.
    ''' </summary>
    Private Sub CreateXIAAdminGroup()

        Dim XIAAdminGroupName As String = "XIALinks_Admins"
        Try
            Context.LogMessage("Creating user Group: " & XIAAdminGroupName)

            ' Does it already exist?
            Dim bGroupExists As Boolean = False
            Try
                ' The ",group" suffix tells the WinNT provider to look for a group object. If the
                ' check itself fails, the group is treated as missing and creation is tried, so
                ' real errors come from the Add or CommitChanges calls.
                bGroupExists = DirectoryEntry.Exists("WinNT://" & System.Environment.MachineName & "/" & XIAAdminGroupName & ",group")
            Catch ex As Exception
                bGroupExists = False
            End Try

            If bGroupExists = False Then

                Dim ComputerEntry As DirectoryEntry = New DirectoryEntry("WinNT://" & System.Environment.MachineName & ",Computer")
                Dim GroupEntry As DirectoryEntry = ComputerEntry.Children.Add(XIAAdminGroupName, "group")


                GroupEntry.Properties("description").Value = "Users can manage the XIA Links System on this Server"
                ' The new group is not saved until CommitChanges runs.
                GroupEntry.CommitChanges()
                Context.LogMessage("User Group " & XIAAdminGroupName & " created")
            Else
                Me.LogEvent("User Group " & XIAAdminGroupName & " creation bypassed as this group already exists")
            End If

        Catch ex As Exception
            Throw New ApplicationException("XIA could not create the local XIA Admin Group " & XIAAdminGroupName & " - " & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sends messages to the installer context log, the same place the direct Context.LogMessage
    ''' calls write to.
    ''' </summary>
    Private Sub LogEvent(ByVal Message As String)
        Context.LogMessage(Message)
    End Sub
End Class
