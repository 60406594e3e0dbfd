Imports CALSANEX.XIA.Common.Windows.UI

''' <summary>
''' Example: one window with the library controls of 002 and 001's AccountBrowser, to try them by hand.
''' </summary>
Public Class ControlsExample
    Inherits Form

    Private WithEvents apBrowse As New ActionPoint
    Private Browser As New CALSANEX.Common.Windows.UI.AccountBrowser
    Private lblPicked As New Label

    Public Sub New()
        Text = "XIA controls"
        Size = New Size(560, 420)
        Dim Address As New IPAddressField, Range As New IPAddressRange, Values As New MultiValueTextBox, Number As New NumericTextBox
        Dim List As New AdvancedListView
        Address.RenderAddress("192.168.1.10")
        Range.RenderAddressRange("10.0.0.1", "10.0.0.20")
        Values.Text = "alpha;beta;alpha"
        Number.Value = 42
        Values.Height = 60
        List.Size = New Size(300, 100)
        List.Columns.Add("Name", 120) : List.Columns.Add("Kind", 120)
        List.Items.Add(New ListViewItem(New String() {"beta", "group"}))
        List.Items.Add(New ListViewItem(New String() {"alpha", "user"}))
        apBrowse.Text = "Browse accounts..."
        apBrowse.ImageType = ActionPointImageType.Arrow
        Dim Top As Integer = 10
        For Each C As Control In New Control() {Address, Range, Values, Number, List, apBrowse, lblPicked}
            C.Location = New Point(10, Top)
            Controls.Add(C)
            Top += C.Height + 10
        Next
        lblPicked.Width = 500
    End Sub

    Private Sub apBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles apBrowse.Click
        If Browser.ShowBrowser() = DialogResult.OK Then
            lblPicked.Text = String.Join("; ", Browser.AccountsSelected.Cast(Of String).ToArray)
        End If
    End Sub

    Public Shared Sub Main()
        Application.Run(New ControlsExample)
    End Sub

End Class
