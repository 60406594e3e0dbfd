Namespace WebUtilities

    ''' <summary>
    ''' Base class of the XIA web pages: each request for a page is logged as usage unless the page
    ''' turns IsUsageLogged off.
    ''' </summary>
    Public Class BasePage
        Inherits System.Web.UI.Page

        ''' <summary>
        ''' True when requests for this page are written to the usage log.
        ''' </summary>
        Protected Overridable ReadOnly Property IsUsageLogged() As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
            If IsUsageLogged Then Diagnostics.Log("Page used: " & Request.Url.ToString & " by " & User.Identity.Name)
            MyBase.OnLoad(e)
        End Sub

    End Class

End Namespace
