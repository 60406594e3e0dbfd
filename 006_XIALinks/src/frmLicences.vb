''' <summary>
''' SectionItem pairs a display name with an integer ID, and its ToString returns the name so list
''' controls show it. frmLicences shows whether the product is licensed and lists the entries of the
''' licence file held by the links service. It also lets the user upload a replacement .lic file.
''' Loading the form, refreshing and uploading all end in ShowLicences, which rebuilds the view from
''' the service.
''' </summary>
Public Class SectionItem
    Public Name As String
    Public ID As Integer

    Public Sub New(ByVal Name As String, ByVal ID As Integer)
        Me.Name = Name
        Me.ID = ID
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
Public Class frmLicences

    Private Sub frmLicences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XIAHelp.HelpNamespace = XIAShared.XIAHelpFile
        ShowLicences()
    End Sub

    ''' <summary>
    ''' The list and customer name are cleared first, so a missing licence file or an error leaves
    ''' an empty view. The status comes from GET_IsLicenced, separately from the licence file
    ''' itself.
    ''' </summary>
    Private Sub ShowLicences()

        Try
            lvLicences.Items.Clear()
            txtCustomerName.Text = ""

            If XIAShared.oXIALinksService.GET_IsLicenced() Then
                lblStatus.Text = "Product Licenced"
                pbStatus.Image = imglMaster.Images(0)
            Else
                lblStatus.Text = "Product Not Licenced"
                pbStatus.Image = imglMaster.Images(1)
            End If

            Dim oLicence As XIALinksService.LicenseFile = XIAShared.oXIALinksService.GET_Licence()
            ' With no licence file, only the status is shown and the list stays empty, so
            ' UploadLicence then skips its confirmation.
            If oLicence Is Nothing Then Exit Sub

            txtCustomerName.Text = oLicence.CustomerName

            Dim oItem As ListViewItem
            Dim sExpiry As String
            For Each oLicense As XIALinksService.License In oLicence.Licenses
                oItem = lvLicences.Items.Add(oLicense.ProductLine.ToString, 0)
                ' Each row starts with image 0, and image 1 marks a licence that reports itself
                ' invalid.
                If Not oLicense.LicenseValid Then
                    oItem.ImageIndex = 1
                End If
                oItem.SubItems.Add(oLicense.GeneratedDate.ToShortDateString)
                oItem.SubItems.Add(oLicense.LicenseType.ToString)
                oItem.SubItems.Add(oLicense.CoverageType.ToString)
                oItem.SubItems.Add(oLicense.CoverageValue)
                sExpiry = oLicense.ExpiryDate.ToShortDateString
                ' Full licences show "Never Expires" in place of their expiry date.
                If oLicense.LicenseType = XIALinksService.LicenseType.Full Then sExpiry = "Never Expires"
                oItem.SubItems.Add(sExpiry)
                ' The major and minor maximum versions are joined with a dot, so 3 and 2 show as
                ' "3.2".
                oItem.SubItems.Add(oLicense.MaxMajorVersion.ToString & "." & oLicense.MaxMinorVersion)
                oItem.SubItems.Add(oLicense.LicenseMessage)
                oItem.ToolTipText = oLicense.LicenseMessage
            Next
        Catch ex As Exception
            XIAShared.HandleError(ex)
        End Try

    End Sub

    Private Sub ctxmLicence_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxmLicence_Add.Click
        UploadLicence()
    End Sub

    Private Sub apUploadLicence_Clicked() Handles apUploadLicence.Clicked
        UploadLicence()
    End Sub

    Private Sub UploadLicence()
        Dim strLic As IO.StreamReader = Nothing

        ' Confirmation is asked only when rows are shown, that is, when a licence file is already
        ' loaded.
        If lvLicences.Items.Count <> 0 Then
            If MessageBox.Show("This will replace any License file currently on the XIA Links Server." & Environment.NewLine & _
                    "Would you like to proceed?", "Upload New License", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim oOFD As New OpenFileDialog
            oOFD.Title = "Browser for XIA Licence File"
            oOFD.Filter = "License Files (*.lic)|*.lic"
            If oOFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The extension is checked again because the dialog accepts typed names, and
                ' lower-casing lets ".LIC" pass.
                If IO.Path.GetExtension(oOFD.FileName).ToLower <> ".lic" Then
                    Throw New ApplicationException("The Licence file must have a .lic extension")
                End If
                Dim oFI As New IO.FileInfo(oOFD.FileName)
                ' A file over 100000 bytes, such as one of 120000 bytes, throws here and goes to
                ' HandleError, so nothing is uploaded.
                If oFI.Length > 100000 Then
                    Throw New ApplicationException("The Licence file must not exceed 100Kb in size")
                End If
                strLic = New IO.StreamReader(oOFD.FileName)
                ' The whole file text is sent together with the bare file name, without its folder
                ' path.
                XIAShared.oXIALinksService.DO_UploadLicence(strLic.ReadToEnd, IO.Path.GetFileName(oOFD.FileName))
            End If
        Catch ex As Exception
            XIAShared.HandleError(ex)
        Finally
            ' The cursor is reset and the reader closed even when a check throws or the dialog is
            ' cancelled.
            Me.Cursor = Cursors.Default
            If Not strLic Is Nothing Then
                strLic.Close()
                strLic.Dispose()
            End If
        End Try

        ' The view is reloaded after every path, including cancel and failure.
        ShowLicences()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub apRefresh_Clicked() Handles apRefresh.Clicked
        ShowLicences()
    End Sub

    Private Sub apGetTrial_Clicked() Handles apGetTrial.Clicked
        Process.Start("http://www.vendor.example/xialinks/download.aspx")
    End Sub
End Class
