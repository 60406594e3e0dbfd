<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApplicationProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ApplicationProperties))
        Me.tabcMaster = New System.Windows.Forms.TabControl()
        Me.tabGeneral = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radType_Directory = New System.Windows.Forms.RadioButton()
        Me.radType_WebSite = New System.Windows.Forms.RadioButton()
        Me.radType_Application = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtApplicationID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtApplicationDescription = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtApplicationName = New System.Windows.Forms.TextBox()
        Me.chkApplicationEnabled = New System.Windows.Forms.CheckBox()
        Me.tabApplicationSettings = New System.Windows.Forms.TabPage()
        Me.EnableDragAndDropToClientCheckBox = New System.Windows.Forms.CheckBox()
        Me.chkElevate = New System.Windows.Forms.CheckBox()
        Me.txtAdditionalRequiredFile = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkCheckApplicationExists = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboWindowStyle = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCommandLineParameters = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox()
        Me.lvApplicationLocations = New System.Windows.Forms.ListView()
        Me.colLocation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ctxmApplicationPaths = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmApplicationPath_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplicationPath_Remove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxmApplicationPath_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tabWebSiteSettings = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtWebSiteURL = New System.Windows.Forms.TextBox()
        Me.tabDirectorySettings = New System.Windows.Forms.TabPage()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDirectoryPath = New System.Windows.Forms.TextBox()
        Me.tabAudience = New System.Windows.Forms.TabPage()
        Me.GroupSubnetRange = New System.Windows.Forms.GroupBox()
        Me.radNetworks_All = New System.Windows.Forms.RadioButton()
        Me.PanelNetworks = New System.Windows.Forms.Panel()
        Me.lstvAllowedNetworks = New System.Windows.Forms.ListView()
        Me.colAddress = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colSubnetMask = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnRemoveNetwork = New System.Windows.Forms.Button()
        Me.btnAddNetwork = New System.Windows.Forms.Button()
        Me.SubnetMaskField = New CALSANEX.XIA.Common.Windows.UI.IPAddressField()
        Me.AddressField = New CALSANEX.XIA.Common.Windows.UI.IPAddressField()
        Me.radNetworks_Specified = New System.Windows.Forms.RadioButton()
        Me.lvTargets = New System.Windows.Forms.ListView()
        Me.colItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colAction = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ctxmTargets = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmUserGroupTargets_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddComputerTargetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxmTargets_Remove = New System.Windows.Forms.ToolStripMenuItem()
        Me.imglMaster = New System.Windows.Forms.ImageList(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tabDisplaySettings = New System.Windows.Forms.TabPage()
        Me.chkShowOnHomePage = New System.Windows.Forms.CheckBox()
        Me.radSpecificIcon = New System.Windows.Forms.RadioButton()
        Me.grpbSpecificIcon = New System.Windows.Forms.GroupBox()
        Me.lvPreviewIcon = New System.Windows.Forms.ListView()
        Me.imglApplication = New System.Windows.Forms.ImageList(Me.components)
        Me.lnkShowIcon = New System.Windows.Forms.LinkLabel()
        Me.txtSpecificIconPath = New System.Windows.Forms.TextBox()
        Me.btnBrowseIcon = New System.Windows.Forms.Button()
        Me.radExtractIcon = New System.Windows.Forms.RadioButton()
        Me.cboSection = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tabRepair = New System.Windows.Forms.TabPage()
        Me.chkRepairEnable = New System.Windows.Forms.CheckBox()
        Me.grpbRepair = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtRepairUsers = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRepairParameters = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRepairPath = New System.Windows.Forms.TextBox()
        Me.ClientRequirementsTab = New System.Windows.Forms.TabPage()
        Me.cboArchitecture = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.oFileBrowser = New System.Windows.Forms.OpenFileDialog()
        Me.oFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.XIAHelp = New System.Windows.Forms.HelpProvider()
        Me.apAddApplicationPath = New XIALinks.ActionPoint()
        Me.tabcMaster.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabApplicationSettings.SuspendLayout()
        Me.ctxmApplicationPaths.SuspendLayout()
        Me.tabWebSiteSettings.SuspendLayout()
        Me.tabDirectorySettings.SuspendLayout()
        Me.tabAudience.SuspendLayout()
        Me.GroupSubnetRange.SuspendLayout()
        Me.PanelNetworks.SuspendLayout()
        Me.ctxmTargets.SuspendLayout()
        Me.tabDisplaySettings.SuspendLayout()
        Me.grpbSpecificIcon.SuspendLayout()
        Me.tabRepair.SuspendLayout()
        Me.grpbRepair.SuspendLayout()
        Me.ClientRequirementsTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabcMaster
        '
        Me.tabcMaster.Controls.Add(Me.tabGeneral)
        Me.tabcMaster.Controls.Add(Me.tabApplicationSettings)
        Me.tabcMaster.Controls.Add(Me.tabWebSiteSettings)
        Me.tabcMaster.Controls.Add(Me.tabDirectorySettings)
        Me.tabcMaster.Controls.Add(Me.tabAudience)
        Me.tabcMaster.Controls.Add(Me.tabDisplaySettings)
        Me.tabcMaster.Controls.Add(Me.tabRepair)
        Me.tabcMaster.Controls.Add(Me.ClientRequirementsTab)
        Me.tabcMaster.Location = New System.Drawing.Point(6, 7)
        Me.tabcMaster.Name = "tabcMaster"
        Me.tabcMaster.SelectedIndex = 0
        Me.tabcMaster.Size = New System.Drawing.Size(406, 423)
        Me.tabcMaster.TabIndex = 0
        Me.tabcMaster.TabStop = False
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.GroupBox1)
        Me.tabGeneral.Controls.Add(Me.Label8)
        Me.tabGeneral.Controls.Add(Me.txtApplicationID)
        Me.tabGeneral.Controls.Add(Me.Label2)
        Me.tabGeneral.Controls.Add(Me.txtApplicationDescription)
        Me.tabGeneral.Controls.Add(Me.Label1)
        Me.tabGeneral.Controls.Add(Me.txtApplicationName)
        Me.tabGeneral.Controls.Add(Me.chkApplicationEnabled)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(398, 397)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radType_Directory)
        Me.GroupBox1.Controls.Add(Me.radType_WebSite)
        Me.GroupBox1.Controls.Add(Me.radType_Application)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 221)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 108)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Application Type"
        '
        'radType_Directory
        '
        Me.radType_Directory.AutoSize = True
        Me.radType_Directory.Location = New System.Drawing.Point(29, 54)
        Me.radType_Directory.Name = "radType_Directory"
        Me.radType_Directory.Size = New System.Drawing.Size(114, 17)
        Me.radType_Directory.TabIndex = 1
        Me.radType_Directory.Text = "Windows Directory"
        Me.radType_Directory.UseVisualStyleBackColor = True
        '
        'radType_WebSite
        '
        Me.radType_WebSite.AutoSize = True
        Me.radType_WebSite.Location = New System.Drawing.Point(29, 77)
        Me.radType_WebSite.Name = "radType_WebSite"
        Me.radType_WebSite.Size = New System.Drawing.Size(69, 17)
        Me.radType_WebSite.TabIndex = 2
        Me.radType_WebSite.Text = "Web Site"
        Me.radType_WebSite.UseVisualStyleBackColor = True
        '
        'radType_Application
        '
        Me.radType_Application.AutoSize = True
        Me.radType_Application.Checked = True
        Me.radType_Application.Location = New System.Drawing.Point(29, 31)
        Me.radType_Application.Name = "radType_Application"
        Me.radType_Application.Size = New System.Drawing.Size(154, 17)
        Me.radType_Application.TabIndex = 0
        Me.radType_Application.TabStop = True
        Me.radType_Application.Text = "Standard File or Application"
        Me.radType_Application.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 165)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Application ID"
        '
        'txtApplicationID
        '
        Me.txtApplicationID.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtApplicationID.Location = New System.Drawing.Point(21, 181)
        Me.txtApplicationID.Name = "txtApplicationID"
        Me.txtApplicationID.ReadOnly = True
        Me.txtApplicationID.Size = New System.Drawing.Size(170, 20)
        Me.txtApplicationID.TabIndex = 2
        Me.txtApplicationID.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Application Description"
        '
        'txtApplicationDescription
        '
        Me.txtApplicationDescription.AcceptsReturn = True
        Me.txtApplicationDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtApplicationDescription.Location = New System.Drawing.Point(21, 84)
        Me.txtApplicationDescription.Multiline = True
        Me.txtApplicationDescription.Name = "txtApplicationDescription"
        Me.txtApplicationDescription.Size = New System.Drawing.Size(350, 63)
        Me.txtApplicationDescription.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Application Display Name"
        '
        'txtApplicationName
        '
        Me.txtApplicationName.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtApplicationName.Location = New System.Drawing.Point(18, 31)
        Me.txtApplicationName.Name = "txtApplicationName"
        Me.txtApplicationName.Size = New System.Drawing.Size(350, 20)
        Me.txtApplicationName.TabIndex = 0
        '
        'chkApplicationEnabled
        '
        Me.chkApplicationEnabled.AutoSize = True
        Me.chkApplicationEnabled.Location = New System.Drawing.Point(22, 346)
        Me.chkApplicationEnabled.Name = "chkApplicationEnabled"
        Me.chkApplicationEnabled.Size = New System.Drawing.Size(120, 17)
        Me.chkApplicationEnabled.TabIndex = 3
        Me.chkApplicationEnabled.Text = "Application Enabled"
        Me.chkApplicationEnabled.UseVisualStyleBackColor = True
        '
        'tabApplicationSettings
        '
        Me.tabApplicationSettings.Controls.Add(Me.EnableDragAndDropToClientCheckBox)
        Me.tabApplicationSettings.Controls.Add(Me.chkElevate)
        Me.tabApplicationSettings.Controls.Add(Me.txtAdditionalRequiredFile)
        Me.tabApplicationSettings.Controls.Add(Me.Label15)
        Me.tabApplicationSettings.Controls.Add(Me.chkCheckApplicationExists)
        Me.tabApplicationSettings.Controls.Add(Me.Label7)
        Me.tabApplicationSettings.Controls.Add(Me.cboWindowStyle)
        Me.tabApplicationSettings.Controls.Add(Me.Label5)
        Me.tabApplicationSettings.Controls.Add(Me.txtCommandLineParameters)
        Me.tabApplicationSettings.Controls.Add(Me.Label4)
        Me.tabApplicationSettings.Controls.Add(Me.txtWorkingDirectory)
        Me.tabApplicationSettings.Controls.Add(Me.apAddApplicationPath)
        Me.tabApplicationSettings.Controls.Add(Me.lvApplicationLocations)
        Me.tabApplicationSettings.Controls.Add(Me.Label3)
        Me.tabApplicationSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabApplicationSettings.Name = "tabApplicationSettings"
        Me.tabApplicationSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabApplicationSettings.Size = New System.Drawing.Size(398, 397)
        Me.tabApplicationSettings.TabIndex = 1
        Me.tabApplicationSettings.Text = "Application Settings"
        Me.tabApplicationSettings.UseVisualStyleBackColor = True
        '
        'EnableDragAndDropToClientCheckBox
        '
        Me.EnableDragAndDropToClientCheckBox.AutoSize = True
        Me.EnableDragAndDropToClientCheckBox.Location = New System.Drawing.Point(219, 172)
        Me.EnableDragAndDropToClientCheckBox.Name = "EnableDragAndDropToClientCheckBox"
        Me.EnableDragAndDropToClientCheckBox.Size = New System.Drawing.Size(124, 17)
        Me.EnableDragAndDropToClientCheckBox.TabIndex = 4
        Me.EnableDragAndDropToClientCheckBox.Text = "Allow Drag and Drop"
        Me.EnableDragAndDropToClientCheckBox.UseVisualStyleBackColor = True
        '
        'chkElevate
        '
        Me.chkElevate.AutoSize = True
        Me.chkElevate.Location = New System.Drawing.Point(219, 126)
        Me.chkElevate.Name = "chkElevate"
        Me.chkElevate.Size = New System.Drawing.Size(154, 17)
        Me.chkElevate.TabIndex = 2
        Me.chkElevate.Text = "Run as Administrator (UAC)"
        Me.chkElevate.UseVisualStyleBackColor = True
        '
        'txtAdditionalRequiredFile
        '
        Me.txtAdditionalRequiredFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdditionalRequiredFile.Location = New System.Drawing.Point(17, 209)
        Me.txtAdditionalRequiredFile.Name = "txtAdditionalRequiredFile"
        Me.txtAdditionalRequiredFile.Size = New System.Drawing.Size(350, 20)
        Me.txtAdditionalRequiredFile.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 193)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(118, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Additional Required File"
        '
        'chkCheckApplicationExists
        '
        Me.chkCheckApplicationExists.AutoSize = True
        Me.chkCheckApplicationExists.Location = New System.Drawing.Point(219, 149)
        Me.chkCheckApplicationExists.Name = "chkCheckApplicationExists"
        Me.chkCheckApplicationExists.Size = New System.Drawing.Size(142, 17)
        Me.chkCheckApplicationExists.TabIndex = 3
        Me.chkCheckApplicationExists.Text = "Check Application Exists"
        Me.chkCheckApplicationExists.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 340)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Window Style"
        '
        'cboWindowStyle
        '
        Me.cboWindowStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWindowStyle.FormattingEnabled = True
        Me.cboWindowStyle.Items.AddRange(New Object() {"Normal", "Maximised", "Minimised"})
        Me.cboWindowStyle.Location = New System.Drawing.Point(17, 356)
        Me.cboWindowStyle.Name = "cboWindowStyle"
        Me.cboWindowStyle.Size = New System.Drawing.Size(225, 21)
        Me.cboWindowStyle.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 288)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Application Command Line Parameters"
        '
        'txtCommandLineParameters
        '
        Me.txtCommandLineParameters.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCommandLineParameters.Location = New System.Drawing.Point(17, 304)
        Me.txtCommandLineParameters.Name = "txtCommandLineParameters"
        Me.txtCommandLineParameters.Size = New System.Drawing.Size(350, 20)
        Me.txtCommandLineParameters.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Application Working Directory"
        '
        'txtWorkingDirectory
        '
        Me.txtWorkingDirectory.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkingDirectory.Location = New System.Drawing.Point(17, 257)
        Me.txtWorkingDirectory.Name = "txtWorkingDirectory"
        Me.txtWorkingDirectory.Size = New System.Drawing.Size(350, 20)
        Me.txtWorkingDirectory.TabIndex = 6
        '
        'lvApplicationLocations
        '
        Me.lvApplicationLocations.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colLocation})
        Me.lvApplicationLocations.ContextMenuStrip = Me.ctxmApplicationPaths
        Me.lvApplicationLocations.FullRowSelect = True
        Me.lvApplicationLocations.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvApplicationLocations.HideSelection = False
        Me.lvApplicationLocations.Location = New System.Drawing.Point(17, 29)
        Me.lvApplicationLocations.Name = "lvApplicationLocations"
        Me.lvApplicationLocations.Size = New System.Drawing.Size(356, 85)
        Me.lvApplicationLocations.TabIndex = 0
        Me.lvApplicationLocations.UseCompatibleStateImageBehavior = False
        Me.lvApplicationLocations.View = System.Windows.Forms.View.Details
        '
        'colLocation
        '
        Me.colLocation.Text = "Path"
        Me.colLocation.Width = 349
        '
        'ctxmApplicationPaths
        '
        Me.ctxmApplicationPaths.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmApplicationPath_Add, Me.ctxmApplicationPath_Remove, Me.ToolStripMenuItem2, Me.ctxmApplicationPath_Properties})
        Me.ctxmApplicationPaths.Name = "ctxmApplicationPaths"
        Me.ctxmApplicationPaths.Size = New System.Drawing.Size(145, 76)
        '
        'ctxmApplicationPath_Add
        '
        Me.ctxmApplicationPath_Add.Name = "ctxmApplicationPath_Add"
        Me.ctxmApplicationPath_Add.Size = New System.Drawing.Size(144, 22)
        Me.ctxmApplicationPath_Add.Text = "Add Path"
        '
        'ctxmApplicationPath_Remove
        '
        Me.ctxmApplicationPath_Remove.Image = CType(resources.GetObject("ctxmApplicationPath_Remove.Image"), System.Drawing.Image)
        Me.ctxmApplicationPath_Remove.Name = "ctxmApplicationPath_Remove"
        Me.ctxmApplicationPath_Remove.Size = New System.Drawing.Size(144, 22)
        Me.ctxmApplicationPath_Remove.Text = "Remove Path"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(141, 6)
        '
        'ctxmApplicationPath_Properties
        '
        Me.ctxmApplicationPath_Properties.Name = "ctxmApplicationPath_Properties"
        Me.ctxmApplicationPath_Properties.Size = New System.Drawing.Size(144, 22)
        Me.ctxmApplicationPath_Properties.Text = "Properties"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Application Location Paths"
        '
        'tabWebSiteSettings
        '
        Me.tabWebSiteSettings.Controls.Add(Me.Label10)
        Me.tabWebSiteSettings.Controls.Add(Me.txtWebSiteURL)
        Me.tabWebSiteSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabWebSiteSettings.Name = "tabWebSiteSettings"
        Me.tabWebSiteSettings.Size = New System.Drawing.Size(398, 397)
        Me.tabWebSiteSettings.TabIndex = 4
        Me.tabWebSiteSettings.Text = "Web Site Settings"
        Me.tabWebSiteSettings.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Web Site URL"
        '
        'txtWebSiteURL
        '
        Me.txtWebSiteURL.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWebSiteURL.Location = New System.Drawing.Point(19, 34)
        Me.txtWebSiteURL.Name = "txtWebSiteURL"
        Me.txtWebSiteURL.Size = New System.Drawing.Size(350, 20)
        Me.txtWebSiteURL.TabIndex = 9
        '
        'tabDirectorySettings
        '
        Me.tabDirectorySettings.Controls.Add(Me.btnBrowse)
        Me.tabDirectorySettings.Controls.Add(Me.Label11)
        Me.tabDirectorySettings.Controls.Add(Me.txtDirectoryPath)
        Me.tabDirectorySettings.Location = New System.Drawing.Point(4, 22)
        Me.tabDirectorySettings.Name = "tabDirectorySettings"
        Me.tabDirectorySettings.Size = New System.Drawing.Size(398, 397)
        Me.tabDirectorySettings.TabIndex = 5
        Me.tabDirectorySettings.Text = "Directory Settings"
        Me.tabDirectorySettings.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(317, 31)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(63, 22)
        Me.btnBrowse.TabIndex = 13
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Directory Path"
        '
        'txtDirectoryPath
        '
        Me.txtDirectoryPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDirectoryPath.Location = New System.Drawing.Point(18, 31)
        Me.txtDirectoryPath.Name = "txtDirectoryPath"
        Me.txtDirectoryPath.Size = New System.Drawing.Size(293, 20)
        Me.txtDirectoryPath.TabIndex = 11
        '
        'tabAudience
        '
        Me.tabAudience.Controls.Add(Me.GroupSubnetRange)
        Me.tabAudience.Controls.Add(Me.lvTargets)
        Me.tabAudience.Controls.Add(Me.Label6)
        Me.tabAudience.Location = New System.Drawing.Point(4, 22)
        Me.tabAudience.Name = "tabAudience"
        Me.tabAudience.Size = New System.Drawing.Size(398, 397)
        Me.tabAudience.TabIndex = 2
        Me.tabAudience.Text = "Audience"
        Me.tabAudience.UseVisualStyleBackColor = True
        '
        'GroupSubnetRange
        '
        Me.GroupSubnetRange.Controls.Add(Me.radNetworks_All)
        Me.GroupSubnetRange.Controls.Add(Me.PanelNetworks)
        Me.GroupSubnetRange.Controls.Add(Me.radNetworks_Specified)
        Me.GroupSubnetRange.Location = New System.Drawing.Point(14, 155)
        Me.GroupSubnetRange.Name = "GroupSubnetRange"
        Me.GroupSubnetRange.Size = New System.Drawing.Size(368, 230)
        Me.GroupSubnetRange.TabIndex = 8
        Me.GroupSubnetRange.TabStop = False
        Me.GroupSubnetRange.Text = "                                                     "
        '
        'radNetworks_All
        '
        Me.radNetworks_All.AutoSize = True
        Me.radNetworks_All.Checked = True
        Me.radNetworks_All.Location = New System.Drawing.Point(15, -2)
        Me.radNetworks_All.Name = "radNetworks_All"
        Me.radNetworks_All.Size = New System.Drawing.Size(149, 17)
        Me.radNetworks_All.TabIndex = 20
        Me.radNetworks_All.TabStop = True
        Me.radNetworks_All.Text = "Display on all workstations"
        Me.radNetworks_All.UseVisualStyleBackColor = True
        '
        'PanelNetworks
        '
        Me.PanelNetworks.Controls.Add(Me.lstvAllowedNetworks)
        Me.PanelNetworks.Controls.Add(Me.btnRemoveNetwork)
        Me.PanelNetworks.Controls.Add(Me.btnAddNetwork)
        Me.PanelNetworks.Controls.Add(Me.SubnetMaskField)
        Me.PanelNetworks.Controls.Add(Me.AddressField)
        Me.PanelNetworks.Enabled = False
        Me.PanelNetworks.Location = New System.Drawing.Point(34, 45)
        Me.PanelNetworks.Name = "PanelNetworks"
        Me.PanelNetworks.Size = New System.Drawing.Size(299, 177)
        Me.PanelNetworks.TabIndex = 19
        '
        'lstvAllowedNetworks
        '
        Me.lstvAllowedNetworks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colAddress, Me.colSubnetMask})
        Me.lstvAllowedNetworks.FullRowSelect = True
        Me.lstvAllowedNetworks.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstvAllowedNetworks.HideSelection = False
        Me.lstvAllowedNetworks.Location = New System.Drawing.Point(0, 0)
        Me.lstvAllowedNetworks.Name = "lstvAllowedNetworks"
        Me.lstvAllowedNetworks.Size = New System.Drawing.Size(279, 114)
        Me.lstvAllowedNetworks.TabIndex = 24
        Me.lstvAllowedNetworks.UseCompatibleStateImageBehavior = False
        Me.lstvAllowedNetworks.View = System.Windows.Forms.View.Details
        '
        'colAddress
        '
        Me.colAddress.Text = "Address"
        Me.colAddress.Width = 118
        '
        'colSubnetMask
        '
        Me.colSubnetMask.Text = "Subnet Mask"
        Me.colSubnetMask.Width = 155
        '
        'btnRemoveNetwork
        '
        Me.btnRemoveNetwork.Location = New System.Drawing.Point(131, 143)
        Me.btnRemoveNetwork.Name = "btnRemoveNetwork"
        Me.btnRemoveNetwork.Size = New System.Drawing.Size(69, 23)
        Me.btnRemoveNetwork.TabIndex = 23
        Me.btnRemoveNetwork.Text = "Remove"
        Me.btnRemoveNetwork.UseVisualStyleBackColor = True
        '
        'btnAddNetwork
        '
        Me.btnAddNetwork.Location = New System.Drawing.Point(131, 118)
        Me.btnAddNetwork.Name = "btnAddNetwork"
        Me.btnAddNetwork.Size = New System.Drawing.Size(69, 23)
        Me.btnAddNetwork.TabIndex = 22
        Me.btnAddNetwork.Text = "Add"
        Me.btnAddNetwork.UseVisualStyleBackColor = True
        '
        'SubnetMaskField
        '
        Me.SubnetMaskField.AllowSubnetMasks = True
        Me.SubnetMaskField.BackColor = System.Drawing.Color.White
        Me.SubnetMaskField.ForeColor = System.Drawing.Color.Black
        Me.SubnetMaskField.Location = New System.Drawing.Point(0, 145)
        Me.SubnetMaskField.MaximumSize = New System.Drawing.Size(125, 21)
        Me.SubnetMaskField.MinimumSize = New System.Drawing.Size(125, 21)
        Me.SubnetMaskField.Name = "SubnetMaskField"
        Me.SubnetMaskField.Size = New System.Drawing.Size(125, 21)
        Me.SubnetMaskField.TabIndex = 21
        '
        'AddressField
        '
        Me.AddressField.AllowSubnetMasks = False
        Me.AddressField.BackColor = System.Drawing.Color.White
        Me.AddressField.ForeColor = System.Drawing.Color.Black
        Me.AddressField.Location = New System.Drawing.Point(0, 120)
        Me.AddressField.MaximumSize = New System.Drawing.Size(125, 21)
        Me.AddressField.MinimumSize = New System.Drawing.Size(125, 21)
        Me.AddressField.Name = "AddressField"
        Me.AddressField.Size = New System.Drawing.Size(125, 21)
        Me.AddressField.TabIndex = 19
        '
        'radNetworks_Specified
        '
        Me.radNetworks_Specified.AutoSize = True
        Me.radNetworks_Specified.Location = New System.Drawing.Point(15, 18)
        Me.radNetworks_Specified.Name = "radNetworks_Specified"
        Me.radNetworks_Specified.Size = New System.Drawing.Size(241, 17)
        Me.radNetworks_Specified.TabIndex = 16
        Me.radNetworks_Specified.Text = "Display only to workstations in these networks"
        Me.radNetworks_Specified.UseVisualStyleBackColor = True
        '
        'lvTargets
        '
        Me.lvTargets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem, Me.colType, Me.colAction})
        Me.lvTargets.ContextMenuStrip = Me.ctxmTargets
        Me.lvTargets.FullRowSelect = True
        Me.lvTargets.Location = New System.Drawing.Point(14, 25)
        Me.lvTargets.Name = "lvTargets"
        Me.lvTargets.Size = New System.Drawing.Size(368, 123)
        Me.lvTargets.SmallImageList = Me.imglMaster
        Me.lvTargets.TabIndex = 7
        Me.lvTargets.UseCompatibleStateImageBehavior = False
        Me.lvTargets.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        Me.colItem.Text = "Item"
        Me.colItem.Width = 216
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 81
        '
        'colAction
        '
        Me.colAction.Text = "Action"
        Me.colAction.Width = 67
        '
        'ctxmTargets
        '
        Me.ctxmTargets.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmUserGroupTargets_Add, Me.AddComputerTargetToolStripMenuItem, Me.ToolStripMenuItem1, Me.ctxmTargets_Remove})
        Me.ctxmTargets.Name = "ctxmUserGroupTargets"
        Me.ctxmTargets.Size = New System.Drawing.Size(215, 76)
        '
        'ctxmUserGroupTargets_Add
        '
        Me.ctxmUserGroupTargets_Add.Image = CType(resources.GetObject("ctxmUserGroupTargets_Add.Image"), System.Drawing.Image)
        Me.ctxmUserGroupTargets_Add.Name = "ctxmUserGroupTargets_Add"
        Me.ctxmUserGroupTargets_Add.Size = New System.Drawing.Size(214, 22)
        Me.ctxmUserGroupTargets_Add.Text = "Add User or Group Targets"
        '
        'AddComputerTargetToolStripMenuItem
        '
        Me.AddComputerTargetToolStripMenuItem.Image = CType(resources.GetObject("AddComputerTargetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddComputerTargetToolStripMenuItem.Name = "AddComputerTargetToolStripMenuItem"
        Me.AddComputerTargetToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AddComputerTargetToolStripMenuItem.Text = "Add Computer Targets"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(211, 6)
        '
        'ctxmTargets_Remove
        '
        Me.ctxmTargets_Remove.Image = CType(resources.GetObject("ctxmTargets_Remove.Image"), System.Drawing.Image)
        Me.ctxmTargets_Remove.Name = "ctxmTargets_Remove"
        Me.ctxmTargets_Remove.Size = New System.Drawing.Size(214, 22)
        Me.ctxmTargets_Remove.Text = "Remove Target"
        '
        'imglMaster
        '
        Me.imglMaster.ImageStream = CType(resources.GetObject("imglMaster.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglMaster.TransparentColor = System.Drawing.Color.Transparent
        Me.imglMaster.Images.SetKeyName(0, "folder.gif")
        Me.imglMaster.Images.SetKeyName(1, "Users.ico")
        Me.imglMaster.Images.SetKeyName(2, "computer.ico")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Targets"
        '
        'tabDisplaySettings
        '
        Me.tabDisplaySettings.Controls.Add(Me.chkShowOnHomePage)
        Me.tabDisplaySettings.Controls.Add(Me.radSpecificIcon)
        Me.tabDisplaySettings.Controls.Add(Me.grpbSpecificIcon)
        Me.tabDisplaySettings.Controls.Add(Me.radExtractIcon)
        Me.tabDisplaySettings.Controls.Add(Me.cboSection)
        Me.tabDisplaySettings.Controls.Add(Me.Label9)
        Me.tabDisplaySettings.Location = New System.Drawing.Point(4, 22)
        Me.tabDisplaySettings.Name = "tabDisplaySettings"
        Me.tabDisplaySettings.Size = New System.Drawing.Size(398, 397)
        Me.tabDisplaySettings.TabIndex = 3
        Me.tabDisplaySettings.Text = "Display"
        Me.tabDisplaySettings.UseVisualStyleBackColor = True
        '
        'chkShowOnHomePage
        '
        Me.chkShowOnHomePage.AutoSize = True
        Me.chkShowOnHomePage.Location = New System.Drawing.Point(16, 73)
        Me.chkShowOnHomePage.Name = "chkShowOnHomePage"
        Me.chkShowOnHomePage.Size = New System.Drawing.Size(219, 17)
        Me.chkShowOnHomePage.TabIndex = 8
        Me.chkShowOnHomePage.Text = "Show this Application on the Home Page"
        Me.chkShowOnHomePage.UseVisualStyleBackColor = True
        '
        'radSpecificIcon
        '
        Me.radSpecificIcon.AutoSize = True
        Me.radSpecificIcon.Location = New System.Drawing.Point(24, 152)
        Me.radSpecificIcon.Name = "radSpecificIcon"
        Me.radSpecificIcon.Size = New System.Drawing.Size(130, 17)
        Me.radSpecificIcon.TabIndex = 5
        Me.radSpecificIcon.Text = "Use the following Icon"
        Me.radSpecificIcon.UseVisualStyleBackColor = True
        '
        'grpbSpecificIcon
        '
        Me.grpbSpecificIcon.Controls.Add(Me.lvPreviewIcon)
        Me.grpbSpecificIcon.Controls.Add(Me.lnkShowIcon)
        Me.grpbSpecificIcon.Controls.Add(Me.txtSpecificIconPath)
        Me.grpbSpecificIcon.Controls.Add(Me.btnBrowseIcon)
        Me.grpbSpecificIcon.Enabled = False
        Me.grpbSpecificIcon.Location = New System.Drawing.Point(16, 154)
        Me.grpbSpecificIcon.Name = "grpbSpecificIcon"
        Me.grpbSpecificIcon.Size = New System.Drawing.Size(350, 147)
        Me.grpbSpecificIcon.TabIndex = 7
        Me.grpbSpecificIcon.TabStop = False
        '
        'lvPreviewIcon
        '
        Me.lvPreviewIcon.BackColor = System.Drawing.SystemColors.Control
        Me.lvPreviewIcon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvPreviewIcon.LargeImageList = Me.imglApplication
        Me.lvPreviewIcon.Location = New System.Drawing.Point(95, 64)
        Me.lvPreviewIcon.Name = "lvPreviewIcon"
        Me.lvPreviewIcon.Size = New System.Drawing.Size(107, 77)
        Me.lvPreviewIcon.TabIndex = 4
        Me.lvPreviewIcon.UseCompatibleStateImageBehavior = False
        '
        'imglApplication
        '
        Me.imglApplication.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imglApplication.ImageSize = New System.Drawing.Size(32, 32)
        Me.imglApplication.TransparentColor = System.Drawing.Color.Transparent
        '
        'lnkShowIcon
        '
        Me.lnkShowIcon.AutoSize = True
        Me.lnkShowIcon.Location = New System.Drawing.Point(20, 66)
        Me.lnkShowIcon.Name = "lnkShowIcon"
        Me.lnkShowIcon.Size = New System.Drawing.Size(69, 13)
        Me.lnkShowIcon.TabIndex = 3
        Me.lnkShowIcon.TabStop = True
        Me.lnkShowIcon.Text = "Preview Icon"
        '
        'txtSpecificIconPath
        '
        Me.txtSpecificIconPath.Location = New System.Drawing.Point(23, 28)
        Me.txtSpecificIconPath.Name = "txtSpecificIconPath"
        Me.txtSpecificIconPath.Size = New System.Drawing.Size(253, 20)
        Me.txtSpecificIconPath.TabIndex = 1
        '
        'btnBrowseIcon
        '
        Me.btnBrowseIcon.Location = New System.Drawing.Point(282, 27)
        Me.btnBrowseIcon.Name = "btnBrowseIcon"
        Me.btnBrowseIcon.Size = New System.Drawing.Size(55, 22)
        Me.btnBrowseIcon.TabIndex = 0
        Me.btnBrowseIcon.Text = "Browse"
        Me.btnBrowseIcon.UseVisualStyleBackColor = True
        '
        'radExtractIcon
        '
        Me.radExtractIcon.AutoSize = True
        Me.radExtractIcon.Checked = True
        Me.radExtractIcon.Location = New System.Drawing.Point(24, 129)
        Me.radExtractIcon.Name = "radExtractIcon"
        Me.radExtractIcon.Size = New System.Drawing.Size(179, 17)
        Me.radExtractIcon.TabIndex = 4
        Me.radExtractIcon.TabStop = True
        Me.radExtractIcon.Text = "Use the standard icon for this file"
        Me.radExtractIcon.UseVisualStyleBackColor = True
        '
        'cboSection
        '
        Me.cboSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSection.FormattingEnabled = True
        Me.cboSection.Location = New System.Drawing.Point(16, 35)
        Me.cboSection.Name = "cboSection"
        Me.cboSection.Size = New System.Drawing.Size(303, 21)
        Me.cboSection.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Section"
        '
        'tabRepair
        '
        Me.tabRepair.Controls.Add(Me.chkRepairEnable)
        Me.tabRepair.Controls.Add(Me.grpbRepair)
        Me.tabRepair.Location = New System.Drawing.Point(4, 22)
        Me.tabRepair.Name = "tabRepair"
        Me.tabRepair.Size = New System.Drawing.Size(398, 397)
        Me.tabRepair.TabIndex = 6
        Me.tabRepair.Text = "Repair"
        Me.tabRepair.UseVisualStyleBackColor = True
        '
        'chkRepairEnable
        '
        Me.chkRepairEnable.AutoSize = True
        Me.chkRepairEnable.Location = New System.Drawing.Point(28, 22)
        Me.chkRepairEnable.Name = "chkRepairEnable"
        Me.chkRepairEnable.Size = New System.Drawing.Size(93, 17)
        Me.chkRepairEnable.TabIndex = 1
        Me.chkRepairEnable.Text = "Enable Repair"
        Me.chkRepairEnable.UseVisualStyleBackColor = True
        '
        'grpbRepair
        '
        Me.grpbRepair.Controls.Add(Me.Label14)
        Me.grpbRepair.Controls.Add(Me.txtRepairUsers)
        Me.grpbRepair.Controls.Add(Me.Label12)
        Me.grpbRepair.Controls.Add(Me.txtRepairParameters)
        Me.grpbRepair.Controls.Add(Me.Label13)
        Me.grpbRepair.Controls.Add(Me.txtRepairPath)
        Me.grpbRepair.Location = New System.Drawing.Point(17, 24)
        Me.grpbRepair.Name = "grpbRepair"
        Me.grpbRepair.Size = New System.Drawing.Size(361, 305)
        Me.grpbRepair.TabIndex = 0
        Me.grpbRepair.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Specified Users"
        '
        'txtRepairUsers
        '
        Me.txtRepairUsers.AcceptsReturn = True
        Me.txtRepairUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRepairUsers.Location = New System.Drawing.Point(23, 165)
        Me.txtRepairUsers.Multiline = True
        Me.txtRepairUsers.Name = "txtRepairUsers"
        Me.txtRepairUsers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRepairUsers.Size = New System.Drawing.Size(312, 115)
        Me.txtRepairUsers.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(167, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Repair Command Line Parameters"
        '
        'txtRepairParameters
        '
        Me.txtRepairParameters.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRepairParameters.Location = New System.Drawing.Point(23, 106)
        Me.txtRepairParameters.Name = "txtRepairParameters"
        Me.txtRepairParameters.Size = New System.Drawing.Size(312, 20)
        Me.txtRepairParameters.TabIndex = 18
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Repair Application"
        '
        'txtRepairPath
        '
        Me.txtRepairPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRepairPath.Location = New System.Drawing.Point(23, 54)
        Me.txtRepairPath.Name = "txtRepairPath"
        Me.txtRepairPath.Size = New System.Drawing.Size(312, 20)
        Me.txtRepairPath.TabIndex = 17
        '
        'ClientRequirementsTab
        '
        Me.ClientRequirementsTab.Controls.Add(Me.cboArchitecture)
        Me.ClientRequirementsTab.Controls.Add(Me.Label16)
        Me.ClientRequirementsTab.Location = New System.Drawing.Point(4, 22)
        Me.ClientRequirementsTab.Name = "ClientRequirementsTab"
        Me.ClientRequirementsTab.Size = New System.Drawing.Size(398, 397)
        Me.ClientRequirementsTab.TabIndex = 7
        Me.ClientRequirementsTab.Text = "Requirements"
        Me.ClientRequirementsTab.UseVisualStyleBackColor = True
        '
        'cboArchitecture
        '
        Me.cboArchitecture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArchitecture.FormattingEnabled = True
        Me.cboArchitecture.Items.AddRange(New Object() {"Any Architecture (Default)", "x86 (32 bit)", "x64 (64 bit)"})
        Me.cboArchitecture.Location = New System.Drawing.Point(21, 34)
        Me.cboArchitecture.Name = "cboArchitecture"
        Me.cboArchitecture.Size = New System.Drawing.Size(152, 21)
        Me.cboArchitecture.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Architecture"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(173, 436)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(254, 436)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(336, 436)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 0
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Path"
        Me.ColumnHeader1.Width = 382
        '
        'oFileBrowser
        '
        Me.oFileBrowser.Filter = "Icon Files (*.ico)|*.ico"
        Me.oFileBrowser.Title = "Browse for Icon File"
        '
        'apAddApplicationPath
        '
        Me.apAddApplicationPath.BackColor = System.Drawing.Color.Transparent
        Me.apAddApplicationPath.Image = ActionPointImage.ActionPoint
        Me.apAddApplicationPath.LabelText = "New Application Path"
        Me.apAddApplicationPath.Location = New System.Drawing.Point(15, 120)
        Me.apAddApplicationPath.Name = "apAddApplicationPath"
        Me.apAddApplicationPath.Size = New System.Drawing.Size(272, 23)
        Me.apAddApplicationPath.TabIndex = 1
        '
        'ApplicationProperties
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(419, 466)
        Me.Controls.Add(Me.tabcMaster)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.XIAHelp.SetHelpKeyword(Me, "pages\Administration\ApplicationAdvanced.htm")
        Me.XIAHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ApplicationProperties"
        Me.XIAHelp.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Application Properties"
        Me.tabcMaster.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabApplicationSettings.ResumeLayout(False)
        Me.tabApplicationSettings.PerformLayout()
        Me.ctxmApplicationPaths.ResumeLayout(False)
        Me.tabWebSiteSettings.ResumeLayout(False)
        Me.tabWebSiteSettings.PerformLayout()
        Me.tabDirectorySettings.ResumeLayout(False)
        Me.tabDirectorySettings.PerformLayout()
        Me.tabAudience.ResumeLayout(False)
        Me.tabAudience.PerformLayout()
        Me.GroupSubnetRange.ResumeLayout(False)
        Me.GroupSubnetRange.PerformLayout()
        Me.PanelNetworks.ResumeLayout(False)
        Me.ctxmTargets.ResumeLayout(False)
        Me.tabDisplaySettings.ResumeLayout(False)
        Me.tabDisplaySettings.PerformLayout()
        Me.grpbSpecificIcon.ResumeLayout(False)
        Me.grpbSpecificIcon.PerformLayout()
        Me.tabRepair.ResumeLayout(False)
        Me.tabRepair.PerformLayout()
        Me.grpbRepair.ResumeLayout(False)
        Me.grpbRepair.PerformLayout()
        Me.ClientRequirementsTab.ResumeLayout(False)
        Me.ClientRequirementsTab.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabcMaster As System.Windows.Forms.TabControl
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents txtApplicationDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtApplicationName As System.Windows.Forms.TextBox
    Friend WithEvents chkApplicationEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents tabApplicationSettings As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lvApplicationLocations As System.Windows.Forms.ListView
    Friend WithEvents colLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctxmApplicationPaths As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxmApplicationPath_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmApplicationPath_Remove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents apAddApplicationPath As ActionPoint
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCommandLineParameters As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWorkingDirectory As System.Windows.Forms.TextBox
    Friend WithEvents tabAudience As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboWindowStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtApplicationID As System.Windows.Forms.TextBox
    Friend WithEvents tabDisplaySettings As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents imglMaster As System.Windows.Forms.ImageList
    Friend WithEvents cboSection As System.Windows.Forms.ComboBox
    Friend WithEvents radExtractIcon As System.Windows.Forms.RadioButton
    Friend WithEvents radSpecificIcon As System.Windows.Forms.RadioButton
    Friend WithEvents grpbSpecificIcon As System.Windows.Forms.GroupBox
    Friend WithEvents txtSpecificIconPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseIcon As System.Windows.Forms.Button
    Friend WithEvents oFileBrowser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lnkShowIcon As System.Windows.Forms.LinkLabel
    Friend WithEvents lvPreviewIcon As System.Windows.Forms.ListView
    Friend WithEvents imglApplication As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radType_WebSite As System.Windows.Forms.RadioButton
    Friend WithEvents radType_Application As System.Windows.Forms.RadioButton
    Friend WithEvents tabWebSiteSettings As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtWebSiteURL As System.Windows.Forms.TextBox
    Friend WithEvents lvTargets As System.Windows.Forms.ListView
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAction As System.Windows.Forms.ColumnHeader
    Friend WithEvents radType_Directory As System.Windows.Forms.RadioButton
    Friend WithEvents tabDirectorySettings As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDirectoryPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents oFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkCheckApplicationExists As System.Windows.Forms.CheckBox
    Friend WithEvents ctxmTargets As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxmUserGroupTargets_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmTargets_Remove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddComputerTargetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents XIAHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents chkShowOnHomePage As System.Windows.Forms.CheckBox
    Friend WithEvents tabRepair As System.Windows.Forms.TabPage
    Friend WithEvents chkRepairEnable As System.Windows.Forms.CheckBox
    Friend WithEvents grpbRepair As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRepairUsers As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRepairParameters As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRepairPath As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxmApplicationPath_Properties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupSubnetRange As System.Windows.Forms.GroupBox
    Friend WithEvents radNetworks_Specified As System.Windows.Forms.RadioButton
    Friend WithEvents PanelNetworks As System.Windows.Forms.Panel
    Friend WithEvents btnRemoveNetwork As System.Windows.Forms.Button
    Friend WithEvents btnAddNetwork As System.Windows.Forms.Button
    Friend WithEvents SubnetMaskField As CALSANEX.XIA.Common.Windows.UI.IPAddressField
    Friend WithEvents AddressField As CALSANEX.XIA.Common.Windows.UI.IPAddressField
    Friend WithEvents lstvAllowedNetworks As System.Windows.Forms.ListView
    Friend WithEvents colAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSubnetMask As System.Windows.Forms.ColumnHeader
    Friend WithEvents radNetworks_All As System.Windows.Forms.RadioButton
    Friend WithEvents txtAdditionalRequiredFile As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ClientRequirementsTab As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboArchitecture As System.Windows.Forms.ComboBox
    Friend WithEvents chkElevate As System.Windows.Forms.CheckBox
    Friend WithEvents EnableDragAndDropToClientCheckBox As System.Windows.Forms.CheckBox
End Class
