' Client-side SOAP proxy for a remote web service. Each public operation sends a document/literal
' request through the inherited SoapHttpClientProtocol and casts the first element of the reply
' back to a .NET type. Every operation has three parts: a blocking method built on Invoke, a pair
' of ...Async overloads built on InvokeAsync, and a private completion callback that turns the
' base class's InvokeCompletedEventArgs into that operation's Completed event. The endpoint is
' read from application settings at construction. The shadowed Url and UseDefaultCredentials
' properties share one flag, so default Windows credentials that were switched on automatically
' for a localhost endpoint are switched off again if the proxy is later pointed elsewhere.
' Subscribe to an operation's Completed event before starting its ...Async call: replies that
' arrive with no subscriber are dropped, errors included.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace XIALinksService
    
    ''' <summary>
    ''' The binding attribute ties the class to a SOAP binding name and XML namespace. Together with
    ''' the SOAPAction and namespaces on each method, it must match what the service declares, or
    ''' the server will not recognise the requests. DebuggerStepThrough makes the debugger step over
    ''' these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CALSANEX Solutions XIA Links ServerSoap", [Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class PelroDorXIALinksServer
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one SendOrPostCallback per operation. Each stays Nothing until that operation's
        ''' Async overload first runs, which creates the delegate; later calls reuse it. InvokeAsync
        ''' calls the delegate back with the completion data boxed as Object, and because the type
        ''' is SendOrPostCallback, the base class can post it to the synchronization context that
        ''' was current when the call started.
        ''' </summary>
        Private WhoAmIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_MyMachineNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_IsAuthenticatedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_IsLicencedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_LicenceCheckDateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_LicenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_UploadLicenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_ISXIAAdminOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_HomePageSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SET_HomePageSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_MyApplicationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_MyApplicationsExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_ApplicationByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SET_ApplicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_InitiateApplicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_InitiateApplicationTargetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_CreateApplicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_DuplicateApplicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_DeleteApplicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_CreateSectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_DeleteSectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionIDByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DO_InitiateSectionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionByIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionImagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_CoverImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SET_CoverImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GET_SectionIsInUseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SET_SectionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is True once the credential choice counts as deliberate, so that Url changes must
        ''' not touch it. It is False only when the constructor enabled default credentials on its
        ''' own for a localhost endpoint. The Url setter reads it, and the UseDefaultCredentials
        ''' setter and the constructor write it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run first, because the shadowing Url setter reached on the
            ' next line reads MyBase.Url and the base credential state.
            MyBase.New
            ' The assignment goes through the Shadows Url setter below, not straight to the base.
            ' At this point useDefaultCredentialsSetExplicitly still holds the Boolean default
            ' False, so the setter's reset branch depends only on what MyBase.Url held before.
            Me.Url = My.MySettings.Default.XIALinks_XIALinksService_LinksService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through Me rather than MyBase runs the shadowed setter, which also
                ' sets useDefaultCredentialsSetExplicitly to True as a side effect. The next line
                ' undoes that side effect.
                Me.UseDefaultCredentials = true
                ' The credential choice is marked as automatic, so the Url setter can reverse it
                ' later. If this line were dropped, moving from a localhost endpoint to a remote
                ' one would keep sending the current user's Windows credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set to True straight away. The Url setter's
                ' reset branch then never fires, and UseDefaultCredentials keeps whatever value
                ' the base class or the caller gives it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. Code that sets Url through a
        ''' variable typed as SoapHttpClientProtocol or another base type bypasses this setter and
        ''' its credential bookkeeping.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly, so useDefaultCredentialsSetExplicitly stays
                    ' False. Writing through Me.UseDefaultCredentials would mark the value as
                    ' explicit and block any later automatic change.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new Url is stored only after the check, because the check needs the previous
                ' value still in MyBase.Url. Swapping the order would compare the new URL with
                ' itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property counts as explicit, even one that repeats the
        ''' current value, and pins the setting across all later Url changes. Like Url, it is hidden
        ''' rather than overridden, so sets made through a base-class reference skip the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, nothing in this class sets it back to False except the
                ' constructor's local-endpoint branch, which runs only once.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event WhoAmICompleted As WhoAmICompletedEventHandler
        
        '''<remarks/>
        Public Event GET_MyMachineNameCompleted As GET_MyMachineNameCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_IsAuthenticatedCompleted As GET_IsAuthenticatedCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_IsLicencedCompleted As GET_IsLicencedCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_LicenceCheckDateCompleted As GET_LicenceCheckDateCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_LicenceCompleted As GET_LicenceCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_UploadLicenceCompleted As DO_UploadLicenceCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_ISXIAAdminCompleted As GET_ISXIAAdminCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_HomePageSettingsCompleted As GET_HomePageSettingsCompletedEventHandler
        
        '''<remarks/>
        Public Event SET_HomePageSettingsCompleted As SET_HomePageSettingsCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_MyApplicationsCompleted As GET_MyApplicationsCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_MyApplicationsExCompleted As GET_MyApplicationsExCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_ApplicationByIDCompleted As GET_ApplicationByIDCompletedEventHandler
        
        '''<remarks/>
        Public Event SET_ApplicationCompleted As SET_ApplicationCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_InitiateApplicationCompleted As DO_InitiateApplicationCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_InitiateApplicationTargetCompleted As DO_InitiateApplicationTargetCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_CreateApplicationCompleted As DO_CreateApplicationCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_DuplicateApplicationCompleted As DO_DuplicateApplicationCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_DeleteApplicationCompleted As DO_DeleteApplicationCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_CreateSectionCompleted As DO_CreateSectionCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_DeleteSectionCompleted As DO_DeleteSectionCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionIDByNameCompleted As GET_SectionIDByNameCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionByNameCompleted As GET_SectionByNameCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionExistsCompleted As GET_SectionExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event DO_InitiateSectionCompleted As DO_InitiateSectionCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionByIDCompleted As GET_SectionByIDCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionImagesCompleted As GET_SectionImagesCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionImageCompleted As GET_SectionImageCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_CoverImageCompleted As GET_CoverImageCompletedEventHandler
        
        '''<remarks/>
        Public Event SET_CoverImageCompleted As SET_CoverImageCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionsCompleted As GET_SectionsCompletedEventHandler
        
        '''<remarks/>
        Public Event GET_SectionIsInUseCompleted As GET_SectionIsInUseCompletedEventHandler
        
        '''<remarks/>
        Public Event SET_SectionCompleted As SET_SectionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/WhoAmI", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WhoAmI() As String
            ' Invoke looks up the SOAP metadata by the method name it is given, so the string must
            ' stay equal to this method's name. The empty Object(-1) array means the request
            ' wrapper element has no children. The call blocks until the reply arrives. A SOAP
            ' fault surfaces as SoapException and a transport failure as WebException.
            Dim results() As Object = Me.Invoke("WhoAmI", New Object(-1) {})
            ' Invoke returns the reply's out values with the return value first, so results(0) is
            ' the string. CType passes a Nothing reply through as Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WhoAmIAsync()
            ' This overload passes Nothing as the user state. Such a call carries no token of its
            ' own, so CancelAsync cannot pick it out from other calls by state.
            Me.WhoAmIAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WhoAmIAsync(ByVal userState As Object)
            ' The delegate is built lazily on the first asynchronous WhoAmI call and kept in the
            ' field, so later calls hand InvokeAsync the same delegate instance.
            If (Me.WhoAmIOperationCompleted Is Nothing) Then
                Me.WhoAmIOperationCompleted = AddressOf Me.OnWhoAmIOperationCompleted
            End If
            ' InvokeAsync returns at once. When the exchange ends, it calls the delegate with the
            ' result or the error, and returns userState unchanged in the event arguments so the
            ' caller can match replies to requests.
            Me.InvokeAsync("WhoAmI", New Object(-1) {}, Me.WhoAmIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the delegate target that InvokeAsync calls once per asynchronous WhoAmI request.
        ''' arg is always the base class's InvokeCompletedEventArgs passed as Object.
        ''' </summary>
        Private Sub OnWhoAmIOperationCompleted(ByVal arg As Object)
            ' WhoAmICompletedEvent is the hidden backing field that VB creates for the
            ' WhoAmICompleted event; it is Nothing while no handler is attached. In that case the
            ' result, and any error it carries, is discarded without notice.
            If (Not (Me.WhoAmICompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync is the only caller of this callback. Calling
                ' it with any other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes into the typed arguments, together with the error,
                ' the cancellation flag and the caller's state, so handlers can check Error before
                ' reading the result.
                RaiseEvent WhoAmICompleted(Me, New WhoAmICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_MyMachineName", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_MyMachineName() As String
            ' The request carries no parameters, so its wrapper element is empty. Invoke resolves
            ' this operation by the name string, which must match the method's name exactly.
            Dim results() As Object = Me.Invoke("GET_MyMachineName", New Object(-1) {})
            ' The reply is read the same way as WhoAmI's: element zero holds the string, and a
            ' Nothing value stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_MyMachineNameAsync()
            Me.GET_MyMachineNameAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_MyMachineNameAsync(ByVal userState As Object)
            If (Me.GET_MyMachineNameOperationCompleted Is Nothing) Then
                Me.GET_MyMachineNameOperationCompleted = AddressOf Me.OnGET_MyMachineNameOperationCompleted
            End If
            ' The no-argument overload routes here with Nothing as state. Both overloads share the
            ' same lazily created callback field.
            Me.InvokeAsync("GET_MyMachineName", New Object(-1) {}, Me.GET_MyMachineNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_MyMachineNameOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to GET_MyMachineNameCompleted, the completion, including
            ' any exception recorded in invokeArgs.Error, goes nowhere.
            If (Not (Me.GET_MyMachineNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_MyMachineNameCompleted(Me, New GET_MyMachineNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_IsAuthenticated", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_IsAuthenticated() As Boolean
            ' The call blocks the calling thread for a full network round trip, so on a UI thread
            ' the asynchronous overloads avoid freezing the interface.
            Dim results() As Object = Me.Invoke("GET_IsAuthenticated", New Object(-1) {})
            ' CType of Nothing to Boolean yields False in VB, so if results(0) were Nothing the
            ' caller would see False rather than an exception.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_IsAuthenticatedAsync()
            Me.GET_IsAuthenticatedAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_IsAuthenticatedAsync(ByVal userState As Object)
            If (Me.GET_IsAuthenticatedOperationCompleted Is Nothing) Then
                Me.GET_IsAuthenticatedOperationCompleted = AddressOf Me.OnGET_IsAuthenticatedOperationCompleted
            End If
            ' The outcome of the asynchronous form is reported only through
            ' GET_IsAuthenticatedCompleted. Failures are never thrown to the caller of this
            ' method.
            Me.InvokeAsync("GET_IsAuthenticated", New Object(-1) {}, Me.GET_IsAuthenticatedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_IsAuthenticatedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_IsAuthenticatedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments keep the raw Results array, so the Boolean is unboxed only
                ' when a handler reads it.
                RaiseEvent GET_IsAuthenticatedCompleted(Me, New GET_IsAuthenticatedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_IsLicenced", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_IsLicenced() As Boolean
            ' Nothing here caches the answer: every call is a separate request to the service, so
            ' repeated checks cost repeated round trips.
            Dim results() As Object = Me.Invoke("GET_IsLicenced", New Object(-1) {})
            ' As with the other Boolean operations, a Nothing in results(0) would become False
            ' under CType instead of raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_IsLicencedAsync()
            Me.GET_IsLicencedAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_IsLicencedAsync(ByVal userState As Object)
            If (Me.GET_IsLicencedOperationCompleted Is Nothing) Then
                Me.GET_IsLicencedOperationCompleted = AddressOf Me.OnGET_IsLicencedOperationCompleted
            End If
            ' The request, like the synchronous form's, has an empty parameter array. Only the
            ' delivery of the reply differs.
            Me.InvokeAsync("GET_IsLicenced", New Object(-1) {}, Me.GET_IsLicencedOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_IsLicencedOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_IsLicencedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_IsLicencedCompleted(Me, New GET_IsLicencedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_LicenceCheckDate", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_LicenceCheckDate() As Date
            Dim results() As Object = Me.Invoke("GET_LicenceCheckDate", New Object(-1) {})
            ' Date is a value type, so a Nothing in results(0) would become Date.MinValue under
            ' CType rather than Nothing. Callers cannot tell that apart from a real value by the
            ' type alone.
            Return CType(results(0),Date)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_LicenceCheckDateAsync()
            Me.GET_LicenceCheckDateAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_LicenceCheckDateAsync(ByVal userState As Object)
            If (Me.GET_LicenceCheckDateOperationCompleted Is Nothing) Then
                Me.GET_LicenceCheckDateOperationCompleted = AddressOf Me.OnGET_LicenceCheckDateOperationCompleted
            End If
            ' The reply is delivered through GET_LicenceCheckDateCompleted and its typed
            ' arguments. The Date is not returned from this method.
            Me.InvokeAsync("GET_LicenceCheckDate", New Object(-1) {}, Me.GET_LicenceCheckDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_LicenceCheckDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_LicenceCheckDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied unchanged from the base class's
                ' arguments, so a cancelled request still raises this event.
                RaiseEvent GET_LicenceCheckDateCompleted(Me, New GET_LicenceCheckDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_Licence", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_Licence() As LicenseFile
            ' This sends an empty request, and the reply is deserialized into a LicenseFile by the
            ' XmlSerializer that the base class uses for this method's return type.
            Dim results() As Object = Me.Invoke("GET_Licence", New Object(-1) {})
            ' CType only checks the runtime type here. Anything other than a LicenseFile or
            ' Nothing would throw InvalidCastException.
            Return CType(results(0),LicenseFile)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_LicenceAsync()
            Me.GET_LicenceAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_LicenceAsync(ByVal userState As Object)
            If (Me.GET_LicenceOperationCompleted Is Nothing) Then
                Me.GET_LicenceOperationCompleted = AddressOf Me.OnGET_LicenceOperationCompleted
            End If
            ' The asynchronous request has the same shape as the synchronous one and uses the
            ' callback field created just above.
            Me.InvokeAsync("GET_Licence", New Object(-1) {}, Me.GET_LicenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_LicenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_LicenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_LicenceCompleted(Me, New GET_LicenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_UploadLicence", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DO_UploadLicence(ByVal FileData As String, ByVal FileName As String)
            ' Both values go out positionally, FileData first, matching the parameter order. With
            ' the wrapped literal style, the element names come from these parameter names, so
            ' renaming a parameter changes what goes over the wire. The operation returns nothing,
            ' so Invoke's results are ignored; failure shows only as an exception.
            Me.Invoke("DO_UploadLicence", New Object() {FileData, FileName})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_UploadLicenceAsync(ByVal FileData As String, ByVal FileName As String)
            ' The three-argument overload receives Nothing as state, so this call cannot be
            ' targeted by CancelAsync with a state object.
            Me.DO_UploadLicenceAsync(FileData, FileName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_UploadLicenceAsync(ByVal FileData As String, ByVal FileName As String, ByVal userState As Object)
            If (Me.DO_UploadLicenceOperationCompleted Is Nothing) Then
                Me.DO_UploadLicenceOperationCompleted = AddressOf Me.OnDO_UploadLicenceOperationCompleted
            End If
            ' The argument array must list FileData and FileName in the same order as the
            ' synchronous call, because the base class maps the array onto parameters by position.
            Me.InvokeAsync("DO_UploadLicence", New Object() {FileData, FileName}, Me.DO_UploadLicenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_UploadLicenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_UploadLicenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation returns nothing, so plain AsyncCompletedEventArgs is raised
                ' without a Results array. Handlers can only inspect Error, Cancelled and
                ' UserState.
                RaiseEvent DO_UploadLicenceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_ISXIAAdmin", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_ISXIAAdmin() As Boolean
            ' This blocking request carries no parameters. The answer comes from the service, and
            ' nothing in the proxy decides it locally.
            Dim results() As Object = Me.Invoke("GET_ISXIAAdmin", New Object(-1) {})
            ' A Nothing in results(0) would read as False here, the same as a genuine negative
            ' answer.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_ISXIAAdminAsync()
            Me.GET_ISXIAAdminAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_ISXIAAdminAsync(ByVal userState As Object)
            If (Me.GET_ISXIAAdminOperationCompleted Is Nothing) Then
                Me.GET_ISXIAAdminOperationCompleted = AddressOf Me.OnGET_ISXIAAdminOperationCompleted
            End If
            ' The outcome reaches callers only through GET_ISXIAAdminCompleted, and the userState
            ' supplied here comes back with it.
            Me.InvokeAsync("GET_ISXIAAdmin", New Object(-1) {}, Me.GET_ISXIAAdminOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_ISXIAAdminOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_ISXIAAdminCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_ISXIAAdminCompleted(Me, New GET_ISXIAAdminCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_HomePageSettings", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_HomePageSettings() As HomePageSettings
            ' This requests the settings object with an empty parameter list. The XmlSerializer
            ' builds the HomePageSettings instance from the reply.
            Dim results() As Object = Me.Invoke("GET_HomePageSettings", New Object(-1) {})
            ' If the reply holds Nothing, CType passes it through, so callers should be ready for
            ' a Nothing settings object.
            Return CType(results(0),HomePageSettings)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_HomePageSettingsAsync()
            Me.GET_HomePageSettingsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_HomePageSettingsAsync(ByVal userState As Object)
            If (Me.GET_HomePageSettingsOperationCompleted Is Nothing) Then
                Me.GET_HomePageSettingsOperationCompleted = AddressOf Me.OnGET_HomePageSettingsOperationCompleted
            End If
            ' Each call sends a fresh request; the proxy keeps no copy of the settings between
            ' calls.
            Me.InvokeAsync("GET_HomePageSettings", New Object(-1) {}, Me.GET_HomePageSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_HomePageSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_HomePageSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_HomePageSettingsCompleted(Me, New GET_HomePageSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/SET_HomePageSettings", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SET_HomePageSettings(ByVal HomePageSettings As HomePageSettings)
            ' The parameter shares its name with its type, which VB allows. The name also sets the
            ' XML element name in the request, so renaming the parameter changes the message the
            ' service receives.
            Me.Invoke("SET_HomePageSettings", New Object() {HomePageSettings})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_HomePageSettingsAsync(ByVal HomePageSettings As HomePageSettings)
            ' The object is passed by reference into the argument array and is only serialized
            ' when the request is written, so changes made to it before sending may still be
            ' included.
            Me.SET_HomePageSettingsAsync(HomePageSettings, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_HomePageSettingsAsync(ByVal HomePageSettings As HomePageSettings, ByVal userState As Object)
            If (Me.SET_HomePageSettingsOperationCompleted Is Nothing) Then
                Me.SET_HomePageSettingsOperationCompleted = AddressOf Me.OnSET_HomePageSettingsOperationCompleted
            End If
            Me.InvokeAsync("SET_HomePageSettings", New Object() {HomePageSettings}, Me.SET_HomePageSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSET_HomePageSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SET_HomePageSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SET_HomePageSettings returns nothing, so only error, cancellation and state
                ' reach handlers, through AsyncCompletedEventArgs.
                RaiseEvent SET_HomePageSettingsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_MyApplications", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_MyApplications() As MyApplications
            ' This takes no arguments and returns a MyApplications object built by the serializer
            ' from the reply.
            Dim results() As Object = Me.Invoke("GET_MyApplications", New Object(-1) {})
            ' The cast passes a Nothing reply straight through. A value of any other type would
            ' raise InvalidCastException.
            Return CType(results(0),MyApplications)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_MyApplicationsAsync()
            Me.GET_MyApplicationsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_MyApplicationsAsync(ByVal userState As Object)
            If (Me.GET_MyApplicationsOperationCompleted Is Nothing) Then
                Me.GET_MyApplicationsOperationCompleted = AddressOf Me.OnGET_MyApplicationsOperationCompleted
            End If
            Me.InvokeAsync("GET_MyApplications", New Object(-1) {}, Me.GET_MyApplicationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_MyApplicationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_MyApplicationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_MyApplicationsCompleted(Me, New GET_MyApplicationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_MyApplicationsEx", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_MyApplicationsEx(ByVal MachineName As String) As MyApplications
            ' The machine name is sent as the only child element of the request. The proxy takes
            ' it from the caller and does not call GET_MyMachineName to obtain it.
            Dim results() As Object = Me.Invoke("GET_MyApplicationsEx", New Object() {MachineName})
            ' The reply type is the same as GET_MyApplications', so handlers and callers can treat
            ' both results alike.
            Return CType(results(0),MyApplications)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_MyApplicationsExAsync(ByVal MachineName As String)
            Me.GET_MyApplicationsExAsync(MachineName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_MyApplicationsExAsync(ByVal MachineName As String, ByVal userState As Object)
            If (Me.GET_MyApplicationsExOperationCompleted Is Nothing) Then
                Me.GET_MyApplicationsExOperationCompleted = AddressOf Me.OnGET_MyApplicationsExOperationCompleted
            End If
            ' MachineName is captured in the argument array at call time, so changing the caller's
            ' variable afterward does not affect the request.
            Me.InvokeAsync("GET_MyApplicationsEx", New Object() {MachineName}, Me.GET_MyApplicationsExOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_MyApplicationsExOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_MyApplicationsExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_MyApplicationsExCompleted(Me, New GET_MyApplicationsExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_ApplicationByID", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_ApplicationByID(ByVal ApplicationID As Integer) As Application
            ' The Integer is boxed into the Object array. Its element name in the request comes
            ' from the parameter name ApplicationID.
            Dim results() As Object = Me.Invoke("GET_ApplicationByID", New Object() {ApplicationID})
            ' A Nothing reply stays Nothing after CType, because Application is cast as a
            ' reference type.
            Return CType(results(0),Application)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_ApplicationByIDAsync(ByVal ApplicationID As Integer)
            Me.GET_ApplicationByIDAsync(ApplicationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_ApplicationByIDAsync(ByVal ApplicationID As Integer, ByVal userState As Object)
            If (Me.GET_ApplicationByIDOperationCompleted Is Nothing) Then
                Me.GET_ApplicationByIDOperationCompleted = AddressOf Me.OnGET_ApplicationByIDOperationCompleted
            End If
            ' To tell several pending lookups apart, a caller can pass the ID itself as userState;
            ' it returns unchanged in GET_ApplicationByIDCompleted.
            Me.InvokeAsync("GET_ApplicationByID", New Object() {ApplicationID}, Me.GET_ApplicationByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_ApplicationByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_ApplicationByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_ApplicationByIDCompleted(Me, New GET_ApplicationByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/SET_Application", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SET_Application(ByVal Application As Application)
            ' This sends the whole Application object for the service to store. No value comes
            ' back, so success is only the absence of an exception.
            Me.Invoke("SET_Application", New Object() {Application})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_ApplicationAsync(ByVal Application As Application)
            Me.SET_ApplicationAsync(Application, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_ApplicationAsync(ByVal Application As Application, ByVal userState As Object)
            If (Me.SET_ApplicationOperationCompleted Is Nothing) Then
                Me.SET_ApplicationOperationCompleted = AddressOf Me.OnSET_ApplicationOperationCompleted
            End If
            ' The object is serialized when the request is written, not when this call is made, so
            ' the caller should not change it until the completion event fires.
            Me.InvokeAsync("SET_Application", New Object() {Application}, Me.SET_ApplicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSET_ApplicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SET_ApplicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SET_Application has no return value, so handlers receive AsyncCompletedEventArgs
                ' with no result to read.
                RaiseEvent SET_ApplicationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_InitiateApplication", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DO_InitiateApplication() As Application
            ' This sends an empty request and returns an Application that the service supplies,
            ' with nothing built on the client side.
            Dim results() As Object = Me.Invoke("DO_InitiateApplication", New Object(-1) {})
            ' The cast mirrors GET_ApplicationByID's, so the object can go through the same
            ' handling as one fetched by ID.
            Return CType(results(0),Application)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DO_InitiateApplicationAsync()
            Me.DO_InitiateApplicationAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_InitiateApplicationAsync(ByVal userState As Object)
            If (Me.DO_InitiateApplicationOperationCompleted Is Nothing) Then
                Me.DO_InitiateApplicationOperationCompleted = AddressOf Me.OnDO_InitiateApplicationOperationCompleted
            End If
            ' The asynchronous form has no inputs to capture, so the only per-call data is
            ' userState.
            Me.InvokeAsync("DO_InitiateApplication", New Object(-1) {}, Me.DO_InitiateApplicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_InitiateApplicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_InitiateApplicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DO_InitiateApplicationCompleted(Me, New DO_InitiateApplicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_InitiateApplicationTarget", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DO_InitiateApplicationTarget() As ApplicationTarget
            ' This is another parameterless request, this time returning an ApplicationTarget
            ' built by the serializer.
            Dim results() As Object = Me.Invoke("DO_InitiateApplicationTarget", New Object(-1) {})
            ' CType fails with InvalidCastException if the deserialized value is not an
            ' ApplicationTarget or Nothing.
            Return CType(results(0),ApplicationTarget)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DO_InitiateApplicationTargetAsync()
            Me.DO_InitiateApplicationTargetAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_InitiateApplicationTargetAsync(ByVal userState As Object)
            If (Me.DO_InitiateApplicationTargetOperationCompleted Is Nothing) Then
                Me.DO_InitiateApplicationTargetOperationCompleted = AddressOf Me.OnDO_InitiateApplicationTargetOperationCompleted
            End If
            ' The reply arrives through DO_InitiateApplicationTargetCompleted. This method itself
            ' returns nothing.
            Me.InvokeAsync("DO_InitiateApplicationTarget", New Object(-1) {}, Me.DO_InitiateApplicationTargetOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_InitiateApplicationTargetOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_InitiateApplicationTargetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DO_InitiateApplicationTargetCompleted(Me, New DO_InitiateApplicationTargetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_CreateApplication", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DO_CreateApplication(ByVal Application As Application) As Integer
            ' This sends an Application and returns an Integer from the service. Any ID that the
            ' passed object carries is not changed by the proxy.
            Dim results() As Object = Me.Invoke("DO_CreateApplication", New Object() {Application})
            ' Integer is a value type, so a Nothing in results(0) would become 0 under CType
            ' rather than raising an error.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DO_CreateApplicationAsync(ByVal Application As Application)
            Me.DO_CreateApplicationAsync(Application, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_CreateApplicationAsync(ByVal Application As Application, ByVal userState As Object)
            If (Me.DO_CreateApplicationOperationCompleted Is Nothing) Then
                Me.DO_CreateApplicationOperationCompleted = AddressOf Me.OnDO_CreateApplicationOperationCompleted
            End If
            ' The Application in the argument array is the caller's own instance, so it should not
            ' change until the completion event arrives.
            Me.InvokeAsync("DO_CreateApplication", New Object() {Application}, Me.DO_CreateApplicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_CreateApplicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_CreateApplicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DO_CreateApplicationCompleted(Me, New DO_CreateApplicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_DuplicateApplication", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DO_DuplicateApplication(ByVal ApplicationID As Integer) As Integer
            ' Only the source ID goes out. The returned Integer is whatever the service reports,
            ' and the proxy does not check it.
            Dim results() As Object = Me.Invoke("DO_DuplicateApplication", New Object() {ApplicationID})
            ' As with DO_CreateApplication, a Nothing reply would read as 0 here.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DO_DuplicateApplicationAsync(ByVal ApplicationID As Integer)
            Me.DO_DuplicateApplicationAsync(ApplicationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_DuplicateApplicationAsync(ByVal ApplicationID As Integer, ByVal userState As Object)
            If (Me.DO_DuplicateApplicationOperationCompleted Is Nothing) Then
                Me.DO_DuplicateApplicationOperationCompleted = AddressOf Me.OnDO_DuplicateApplicationOperationCompleted
            End If
            ' Passing the source ID as userState lets a DO_DuplicateApplicationCompleted handler
            ' pair each returned Integer with its source.
            Me.InvokeAsync("DO_DuplicateApplication", New Object() {ApplicationID}, Me.DO_DuplicateApplicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_DuplicateApplicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_DuplicateApplicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DO_DuplicateApplicationCompleted(Me, New DO_DuplicateApplicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_DeleteApplication", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DO_DeleteApplication(ByVal ApplicationID As Integer)
            ' There is no return value, so a missing ID or a refusal can only reach the caller as
            ' a SoapException or WebException thrown from Invoke.
            Me.Invoke("DO_DeleteApplication", New Object() {ApplicationID})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_DeleteApplicationAsync(ByVal ApplicationID As Integer)
            Me.DO_DeleteApplicationAsync(ApplicationID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_DeleteApplicationAsync(ByVal ApplicationID As Integer, ByVal userState As Object)
            If (Me.DO_DeleteApplicationOperationCompleted Is Nothing) Then
                Me.DO_DeleteApplicationOperationCompleted = AddressOf Me.OnDO_DeleteApplicationOperationCompleted
            End If
            ' Any failure of the asynchronous delete is reported only through
            ' DO_DeleteApplicationCompleted's Error property.
            Me.InvokeAsync("DO_DeleteApplication", New Object() {ApplicationID}, Me.DO_DeleteApplicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_DeleteApplicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_DeleteApplicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This raises AsyncCompletedEventArgs because the operation returns nothing. An
                ' unhandled event here hides a failed delete.
                RaiseEvent DO_DeleteApplicationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_CreateSection", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DO_CreateSection(ByVal Section As Section) As Integer
            ' This sends a Section and returns an Integer from the service, following the same
            ' shape as DO_CreateApplication.
            Dim results() As Object = Me.Invoke("DO_CreateSection", New Object() {Section})
            ' A Nothing reply would become 0 under CType, so a zero result cannot be told apart
            ' from a missing one by type alone.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DO_CreateSectionAsync(ByVal Section As Section)
            Me.DO_CreateSectionAsync(Section, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_CreateSectionAsync(ByVal Section As Section, ByVal userState As Object)
            If (Me.DO_CreateSectionOperationCompleted Is Nothing) Then
                Me.DO_CreateSectionOperationCompleted = AddressOf Me.OnDO_CreateSectionOperationCompleted
            End If
            ' The Section object is serialized when the request is sent, so changes made before
            ' then may still be included.
            Me.InvokeAsync("DO_CreateSection", New Object() {Section}, Me.DO_CreateSectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_CreateSectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_CreateSectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DO_CreateSectionCompleted(Me, New DO_CreateSectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_DeleteSection", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DO_DeleteSection(ByVal SectionID As Integer)
            ' This is a single boxed Integer argument with no reply value, so errors arrive only
            ' as exceptions.
            Me.Invoke("DO_DeleteSection", New Object() {SectionID})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_DeleteSectionAsync(ByVal SectionID As Integer)
            Me.DO_DeleteSectionAsync(SectionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_DeleteSectionAsync(ByVal SectionID As Integer, ByVal userState As Object)
            If (Me.DO_DeleteSectionOperationCompleted Is Nothing) Then
                Me.DO_DeleteSectionOperationCompleted = AddressOf Me.OnDO_DeleteSectionOperationCompleted
            End If
            ' The outcome arrives through DO_DeleteSectionCompleted, whose arguments carry no
            ' result.
            Me.InvokeAsync("DO_DeleteSection", New Object() {SectionID}, Me.DO_DeleteSectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_DeleteSectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_DeleteSectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DO_DeleteSectionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_SectionIDByName", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SectionIDByName(ByVal SectionName As String) As Integer
            ' This looks up a section by its name string; the name is sent as given, with no
            ' trimming or case folding in the proxy.
            Dim results() As Object = Me.Invoke("GET_SectionIDByName", New Object() {SectionName})
            ' An Integer reply that arrives as Nothing would read as 0 after CType.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionIDByNameAsync(ByVal SectionName As String)
            Me.GET_SectionIDByNameAsync(SectionName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionIDByNameAsync(ByVal SectionName As String, ByVal userState As Object)
            If (Me.GET_SectionIDByNameOperationCompleted Is Nothing) Then
                Me.GET_SectionIDByNameOperationCompleted = AddressOf Me.OnGET_SectionIDByNameOperationCompleted
            End If
            ' SectionName is captured in the argument array now, while the request is written
            ' later.
            Me.InvokeAsync("GET_SectionIDByName", New Object() {SectionName}, Me.GET_SectionIDByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionIDByNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionIDByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionIDByNameCompleted(Me, New GET_SectionIDByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_SectionByName", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SectionByName(ByVal SectionName As String) As Section
            ' This uses the same name argument as GET_SectionIDByName but returns the whole
            ' Section object deserialized from the reply.
            Dim results() As Object = Me.Invoke("GET_SectionByName", New Object() {SectionName})
            ' A Nothing reply passes through the cast unchanged, so callers should check for
            ' Nothing before using the Section.
            Return CType(results(0),Section)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionByNameAsync(ByVal SectionName As String)
            Me.GET_SectionByNameAsync(SectionName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionByNameAsync(ByVal SectionName As String, ByVal userState As Object)
            If (Me.GET_SectionByNameOperationCompleted Is Nothing) Then
                Me.GET_SectionByNameOperationCompleted = AddressOf Me.OnGET_SectionByNameOperationCompleted
            End If
            Me.InvokeAsync("GET_SectionByName", New Object() {SectionName}, Me.GET_SectionByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionByNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionByNameCompleted(Me, New GET_SectionByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_SectionExists", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SectionExists(ByVal SectionName As String) As Boolean
            ' This returns the service's Boolean answer for the given name. Each check is a
            ' separate round trip, so the answer can change between a check and a later create or
            ' lookup.
            Dim results() As Object = Me.Invoke("GET_SectionExists", New Object() {SectionName})
            ' A Nothing in results(0) would become False, which looks the same as "does not
            ' exist".
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionExistsAsync(ByVal SectionName As String)
            Me.GET_SectionExistsAsync(SectionName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionExistsAsync(ByVal SectionName As String, ByVal userState As Object)
            If (Me.GET_SectionExistsOperationCompleted Is Nothing) Then
                Me.GET_SectionExistsOperationCompleted = AddressOf Me.OnGET_SectionExistsOperationCompleted
            End If
            ' The asynchronous form carries the same single-name argument array as the synchronous
            ' call.
            Me.InvokeAsync("GET_SectionExists", New Object() {SectionName}, Me.GET_SectionExistsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionExistsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionExistsCompleted(Me, New GET_SectionExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/DO_InitiateSection", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DO_InitiateSection() As Section
            ' This is a parameterless request that returns a Section from the service, in the same
            ' pattern as DO_InitiateApplication.
            Dim results() As Object = Me.Invoke("DO_InitiateSection", New Object(-1) {})
            ' The cast accepts a Section or Nothing and throws for anything else.
            Return CType(results(0),Section)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DO_InitiateSectionAsync()
            Me.DO_InitiateSectionAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DO_InitiateSectionAsync(ByVal userState As Object)
            If (Me.DO_InitiateSectionOperationCompleted Is Nothing) Then
                Me.DO_InitiateSectionOperationCompleted = AddressOf Me.OnDO_InitiateSectionOperationCompleted
            End If
            ' The reply arrives only through DO_InitiateSectionCompleted.
            Me.InvokeAsync("DO_InitiateSection", New Object(-1) {}, Me.DO_InitiateSectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnDO_InitiateSectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.DO_InitiateSectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DO_InitiateSectionCompleted(Me, New DO_InitiateSectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_SectionByID", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SectionByID(ByVal SectionID As Integer) As Section
            ' This looks a section up by integer ID. The boxed ID's element name comes from the
            ' parameter name SectionID.
            Dim results() As Object = Me.Invoke("GET_SectionByID", New Object() {SectionID})
            ' The cast matches GET_SectionByName's, so the same handling code can take either
            ' lookup's result.
            Return CType(results(0),Section)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionByIDAsync(ByVal SectionID As Integer)
            Me.GET_SectionByIDAsync(SectionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionByIDAsync(ByVal SectionID As Integer, ByVal userState As Object)
            If (Me.GET_SectionByIDOperationCompleted Is Nothing) Then
                Me.GET_SectionByIDOperationCompleted = AddressOf Me.OnGET_SectionByIDOperationCompleted
            End If
            ' Passing SectionID as userState is one way to pair replies with requests when several
            ' lookups are in flight.
            Me.InvokeAsync("GET_SectionByID", New Object() {SectionID}, Me.GET_SectionByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionByIDCompleted(Me, New GET_SectionByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_SectionImages", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SectionImages() As String()
            ' The request is empty; the reply is an array of strings.
            Dim results() As Object = Me.Invoke("GET_SectionImages", New Object(-1) {})
            ' The cast keeps the array exactly as deserialized. It may be Nothing as well as
            ' empty, so callers should check both before indexing.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionImagesAsync()
            Me.GET_SectionImagesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionImagesAsync(ByVal userState As Object)
            If (Me.GET_SectionImagesOperationCompleted Is Nothing) Then
                Me.GET_SectionImagesOperationCompleted = AddressOf Me.OnGET_SectionImagesOperationCompleted
            End If
            ' Since the request takes no parameters, userState is the only thing that
            ' distinguishes one pending call from another.
            Me.InvokeAsync("GET_SectionImages", New Object(-1) {}, Me.GET_SectionImagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionImagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionImagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionImagesCompleted(Me, New GET_SectionImagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_SectionImage", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SectionImage(ByVal FileName As String) As String
            ' The file name goes out as the single argument and a single string comes back. The
            ' proxy neither validates nor alters the name.
            Dim results() As Object = Me.Invoke("GET_SectionImage", New Object() {FileName})
            ' A Nothing result stays Nothing, so callers must handle it before decoding or
            ' displaying the string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionImageAsync(ByVal FileName As String)
            Me.GET_SectionImageAsync(FileName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionImageAsync(ByVal FileName As String, ByVal userState As Object)
            If (Me.GET_SectionImageOperationCompleted Is Nothing) Then
                Me.GET_SectionImageOperationCompleted = AddressOf Me.OnGET_SectionImageOperationCompleted
            End If
            ' FileName is copied into the argument array now, so the caller may reuse its variable
            ' straight away.
            Me.InvokeAsync("GET_SectionImage", New Object() {FileName}, Me.GET_SectionImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionImageCompleted(Me, New GET_SectionImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_CoverImage", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_CoverImage() As String
            ' This is a parameterless request whose string reply is returned as is, with no
            ' decoding in the proxy.
            Dim results() As Object = Me.Invoke("GET_CoverImage", New Object(-1) {})
            ' CType from a Nothing element gives Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_CoverImageAsync()
            Me.GET_CoverImageAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_CoverImageAsync(ByVal userState As Object)
            If (Me.GET_CoverImageOperationCompleted Is Nothing) Then
                Me.GET_CoverImageOperationCompleted = AddressOf Me.OnGET_CoverImageOperationCompleted
            End If
            ' The reply is delivered through GET_CoverImageCompleted with the raw Results array.
            Me.InvokeAsync("GET_CoverImage", New Object(-1) {}, Me.GET_CoverImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_CoverImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_CoverImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_CoverImageCompleted(Me, New GET_CoverImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/SET_CoverImage", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SET_CoverImage(ByVal Base64Image As String)
            ' The string is sent exactly as passed. The proxy does no Base64 encoding or checking,
            ' so the caller must supply text in the form the service expects.
            Me.Invoke("SET_CoverImage", New Object() {Base64Image})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_CoverImageAsync(ByVal Base64Image As String)
            Me.SET_CoverImageAsync(Base64Image, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_CoverImageAsync(ByVal Base64Image As String, ByVal userState As Object)
            If (Me.SET_CoverImageOperationCompleted Is Nothing) Then
                Me.SET_CoverImageOperationCompleted = AddressOf Me.OnSET_CoverImageOperationCompleted
            End If
            ' This call can carry a large payload, and the asynchronous form keeps the caller's
            ' thread free while it uploads.
            Me.InvokeAsync("SET_CoverImage", New Object() {Base64Image}, Me.SET_CoverImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSET_CoverImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SET_CoverImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The void operation raises AsyncCompletedEventArgs, so a failed upload is visible
                ' only in Error.
                RaiseEvent SET_CoverImageCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_Sections", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_Sections() As Section()
            ' This is an empty request returning an array of Section objects.
            Dim results() As Object = Me.Invoke("GET_Sections", New Object(-1) {})
            ' The cast gives back the deserialized array or Nothing. An empty array and Nothing
            ' are distinct results that callers should both handle.
            Return CType(results(0),Section())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionsAsync()
            Me.GET_SectionsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionsAsync(ByVal userState As Object)
            If (Me.GET_SectionsOperationCompleted Is Nothing) Then
                Me.GET_SectionsOperationCompleted = AddressOf Me.OnGET_SectionsOperationCompleted
            End If
            ' Like the other parameterless operations, this passes an empty argument array and the
            ' caller's state.
            Me.InvokeAsync("GET_Sections", New Object(-1) {}, Me.GET_SectionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionsCompleted(Me, New GET_SectionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/GET_SectionIsInUse", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_SectionIsInUse(ByVal SectionID As Integer) As Boolean
            ' This sends one boxed ID and receives a Boolean. It is a separate request from
            ' DO_DeleteSection, so the answer can be stale by the time a delete runs.
            Dim results() As Object = Me.Invoke("GET_SectionIsInUse", New Object() {SectionID})
            ' A Nothing reply would become False under CType, which reads as "not in use".
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_SectionIsInUseAsync(ByVal SectionID As Integer)
            Me.GET_SectionIsInUseAsync(SectionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_SectionIsInUseAsync(ByVal SectionID As Integer, ByVal userState As Object)
            If (Me.GET_SectionIsInUseOperationCompleted Is Nothing) Then
                Me.GET_SectionIsInUseOperationCompleted = AddressOf Me.OnGET_SectionIsInUseOperationCompleted
            End If
            ' The answer arrives in GET_SectionIsInUseCompleted's typed arguments together with
            ' the state passed here.
            Me.InvokeAsync("GET_SectionIsInUse", New Object() {SectionID}, Me.GET_SectionIsInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_SectionIsInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.GET_SectionIsInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GET_SectionIsInUseCompleted(Me, New GET_SectionIsInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://calsanex-solutions.com/SET_Section", RequestNamespace:="http://calsanex-solutions.com/", ResponseNamespace:="http://calsanex-solutions.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SET_Section(ByVal Section As Section)
            ' This sends the whole Section for the service to store; with no reply value, only an
            ' exception signals failure.
            Me.Invoke("SET_Section", New Object() {Section})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_SectionAsync(ByVal Section As Section)
            Me.SET_SectionAsync(Section, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SET_SectionAsync(ByVal Section As Section, ByVal userState As Object)
            If (Me.SET_SectionOperationCompleted Is Nothing) Then
                Me.SET_SectionOperationCompleted = AddressOf Me.OnSET_SectionOperationCompleted
            End If
            ' The Section object should stay unchanged until SET_SectionCompleted fires, because
            ' it is serialized when the request is written.
            Me.InvokeAsync("SET_Section", New Object() {Section}, Me.SET_SectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSET_SectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SET_SectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This is the last void completion; like the others, it raises plain
                ' AsyncCompletedEventArgs without Results.
                RaiseEvent SET_SectionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This forwards to the base class. To cancel a specific call, pass the same object
            ' that was given as userState to its ...Async overload. The cancelled call's
            ' completion callback copies the base class's Cancelled flag into the event it raises.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This decides whether a URL points at a localhost service on an unprivileged port. The
        ''' constructor and the Url setter use it to choose whether to turn default credentials on
        ''' or off automatically.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL is reported as not local instead of being passed to the Uri
            ' constructor, which rejects Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes this constructor throw UriFormatException. It
            ' is not caught here, so it reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every URL that fails either test ends up here, including remote hosts on high ports.
            Return false
        End Function
    End Class
    
End Namespace
