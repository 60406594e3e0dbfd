' Code-behind for the site's default page. It is a BasePage subclass that declares the controls
' that the derived default_aspx class creates and assigns while building its control tree, so page
' code can reach them through these fields. It also reports usage logging as off.
Imports CALSANEX.XIA.Support.WebUtilities
Namespace ASP
Partial Public Class _Default
    Inherits CALSANEX.XIA.Support.WebUtilities.BasePage

    Protected WithEvents frmMaster As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents hypXIAHome As System.Web.UI.WebControls.HyperLink
    Protected WithEvents lblAccountInfo As System.Web.UI.WebControls.Label
    Protected WithEvents lblVersionID As System.Web.UI.WebControls.Label
    Protected WithEvents imgHome As System.Web.UI.WebControls.Image
    Protected WithEvents hypXIALinksURL As System.Web.UI.WebControls.HyperLink
    Protected WithEvents hypXIAAPIURL As System.Web.UI.WebControls.HyperLink
    Protected WithEvents hypXIALinksClient As System.Web.UI.WebControls.HyperLink

#Region " Usage Logging Attributes "

    ''' <summary>
    ''' Returns False for every request, so this page reports that its usage is not logged.
    ''' </summary>
    Protected Overrides ReadOnly Property IsUsageLogged() As Boolean
        Get
            Return False
        End Get
    End Property

#End Region


End Class
End Namespace
