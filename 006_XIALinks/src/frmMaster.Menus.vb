' Handles the master form's menus, context menus, action links and drag-and-drop. Section create,
' edit and delete call oXIALinksService and then update the cached MyApplications.Sections array
' and the tvMenuTree nodes directly, so the tree stays in step without a full reload. Each section
' node stores its section ID in Tag, and a Tag of 0 is treated as not being a section. Dropping
' files on lvApplications imports them as applications in oCurrentSection. Dragging items out
' writes shortcut files into the temp folder, and IsTempFileDrop uses that folder to ignore those
' same files if they are dropped back.
Imports System.Windows.Forms
Imports CALSANEX.XIA.Common.Windows.UI
Imports System.Drawing
Imports CALSANEX.XIA.Support

Imports CALSANEX.Common.Windows
Imports System.Text
Imports System.IO
Imports System.Array
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic.FileIO
Imports IWshRuntimeLibrary

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

#Region "Section Management"
    Private Sub ctxmMenuTree_CreateSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmMenuTree_CreateSection.Click
        CreateSection()
    End Sub

    Private Sub apCreateSection_Clicked() Handles apCreateSection.Clicked

        CreateSection()
    End Sub

    ''' <summary>
    ''' DO_InitiateSection supplies a new section for the dialog to fill. The tree and the local
    ''' cache change only when the dialog returns OK. The cursor is reset in Finally, so it also
    ''' returns to normal after an error.
    ''' </summary>
    Private Sub CreateSection()
        Try
            Dim frm = New frmSectionProperties
            frm.RenderSettings(oXIALinksService.DO_InitiateSection())
            If frm.ShowDialog() = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                Dim node As TreeNode = AddTreeItem(oRootNode, frm.CurrentSection.SectionName, 0, 1)
                ' Other handlers read the section ID back from Tag with CInt, so it must hold the
                ' numeric ID.
                node.Tag = frm.CurrentSection.SectionID
                ' ReDim Preserve to the current Length raises the upper bound by one. For example,
                ' 3 sections at indices 0 to 2 become 4 slots, and the new section goes at index
                ' 3.
                ReDim Preserve MyApplications.Sections(MyApplications.Sections.Length)
                MyApplications.Sections(MyApplications.Sections.Length - 1) = frm.CurrentSection
                ' Selecting the new node first means DisplaySection runs with the new section
                ' selected.
                tvMenuTree.SelectedNode = node
                DisplaySection()
            End If
        Catch ex As Exception
            HandleError(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ctxmMenuTree_DeleteSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmMenuTree_DeleteSection.Click
        DeleteSection()
    End Sub

    ''' <summary>
    ''' The section ID comes from the selected node's Tag. Every failure, including the in-use
    ''' check, ends in the single catch below and is shown there as a warning, not passed to
    ''' HandleError.
    ''' </summary>
    Private Sub DeleteSection()
        Try
            Dim iSectionID As Integer = CInt(tvMenuTree.SelectedNode.Tag)

            If oXIALinksService.GET_SectionIsInUse(iSectionID) Then
                ' Throwing here sends the in-use message through the same warning box that service
                ' errors use.
                Throw New ApplicationException("This Section as it is still in use by applications or child sections. Please reassign these applications or sections and try again.")
            End If

            If MessageBox.Show("Are you sure you want to delete the Section: """ & tvMenuTree.SelectedNode.Text & """?", "Delete Section?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            ' The service delete runs before the node is removed, so a service failure leaves the
            ' tree unchanged. Selection then moves to the root node.
            oXIALinksService.DO_DeleteSection(iSectionID)
            tvMenuTree.SelectedNode.Remove()
            tvMenuTree.SelectedNode = oRootNode
            DisplaySection()

        Catch ex As Exception
            MessageBox.Show("Cannot Remove Section: " & System.Environment.NewLine & ex.Message,
               "Cannot Remove Section",
               MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub apEditSection_Clicked() Handles apEditSection.Clicked
        EditSection()
    End Sub

    Private Sub ctxmMenuTree_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxmMenuTree_Properties.Click
        EditSection()
    End Sub

    ''' <summary>
    ''' The section is fetched before the dialog opens and fetched again after it closes, whatever
    ''' the dialog result. Whatever the dialog saved is therefore picked up. The cached copy is then
    ''' replaced in place.
    ''' </summary>
    Private Sub EditSection()

        Try
            Dim iSectionID As Integer = CInt(tvMenuTree.SelectedNode.Tag)
            Dim oUpdatedSection As XIALinksService.Section = oXIALinksService.GET_SectionByID(iSectionID)
            Dim frm = New frmSectionProperties

            frm.RenderSettings(oUpdatedSection)
            frm.ShowDialog()

            oUpdatedSection = oXIALinksService.GET_SectionByID(iSectionID)

            ' For Each gives no index, so i counts positions to find the slot to overwrite. Only
            ' the first matching SectionID is replaced. If nothing matches, the display and the
            ' node text stay as they were.
            Dim i As Integer = 0
            For Each oSection As XIALinksService.Section In MyApplications.Sections
                If oSection.SectionID = oUpdatedSection.SectionID Then
                    MyApplications.Sections(i) = oUpdatedSection
                    DisplaySection()
                    tvMenuTree.SelectedNode.Text = oUpdatedSection.SectionName
                    Return
                End If
                i += 1
            Next

        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub

#End Region

#Region "The View Menu"
    Private Sub mnuView_ShowApplicationsNotFound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_ShowApplicationsNotFound.Click
        ' Setting Checked to (Checked = False) inverts the tick. InitialRender then rebuilds the
        ' view with the new setting.
        mnuView_ShowApplicationsNotFound.Checked = (mnuView_ShowApplicationsNotFound.Checked = False)
        InitialRender()
    End Sub


#End Region

#Region "The OLV Menu"
    ' Keep track of the object that is being select as the mouse go down.
    ' This is necessary for the ContentMenu associated to the object.

    Private Sub tvMenuTree_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvMenuTree.MouseDown
        ' Selecting the node under the pointer on mouse down means the context menu and the
        ' section handlers act on the clicked node. Clicking empty space returns no node and keeps
        ' the current selection.
        If tvMenuTree.HitTest(e.X, e.Y).Node IsNot Nothing Then
            tvMenuTree.SelectedNode = tvMenuTree.HitTest(e.X, e.Y).Node
        End If
    End Sub

#End Region

#Region "Context Menus"
    ''' <summary>
    ''' Decides which section items are enabled. The menu itself still opens. For example, a Tag of
    ''' 5 enables Delete and Properties. A Tag of 0, or a Tag whose text is not an integer, disables
    ''' both.
    ''' </summary>
    Private Sub ctxmMenuTree_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctxmMenuTree.Opening

        Dim StrID As String = tvMenuTree.SelectedNode.Tag.ToString
        Dim bIsSectionID As Boolean
        Dim iID As Integer = 0
        bIsSectionID = Integer.TryParse(StrID, iID)

        If bIsSectionID AndAlso CInt(tvMenuTree.SelectedNode.Tag) = 0 Then
            bIsSectionID = False
        End If

        ctxmMenuTree_DeleteSection.Enabled = bIsSectionID
        ctxmMenuTree_Properties.Enabled = bIsSectionID

    End Sub
#End Region

#Region "Menu Bar File Menu"
    Private Sub mnuHelp_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click
        frmAbout.ShowDialog()
    End Sub


    ''' <summary>
    ''' imgCurrent holds the image on show before browsing, so a declined preview or any error can
    ''' restore it. Cancelling the file dialog changes nothing.
    ''' </summary>
    Private Sub apSetHomePageImage_Clicked() Handles apSetHomePageImage.Clicked
        Dim imgCurrent As Image = Nothing
        Try
            imgCurrent = pbCoverImage.Image
            Dim dlg As New OpenFileDialog
            dlg.Filter = "Image Files (JPEG, GIF, BMP, PNG)|*.jpg;*.gif;*.bmp;*.png"
            dlg.Title = "Browse for Image File"
            Dim newImage As Bitmap = Nothing
            If dlg.ShowDialog() = DialogResult.OK Then
                Dim fi As FileInfo = New FileInfo(dlg.FileName)
                ' FileInfo.Length is in bytes. A 600,001-byte file is rejected and a 600,000-byte
                ' file is accepted. The exception goes to the catch, which reports it and restores
                ' imgCurrent.
                If fi.Length > 600000 Then
                    Throw New ApplicationException("The Cover Image file must not exceed 600Kb in size")
                End If
                ' The picture is previewed before the user decides. On No, or on any error, the
                ' image captured before the dialog is put back. The preview is released after
                ' the choice, which unlocks the file.
                newImage = CType(Bitmap.FromFile(dlg.FileName), Bitmap)
                pbCoverImage.Image = newImage
                If MessageBox.Show("Would you like to keep this Image?",
                           "Save Image",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The image is saved as Base64 and then read back from the service, so the box
                    ' shows what the service stored.
                    oXIALinksService.SET_CoverImage(ImageToBase64(pbCoverImage.Image))
                    pbCoverImage.Image = ImageFromBase64(oXIALinksService.GET_CoverImage())
                Else
                    pbCoverImage.Image = imgCurrent
                End If
                newImage.Dispose()
            End If

        Catch ex As Exception
            HandleError(ex)
            pbCoverImage.Image = imgCurrent
        End Try
    End Sub
    Private Sub mnuFile_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Try
            ' DoEvents lets pending window messages be handled, then End stops the application at
            ' once.
            If MessageBox.Show("Would you like to quit?", "Quit?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Application.DoEvents()
                End
            End If
        Catch ex As Exception
            Log(ex.Message)
        End Try
    End Sub
    'Menu Bar Tools Menu
    Private Sub mnuTools_Licences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_Licences.Click
        frmLicences.ShowDialog()
    End Sub

    Private Sub mnuHelp_ShowLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_ShowLogs.Click
        ' The notice only informs the user. The log location is opened whether or not logging is
        ' enabled.
        If Logging <> Common.enumLogging.Enabled Then
            MessageBox.Show("Logging is currently disabled on this XIA Links Client", "Logging Disabled", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Process.Start(My.Application.Log.DefaultFileLogWriter.CustomLocation)
    End Sub
    Private Sub mnuTools_Configuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_Configuration.Click
        ' ShowConfiguration's result is not checked, so the view is re-rendered even when the
        ' dialog is cancelled.
        ShowConfiguration()
        InitialRender()
    End Sub

    Private Function ShowConfiguration() As System.Windows.Forms.DialogResult
        ' RenderSettings runs before ShowDialog so the dialog opens showing the current settings.
        ' The dialog result is returned to the caller.
        frmClientConfiguration.RenderSettings()
        Return frmClientConfiguration.ShowDialog
    End Function

#End Region

#Region "Menu Help Menu"
    Private Sub apLearnMore_Clicked() Handles apLearnMore.Clicked
        ShowHelp()
    End Sub

    Private Sub mnuHelp_Contents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_Contents.Click
        ShowHelp()
    End Sub
#End Region

#Region "Tab Home Page"
    Private Sub apChangeHomePage_Clicked() Handles apChangeHomePage.Clicked
        EditHomePageSettings()
    End Sub

    ''' <summary>
    ''' The dialog result is ignored. Home page settings are always re-read from the service and the
    ''' page redrawn, so any change saved by the dialog appears.
    ''' </summary>
    Private Sub EditHomePageSettings()
        Try
            Dim frmHomePage = New frmHomePageProperties

            frmHomePage.RenderSettings()
            frmHomePage.ShowDialog()

            'Need to reload the Homepage options
            HomePageSettings = XIAShared.oXIALinksService.GET_HomePageSettings
            RenderHomePage()

        Catch ex As Exception
            HandleError(ex)
        End Try
    End Sub
#End Region

#Region "LVApplications DnD for import"
    Private Sub lvApplications_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvApplications.DragEnter
        ' GetData returns Nothing for drags that carry no files. Returning early leaves the effect
        ' unchanged, so the drop is not offered.
        Dim aFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        'Make sure there are files to process
        If aFiles Is Nothing OrElse aFiles.Length = 0 Then Return
        ' Files that all sit in the temp folder came from this list's own export drag, so dropping
        ' them back is not accepted.
        If IsTempFileDrop(aFiles) Then Return
        If IsXIAAdmin = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub lvApplications_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvApplications.DragDrop
        ' Admin rights are checked again at drop time, not only in DragEnter.
        If IsXIAAdmin = False Then Exit Sub
        Dim aFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        'Make sure there are files to process
        If aFiles.Length = 0 Then Return
        If IsTempFileDrop(aFiles) Then Return
        ' One confirmation covers every dropped file, naming the count and the target section.
        If MessageBox.Show(String.Concat("Would you like to import the ", aFiles.Length.ToString(), " files into the section ", oCurrentSection.SectionName, "?"),
                                            "Import Files",
                                            MessageBoxButtons.YesNo,
                                            MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        For Each s As String In aFiles
            ' Each file has its own Try, so one failure does not stop the others. Answering No at
            ' the error prompt ends the loop, and files already imported stay imported.
            Try
                Log(String.Concat("Importing File ", s))
                ' The service supplies the new application. Its ClientApplication gets defaults
                ' first, which the type-specific branches below then override. For example,
                ' "C:\Tools\notepad.exe" starts with the name "notepad".
                Dim oInitiateApplication = oXIALinksService.DO_InitiateApplication
                Dim oNewApplication = oInitiateApplication.ClientApplication
                oNewApplication.ApplicationEnabled = True
                oNewApplication.CheckApplicationExists = True
                oNewApplication.ApplicationDescription = ""
                oNewApplication.SectionID = oCurrentSection.SectionID
                oNewApplication.Type = XIALinksService.ApplicationType.StandardFileOrApplication
                oNewApplication.ApplicationName = Path.GetFileNameWithoutExtension(s)
                oNewApplication.WindowStyle = XIALinksService.ProcessWindowStyle.Normal
                ' ReDim to upper bound 0 leaves exactly one path slot, which the code below fills.
                ReDim oNewApplication.PossibleApplicationPaths(0)
                ' A dropped folder becomes a Directory entry and skips the file version lookup
                ' below.
                If Directory.Exists(s) Then
                    Log(" - Determined Directory file,")
                    oNewApplication.ApplicationDescription = "Directory"
                    oNewApplication.CheckApplicationExists = True
                    oNewApplication.Type = XIALinksService.ApplicationType.Directory
                    oNewApplication.DirectoryPath = s
                    oNewApplication.ExtractIcon = True
                Else
                    ' The .lnk file is read through WshShell into the shortcut's description,
                    ' target, icon, working folder, arguments and window style. Errors are only
                    ' logged, and the import continues with the defaults.
                    If Path.GetExtension(s).ToLower = ".lnk" Then
                        Log(" - Determined .lnk file, reading shortcut information")
                        Dim oShell As New WshShell
                        Try
                            Dim oShortCut = CType(oShell.CreateShortcut(s), IWshRuntimeLibrary.WshShortcut)
                            oNewApplication.ApplicationDescription = oShortCut.Description
                            oNewApplication.PossibleApplicationPaths(0) = oShortCut.TargetPath
                            oNewApplication.SpecificIconPath = oShortCut.IconLocation
                            ' The icon is kept only if it is an .ico file. For example,
                            ' "C:\app.exe,0" is cleared, which later switches on ExtractIcon.
                            If oNewApplication.SpecificIconPath.ToLower.EndsWith(".ico") = False Then oNewApplication.SpecificIconPath = ""
                            oNewApplication.WorkingDirectory = oShortCut.WorkingDirectory
                            oNewApplication.CommandLineParameters = oShortCut.Arguments
                            ' Shortcut window style 1, 3 or 7 maps to Normal, Maximized or
                            ' Minimized. Any other value keeps the Normal default. The export drag
                            ' uses the reverse of this mapping.
                            Select Case oShortCut.WindowStyle
                                Case 1
                                    oNewApplication.WindowStyle = XIALinksService.ProcessWindowStyle.Normal
                                Case 3
                                    oNewApplication.WindowStyle = XIALinksService.ProcessWindowStyle.Maximized
                                Case 7
                                    oNewApplication.WindowStyle = XIALinksService.ProcessWindowStyle.Minimized
                            End Select
                        Catch ex As Exception
                            Log(String.Concat("Error extracting link information: ", ex.Message))
                        End Try
                    End If
                    ' A .url file becomes a WebSite entry. It has no file to check, so the
                    ' existence check is turned off.
                    If Path.GetExtension(s).ToLower = ".url" Then
                        Log(" - Determined .url file, reading shortcut information")
                        Dim oShell As New WshShell
                        Try
                            Dim oShortCut = CType(oShell.CreateShortcut(s), IWshRuntimeLibrary.WshURLShortcut)
                            oNewApplication.ApplicationDescription = "Web Shortcut"
                            oNewApplication.WebSiteURL = oShortCut.TargetPath
                            oNewApplication.CheckApplicationExists = False
                            oNewApplication.Type = XIALinksService.ApplicationType.WebSite
                        Catch ex As Exception
                            Log(String.Concat("Error extracting link information: ", ex.Message))
                        End Try
                    End If
                    Log(" - Reading File Description")
                    ' Version info is read from the dropped file itself, including .lnk and .url
                    ' files. ProductName, when present, replaces the name.
                    Dim oVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(s)
                    If Not String.IsNullOrEmpty(oVersionInfo.ProductName) Then oNewApplication.ApplicationName = oVersionInfo.ProductName
                    ' FileDescription is used only when no description was set by a shortcut.
                    If oNewApplication.ApplicationDescription = "" And Not String.IsNullOrEmpty(oVersionInfo.FileDescription) Then oNewApplication.ApplicationDescription = oVersionInfo.FileDescription
                    ' The dropped path fills the path slot when no shortcut target was found, for
                    ' example for a plain .exe or a .url.
                    If String.IsNullOrEmpty(oNewApplication.PossibleApplicationPaths(0)) Then oNewApplication.PossibleApplicationPaths(0) = s
                    ' VB's = treats Nothing as equal to "", so an icon path that was never set
                    ' also turns on ExtractIcon.
                    If oNewApplication.SpecificIconPath = "" Then oNewApplication.ExtractIcon = True
                End If
                ' Every imported application gets one Allow rule for the "Everyone" user group.
                ReDim oInitiateApplication.ApplicationTargets(0)
                Dim oTarget As XIALinksService.ApplicationTarget = New XIALinksService.ApplicationTarget
                oTarget.Action = XIALinksService.ApplicationTargetAction.Allow
                oTarget.ApplicationTargetType = XIALinksService.ApplicationTargetType.ActiveDirectoryUserGroup
                oTarget.Path = "Everyone"
                oInitiateApplication.ApplicationTargets(0) = oTarget
                ' DO_CreateApplication returns the new ID, which is written back so the cached
                ' copy matches the service.
                oInitiateApplication.ClientApplication.ApplicationID = oXIALinksService.DO_CreateApplication(oInitiateApplication)
                ' The same grow-by-one ReDim idiom appends the application to the cache. The
                ' section display is then refreshed after each file.
                ReDim Preserve MyApplications.Applications(MyApplications.Applications.Length)
                MyApplications.Applications(MyApplications.Applications.Length - 1) = oNewApplication
                LocateApplication(MyApplications.Applications(MyApplications.Applications.Length - 1))
                DisplaySection()
            Catch ex As Exception
                Log(String.Concat(" - Error: ", ex.ToString()))
                If MessageBox.Show(String.Concat("Error importing file '", s, " - ", ex.Message, Environment.NewLine, "Would you like to continue with the remaining files?"),
                                                "Import Error",
                                                MessageBoxButtons.YesNo,
                                                MessageBoxIcon.Error) = Windows.Forms.DialogResult.No Then
                    Exit For
                End If

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when every path starts with the temp folder path, ignoring case. For
    ''' example, with "C:\Temp\" as the temp path, { "C:\Temp\a.lnk", "D:\b.exe" } returns False. An
    ''' empty array returns True, but both callers return earlier on empty input.
    ''' </summary>
    Private Function IsTempFileDrop(ByVal Files() As String) As Boolean
        For Each sFile In Files
            If sFile.StartsWith(Path.GetTempPath, StringComparison.InvariantCultureIgnoreCase) = False Then
                Return False
            End If
        Next
        Return True
    End Function


#End Region

#Region "LVApplications DnD for export"
    ''' <summary>
    ''' Builds a shortcut file in the temp folder for each selected application and starts a file
    ''' drag with those paths. If any selected application disallows dragging, the whole drag is
    ''' abandoned. A missing application throws, the error is logged, and no drag starts.
    ''' </summary>
    Private Sub lvApplications_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvApplications.ItemDrag
        ' This method is resource heavy - that is why you can turn it off from the options
        If EnableDragAndDropToClient = False Then Exit Sub

        Try
            ' Create a collection to save incase we need it for dragging a file to the client
            Dim oTempCollection As New SerializableStringCollection
            For Each oItem As ListViewItem In lvApplications.SelectedItems
                'First of all find the specific application object in the internal repository
                Dim iApplicationID = CInt(oItem.Tag)
                Dim oApplication = FindApplicationByID(iApplicationID)
                If oApplication Is Nothing Then Throw New ArgumentException(String.Format(My.Resources.Common.ApplicationNotFound, iApplicationID))
                If oApplication.EnableDragAndDropToClient = False Then Exit Sub
                ' Now convert the object to a type we can re-use
                Dim oShell As New WshShellClass
                Dim sFilePath As String
                ' Web Links on Windows7 are *.url
                If oApplication.Type = XIALinksService.ApplicationType.WebSite Then
                    ' Web sites are written as an InternetShortcut text file named after the list
                    ' item's text. File.Delete does not fail when the file is absent, so it just
                    ' clears any copy left from an earlier drag.
                    sFilePath = String.Format("{0}{1}.url", Path.GetTempPath, oItem.Text)
                    File.Delete(sFilePath)
                    Dim sInternetShortcut As New StringBuilder
                    sInternetShortcut.AppendLine("[InternetShortcut]")
                    sInternetShortcut.AppendLine(String.Format("URL={0}", oApplication.WebSiteURL))
                    sInternetShortcut.AppendLine("IconIndex=0")
                    ' IconFile is written even when SpecificIconPath is empty.
                    sInternetShortcut.AppendLine(String.Format("IconFile={0}", oApplication.SpecificIconPath))
                    File.WriteAllText(sFilePath, sInternetShortcut.ToString)
                Else
                    ' Windows Links are *.lnk
                    Dim shortcut As WshShortcut
                    sFilePath = String.Format("{0}{1}.lnk", Path.GetTempPath, oItem.Text)
                    File.Delete(sFilePath)
                    ' Other types become a .lnk saved through WshShell. Directories target
                    ' DirectoryPath and everything else targets ApplicationLocationPath.
                    shortcut = CType(oShell.CreateShortcut(sFilePath), WshShortcut)
                    shortcut.Description = oApplication.ApplicationDescription
                    If oApplication.Type = XIALinksService.ApplicationType.Directory Then
                        shortcut.TargetPath = oApplication.DirectoryPath
                    Else
                        shortcut.TargetPath = oApplication.ApplicationLocationPath
                    End If
                    If oApplication.SpecificIconPath Is Nothing = False AndAlso oApplication.SpecificIconPath.Length > 0 Then shortcut.IconLocation = oApplication.SpecificIconPath
                    shortcut.WorkingDirectory = oApplication.WorkingDirectory
                    shortcut.Arguments = oApplication.CommandLineParameters
                    ' This is the reverse of the import mapping: Maximized is 3, Minimized is 7,
                    ' and everything else is 1.
                    Select Case oApplication.WindowStyle
                        Case XIALinksService.ProcessWindowStyle.Maximized
                            shortcut.WindowStyle = 3
                        Case XIALinksService.ProcessWindowStyle.Minimized
                            shortcut.WindowStyle = 7
                        Case Else
                            shortcut.WindowStyle = 1
                    End Select
                    shortcut.Save()
                End If
                oTempCollection.Add(sFilePath)
            Next
            ' The temp paths are offered as FileDrop data, so dropping them back on this list is
            ' ignored by IsTempFileDrop.
            lvApplications.DoDragDrop(New DataObject(DataFormats.FileDrop, oTempCollection.ToArray), DragDropEffects.Copy)
        Catch ex As Exception
            Log(String.Format(My.Resources.Common.ErrorDraggingApplication, ex.ToString))
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Copies the permission targets of one chosen application onto every selected application. The
    ''' picker lists only applications not flagged as deleted, sorted by name. Finally restores the
    ''' cursor and hides frmBusy, including on the early exits.
    ''' </summary>
    Private Sub ctxmApplication_CopyPermissions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxmApplication_CopyPermissions.Click
        Dim iApplicationID As Integer
        Try
            Me.Cursor = Cursors.WaitCursor
            If lvApplications.SelectedItems.Count = 0 Then Exit Sub
            iApplicationID = CInt(lvApplications.SelectedItems(0).Tag)
            frmCopyPermissions.cboApplication.Items.Clear()
            For Each oApp As XIALinksService.ClientApplication In Me.MyApplications.Applications
                If oApp.HasBeenDeleted = True Then Continue For
                Dim oAppRef As New ApplicationReference
                oAppRef.ApplicationID = oApp.ApplicationID
                oAppRef.Name = oApp.ApplicationName
                frmCopyPermissions.cboApplication.Items.Add(oAppRef)
            Next
            frmCopyPermissions.cboApplication.Sorted = True

            If frmCopyPermissions.ShowDialog() = DialogResult.OK Then
                Dim oSourceApplicationRef As ApplicationReference = CType(frmCopyPermissions.cboApplication.SelectedItem, ApplicationReference)
                ' The source is fetched from the service rather than the cache, so the targets
                ' copied are the stored ones.
                Dim oSourceApplication As XIALinksService.Application = oXIALinksService.GET_ApplicationByID(oSourceApplicationRef.ApplicationID)
                If MessageBox.Show(String.Concat("Are you sure you wish to copy the permissions from ", oSourceApplication.ClientApplication.ApplicationName, " to the ", lvApplications.SelectedItems.Count.ToString(), " selected applications?"),
                                   "Confirm",
                                   MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                frmBusy.Show()
                ' Each target application is fetched, its ApplicationTargets replaced with the
                ' source's, and saved one at a time. frmBusy.Update repaints the progress text
                ' inside the loop.
                For Each oItem As ListViewItem In lvApplications.SelectedItems
                    iApplicationID = CInt(oItem.Tag)
                    Dim oApplication As XIALinksService.Application = oXIALinksService.GET_ApplicationByID(iApplicationID)
                    oApplication.ApplicationTargets = oSourceApplication.ApplicationTargets
                    frmBusy.txtAction.Text = "Setting Permissions on " & oApplication.ClientApplication.ApplicationName & "..."
                    frmBusy.Update()
                    oXIALinksService.SET_Application(oApplication)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error copying permissions", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Me.Cursor = Cursors.Default
            frmBusy.Hide()
        End Try
    End Sub

    Private Sub SplitterMaster_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitterMaster.SplitterMoved
        ' Focus returns to the tree after the splitter moves.
        tvMenuTree.Focus()
    End Sub

#Region "tvMenuTree DnD"
    ''' <summary>
    ''' Only admins can start a drag. Only nodes whose Tag is a boxed Integer other than 0 can be
    ''' moved. TypeOf checks the runtime type, so a Tag holding the string "5" is rejected here even
    ''' though the context menu accepts it.
    ''' </summary>
    Private Sub tvMenuTree_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvMenuTree.ItemDrag
        'Will Allow a Menu Item to be moved between Menus
        If IsXIAAdmin = False Then Exit Sub
        If TypeOf e.Item Is TreeNode Then
            Dim oTreeNode As TreeNode = CType(e.Item, TreeNode)
            If TypeOf oTreeNode.Tag Is Integer = False Then
                Exit Sub
            End If
            Dim iSectionID As Integer = CInt(oTreeNode.Tag)
            If iSectionID = 0 Then Exit Sub
            Me.DoDragDrop(e.Item, DragDropEffects.Move)
        End If
    End Sub

    ''' <summary>
    ''' Only TreeNode data is accepted. Drag coordinates are in screen units, so they are converted
    ''' to tree coordinates before the node lookup. Over empty space GetNodeAt returns Nothing,
    ''' which clears the selection.
    ''' </summary>
    Private Sub tvMenuTree_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvMenuTree.DragEnter
        'See if the data being dragged over can be accepted
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            Dim oTreeView As TreeView = CType(sender, TreeView)
            'Get the location of the mouse
            Dim oPoint As New Point(e.X, e.Y)
            'Convert the point from screen co-ordinates to client co-ordinates
            Dim oClientPoint As Point = oTreeView.PointToClient(oPoint)
            'Find the node located at the above point
            Dim oTargetTreeNode As TreeNode = CType(sender, TreeView).GetNodeAt(oClientPoint)
            'Select the node to make it more visible to the user
            Me.tvMenuTree.SelectedNode = oTargetTreeNode
            'We can accept the data
            e.Effect = DragDropEffects.Move
        End If
    End Sub

#End Region

End Class
