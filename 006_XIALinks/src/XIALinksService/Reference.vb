' Defines the data shapes exchanged with an XML web service, plus the argument objects that return
' the results of its asynchronous calls to callers. Each data class keeps its values in private
' fields behind public read/write properties, which XmlSerializer uses to read and write elements
' in the namespace set by XmlTypeAttribute. The classes nest into larger messages: LicenseFile
' holds License items, Application pairs ApplicationTarget items with a ClientApplication,
' ClientApplication holds ApplicationNetworks and ClientRequirements, and MyApplications lists
' ClientApplication and Section items. Each class deriving from AsyncCompletedEventArgs stores the
' results array it was built with. Its Result property first rethrows any recorded error or
' cancellation, then converts element zero to the expected type. No data class validates or
' transforms its values, so whatever is set or deserialized comes back unchanged.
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
    ''' A customer name plus an array of License entries. XmlSerializer needs a public parameterless
    ''' constructor, and VB supplies one implicitly because none is declared; adding a constructor
    ''' with parameters would also require declaring the parameterless one. Serializable lets
    ''' runtime formatters copy the private fields directly, while XmlSerializer goes only through
    ''' the public properties.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class LicenseFile
        
        ''' <summary>
        ''' Nothing until set. XmlSerializer leaves a Nothing string out of the XML, and on reading,
        ''' a missing element leaves the field Nothing.
        ''' </summary>
        Private customerNameField As String
        
        ''' <summary>
        ''' The array reference is stored and returned as is, so a caller that changes an element of
        ''' the returned array also changes this object. Nothing and an empty array both mean no
        ''' licences, but only the empty array is written as an empty wrapper element.
        ''' </summary>
        Private licensesField() As License
        
        ''' <summary>
        ''' The accessors copy the reference and nothing more. Assigning Nothing is accepted and
        ''' drops the element from the serialized output.
        ''' </summary>
        Public Property CustomerName() As String
            Get
                Return Me.customerNameField
            End Get
            Set
                Me.customerNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property name, and each item is written as a child
        ''' element named after its type, License. Renaming the property or the class changes the
        ''' XML, so the other side no longer matches it.
        ''' </summary>
        Public Property Licenses() As License()
            Get
                Return Me.licensesField
            End Get
            Set
                Me.licensesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One licence entry whose values are only stored. Nothing here compares dates or versions, so
    ''' LicenseValid and LicenseMessage hold whatever the sender put in them rather than anything
    ''' computed locally.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class License
        
        ''' <summary>
        ''' Date is a value type, so an unset or absent GeneratedDate reads as Date.MinValue, not
        ''' Nothing. Code that tests for a missing date has to compare against that value.
        ''' </summary>
        Private generatedDateField As Date
        
        ''' <summary>
        ''' Also Date.MinValue when absent. The text XmlSerializer writes for a Date depends on the
        ''' value's Kind, so a local value and a UTC value with the same clock reading are written
        ''' differently.
        ''' </summary>
        Private expiryDateField As Date
        
        Private licenseTypeField As LicenseType
        
        Private productLineField As ProductLine
        
        Private coverageTypeField As CoverageType
        
        ''' <summary>
        ''' Stored as free text with no parsing or checks, so its format is entirely up to the code
        ''' that reads it.
        ''' </summary>
        Private coverageValueField As String
        
        ''' <summary>
        ''' MaxMajorVersion and MaxMinorVersion default to 0 when absent from the XML and have no
        ''' range check, so negative values pass through unchanged.
        ''' </summary>
        Private maxMajorVersionField As Integer
        
        Private maxMinorVersionField As Integer
        
        ''' <summary>
        ''' With a Boolean default of False, an entry whose LicenseValid element is missing reads as
        ''' not valid.
        ''' </summary>
        Private licenseValidField As Boolean
        
        Private licenseMessageField As String
        
        Public Property GeneratedDate() As Date
            Get
                Return Me.generatedDateField
            End Get
            Set
                Me.generatedDateField = value
            End Set
        End Property
        
        Public Property ExpiryDate() As Date
            Get
                Return Me.expiryDateField
            End Get
            Set
                Me.expiryDateField = value
            End Set
        End Property
        
        Public Property LicenseType() As LicenseType
            Get
                Return Me.licenseTypeField
            End Get
            Set
                Me.licenseTypeField = value
            End Set
        End Property
        
        Public Property ProductLine() As ProductLine
            Get
                Return Me.productLineField
            End Get
            Set
                Me.productLineField = value
            End Set
        End Property
        
        Public Property CoverageType() As CoverageType
            Get
                Return Me.coverageTypeField
            End Get
            Set
                Me.coverageTypeField = value
            End Set
        End Property
        
        Public Property CoverageValue() As String
            Get
                Return Me.coverageValueField
            End Get
            Set
                Me.coverageValueField = value
            End Set
        End Property
        
        Public Property MaxMajorVersion() As Integer
            Get
                Return Me.maxMajorVersionField
            End Get
            Set
                Me.maxMajorVersionField = value
            End Set
        End Property
        
        Public Property MaxMinorVersion() As Integer
            Get
                Return Me.maxMinorVersionField
            End Get
            Set
                Me.maxMinorVersionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter accepts any value; no rule ties it to ExpiryDate or any other member of this
        ''' class.
        ''' </summary>
        Public Property LicenseValid() As Boolean
            Get
                Return Me.licenseValidField
            End Get
            Set
                Me.licenseValidField = value
            End Set
        End Property
        
        Public Property LicenseMessage() As String
            Get
                Return Me.licenseMessageField
            End Get
            Set
                Me.licenseMessageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds three values for one target: a path string, a target type and an action. Application
    ''' carries an array of these.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class ApplicationTarget
        
        ''' <summary>
        ''' Kept as plain text; nothing here checks that the path exists or is well formed.
        ''' </summary>
        Private pathField As String
        
        Private applicationTargetTypeField As ApplicationTargetType
        
        Private actionField As ApplicationTargetAction
        
        Public Property Path() As String
            Get
                Return Me.pathField
            End Get
            Set
                Me.pathField = value
            End Set
        End Property
        
        Public Property ApplicationTargetType() As ApplicationTargetType
            Get
                Return Me.applicationTargetTypeField
            End Get
            Set
                Me.applicationTargetTypeField = value
            End Set
        End Property
        
        Public Property Action() As ApplicationTargetAction
            Get
                Return Me.actionField
            End Get
            Set
                Me.actionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups a ClientApplication with its ApplicationTarget list. Both members start as Nothing,
    ''' so callers have to check each before use, for example when a reply carries no targets.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class Application
        
        ''' <summary>
        ''' Held by reference like the other arrays in this file. XmlSerializer writes each item as
        ''' an ApplicationTarget child element inside a wrapper named after the property.
        ''' </summary>
        Private applicationTargetsField() As ApplicationTarget
        
        Private clientApplicationField As ClientApplication
        
        Public Property ApplicationTargets() As ApplicationTarget()
            Get
                Return Me.applicationTargetsField
            End Get
            Set
                Me.applicationTargetsField = value
            End Set
        End Property
        
        Public Property ClientApplication() As ClientApplication
            Get
                Return Me.clientApplicationField
            End Get
            Set
                Me.clientApplicationField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the settings for one application, including nested ApplicationNetworks and
    ''' ClientRequirements objects and two String arrays. Each property only reads or writes its
    ''' field, so the object carries no logic and holds whatever the last setter or the deserializer
    ''' gave it.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class ClientApplication
        
        Private enableDragAndDropToClientField As Boolean
        
        ''' <summary>
        ''' Defaults to 0 when not set. No check rejects zero, negative or duplicate IDs, so
        ''' uniqueness depends entirely on what the sender supplies.
        ''' </summary>
        Private applicationIDField As Integer
        
        Private applicationNameField As String
        
        Private applicationDescriptionField As String
        
        Private checkApplicationExistsField As Boolean
        
        ''' <summary>
        ''' XmlSerializer matches elements by this exact property name, AdditonalRequiredFile.
        ''' Renaming the property in any way stops the value being read from, or written to, the
        ''' element the sender uses.
        ''' </summary>
        Private additonalRequiredFileField As String
        
        ''' <summary>
        ''' ProcessWindowStyle is the System.Diagnostics enumeration, and its zero member is Normal,
        ''' so an unset value reads as Normal. XmlSerializer writes the value by member name, such
        ''' as Hidden or Maximized.
        ''' </summary>
        Private windowStyleField As ProcessWindowStyle
        
        ''' <summary>
        ''' The path strings keep the order they were given in. XmlSerializer writes each as a child
        ''' element named string; a Nothing array is left out, while an empty array becomes an empty
        ''' wrapper.
        ''' </summary>
        Private possibleApplicationPathsField() As String
        
        Private workingDirectoryField As String
        
        Private commandLineParametersField As String
        
        Private extractIconField As Boolean
        
        Private specificIconPathField As String
        
        ''' <summary>
        ''' Defaults to 0 and accepts any Integer, including negatives. Nothing here links it to
        ''' ExtractIcon or SpecificIconPath.
        ''' </summary>
        Private iconIndexField As Integer
        
        ''' <summary>
        ''' Only an Integer, with no reference to a Section object. Matching it against
        ''' Section.SectionID is left to whoever reads both.
        ''' </summary>
        Private sectionIDField As Integer
        
        Private elevateField As Boolean
        
        ''' <summary>
        ''' ApplicationLocated and ApplicationLocationPath are stored independently, so nothing here
        ''' prevents a True flag with a Nothing path, or a path with a False flag.
        ''' </summary>
        Private applicationLocatedField As Boolean
        
        Private applicationLocationPathField As String
        
        Private webSiteURLField As String
        
        Private directoryPathField As String
        
        Private typeField As ApplicationType
        
        Private applicationEnabledField As Boolean
        
        ''' <summary>
        ''' A plain flag that affects no other member here; setting it True does not clear or hide
        ''' anything by itself.
        ''' </summary>
        Private hasBeenDeletedField As Boolean
        
        Private showOnHomePageField As Boolean
        
        Private repairEnabledField As Boolean
        
        Private repairPathField As String
        
        Private repairParametersField As String
        
        ''' <summary>
        ''' Like PossibleApplicationPaths, this array is returned by reference. Copy it before
        ''' changing it if the received object has to stay as it arrived.
        ''' </summary>
        Private repairUsersField() As String
        
        ''' <summary>
        ''' A nested object that starts as Nothing. It is serialized as an element with its own
        ''' children, and left out entirely when Nothing.
        ''' </summary>
        Private applicationNetworksField As ApplicationNetworks
        
        ''' <summary>
        ''' Also Nothing until assigned or deserialized, so reading Requirements.Architecture
        ''' without a check can throw NullReferenceException.
        ''' </summary>
        Private requirementsField As ClientRequirements
        
        Public Property EnableDragAndDropToClient() As Boolean
            Get
                Return Me.enableDragAndDropToClientField
            End Get
            Set
                Me.enableDragAndDropToClientField = value
            End Set
        End Property
        
        Public Property ApplicationID() As Integer
            Get
                Return Me.applicationIDField
            End Get
            Set
                Me.applicationIDField = value
            End Set
        End Property
        
        Public Property ApplicationName() As String
            Get
                Return Me.applicationNameField
            End Get
            Set
                Me.applicationNameField = value
            End Set
        End Property
        
        Public Property ApplicationDescription() As String
            Get
                Return Me.applicationDescriptionField
            End Get
            Set
                Me.applicationDescriptionField = value
            End Set
        End Property
        
        Public Property CheckApplicationExists() As Boolean
            Get
                Return Me.checkApplicationExistsField
            End Get
            Set
                Me.checkApplicationExistsField = value
            End Set
        End Property
        
        Public Property AdditonalRequiredFile() As String
            Get
                Return Me.additonalRequiredFileField
            End Get
            Set
                Me.additonalRequiredFileField = value
            End Set
        End Property
        
        Public Property WindowStyle() As ProcessWindowStyle
            Get
                Return Me.windowStyleField
            End Get
            Set
                Me.windowStyleField = value
            End Set
        End Property
        
        Public Property PossibleApplicationPaths() As String()
            Get
                ' Returns the stored array itself, not a copy.
                Return Me.possibleApplicationPathsField
            End Get
            Set
                Me.possibleApplicationPathsField = value
            End Set
        End Property
        
        Public Property WorkingDirectory() As String
            Get
                Return Me.workingDirectoryField
            End Get
            Set
                Me.workingDirectoryField = value
            End Set
        End Property
        
        Public Property CommandLineParameters() As String
            Get
                Return Me.commandLineParametersField
            End Get
            Set
                Me.commandLineParametersField = value
            End Set
        End Property
        
        Public Property ExtractIcon() As Boolean
            Get
                Return Me.extractIconField
            End Get
            Set
                Me.extractIconField = value
            End Set
        End Property
        
        Public Property SpecificIconPath() As String
            Get
                Return Me.specificIconPathField
            End Get
            Set
                Me.specificIconPathField = value
            End Set
        End Property
        
        Public Property IconIndex() As Integer
            Get
                Return Me.iconIndexField
            End Get
            Set
                Me.iconIndexField = value
            End Set
        End Property
        
        Public Property SectionID() As Integer
            Get
                Return Me.sectionIDField
            End Get
            Set
                Me.sectionIDField = value
            End Set
        End Property
        
        Public Property Elevate() As Boolean
            Get
                Return Me.elevateField
            End Get
            Set
                Me.elevateField = value
            End Set
        End Property
        
        Public Property ApplicationLocated() As Boolean
            Get
                Return Me.applicationLocatedField
            End Get
            Set
                Me.applicationLocatedField = value
            End Set
        End Property
        
        Public Property ApplicationLocationPath() As String
            Get
                Return Me.applicationLocationPathField
            End Get
            Set
                Me.applicationLocationPathField = value
            End Set
        End Property
        
        Public Property WebSiteURL() As String
            Get
                Return Me.webSiteURLField
            End Get
            Set
                Me.webSiteURLField = value
            End Set
        End Property
        
        Public Property DirectoryPath() As String
            Get
                Return Me.directoryPathField
            End Get
            Set
                Me.directoryPathField = value
            End Set
        End Property
        
        Public Property Type() As ApplicationType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property ApplicationEnabled() As Boolean
            Get
                Return Me.applicationEnabledField
            End Get
            Set
                Me.applicationEnabledField = value
            End Set
        End Property
        
        Public Property HasBeenDeleted() As Boolean
            Get
                Return Me.hasBeenDeletedField
            End Get
            Set
                Me.hasBeenDeletedField = value
            End Set
        End Property
        
        Public Property ShowOnHomePage() As Boolean
            Get
                Return Me.showOnHomePageField
            End Get
            Set
                Me.showOnHomePageField = value
            End Set
        End Property
        
        Public Property RepairEnabled() As Boolean
            Get
                Return Me.repairEnabledField
            End Get
            Set
                Me.repairEnabledField = value
            End Set
        End Property
        
        Public Property RepairPath() As String
            Get
                Return Me.repairPathField
            End Get
            Set
                Me.repairPathField = value
            End Set
        End Property
        
        Public Property RepairParameters() As String
            Get
                Return Me.repairParametersField
            End Get
            Set
                Me.repairParametersField = value
            End Set
        End Property
        
        Public Property RepairUsers() As String()
            Get
                Return Me.repairUsersField
            End Get
            Set
                Me.repairUsersField = value
            End Set
        End Property
        
        Public Property ApplicationNetworks() As ApplicationNetworks
            Get
                Return Me.applicationNetworksField
            End Get
            Set
                Me.applicationNetworksField = value
            End Set
        End Property
        
        Public Property Requirements() As ClientRequirements
            Get
                Return Me.requirementsField
            End Get
            Set
                Me.requirementsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Combines a flag with a list of NetworkAddress entries. The two are never checked against
    ''' each other, so AllowAllNetworks can be True while AllowedNetworks also holds items; how that
    ''' combination is read is left to the consumer.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class ApplicationNetworks
        
        Private allowAllNetworksField As Boolean
        
        ''' <summary>
        ''' Nothing until set. Each item is written as a NetworkAddress child element.
        ''' </summary>
        Private allowedNetworksField() As NetworkAddress
        
        Public Property AllowAllNetworks() As Boolean
            Get
                Return Me.allowAllNetworksField
            End Get
            Set
                Me.allowAllNetworksField = value
            End Set
        End Property
        
        Public Property AllowedNetworks() As NetworkAddress()
            Get
                Return Me.allowedNetworksField
            End Get
            Set
                Me.allowedNetworksField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Address and SubnetMask are kept as strings and not parsed as IP values. Malformed text, such
    ''' as an address with a part missing, is accepted and passed on unchanged.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class NetworkAddress
        
        Private addressField As String
        
        Private subnetMaskField As String
        
        Public Property Address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        Public Property SubnetMask() As String
            Get
                Return Me.subnetMaskField
            End Get
            Set
                Me.subnetMaskField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs an architecture value with a MeetsRequirements flag. The flag is stored, not computed
    ''' from Architecture, so it holds whatever was last assigned or received.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class ClientRequirements
        
        Private architectureField As ArchitectureType
        
        Private meetsRequirementsField As Boolean
        
        Public Property Architecture() As ArchitectureType
            Get
                Return Me.architectureField
            End Get
            Set
                Me.architectureField = value
            End Set
        End Property
        
        Public Property MeetsRequirements() As Boolean
            Get
                Return Me.meetsRequirementsField
            End Get
            Set
                Me.meetsRequirementsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One section record: name, ID, parent ID, description and image file name. ParentSectionID is
    ''' a bare Integer; nothing here checks that another Section carries that ID or that the links
    ''' form no cycle.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class Section
        
        Private sectionNameField As String
        
        Private sectionIDField As Integer
        
        ''' <summary>
        ''' Defaults to 0 when absent, the same as an unset SectionID, so a 0 alone cannot tell an
        ''' unset parent from a real ID of 0.
        ''' </summary>
        Private parentSectionIDField As Integer
        
        Private sectionDescriptionField As String
        
        ''' <summary>
        ''' A file name stored as text only; no file is opened or checked here.
        ''' </summary>
        Private sectionImageFileField As String
        
        Public Property SectionName() As String
            Get
                Return Me.sectionNameField
            End Get
            Set
                Me.sectionNameField = value
            End Set
        End Property
        
        Public Property SectionID() As Integer
            Get
                Return Me.sectionIDField
            End Get
            Set
                Me.sectionIDField = value
            End Set
        End Property
        
        Public Property ParentSectionID() As Integer
            Get
                Return Me.parentSectionIDField
            End Get
            Set
                Me.parentSectionIDField = value
            End Set
        End Property
        
        Public Property SectionDescription() As String
            Get
                Return Me.sectionDescriptionField
            End Get
            Set
                Me.sectionDescriptionField = value
            End Set
        End Property
        
        Public Property SectionImageFile() As String
            Get
                Return Me.sectionImageFileField
            End Get
            Set
                Me.sectionImageFileField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds two independent arrays, ClientApplication items and Section items. The only link
    ''' between them is the matching SectionID values, and that link is not enforced here.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class MyApplications
        
        Private applicationsField() As ClientApplication
        
        Private sectionsField() As Section
        
        Public Property Applications() As ClientApplication()
            Get
                Return Me.applicationsField
            End Get
            Set
                Me.applicationsField = value
            End Set
        End Property
        
        Public Property Sections() As Section()
            Get
                Return Me.sectionsField
            End Get
            Set
                Me.sectionsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Display settings held as plain values: text, flags and sizes. Each property only stores its
    ''' field.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://calsanex-solutions.com/")>  _
    Public Class HomePageSettings
        
        Private welcomeTitleField As String
        
        Private welcomeNotesField As String
        
        Private showAllApplicationsSectionField As Boolean
        
        Private showHelpField As Boolean
        
        Private titleBarTextField As String
        
        ''' <summary>
        ''' An Integer with no check that a Section with that ID exists; it is 0 when not set.
        ''' </summary>
        Private defaultSectionIDField As Integer
        
        Private allowViewMissingApplicationsField As Boolean
        
        ''' <summary>
        ''' SplitterWidth, Width and Height accept any Integer, including 0 and negatives, because
        ''' the setters store values with no range check; no clamping happens here.
        ''' </summary>
        Private splitterWidthField As Integer
        
        Private widthField As Integer
        
        Private heightField As Integer
        
        Private expandAllSectionsField As Boolean
        
        Public Property WelcomeTitle() As String
            Get
                Return Me.welcomeTitleField
            End Get
            Set
                Me.welcomeTitleField = value
            End Set
        End Property
        
        Public Property WelcomeNotes() As String
            Get
                Return Me.welcomeNotesField
            End Get
            Set
                Me.welcomeNotesField = value
            End Set
        End Property
        
        Public Property ShowAllApplicationsSection() As Boolean
            Get
                Return Me.showAllApplicationsSectionField
            End Get
            Set
                Me.showAllApplicationsSectionField = value
            End Set
        End Property
        
        Public Property ShowHelp() As Boolean
            Get
                Return Me.showHelpField
            End Get
            Set
                Me.showHelpField = value
            End Set
        End Property
        
        Public Property TitleBarText() As String
            Get
                Return Me.titleBarTextField
            End Get
            Set
                Me.titleBarTextField = value
            End Set
        End Property
        
        Public Property DefaultSectionID() As Integer
            Get
                Return Me.defaultSectionIDField
            End Get
            Set
                Me.defaultSectionIDField = value
            End Set
        End Property
        
        Public Property AllowViewMissingApplications() As Boolean
            Get
                Return Me.allowViewMissingApplicationsField
            End Get
            Set
                Me.allowViewMissingApplicationsField = value
            End Set
        End Property
        
        Public Property SplitterWidth() As Integer
            Get
                Return Me.splitterWidthField
            End Get
            Set
                Me.splitterWidthField = value
            End Set
        End Property
        
        Public Property Width() As Integer
            Get
                Return Me.widthField
            End Get
            Set
                Me.widthField = value
            End Set
        End Property
        
        Public Property Height() As Integer
            Get
                Return Me.heightField
            End Get
            Set
                Me.heightField = value
            End Set
        End Property
        
        Public Property ExpandAllSections() As Boolean
            Get
                Return Me.expandAllSectionsField
            End Get
            Set
                Me.expandAllSectionsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous WhoAmI call. The constructor is Friend, so only code
    ''' in this assembly creates it, passing the raw results array along with the error,
    ''' cancellation flag and caller state that AsyncCompletedEventArgs exposes as Error, Cancelled
    ''' and UserState.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WhoAmICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results array, kept by reference. Only element 0 is read, so any further
        ''' elements are ignored.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor records the three values that RaiseExceptionIfNecessary checks
            ' later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the cast when the call failed or was cancelled. A non-Nothing
                ' Error is rethrown wrapped in a TargetInvocationException, and Cancelled set to
                ' True gives an InvalidOperationException; without this check, a failed call would
                ' go straight to reading element 0.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String uses the VB runtime conversion, so a non-string
                ' element such as the Integer 5 becomes the text 5, and a Nothing element returns
                ' Nothing. A Nothing results array throws NullReferenceException here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern for GET_MyMachineName completions: Result rethrows any stored error or
    ''' cancellation, then reads element 0 as a String.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_MyMachineNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing is cached, so every read of Result repeats both the check and the
                ' conversion.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Boolean result, for GET_IsAuthenticated completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_IsAuthenticatedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to Boolean uses the VB runtime conversion: a Nothing element yields False,
                ' the string True converts to True, and a number converts as nonzero meaning True.
                ' A missing value therefore reads as False instead of throwing.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Boolean result, for GET_IsLicenced completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_IsLicencedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Because a Nothing element converts to False, a reply with no value reads the
                ' same as a negative answer; only Error and Cancelled make this property throw.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Date result, for GET_LicenceCheckDate completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_LicenceCheckDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to Date turns a Nothing element into Date.MinValue and parses a String
                ' element by the current culture's rules, so the same text can give different
                ' dates on machines with different settings. An element of an unconvertible type,
                ' such as a Boolean, throws InvalidCastException.
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a LicenseFile result, for GET_Licence completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_LicenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As LicenseFile
            Get
                Me.RaiseExceptionIfNecessary
                ' Casting Object to a class type does no conversion: a LicenseFile instance is
                ' returned as is, Nothing stays Nothing, and any other type throws
                ' InvalidCastException.
                Return CType(Me.results(0),LicenseFile)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Boolean result, for GET_ISXIAAdmin completions; a Nothing element
    ''' again reads as False.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_ISXIAAdminCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a HomePageSettings result. A Nothing element comes back as Nothing, so
    ''' callers have to check it before reading any setting.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_HomePageSettingsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As HomePageSettings
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),HomePageSettings)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a MyApplications result, for GET_MyApplications completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_MyApplicationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MyApplications
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MyApplications)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same Result type, MyApplications, as GET_MyApplicationsCompletedEventArgs. The two
    ''' are separate classes, though, so a handler typed for one cannot receive the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_MyApplicationsExCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MyApplications
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MyApplications)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with an Application result, for GET_ApplicationByID completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_ApplicationByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Application
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Application)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Also returns an Application, here for DO_InitiateApplication completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DO_InitiateApplicationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Application
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Application)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with an ApplicationTarget result, for DO_InitiateApplicationTarget
    ''' completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DO_InitiateApplicationTargetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ApplicationTarget
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ApplicationTarget)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with an Integer result, for DO_CreateApplication completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DO_CreateApplicationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to Integer uses the VB runtime conversion: Nothing gives 0, the Double 2.5
                ' rounds to 2 under banker's rounding, the String 42 parses to 42, and a value
                ' outside the Integer range throws OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with an Integer result, for DO_DuplicateApplication completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DO_DuplicateApplicationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element reads as 0, so a 0 result cannot distinguish a missing value
                ' from a real returned 0.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with an Integer result, for DO_CreateSection completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DO_CreateSectionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with an Integer result, for GET_SectionIDByName completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_SectionIDByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Section result, for GET_SectionByName completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_SectionByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Section
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Section)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Boolean result, for GET_SectionExists completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_SectionExistsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' As with the other Boolean results, a Nothing element becomes False, which reads
                ' the same as a section that does not exist.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Section result, for DO_InitiateSection completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DO_InitiateSectionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Section
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Section)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The same pattern with a Section result, for GET_SectionByID completions.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_SectionByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Section
            Get
                Me.RaiseExceptionIfNecessary
                ' GET_SectionByName, DO_InitiateSection and this class all return Section through
                ' the same direct cast, so each returns Nothing for a Nothing element and throws
                ' InvalidCastException for any other type.
                Return CType(Me.results(0),Section)
            End Get
        End Property
    End Class
End Namespace
