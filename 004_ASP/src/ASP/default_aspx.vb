' Builds the default page's control tree in code. The first constructor call loads the shared
' markup resource and the file dependencies once. FrameworkInitialize then points the page at that
' markup, and __BuildControlTree appends literal HTML and server controls in document order. Each
' __BuildControl helper creates one control, stores it in the matching protected field from
' _Default, applies the stylesheet skin and then sets fixed properties. Static HTML comes either
' from inline literals or from slices of the shared string resource, so the resource pointer must
' be set before the tree is built.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class default_aspx
        Inherits _Default

        ''' <summary>
        ''' Shared by every instance of the class and set once, by the first constructor call that
        ''' finds it False.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Markup text read from the class's resource and later sliced by
        ''' CreateResourceBasedLiteralControl, using the pointer set in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page and code-behind files, attached to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance before the shared check, since each page object needs its own
            ' virtual path.
            Me.AppRelativeVirtualPath = "~/Default.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) declares two slots, indexes 0 and 1, one per file.
                Dim dependencies(1) As String
                dependencies(0) = "~/Default.aspx"
                dependencies(1) = "~/Default.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs for every instance, not only the first.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of Page_Load-style methods by name, so event
        ''' handlers must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildTitleControl() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("CALSANEX Solutions - XIA Links"))
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStylesheetLinkControl() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "css/calsanex.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' The title is added before the stylesheet link, so it renders first inside the head
        ''' element.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildHeadControl() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(BuildTitleControl())
            parser.AddParsedSubObject(BuildStylesheetLinkControl())
            Return head
        End Function

        ''' <summary>
        ''' Logo link back to this same page; the image is inline markup inside the link rather than
        ''' a separate control.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhypXIAHome() As HyperLink
            Dim link As New HyperLink()
            hypXIAHome = link
            ' The skin is applied before ID and the other properties, so values set below take
            ' precedence over skin values.
            link.ApplyStyleSheetSkin(Me)
            link.ID = "hypXIAHome"
            link.NavigateUrl = "~/Default.aspx"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <img style=""border: none;"" src=""images/common/xialogo.jpg"" alt=""XIA Server Logo"" />" & vbCrLf & "                    "))
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblAccountInfo() As Label
            Dim lbl As New Label()
            lblAccountInfo = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblAccountInfo"
            ' Starts with this fixed text; any account details must be written to lblAccountInfo
            ' before rendering.
            lbl.Text = "[DYNAMIC]"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblVersionID() As Label
            Dim lbl As New Label()
            lblVersionID = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblVersionID"
            ' Empty at build time, so nothing shows until lblVersionID.Text is assigned.
            lbl.Text = ""
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlimgHome() As Image
            Dim img As New Image()
            imgHome = img
            img.ApplyStyleSheetSkin(Me)
            img.ID = "imgHome"
            ' The ~ path is resolved against the application root at render time.
            img.ImageUrl = "~/images/home/globe.jpg"
            CType(img, IAttributeAccessor).SetAttribute("style", "margin-right: 5px;")
            ' Set through IAttributeAccessor, so these render as raw attributes rather than typed
            ' properties.
            CType(img, IAttributeAccessor).SetAttribute("align", "absMiddle")
            img.AlternateText = "Globe Icon"
            Return img
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhypXIALinksURL() As HyperLink
            Dim link As New HyperLink()
            hypXIALinksURL = link
            link.ApplyStyleSheetSkin(Me)
            link.ID = "hypXIALinksURL"
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhypXIAAPIURL() As HyperLink
            Dim link As New HyperLink()
            hypXIAAPIURL = link
            link.ApplyStyleSheetSkin(Me)
            link.ID = "hypXIAAPIURL"
            ' Opens the link in a new browser window or tab; NavigateUrl is not set here.
            link.Target = "_blank"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl("XIA Links Web Service"))
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhypXIALinksClient() As HyperLink
            Dim link As New HyperLink()
            hypXIALinksClient = link
            link.ApplyStyleSheetSkin(Me)
            link.ID = "hypXIALinksClient"
            link.Target = "_blank"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl("XIA Links Client"))
            Return link
        End Function

        ''' <summary>
        ''' Children are appended in document order, alternating markup and controls, because
        ''' rendering follows child order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlfrmMaster() As HtmlForm
            Dim form As New HtmlForm()
            frmMaster = form
            form.ID = "frmMaster"
            Dim parser As IParserAccessor = form
            ' Slices of the shared resource are contiguous: this one covers characters 0 to 317,
            ' and the later slice starts at 318 and runs for 403 characters, ending at 720.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 318, True))
            parser.AddParsedSubObject(__BuildControlhypXIAHome())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td style=""text-align: right; vertical-align: bottom;"">" & vbCrLf & "                    <div style=""padding: 10px; color: #EEEEEE;"">" & vbCrLf & "                        "))
            parser.AddParsedSubObject(__BuildControllblAccountInfo())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(318, 403, True))
            parser.AddParsedSubObject(__BuildControllblVersionID())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    " & vbCrLf & "        <div style=""padding: 20px;"">" & vbCrLf & "    " & vbCrLf & "            <h3>" & vbCrLf & "                "))
            parser.AddParsedSubObject(__BuildControlimgHome())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                Welcome to XIA Links Server" & vbCrLf & "            </h3><br />" & vbCrLf & "            XIA Links is access via the XIA Links Client Application. Please configure your XIA Links Client to use this Address <br />" & vbCrLf & "            "))
            parser.AddParsedSubObject(__BuildControlhypXIALinksURL())
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "            " & vbCrLf & "            <br /><br /><br />" & vbCrLf & "            <h3><img src=""images/home/keyboard.jpg"" align=""absMiddle"" style=""margin-right: 5px;"" /> Programming API</h3><br />" & vbCrLf & "            To view the XIA Links API please goto <br />" & vbCrLf & "            "))
            parser.AddParsedSubObject(__BuildControlhypXIAAPIURL())
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & " " & vbCrLf & "            <br /><br /><br />" & vbCrLf & "            <h3><img src=""images/home/setup.jpg"" align=""absMiddle"" /> Install the Links Client</h3><br />" & vbCrLf & "            To install the XIA Links client please goto <br />" & vbCrLf & "            "))
            parser.AddParsedSubObject(__BuildControlhypXIALinksClient())
            parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & " " & vbCrLf & "            " & vbCrLf & "            <br /><br />" & vbCrLf & "            For more information please see the XIA Links Documentation                   " & vbCrLf & "        " & vbCrLf & "        </div>" & vbCrLf & vbCrLf & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As default_aspx)
            ' Culture is initialized before any child is created, so the controls built below see
            ' the request culture.
            InitializeCulture()
            Dim parser As IParserAccessor = ctrl
            ' Everything from the doctype to the body tag is appended directly to the page, whose
            ' output follows child order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            parser.AddParsedSubObject(BuildHeadControl())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<body>" & vbCrLf & "    "))
            parser.AddParsedSubObject(__BuildControlfrmMaster())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must run before __BuildControlTree, because the resource-based literals read their
            ' text through this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Dependencies collected once in the constructor are attached to each instance.
            AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, which checks form, query string and cookie input when
            ' it is first read.
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value, the same for every instance of this class.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -507442944
        End Function

        ''' <summary>
        ''' Only forwards to the base page, with no extra handling.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
