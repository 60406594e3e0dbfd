Option Strict Off
Option Explicit On

Namespace XIALinksService

    ' The service's enums, as the server (004) and System.Diagnostics declare them.

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum LicenseType
        Trial
        Full
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum ProductLine
        None
        XIAAutomation
        XIALinks
        XIAConfiguration
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum CoverageType
        None
        Any
        MachineName
        DomainName
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum ApplicationTargetType
        ActiveDirectoryUserGroup
        MachineName
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum ApplicationTargetAction
        Allow
        Deny
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum ApplicationType
        StandardFileOrApplication
        Directory
        WebSite
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum ArchitectureType
        Any
        x86
        x64
    End Enum

    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")> _
    Public Enum ProcessWindowStyle
        Normal
        Hidden
        Minimized
        Maximized
    End Enum

    ' Completion delegates of the proxy's asynchronous calls.

    Public Delegate Sub WhoAmICompletedEventHandler(ByVal sender As Object, ByVal e As WhoAmICompletedEventArgs)
    Public Delegate Sub GET_MyMachineNameCompletedEventHandler(ByVal sender As Object, ByVal e As GET_MyMachineNameCompletedEventArgs)
    Public Delegate Sub GET_IsAuthenticatedCompletedEventHandler(ByVal sender As Object, ByVal e As GET_IsAuthenticatedCompletedEventArgs)
    Public Delegate Sub GET_IsLicencedCompletedEventHandler(ByVal sender As Object, ByVal e As GET_IsLicencedCompletedEventArgs)
    Public Delegate Sub GET_LicenceCheckDateCompletedEventHandler(ByVal sender As Object, ByVal e As GET_LicenceCheckDateCompletedEventArgs)
    Public Delegate Sub GET_LicenceCompletedEventHandler(ByVal sender As Object, ByVal e As GET_LicenceCompletedEventArgs)
    Public Delegate Sub DO_UploadLicenceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub GET_ISXIAAdminCompletedEventHandler(ByVal sender As Object, ByVal e As GET_ISXIAAdminCompletedEventArgs)
    Public Delegate Sub GET_HomePageSettingsCompletedEventHandler(ByVal sender As Object, ByVal e As GET_HomePageSettingsCompletedEventArgs)
    Public Delegate Sub SET_HomePageSettingsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub GET_MyApplicationsCompletedEventHandler(ByVal sender As Object, ByVal e As GET_MyApplicationsCompletedEventArgs)
    Public Delegate Sub GET_MyApplicationsExCompletedEventHandler(ByVal sender As Object, ByVal e As GET_MyApplicationsExCompletedEventArgs)
    Public Delegate Sub GET_ApplicationByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GET_ApplicationByIDCompletedEventArgs)
    Public Delegate Sub SET_ApplicationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub DO_InitiateApplicationCompletedEventHandler(ByVal sender As Object, ByVal e As DO_InitiateApplicationCompletedEventArgs)
    Public Delegate Sub DO_InitiateApplicationTargetCompletedEventHandler(ByVal sender As Object, ByVal e As DO_InitiateApplicationTargetCompletedEventArgs)
    Public Delegate Sub DO_CreateApplicationCompletedEventHandler(ByVal sender As Object, ByVal e As DO_CreateApplicationCompletedEventArgs)
    Public Delegate Sub DO_DuplicateApplicationCompletedEventHandler(ByVal sender As Object, ByVal e As DO_DuplicateApplicationCompletedEventArgs)
    Public Delegate Sub DO_DeleteApplicationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub DO_CreateSectionCompletedEventHandler(ByVal sender As Object, ByVal e As DO_CreateSectionCompletedEventArgs)
    Public Delegate Sub DO_DeleteSectionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub GET_SectionIDByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionIDByNameCompletedEventArgs)
    Public Delegate Sub GET_SectionByNameCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionByNameCompletedEventArgs)
    Public Delegate Sub GET_SectionExistsCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionExistsCompletedEventArgs)
    Public Delegate Sub DO_InitiateSectionCompletedEventHandler(ByVal sender As Object, ByVal e As DO_InitiateSectionCompletedEventArgs)
    Public Delegate Sub GET_SectionByIDCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionByIDCompletedEventArgs)
    Public Delegate Sub GET_SectionImagesCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionImagesCompletedEventArgs)
    Public Delegate Sub GET_SectionImageCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionImageCompletedEventArgs)
    Public Delegate Sub GET_CoverImageCompletedEventHandler(ByVal sender As Object, ByVal e As GET_CoverImageCompletedEventArgs)
    Public Delegate Sub SET_CoverImageCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    Public Delegate Sub GET_SectionsCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionsCompletedEventArgs)
    Public Delegate Sub GET_SectionIsInUseCompletedEventHandler(ByVal sender As Object, ByVal e As GET_SectionIsInUseCompletedEventArgs)
    Public Delegate Sub SET_SectionCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    ''' <summary>Result of an asynchronous GET_SectionImages call.</summary>
    Public Class GET_SectionImagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String())
            End Get
        End Property
    End Class

    ''' <summary>Result of an asynchronous GET_SectionImage call.</summary>
    Public Class GET_SectionImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>Result of an asynchronous GET_CoverImage call.</summary>
    Public Class GET_CoverImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>Result of an asynchronous GET_Sections call.</summary>
    Public Class GET_SectionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Section()
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Section())
            End Get
        End Property
    End Class

    ''' <summary>Result of an asynchronous GET_SectionIsInUse call.</summary>
    Public Class GET_SectionIsInUseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

End Namespace
