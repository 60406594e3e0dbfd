' Code-behind for the home page. On each load it shows the signed-in user's name, links to the
' site's base URL, a web service page and a client installer, and the running assembly's version.
' Profile and ApplicationInstance only cast or expose objects from the current context.
Imports CALSANEX.XIA.Support

Partial Public Class _Default
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

  Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
    Get
      Return DirectCast(Context.Profile, System.Web.Profile.DefaultProfile)
    End Get
  End Property
  Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
    Get
      Return Me.Context.ApplicationInstance
    End Get
  End Property

  Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    lblAccountInfo.Text = Web.HttpContext.Current.User.Identity.Name

    Dim sURL As String = Web.HttpContext.Current.Request.Url.ToString.ToLower().Trim()
    sURL = sURL.Replace("/default.aspx", "")

    hypXIALinksURL.Text = Web.HttpUtility.HtmlEncode(sURL)
    hypXIALinksURL.NavigateUrl = sURL
    hypXIAAPIURL.NavigateUrl = "linksservice.asmx"
    hypXIALinksClient.NavigateUrl = "installers\XIALinksClient.msi"

    lblVersionID.Text = "Version: " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString


  End Sub


End Class
