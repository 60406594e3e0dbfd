''' <summary>
''' Picks the application whose permissions (targets) are copied to the selected applications.
''' </summary>
Public Class frmCopyPermissions

    Private Sub cboApplication_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboApplication.SelectedIndexChanged
        ' OK needs a source application.
        btnOK.Enabled = (cboApplication.SelectedItem IsNot Nothing)
    End Sub

    Private Sub frmCopyPermissions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        btnOK.Enabled = (cboApplication.SelectedItem IsNot Nothing)
    End Sub

End Class
