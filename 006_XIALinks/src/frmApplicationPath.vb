' Dialog that lets the user type or browse for an application executable path and confirms it only
' after validation succeeds. The ApplicationPath property reads and writes the text box directly.
' A value assigned before display therefore appears in the box, and the accepted text can be read
' back once the dialog closes with OK.
Option Explicit On 
Option Strict On

#Region "Imports Statements"

Imports CALSANEX.XIA.Support

#End Region

Public Class frmApplicationPath

#Region "Public Properties"

    Public Property ApplicationPath() As String
        Get
            Return txtApplicationPath.Text
        End Get
        Set(ByVal Value As String)
            txtApplicationPath.Text = Value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click

        oFileOpen.ShowDialog()
        ' An empty file name leaves the existing typed path untouched.
        If oFileOpen.FileName <> "" Then
            txtApplicationPath.Text = oFileOpen.FileName
        End If
        txtApplicationPath.Focus()
        ' Places the caret after the last character so the user can keep editing at the end.
        txtApplicationPath.SelectionStart = txtApplicationPath.Text.Length

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            ' Any exception from validation counts as an invalid path. The early Return keeps the
            ' dialog open with no DialogResult set.
            FormSupport.ValidatePath(txtApplicationPath.Text)
        Catch ex As Exception
            txtApplicationPath.Focus()
            MessageBox.Show("The specified path is not valid. Please enter a path in the format D:\path\application.exe or \\ServerName\Sharename\application.exe", "Invalid Path", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

#End Region

End Class
