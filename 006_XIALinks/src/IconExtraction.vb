' Returns the icon Windows shows for an existing file, in small or large size, as a managed Icon.
' Both public methods pass a size flag to one private routine. That routine checks that the file
' exists and reads .ico files directly. For other files it asks the shell for an icon handle
' through SHGetFileInfo, then copies and frees that handle.
Imports System.Runtime.InteropServices
Imports System.IO

Public Class IconExtraction

    Private Declare Function SHGetFileInfo Lib "shell32.dll" Alias "SHGetFileInfo" (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
    Private Declare Function DestroyIcon Lib "user32.dll" Alias "DestroyIcon" (ByVal hIcon As IntPtr) As Boolean

    ''' <summary>
    ''' Laid out to match the native SHFILEINFO record, with fixed 260- and 80-character buffers.
    ''' The shell writes into it by reference, and its Marshal.SizeOf is passed as the buffer size.
    ''' </summary>
    Private Structure SHFILEINFO
        Public hIcon As IntPtr ' : icon 
        Public iIcon As Integer ' : icoIndex 
        Public dwAttributes As Integer ' : SFGAO_ flags 
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure

    ''' <summary>
    ''' SHGFI_ICON asks for an icon handle and is ORed with the size flag, so a large request sends
    ''' &amp;H100 and a small one sends &amp;H101.
    ''' </summary>
    Private Const SHGFI_ICON As UInt32 = &H100
    Private Const SHGFI_LARGEICON As UInt32 = &H0
    Private Const SHGFI_SMALLICON As UInt32 = &H1
    Private nIndex As UInt32 = 0

    Public Shared Function GetSmallIcon(ByVal Filename As String) As System.Drawing.Icon
        Return GetIcon(Filename, SHGFI_SMALLICON)
    End Function

    Public Shared Function GetLargeIcon(ByVal Filename As String) As System.Drawing.Icon
        Return GetIcon(Filename, SHGFI_LARGEICON)
    End Function

    Private Shared Function GetIcon(ByVal Filename As String, ByVal IconSize As UInt32) As System.Drawing.Icon
        If Not File.Exists(Filename) Then
            Throw New FileNotFoundException("Could not extract the icon as the file was not found " & Filename, Filename)
        End If

        ' An icon file is its own icon: it is read directly, without the shell.
        If Path.GetExtension(Filename).Equals(".ico", StringComparison.OrdinalIgnoreCase) Then Return New Icon(Filename)

        Dim fi As SHFILEINFO = New SHFILEINFO()
        SHGetFileInfo(Filename, 0, fi, Marshal.SizeOf(fi), CInt(SHGFI_ICON Or IconSize))
        ' The shell's handle is copied into an icon of its own and then destroyed.
        Dim oIcon As Icon = CType(Icon.FromHandle(fi.hIcon).Clone(), Icon)
        DestroyIcon(fi.hIcon)
        Return oIcon
    End Function
End Class
