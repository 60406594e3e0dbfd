Option Strict On
Option Explicit On


Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")> _
    Friend Class Common

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("XIALinks.Common", GetType(Common).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '<summary>
        '  Looks up a localized string similar to All Applications.
        '</summary>
        Friend Shared ReadOnly Property AllApplications() As String
            Get
                Return ResourceManager.GetString("AllApplications", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to All applications that you are licensed to use, but do not have on any menus..
        '</summary>
        Friend Shared ReadOnly Property AllApplicationsDescription() As String
            Get
                Return ResourceManager.GetString("AllApplicationsDescription", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to Application not found locally or on network..
        '</summary>
        Friend Shared ReadOnly Property ApplicationNotFound() As String
            Get
                Return ResourceManager.GetString("ApplicationNotFound", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to The application {0} could not be started: an error occurred..
        '</summary>
        Friend Shared ReadOnly Property CouldNotStartApplication() As String
            Get
                Return ResourceManager.GetString("CouldNotStartApplication", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to An error occurred while dragging the application: {0}.
        '</summary>
        Friend Shared ReadOnly Property ErrorDraggingApplication() As String
            Get
                Return ResourceManager.GetString("ErrorDraggingApplication", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to Error saving client installation data.
        '</summary>
        Friend Shared ReadOnly Property ErrorSavingOfflineData() As String
            Get
                Return ResourceManager.GetString("ErrorSavingOfflineData", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to An error occurred while starting the repair tool: {0}.
        '</summary>
        Friend Shared ReadOnly Property ErrorStartingRepair() As String
            Get
                Return ResourceManager.GetString("ErrorStartingRepair", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to My Applications.
        '</summary>
        Friend Shared ReadOnly Property MyApplications() As String
            Get
                Return ResourceManager.GetString("MyApplications", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to Settings disabled when offline..
        '</summary>
        Friend Shared ReadOnly Property OfflineDisabled() As String
            Get
                Return ResourceManager.GetString("OfflineDisabled", resourceCulture)
            End Get
        End Property

        '<summary>
        '  Looks up a localized string similar to Saving client installation data.
        '</summary>
        Friend Shared ReadOnly Property SavingOfflineData() As String
            Get
                Return ResourceManager.GetString("SavingOfflineData", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
