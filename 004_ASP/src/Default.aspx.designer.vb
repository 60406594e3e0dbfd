Option Strict On
Option Explicit On


Partial Public Class _Default

    '''<summary>
    '''hypXIAHome control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hypXIAHome As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''lblAccountInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblAccountInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblVersionID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblVersionID As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''imgHome control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents imgHome As Global.System.Web.UI.WebControls.Image

    '''<summary>
    '''hypXIALinksURL control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hypXIALinksURL As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hypXIAAPIURL control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hypXIAAPIURL As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hypXIALinksClient control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hypXIALinksClient As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''frmMaster control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents frmMaster As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
