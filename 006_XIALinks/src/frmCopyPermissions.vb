''' <summary>
''' Picks the application whose permissions (targets) are copied to the selected applications.
''' </summary>
Public Class frmCopyPermissions

    Private Sub EnableOK(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboApplication.SelectedIndexChanged, Me.Shown
        ' OK needs a source application.
        btnOK.Enabled = (cboApplication.SelectedItem IsNot Nothing)
    End Sub

End Class
