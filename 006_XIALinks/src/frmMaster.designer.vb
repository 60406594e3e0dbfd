Imports CALSANEX.XIA.Common.Windows.UI

Partial Class frmMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMaster))
        Me.SplitterMaster = New System.Windows.Forms.SplitContainer()
        Me.splitterLeftPanel = New System.Windows.Forms.SplitContainer()
        Me.tvMenuTree = New System.Windows.Forms.TreeView()
        Me.ctxmMenuTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmMenuTree_CreateSection = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmMenuTree_DeleteSection = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxmMenuTree_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.imglXIALinks = New System.Windows.Forms.ImageList(Me.components)
        Me.lvHomePageIcons = New System.Windows.Forms.ListView()
        Me.imglApplications = New System.Windows.Forms.ImageList(Me.components)
        Me.panelBusy = New System.Windows.Forms.Panel()
        Me.pbLoading = New System.Windows.Forms.ProgressBar()
        Me.lblWaitStatus = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lblLoadingApplications = New System.Windows.Forms.Label()
        Me.panelWelcome = New System.Windows.Forms.Panel()
        Me.apChangeHomePage = New ActionPoint()
        Me.apLearnMore = New ActionPoint()
        Me.apSetHomePageImage = New ActionPoint()
        Me.apCreateSection = New ActionPoint()
        Me.apCreateApplication_Home = New ActionPoint()
        Me.panelWelcomeHeader = New System.Windows.Forms.Panel()
        Me.txtWelcomeNotes = New System.Windows.Forms.TextBox()
        Me.lblWelcomeTitle = New System.Windows.Forms.Label()
        Me.pbCoverImage = New System.Windows.Forms.PictureBox()
        Me.panelApplications = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pbCurrentIcon = New System.Windows.Forms.PictureBox()
        Me.apEditSection = New ActionPoint()
        Me.apRemoveApplication = New ActionPoint()
        Me.apEditApplication = New ActionPoint()
        Me.txtApplicationDescription = New System.Windows.Forms.TextBox()
        Me.lblApplicationName = New System.Windows.Forms.Label()
        Me.lvApplications = New System.Windows.Forms.ListView()
        Me.colApplicationName = New System.Windows.Forms.ColumnHeader()
        Me.colApplicationDescription = New System.Windows.Forms.ColumnHeader()
        Me.ctxmApplication = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmApplication_Start = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_Spacer1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxmApplication_Create_Application = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_Create_WebSite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_Create = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_Spacer3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxmApplication_Duplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_Repair = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_CopyPermissions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxmApplication_Spacer2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxmApplication_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbSectionHeader = New System.Windows.Forms.PictureBox()
        Me.mnuMaster = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView_ShowApplicationsNotFound = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuView_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools_Licences = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTools_Configuration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_Contents = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_ShowLogs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelp_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslXIAStandard = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmrInitialStart = New System.Windows.Forms.Timer(Me.components)
        Me.AppToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctxmHomePageApplication = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxmHomePageApplication_UnPin = New System.Windows.Forms.ToolStripMenuItem()
        Me.XIAHelp = New System.Windows.Forms.HelpProvider()
        Me.SplitterMaster.Panel1.SuspendLayout()
        Me.SplitterMaster.Panel2.SuspendLayout()
        Me.SplitterMaster.SuspendLayout()
        Me.splitterLeftPanel.Panel1.SuspendLayout()
        Me.splitterLeftPanel.Panel2.SuspendLayout()
        Me.splitterLeftPanel.SuspendLayout()
        Me.ctxmMenuTree.SuspendLayout()
        Me.panelBusy.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelWelcome.SuspendLayout()
        Me.panelWelcomeHeader.SuspendLayout()
        CType(Me.pbCoverImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelApplications.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.pbCurrentIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxmApplication.SuspendLayout()
        CType(Me.pbSectionHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuMaster.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ctxmHomePageApplication.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitterMaster
        '
        resources.ApplyResources(Me.SplitterMaster, "SplitterMaster")
        Me.SplitterMaster.BackColor = System.Drawing.SystemColors.Control
        Me.SplitterMaster.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.XIAHelp.SetHelpKeyword(Me.SplitterMaster, resources.GetString("SplitterMaster.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.SplitterMaster, CType(resources.GetObject("SplitterMaster.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.SplitterMaster, resources.GetString("SplitterMaster.HelpString"))
        Me.SplitterMaster.Name = "SplitterMaster"
        '
        'SplitterMaster.Panel1
        '
        resources.ApplyResources(Me.SplitterMaster.Panel1, "SplitterMaster.Panel1")
        Me.SplitterMaster.Panel1.Controls.Add(Me.splitterLeftPanel)
        Me.XIAHelp.SetHelpKeyword(Me.SplitterMaster.Panel1, resources.GetString("SplitterMaster.Panel1.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.SplitterMaster.Panel1, CType(resources.GetObject("SplitterMaster.Panel1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.SplitterMaster.Panel1, resources.GetString("SplitterMaster.Panel1.HelpString"))
        Me.XIAHelp.SetShowHelp(Me.SplitterMaster.Panel1, CType(resources.GetObject("SplitterMaster.Panel1.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.SplitterMaster.Panel1, resources.GetString("SplitterMaster.Panel1.ToolTip"))
        '
        'SplitterMaster.Panel2
        '
        resources.ApplyResources(Me.SplitterMaster.Panel2, "SplitterMaster.Panel2")
        Me.SplitterMaster.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitterMaster.Panel2.Controls.Add(Me.panelBusy)
        Me.SplitterMaster.Panel2.Controls.Add(Me.panelWelcome)
        Me.SplitterMaster.Panel2.Controls.Add(Me.panelApplications)
        Me.XIAHelp.SetHelpKeyword(Me.SplitterMaster.Panel2, resources.GetString("SplitterMaster.Panel2.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.SplitterMaster.Panel2, CType(resources.GetObject("SplitterMaster.Panel2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.SplitterMaster.Panel2, resources.GetString("SplitterMaster.Panel2.HelpString"))
        Me.XIAHelp.SetShowHelp(Me.SplitterMaster.Panel2, CType(resources.GetObject("SplitterMaster.Panel2.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.SplitterMaster.Panel2, resources.GetString("SplitterMaster.Panel2.ToolTip"))
        Me.XIAHelp.SetShowHelp(Me.SplitterMaster, CType(resources.GetObject("SplitterMaster.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.SplitterMaster, resources.GetString("SplitterMaster.ToolTip"))
        '
        'splitterLeftPanel
        '
        resources.ApplyResources(Me.splitterLeftPanel, "splitterLeftPanel")
        Me.splitterLeftPanel.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.XIAHelp.SetHelpKeyword(Me.splitterLeftPanel, resources.GetString("splitterLeftPanel.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.splitterLeftPanel, CType(resources.GetObject("splitterLeftPanel.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.splitterLeftPanel, resources.GetString("splitterLeftPanel.HelpString"))
        Me.splitterLeftPanel.Name = "splitterLeftPanel"
        '
        'splitterLeftPanel.Panel1
        '
        resources.ApplyResources(Me.splitterLeftPanel.Panel1, "splitterLeftPanel.Panel1")
        Me.splitterLeftPanel.Panel1.Controls.Add(Me.tvMenuTree)
        Me.XIAHelp.SetHelpKeyword(Me.splitterLeftPanel.Panel1, resources.GetString("splitterLeftPanel.Panel1.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.splitterLeftPanel.Panel1, CType(resources.GetObject("splitterLeftPanel.Panel1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.splitterLeftPanel.Panel1, resources.GetString("splitterLeftPanel.Panel1.HelpString"))
        Me.XIAHelp.SetShowHelp(Me.splitterLeftPanel.Panel1, CType(resources.GetObject("splitterLeftPanel.Panel1.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.splitterLeftPanel.Panel1, resources.GetString("splitterLeftPanel.Panel1.ToolTip"))
        '
        'splitterLeftPanel.Panel2
        '
        resources.ApplyResources(Me.splitterLeftPanel.Panel2, "splitterLeftPanel.Panel2")
        Me.splitterLeftPanel.Panel2.Controls.Add(Me.lvHomePageIcons)
        Me.XIAHelp.SetHelpKeyword(Me.splitterLeftPanel.Panel2, resources.GetString("splitterLeftPanel.Panel2.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.splitterLeftPanel.Panel2, CType(resources.GetObject("splitterLeftPanel.Panel2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.splitterLeftPanel.Panel2, resources.GetString("splitterLeftPanel.Panel2.HelpString"))
        Me.XIAHelp.SetShowHelp(Me.splitterLeftPanel.Panel2, CType(resources.GetObject("splitterLeftPanel.Panel2.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.splitterLeftPanel.Panel2, resources.GetString("splitterLeftPanel.Panel2.ToolTip"))
        Me.splitterLeftPanel.Panel2Collapsed = True
        Me.XIAHelp.SetShowHelp(Me.splitterLeftPanel, CType(resources.GetObject("splitterLeftPanel.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.splitterLeftPanel, resources.GetString("splitterLeftPanel.ToolTip"))
        '
        'tvMenuTree
        '
        resources.ApplyResources(Me.tvMenuTree, "tvMenuTree")
        Me.tvMenuTree.ContextMenuStrip = Me.ctxmMenuTree
        Me.XIAHelp.SetHelpKeyword(Me.tvMenuTree, resources.GetString("tvMenuTree.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.tvMenuTree, CType(resources.GetObject("tvMenuTree.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.tvMenuTree, resources.GetString("tvMenuTree.HelpString"))
        Me.tvMenuTree.HideSelection = False
        Me.tvMenuTree.ImageList = Me.imglXIALinks
        Me.tvMenuTree.Name = "tvMenuTree"
        Me.XIAHelp.SetShowHelp(Me.tvMenuTree, CType(resources.GetObject("tvMenuTree.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.tvMenuTree, resources.GetString("tvMenuTree.ToolTip"))
        '
        'ctxmMenuTree
        '
        resources.ApplyResources(Me.ctxmMenuTree, "ctxmMenuTree")
        Me.XIAHelp.SetHelpKeyword(Me.ctxmMenuTree, resources.GetString("ctxmMenuTree.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.ctxmMenuTree, CType(resources.GetObject("ctxmMenuTree.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.ctxmMenuTree, resources.GetString("ctxmMenuTree.HelpString"))
        Me.ctxmMenuTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmMenuTree_CreateSection, Me.ctxmMenuTree_DeleteSection, Me.ToolStripMenuItem3, Me.ctxmMenuTree_Properties})
        Me.ctxmMenuTree.Name = "ctxmMenuTree"
        Me.XIAHelp.SetShowHelp(Me.ctxmMenuTree, CType(resources.GetObject("ctxmMenuTree.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.ctxmMenuTree, resources.GetString("ctxmMenuTree.ToolTip"))
        '
        'ctxmMenuTree_CreateSection
        '
        resources.ApplyResources(Me.ctxmMenuTree_CreateSection, "ctxmMenuTree_CreateSection")
        Me.ctxmMenuTree_CreateSection.Name = "ctxmMenuTree_CreateSection"
        '
        'ctxmMenuTree_DeleteSection
        '
        resources.ApplyResources(Me.ctxmMenuTree_DeleteSection, "ctxmMenuTree_DeleteSection")
        Me.ctxmMenuTree_DeleteSection.Name = "ctxmMenuTree_DeleteSection"
        '
        'ToolStripMenuItem3
        '
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'ctxmMenuTree_Properties
        '
        resources.ApplyResources(Me.ctxmMenuTree_Properties, "ctxmMenuTree_Properties")
        Me.ctxmMenuTree_Properties.Name = "ctxmMenuTree_Properties"
        '
        'imglXIALinks
        '
        Me.imglXIALinks.ImageStream = CType(resources.GetObject("imglXIALinks.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglXIALinks.TransparentColor = System.Drawing.Color.Transparent
        Me.imglXIALinks.Images.SetKeyName(0, "folder.gif")
        Me.imglXIALinks.Images.SetKeyName(1, "folderopen.gif")
        Me.imglXIALinks.Images.SetKeyName(2, "NewFolderHS.png")
        Me.imglXIALinks.Images.SetKeyName(3, "")
        Me.imglXIALinks.Images.SetKeyName(4, "")
        Me.imglXIALinks.Images.SetKeyName(5, "ProtectFormHS.png")
        Me.imglXIALinks.Images.SetKeyName(6, "group.gif")
        Me.imglXIALinks.Images.SetKeyName(7, "user.gif")
        Me.imglXIALinks.Images.SetKeyName(8, "NewMessageHS.png")
        Me.imglXIALinks.Images.SetKeyName(9, "app.ico")
        Me.imglXIALinks.Images.SetKeyName(10, "error.gif")
        Me.imglXIALinks.Images.SetKeyName(11, "PlugIn.gif")
        '
        'lvHomePageIcons
        '
        resources.ApplyResources(Me.lvHomePageIcons, "lvHomePageIcons")
        Me.XIAHelp.SetHelpKeyword(Me.lvHomePageIcons, resources.GetString("lvHomePageIcons.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.lvHomePageIcons, CType(resources.GetObject("lvHomePageIcons.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.lvHomePageIcons, resources.GetString("lvHomePageIcons.HelpString"))
        Me.lvHomePageIcons.LargeImageList = Me.imglApplications
        Me.lvHomePageIcons.MultiSelect = False
        Me.lvHomePageIcons.Name = "lvHomePageIcons"
        Me.XIAHelp.SetShowHelp(Me.lvHomePageIcons, CType(resources.GetObject("lvHomePageIcons.ShowHelp"), Boolean))
        Me.lvHomePageIcons.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.AppToolTip.SetToolTip(Me.lvHomePageIcons, resources.GetString("lvHomePageIcons.ToolTip"))
        Me.lvHomePageIcons.UseCompatibleStateImageBehavior = False
        '
        'imglApplications
        '
        Me.imglApplications.ImageStream = CType(resources.GetObject("imglApplications.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglApplications.TransparentColor = System.Drawing.Color.Transparent
        Me.imglApplications.Images.SetKeyName(0, "Generic_Application.ico")
        '
        'panelBusy
        '
        resources.ApplyResources(Me.panelBusy, "panelBusy")
        Me.panelBusy.BackColor = System.Drawing.Color.White
        Me.panelBusy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelBusy.Controls.Add(Me.pbLoading)
        Me.panelBusy.Controls.Add(Me.lblWaitStatus)
        Me.panelBusy.Controls.Add(Me.PictureBox4)
        Me.panelBusy.Controls.Add(Me.lblLoadingApplications)
        Me.XIAHelp.SetHelpKeyword(Me.panelBusy, resources.GetString("panelBusy.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.panelBusy, CType(resources.GetObject("panelBusy.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.panelBusy, resources.GetString("panelBusy.HelpString"))
        Me.panelBusy.Name = "panelBusy"
        Me.XIAHelp.SetShowHelp(Me.panelBusy, CType(resources.GetObject("panelBusy.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.panelBusy, resources.GetString("panelBusy.ToolTip"))
        '
        'pbLoading
        '
        resources.ApplyResources(Me.pbLoading, "pbLoading")
        Me.XIAHelp.SetHelpKeyword(Me.pbLoading, resources.GetString("pbLoading.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.pbLoading, CType(resources.GetObject("pbLoading.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.pbLoading, resources.GetString("pbLoading.HelpString"))
        Me.pbLoading.Name = "pbLoading"
        Me.XIAHelp.SetShowHelp(Me.pbLoading, CType(resources.GetObject("pbLoading.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.pbLoading, resources.GetString("pbLoading.ToolTip"))
        '
        'lblWaitStatus
        '
        resources.ApplyResources(Me.lblWaitStatus, "lblWaitStatus")
        Me.XIAHelp.SetHelpKeyword(Me.lblWaitStatus, resources.GetString("lblWaitStatus.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.lblWaitStatus, CType(resources.GetObject("lblWaitStatus.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.lblWaitStatus, resources.GetString("lblWaitStatus.HelpString"))
        Me.lblWaitStatus.Name = "lblWaitStatus"
        Me.XIAHelp.SetShowHelp(Me.lblWaitStatus, CType(resources.GetObject("lblWaitStatus.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.lblWaitStatus, resources.GetString("lblWaitStatus.ToolTip"))
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.XIAHelp.SetHelpKeyword(Me.PictureBox4, resources.GetString("PictureBox4.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.PictureBox4, CType(resources.GetObject("PictureBox4.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.PictureBox4, resources.GetString("PictureBox4.HelpString"))
        Me.PictureBox4.Name = "PictureBox4"
        Me.XIAHelp.SetShowHelp(Me.PictureBox4, CType(resources.GetObject("PictureBox4.ShowHelp"), Boolean))
        Me.PictureBox4.TabStop = False
        Me.AppToolTip.SetToolTip(Me.PictureBox4, resources.GetString("PictureBox4.ToolTip"))
        '
        'lblLoadingApplications
        '
        resources.ApplyResources(Me.lblLoadingApplications, "lblLoadingApplications")
        Me.XIAHelp.SetHelpKeyword(Me.lblLoadingApplications, resources.GetString("lblLoadingApplications.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.lblLoadingApplications, CType(resources.GetObject("lblLoadingApplications.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.lblLoadingApplications, resources.GetString("lblLoadingApplications.HelpString"))
        Me.lblLoadingApplications.Name = "lblLoadingApplications"
        Me.XIAHelp.SetShowHelp(Me.lblLoadingApplications, CType(resources.GetObject("lblLoadingApplications.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.lblLoadingApplications, resources.GetString("lblLoadingApplications.ToolTip"))
        '
        'panelWelcome
        '
        resources.ApplyResources(Me.panelWelcome, "panelWelcome")
        Me.panelWelcome.BackColor = System.Drawing.Color.White
        Me.panelWelcome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelWelcome.Controls.Add(Me.apChangeHomePage)
        Me.panelWelcome.Controls.Add(Me.apLearnMore)
        Me.panelWelcome.Controls.Add(Me.apSetHomePageImage)
        Me.panelWelcome.Controls.Add(Me.apCreateSection)
        Me.panelWelcome.Controls.Add(Me.apCreateApplication_Home)
        Me.panelWelcome.Controls.Add(Me.panelWelcomeHeader)
        Me.panelWelcome.Controls.Add(Me.pbCoverImage)
        Me.XIAHelp.SetHelpKeyword(Me.panelWelcome, resources.GetString("panelWelcome.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.panelWelcome, CType(resources.GetObject("panelWelcome.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.panelWelcome, resources.GetString("panelWelcome.HelpString"))
        Me.panelWelcome.Name = "panelWelcome"
        Me.XIAHelp.SetShowHelp(Me.panelWelcome, CType(resources.GetObject("panelWelcome.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.panelWelcome, resources.GetString("panelWelcome.ToolTip"))
        '
        'apChangeHomePage
        '
        resources.ApplyResources(Me.apChangeHomePage, "apChangeHomePage")
        Me.apChangeHomePage.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apChangeHomePage, resources.GetString("apChangeHomePage.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apChangeHomePage, CType(resources.GetObject("apChangeHomePage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apChangeHomePage, resources.GetString("apChangeHomePage.HelpString"))
        Me.apChangeHomePage.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apChangeHomePage.Name = "apChangeHomePage"
        Me.XIAHelp.SetShowHelp(Me.apChangeHomePage, CType(resources.GetObject("apChangeHomePage.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apChangeHomePage, resources.GetString("apChangeHomePage.ToolTip"))
        '
        'apLearnMore
        '
        resources.ApplyResources(Me.apLearnMore, "apLearnMore")
        Me.apLearnMore.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apLearnMore, resources.GetString("apLearnMore.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apLearnMore, CType(resources.GetObject("apLearnMore.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apLearnMore, resources.GetString("apLearnMore.HelpString"))
        Me.apLearnMore.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.HelpImage
        Me.apLearnMore.Name = "apLearnMore"
        Me.XIAHelp.SetShowHelp(Me.apLearnMore, CType(resources.GetObject("apLearnMore.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apLearnMore, resources.GetString("apLearnMore.ToolTip"))
        '
        'apSetHomePageImage
        '
        resources.ApplyResources(Me.apSetHomePageImage, "apSetHomePageImage")
        Me.apSetHomePageImage.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apSetHomePageImage, resources.GetString("apSetHomePageImage.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apSetHomePageImage, CType(resources.GetObject("apSetHomePageImage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apSetHomePageImage, resources.GetString("apSetHomePageImage.HelpString"))
        Me.apSetHomePageImage.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apSetHomePageImage.Name = "apSetHomePageImage"
        Me.XIAHelp.SetShowHelp(Me.apSetHomePageImage, CType(resources.GetObject("apSetHomePageImage.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apSetHomePageImage, resources.GetString("apSetHomePageImage.ToolTip"))
        '
        'apCreateSection
        '
        resources.ApplyResources(Me.apCreateSection, "apCreateSection")
        Me.apCreateSection.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apCreateSection, resources.GetString("apCreateSection.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apCreateSection, CType(resources.GetObject("apCreateSection.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apCreateSection, resources.GetString("apCreateSection.HelpString"))
        Me.apCreateSection.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apCreateSection.Name = "apCreateSection"
        Me.XIAHelp.SetShowHelp(Me.apCreateSection, CType(resources.GetObject("apCreateSection.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apCreateSection, resources.GetString("apCreateSection.ToolTip"))
        '
        'apCreateApplication_Home
        '
        resources.ApplyResources(Me.apCreateApplication_Home, "apCreateApplication_Home")
        Me.apCreateApplication_Home.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apCreateApplication_Home, resources.GetString("apCreateApplication_Home.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apCreateApplication_Home, CType(resources.GetObject("apCreateApplication_Home.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apCreateApplication_Home, resources.GetString("apCreateApplication_Home.HelpString"))
        Me.apCreateApplication_Home.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apCreateApplication_Home.Name = "apCreateApplication_Home"
        Me.XIAHelp.SetShowHelp(Me.apCreateApplication_Home, CType(resources.GetObject("apCreateApplication_Home.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apCreateApplication_Home, resources.GetString("apCreateApplication_Home.ToolTip"))
        '
        'panelWelcomeHeader
        '
        resources.ApplyResources(Me.panelWelcomeHeader, "panelWelcomeHeader")
        Me.panelWelcomeHeader.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelWelcomeHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelWelcomeHeader.Controls.Add(Me.txtWelcomeNotes)
        Me.panelWelcomeHeader.Controls.Add(Me.lblWelcomeTitle)
        Me.XIAHelp.SetHelpKeyword(Me.panelWelcomeHeader, resources.GetString("panelWelcomeHeader.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.panelWelcomeHeader, CType(resources.GetObject("panelWelcomeHeader.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.panelWelcomeHeader, resources.GetString("panelWelcomeHeader.HelpString"))
        Me.panelWelcomeHeader.Name = "panelWelcomeHeader"
        Me.XIAHelp.SetShowHelp(Me.panelWelcomeHeader, CType(resources.GetObject("panelWelcomeHeader.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.panelWelcomeHeader, resources.GetString("panelWelcomeHeader.ToolTip"))
        '
        'txtWelcomeNotes
        '
        resources.ApplyResources(Me.txtWelcomeNotes, "txtWelcomeNotes")
        Me.txtWelcomeNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtWelcomeNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XIAHelp.SetHelpKeyword(Me.txtWelcomeNotes, resources.GetString("txtWelcomeNotes.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.txtWelcomeNotes, CType(resources.GetObject("txtWelcomeNotes.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.txtWelcomeNotes, resources.GetString("txtWelcomeNotes.HelpString"))
        Me.txtWelcomeNotes.Name = "txtWelcomeNotes"
        Me.txtWelcomeNotes.ReadOnly = True
        Me.XIAHelp.SetShowHelp(Me.txtWelcomeNotes, CType(resources.GetObject("txtWelcomeNotes.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.txtWelcomeNotes, resources.GetString("txtWelcomeNotes.ToolTip"))
        '
        'lblWelcomeTitle
        '
        resources.ApplyResources(Me.lblWelcomeTitle, "lblWelcomeTitle")
        Me.XIAHelp.SetHelpKeyword(Me.lblWelcomeTitle, resources.GetString("lblWelcomeTitle.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.lblWelcomeTitle, CType(resources.GetObject("lblWelcomeTitle.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.lblWelcomeTitle, resources.GetString("lblWelcomeTitle.HelpString"))
        Me.lblWelcomeTitle.Name = "lblWelcomeTitle"
        Me.XIAHelp.SetShowHelp(Me.lblWelcomeTitle, CType(resources.GetObject("lblWelcomeTitle.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.lblWelcomeTitle, resources.GetString("lblWelcomeTitle.ToolTip"))
        '
        'pbCoverImage
        '
        resources.ApplyResources(Me.pbCoverImage, "pbCoverImage")
        Me.XIAHelp.SetHelpKeyword(Me.pbCoverImage, resources.GetString("pbCoverImage.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.pbCoverImage, CType(resources.GetObject("pbCoverImage.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.pbCoverImage, resources.GetString("pbCoverImage.HelpString"))
        Me.pbCoverImage.Name = "pbCoverImage"
        Me.XIAHelp.SetShowHelp(Me.pbCoverImage, CType(resources.GetObject("pbCoverImage.ShowHelp"), Boolean))
        Me.pbCoverImage.TabStop = False
        Me.AppToolTip.SetToolTip(Me.pbCoverImage, resources.GetString("pbCoverImage.ToolTip"))
        '
        'panelApplications
        '
        resources.ApplyResources(Me.panelApplications, "panelApplications")
        Me.panelApplications.BackColor = System.Drawing.Color.White
        Me.panelApplications.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelApplications.Controls.Add(Me.Panel2)
        Me.panelApplications.Controls.Add(Me.lvApplications)
        Me.panelApplications.Controls.Add(Me.pbSectionHeader)
        Me.XIAHelp.SetHelpKeyword(Me.panelApplications, resources.GetString("panelApplications.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.panelApplications, CType(resources.GetObject("panelApplications.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.panelApplications, resources.GetString("panelApplications.HelpString"))
        Me.panelApplications.Name = "panelApplications"
        Me.XIAHelp.SetShowHelp(Me.panelApplications, CType(resources.GetObject("panelApplications.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.panelApplications, resources.GetString("panelApplications.ToolTip"))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.pbCurrentIcon)
        Me.Panel2.Controls.Add(Me.apEditSection)
        Me.Panel2.Controls.Add(Me.apRemoveApplication)
        Me.Panel2.Controls.Add(Me.apEditApplication)
        Me.Panel2.Controls.Add(Me.txtApplicationDescription)
        Me.Panel2.Controls.Add(Me.lblApplicationName)
        Me.XIAHelp.SetHelpKeyword(Me.Panel2, resources.GetString("Panel2.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.Panel2, CType(resources.GetObject("Panel2.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.Panel2, resources.GetString("Panel2.HelpString"))
        Me.Panel2.Name = "Panel2"
        Me.XIAHelp.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.Panel2, resources.GetString("Panel2.ToolTip"))
        '
        'pbCurrentIcon
        '
        resources.ApplyResources(Me.pbCurrentIcon, "pbCurrentIcon")
        Me.XIAHelp.SetHelpKeyword(Me.pbCurrentIcon, resources.GetString("pbCurrentIcon.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.pbCurrentIcon, CType(resources.GetObject("pbCurrentIcon.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.pbCurrentIcon, resources.GetString("pbCurrentIcon.HelpString"))
        Me.pbCurrentIcon.Name = "pbCurrentIcon"
        Me.XIAHelp.SetShowHelp(Me.pbCurrentIcon, CType(resources.GetObject("pbCurrentIcon.ShowHelp"), Boolean))
        Me.pbCurrentIcon.TabStop = False
        Me.AppToolTip.SetToolTip(Me.pbCurrentIcon, resources.GetString("pbCurrentIcon.ToolTip"))
        '
        'apEditSection
        '
        resources.ApplyResources(Me.apEditSection, "apEditSection")
        Me.apEditSection.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apEditSection, resources.GetString("apEditSection.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apEditSection, CType(resources.GetObject("apEditSection.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apEditSection, resources.GetString("apEditSection.HelpString"))
        Me.apEditSection.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apEditSection.Name = "apEditSection"
        Me.XIAHelp.SetShowHelp(Me.apEditSection, CType(resources.GetObject("apEditSection.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apEditSection, resources.GetString("apEditSection.ToolTip"))
        '
        'apRemoveApplication
        '
        resources.ApplyResources(Me.apRemoveApplication, "apRemoveApplication")
        Me.apRemoveApplication.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apRemoveApplication, resources.GetString("apRemoveApplication.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apRemoveApplication, CType(resources.GetObject("apRemoveApplication.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apRemoveApplication, resources.GetString("apRemoveApplication.HelpString"))
        Me.apRemoveApplication.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apRemoveApplication.Name = "apRemoveApplication"
        Me.XIAHelp.SetShowHelp(Me.apRemoveApplication, CType(resources.GetObject("apRemoveApplication.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apRemoveApplication, resources.GetString("apRemoveApplication.ToolTip"))
        '
        'apEditApplication
        '
        resources.ApplyResources(Me.apEditApplication, "apEditApplication")
        Me.apEditApplication.BackColor = System.Drawing.Color.Transparent
        Me.XIAHelp.SetHelpKeyword(Me.apEditApplication, resources.GetString("apEditApplication.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.apEditApplication, CType(resources.GetObject("apEditApplication.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.apEditApplication, resources.GetString("apEditApplication.HelpString"))
        Me.apEditApplication.Image = CALSANEX.XIA.Common.Windows.UI.ActionPointImage.ActionPoint
        Me.apEditApplication.Name = "apEditApplication"
        Me.XIAHelp.SetShowHelp(Me.apEditApplication, CType(resources.GetObject("apEditApplication.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.apEditApplication, resources.GetString("apEditApplication.ToolTip"))
        '
        'txtApplicationDescription
        '
        resources.ApplyResources(Me.txtApplicationDescription, "txtApplicationDescription")
        Me.txtApplicationDescription.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtApplicationDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XIAHelp.SetHelpKeyword(Me.txtApplicationDescription, resources.GetString("txtApplicationDescription.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.txtApplicationDescription, CType(resources.GetObject("txtApplicationDescription.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.txtApplicationDescription, resources.GetString("txtApplicationDescription.HelpString"))
        Me.txtApplicationDescription.Name = "txtApplicationDescription"
        Me.txtApplicationDescription.ReadOnly = True
        Me.XIAHelp.SetShowHelp(Me.txtApplicationDescription, CType(resources.GetObject("txtApplicationDescription.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.txtApplicationDescription, resources.GetString("txtApplicationDescription.ToolTip"))
        '
        'lblApplicationName
        '
        resources.ApplyResources(Me.lblApplicationName, "lblApplicationName")
        Me.XIAHelp.SetHelpKeyword(Me.lblApplicationName, resources.GetString("lblApplicationName.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.lblApplicationName, CType(resources.GetObject("lblApplicationName.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.lblApplicationName, resources.GetString("lblApplicationName.HelpString"))
        Me.lblApplicationName.Name = "lblApplicationName"
        Me.XIAHelp.SetShowHelp(Me.lblApplicationName, CType(resources.GetObject("lblApplicationName.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.lblApplicationName, resources.GetString("lblApplicationName.ToolTip"))
        '
        'lvApplications
        '
        resources.ApplyResources(Me.lvApplications, "lvApplications")
        Me.lvApplications.AllowDrop = True
        Me.lvApplications.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvApplications.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colApplicationName, Me.colApplicationDescription})
        Me.lvApplications.ContextMenuStrip = Me.ctxmApplication
        Me.lvApplications.FullRowSelect = True
        Me.XIAHelp.SetHelpKeyword(Me.lvApplications, resources.GetString("lvApplications.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.lvApplications, CType(resources.GetObject("lvApplications.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.lvApplications, resources.GetString("lvApplications.HelpString"))
        Me.lvApplications.HideSelection = False
        Me.lvApplications.LargeImageList = Me.imglApplications
        Me.lvApplications.MultiSelect = False
        Me.lvApplications.Name = "lvApplications"
        Me.XIAHelp.SetShowHelp(Me.lvApplications, CType(resources.GetObject("lvApplications.ShowHelp"), Boolean))
        Me.lvApplications.SmallImageList = Me.imglApplications
        Me.lvApplications.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.AppToolTip.SetToolTip(Me.lvApplications, resources.GetString("lvApplications.ToolTip"))
        Me.lvApplications.UseCompatibleStateImageBehavior = False
        '
        'colApplicationName
        '
        resources.ApplyResources(Me.colApplicationName, "colApplicationName")
        '
        'colApplicationDescription
        '
        resources.ApplyResources(Me.colApplicationDescription, "colApplicationDescription")
        '
        'ctxmApplication
        '
        resources.ApplyResources(Me.ctxmApplication, "ctxmApplication")
        Me.XIAHelp.SetHelpKeyword(Me.ctxmApplication, resources.GetString("ctxmApplication.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.ctxmApplication, CType(resources.GetObject("ctxmApplication.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.ctxmApplication, resources.GetString("ctxmApplication.HelpString"))
        Me.ctxmApplication.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmApplication_Start, Me.ctxmApplication_Spacer1, Me.ctxmApplication_Create_Application, Me.ctxmApplication_Create_WebSite, Me.ctxmApplication_Create, Me.ctxmApplication_Spacer3, Me.ctxmApplication_Duplicate, Me.ctxmApplication_Repair, Me.ctxmApplication_Delete, Me.ctxmApplication_CopyPermissions, Me.ctxmApplication_Spacer2, Me.ctxmApplication_Edit})
        Me.ctxmApplication.Name = "ctxmApplication"
        Me.XIAHelp.SetShowHelp(Me.ctxmApplication, CType(resources.GetObject("ctxmApplication.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.ctxmApplication, resources.GetString("ctxmApplication.ToolTip"))
        '
        'ctxmApplication_Start
        '
        resources.ApplyResources(Me.ctxmApplication_Start, "ctxmApplication_Start")
        Me.ctxmApplication_Start.Name = "ctxmApplication_Start"
        '
        'ctxmApplication_Spacer1
        '
        resources.ApplyResources(Me.ctxmApplication_Spacer1, "ctxmApplication_Spacer1")
        Me.ctxmApplication_Spacer1.Name = "ctxmApplication_Spacer1"
        '
        'ctxmApplication_Create_Application
        '
        resources.ApplyResources(Me.ctxmApplication_Create_Application, "ctxmApplication_Create_Application")
        Me.ctxmApplication_Create_Application.Name = "ctxmApplication_Create_Application"
        '
        'ctxmApplication_Create_WebSite
        '
        resources.ApplyResources(Me.ctxmApplication_Create_WebSite, "ctxmApplication_Create_WebSite")
        Me.ctxmApplication_Create_WebSite.Name = "ctxmApplication_Create_WebSite"
        '
        'ctxmApplication_Create
        '
        resources.ApplyResources(Me.ctxmApplication_Create, "ctxmApplication_Create")
        Me.ctxmApplication_Create.Name = "ctxmApplication_Create"
        '
        'ctxmApplication_Spacer3
        '
        resources.ApplyResources(Me.ctxmApplication_Spacer3, "ctxmApplication_Spacer3")
        Me.ctxmApplication_Spacer3.Name = "ctxmApplication_Spacer3"
        '
        'ctxmApplication_Duplicate
        '
        resources.ApplyResources(Me.ctxmApplication_Duplicate, "ctxmApplication_Duplicate")
        Me.ctxmApplication_Duplicate.Name = "ctxmApplication_Duplicate"
        '
        'ctxmApplication_Repair
        '
        resources.ApplyResources(Me.ctxmApplication_Repair, "ctxmApplication_Repair")
        Me.ctxmApplication_Repair.Name = "ctxmApplication_Repair"
        '
        'ctxmApplication_Delete
        '
        resources.ApplyResources(Me.ctxmApplication_Delete, "ctxmApplication_Delete")
        Me.ctxmApplication_Delete.Name = "ctxmApplication_Delete"
        '
        'ctxmApplication_CopyPermissions
        '
        resources.ApplyResources(Me.ctxmApplication_CopyPermissions, "ctxmApplication_CopyPermissions")
        Me.ctxmApplication_CopyPermissions.Name = "ctxmApplication_CopyPermissions"
        '
        'ctxmApplication_Spacer2
        '
        resources.ApplyResources(Me.ctxmApplication_Spacer2, "ctxmApplication_Spacer2")
        Me.ctxmApplication_Spacer2.Name = "ctxmApplication_Spacer2"
        '
        'ctxmApplication_Edit
        '
        resources.ApplyResources(Me.ctxmApplication_Edit, "ctxmApplication_Edit")
        Me.ctxmApplication_Edit.Name = "ctxmApplication_Edit"
        '
        'pbSectionHeader
        '
        resources.ApplyResources(Me.pbSectionHeader, "pbSectionHeader")
        Me.pbSectionHeader.BackColor = System.Drawing.Color.Khaki
        Me.pbSectionHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XIAHelp.SetHelpKeyword(Me.pbSectionHeader, resources.GetString("pbSectionHeader.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.pbSectionHeader, CType(resources.GetObject("pbSectionHeader.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.pbSectionHeader, resources.GetString("pbSectionHeader.HelpString"))
        Me.pbSectionHeader.Name = "pbSectionHeader"
        Me.XIAHelp.SetShowHelp(Me.pbSectionHeader, CType(resources.GetObject("pbSectionHeader.ShowHelp"), Boolean))
        Me.pbSectionHeader.TabStop = False
        Me.AppToolTip.SetToolTip(Me.pbSectionHeader, resources.GetString("pbSectionHeader.ToolTip"))
        '
        'mnuMaster
        '
        resources.ApplyResources(Me.mnuMaster, "mnuMaster")
        Me.XIAHelp.SetHelpKeyword(Me.mnuMaster, resources.GetString("mnuMaster.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.mnuMaster, CType(resources.GetObject("mnuMaster.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.mnuMaster, resources.GetString("mnuMaster.HelpString"))
        Me.mnuMaster.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTools, Me.mnuHelp})
        Me.mnuMaster.Name = "mnuMaster"
        Me.XIAHelp.SetShowHelp(Me.mnuMaster, CType(resources.GetObject("mnuMaster.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.mnuMaster, resources.GetString("mnuMaster.ToolTip"))
        '
        'mnuFile
        '
        resources.ApplyResources(Me.mnuFile, "mnuFile")
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        '
        'mnuFile_Exit
        '
        resources.ApplyResources(Me.mnuFile_Exit, "mnuFile_Exit")
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        '
        'mnuView
        '
        resources.ApplyResources(Me.mnuView, "mnuView")
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuView_ShowApplicationsNotFound, Me.ToolStripMenuItem2, Me.mnuView_Refresh})
        Me.mnuView.Name = "mnuView"
        '
        'mnuView_ShowApplicationsNotFound
        '
        resources.ApplyResources(Me.mnuView_ShowApplicationsNotFound, "mnuView_ShowApplicationsNotFound")
        Me.mnuView_ShowApplicationsNotFound.Name = "mnuView_ShowApplicationsNotFound"
        '
        'ToolStripMenuItem2
        '
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'mnuView_Refresh
        '
        resources.ApplyResources(Me.mnuView_Refresh, "mnuView_Refresh")
        Me.mnuView_Refresh.Name = "mnuView_Refresh"
        '
        'mnuTools
        '
        resources.ApplyResources(Me.mnuTools, "mnuTools")
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTools_Licences, Me.ToolStripMenuItem4, Me.mnuTools_Configuration})
        Me.mnuTools.Name = "mnuTools"
        '
        'mnuTools_Licences
        '
        resources.ApplyResources(Me.mnuTools_Licences, "mnuTools_Licences")
        Me.mnuTools_Licences.Name = "mnuTools_Licences"
        '
        'ToolStripMenuItem4
        '
        resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'mnuTools_Configuration
        '
        resources.ApplyResources(Me.mnuTools_Configuration, "mnuTools_Configuration")
        Me.mnuTools_Configuration.Name = "mnuTools_Configuration"
        '
        'mnuHelp
        '
        resources.ApplyResources(Me.mnuHelp, "mnuHelp")
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_Contents, Me.mnuHelp_ShowLogs, Me.ToolStripMenuItem1, Me.mnuHelp_About})
        Me.mnuHelp.Name = "mnuHelp"
        '
        'mnuHelp_Contents
        '
        resources.ApplyResources(Me.mnuHelp_Contents, "mnuHelp_Contents")
        Me.mnuHelp_Contents.Name = "mnuHelp_Contents"
        '
        'mnuHelp_ShowLogs
        '
        resources.ApplyResources(Me.mnuHelp_ShowLogs, "mnuHelp_ShowLogs")
        Me.mnuHelp_ShowLogs.Name = "mnuHelp_ShowLogs"
        '
        'ToolStripMenuItem1
        '
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'mnuHelp_About
        '
        resources.ApplyResources(Me.mnuHelp_About, "mnuHelp_About")
        Me.mnuHelp_About.Name = "mnuHelp_About"
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.XIAHelp.SetHelpKeyword(Me.StatusStrip1, resources.GetString("StatusStrip1.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.StatusStrip1, CType(resources.GetObject("StatusStrip1.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.StatusStrip1, resources.GetString("StatusStrip1.HelpString"))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslXIAStandard})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.XIAHelp.SetShowHelp(Me.StatusStrip1, CType(resources.GetObject("StatusStrip1.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.StatusStrip1, resources.GetString("StatusStrip1.ToolTip"))
        '
        'tslXIAStandard
        '
        resources.ApplyResources(Me.tslXIAStandard, "tslXIAStandard")
        Me.tslXIAStandard.Name = "tslXIAStandard"
        '
        'tmrInitialStart
        '
        Me.tmrInitialStart.Enabled = True
        Me.tmrInitialStart.Interval = 50
        '
        'AppToolTip
        '
        Me.AppToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.AppToolTip.ToolTipTitle = "About this Application"
        '
        'ctxmHomePageApplication
        '
        resources.ApplyResources(Me.ctxmHomePageApplication, "ctxmHomePageApplication")
        Me.XIAHelp.SetHelpKeyword(Me.ctxmHomePageApplication, resources.GetString("ctxmHomePageApplication.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me.ctxmHomePageApplication, CType(resources.GetObject("ctxmHomePageApplication.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me.ctxmHomePageApplication, resources.GetString("ctxmHomePageApplication.HelpString"))
        Me.ctxmHomePageApplication.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxmHomePageApplication_UnPin})
        Me.ctxmHomePageApplication.Name = "ctxmApplication"
        Me.XIAHelp.SetShowHelp(Me.ctxmHomePageApplication, CType(resources.GetObject("ctxmHomePageApplication.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me.ctxmHomePageApplication, resources.GetString("ctxmHomePageApplication.ToolTip"))
        '
        'ctxmHomePageApplication_UnPin
        '
        resources.ApplyResources(Me.ctxmHomePageApplication_UnPin, "ctxmHomePageApplication_UnPin")
        Me.ctxmHomePageApplication_UnPin.Name = "ctxmHomePageApplication_UnPin"
        '
        'XIAHelp
        '
        resources.ApplyResources(Me.XIAHelp, "XIAHelp")
        '
        'frmMaster
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.mnuMaster)
        Me.Controls.Add(Me.SplitterMaster)
        Me.XIAHelp.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.XIAHelp.SetHelpNavigator(Me, CType(resources.GetObject("$this.HelpNavigator"), System.Windows.Forms.HelpNavigator))
        Me.XIAHelp.SetHelpString(Me, resources.GetString("$this.HelpString"))
        Me.MainMenuStrip = Me.mnuMaster
        Me.Name = "frmMaster"
        Me.XIAHelp.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.AppToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.SplitterMaster.Panel1.ResumeLayout(False)
        Me.SplitterMaster.Panel2.ResumeLayout(False)
        Me.SplitterMaster.ResumeLayout(False)
        Me.splitterLeftPanel.Panel1.ResumeLayout(False)
        Me.splitterLeftPanel.Panel2.ResumeLayout(False)
        Me.splitterLeftPanel.ResumeLayout(False)
        Me.ctxmMenuTree.ResumeLayout(False)
        Me.panelBusy.ResumeLayout(False)
        Me.panelBusy.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelWelcome.ResumeLayout(False)
        Me.panelWelcome.PerformLayout()
        Me.panelWelcomeHeader.ResumeLayout(False)
        Me.panelWelcomeHeader.PerformLayout()
        CType(Me.pbCoverImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelApplications.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.pbCurrentIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxmApplication.ResumeLayout(False)
        CType(Me.pbSectionHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuMaster.ResumeLayout(False)
        Me.mnuMaster.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ctxmHomePageApplication.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
