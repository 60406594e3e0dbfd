' Shared helpers for Windows Forms dialogs: they validate required and integer text boxes, check
' path syntax, convert images to and from Base64 text, and open the help file. Validation failures
' are reported by throwing ApplicationException with a message built from the display name. Before
' throwing, the owning tab is brought into view and the box is focused, so the caller can show the
' message and leave the user at the field.
Imports System.IO

Public Class FormSupport
    Public Shared Sub CheckControl(ByVal oTextBox As TextBox, ByVal DisplayName As String)
        FormSupport.CheckControl(oTextBox, DisplayName, Nothing)
    End Sub

    ''' <summary>
    ''' A disabled box is cleared and always passes, while an enabled empty box fails. The given tab
    ''' is for boxes inside nested containers; without it, a tab is selected only when a TabPage
    ''' directly holds the box.
    ''' </summary>
    Public Shared Sub CheckControl(ByVal oTextBox As TextBox, ByVal DisplayName As String, ByVal oParentTab As TabPage)
        If Not oTextBox.Enabled Then
            oTextBox.Text = ""
        Else
            If oTextBox.Text = "" Then
                If Not oParentTab Is Nothing Then
                    CType(oParentTab.Parent, TabControl).SelectedTab = oParentTab
                Else
                    If TypeOf oTextBox.Parent Is TabPage Then CType(oTextBox.Parent.Parent, TabControl).SelectedTab = oTextBox.Parent
                End If
                oTextBox.Focus()
                Throw New ApplicationException("Please enter a value for " & DisplayName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts UNC paths such as \\server\share and drive paths such as C:\Temp, where the second
    ''' character is a colon. Paths starting with / are also accepted where the separator is a
    ''' slash, and anything starting with % skips all checks. Text such as Temp\x fails the first
    ''' test.
    ''' </summary>
    Public Shared Sub ValidatePath(ByVal Path As String)
        If Path.StartsWith("%") Then Exit Sub

        If Not Path.StartsWith("\\") And Not (IO.Path.DirectorySeparatorChar = "/"c And Path.StartsWith("/")) Then
            If Path.Length < 2 OrElse Not Path.Substring(1, 1) = ":" Then Throw New ApplicationException("Path not valid - invalid start characters")
        End If
        If Not System.IO.Path.IsPathRooted(Path) Then Throw New ApplicationException("Invalid Path - not rooted")
    End Sub

    Public Shared Sub CheckControlNumeric(ByVal oTextBox As TextBox, ByVal DisplayName As String)
        FormSupport.CheckControlNumeric(oTextBox, DisplayName, Nothing)
    End Sub

    ''' <summary>
    ''' Any text that Integer.TryParse rejects fails, including empty text and 12.5. Unlike
    ''' CheckControl, this does not look at Enabled, and the parsed value is discarded.
    ''' </summary>
    Public Shared Sub CheckControlNumeric(ByVal oTextBox As TextBox, ByVal DisplayName As String, ByVal oParentTab As TabPage)
        Dim Value As Integer
        If Not Integer.TryParse(oTextBox.Text, Value) Then
            If Not oParentTab Is Nothing Then
                CType(oParentTab.Parent, TabControl).SelectedTab = oParentTab
            Else
                If TypeOf oTextBox.Parent Is TabPage Then
                    Dim oTabParent As TabPage = oTextBox.Parent
                    CType(oTabParent.Parent, TabControl).SelectedTab = oTabParent
                End If
            End If

            oTextBox.Focus()
            Throw New ApplicationException("The value for " & DisplayName & " must be numeric")
        End If
    End Sub

    Public Shared Function ImageFromBase64(ByVal ImageBase64 As String) As Image
        Dim oBits() As Byte = Convert.FromBase64String(ImageBase64)
        Dim oMemoryStream As New MemoryStream(oBits)
        Return Drawing.Image.FromStream(oMemoryStream)
    End Function

    ''' <summary>
    ''' The image is always encoded as PNG, whatever its source format, so that ImageFromBase64 can
    ''' read the text back.
    ''' </summary>
    Public Shared Function ImageToBase64(ByVal oImage As Drawing.Image) As String
        Dim oMemoryStream As New MemoryStream
        oImage.Save(oMemoryStream, Imaging.ImageFormat.Png)
        Return Convert.ToBase64String(oMemoryStream.ToArray)

    End Function

    Public Shared Sub ShowHelp()
        If Not File.Exists(Application.StartupPath & "\XIALinks.chm") Then
            MessageBox.Show("The XIA Help file was not found in " & Application.StartupPath & "\XIALinks.chm", "Help File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            System.Diagnostics.Process.Start(Application.StartupPath & "\XIALinks.chm")
        End If
    End Sub

End Class
