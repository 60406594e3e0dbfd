''' <summary>
''' A user control that pairs a picture box with a link label, so that clicking either one raises
''' the single Clicked event. The DefaultEvent attribute makes Clicked the event the designer picks
''' by default. LabelText passes straight through to the link label's text. Image stores the chosen
''' enum value and shows the image at that position in imglMaster.
''' </summary>
<System.ComponentModel.DefaultEvent("Clicked")> _
Public Class ActionPoint

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    <System.ComponentModel.Localizable(True)> _
    Public Property LabelText() As String
        Get
            Return lnkActionPoint.Text
        End Get
        Set(ByVal Value As String)
            lnkActionPoint.Text = Value
        End Set
    End Property

    Dim _ActionPointImage As ActionPointImage = ActionPointImage.ActionPoint
    Public Property Image() As ActionPointImage
        Get
            Return _ActionPointImage
        End Get
        Set(ByVal Value As ActionPointImage)
            _ActionPointImage = Value
            ' The enum value is used as an index into imglMaster, so each member's numeric value
            ' must match an image's position in that list.
            pbActionPoint.Image = imglMaster.Images(Value)
        End Set
    End Property

    Public Event Clicked()

    Private Sub pbActionPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbActionPoint.Click
        RaiseEvent Clicked()
    End Sub

    Private Sub lnkActionPoint_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkActionPoint.LinkClicked
        RaiseEvent Clicked()
    End Sub

    Private Sub ActionPoint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
