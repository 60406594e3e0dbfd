' Partial main window form that declares its designer-wired controls, such as a menu tree and a
' context menu for pinned home-page applications. It also keeps private state for the current
' section, admin and offline flags and tree hover tracking.
Imports XIALinks.XIALinksService
Imports System.Web.Services.Protocols
Imports System.Web.Services
Imports CALSANEX.Common.Windows.UI
Imports System.Diagnostics
Imports IWshRuntimeLibrary
Imports CALSANEX.XIA.Common.Windows.UI
Imports CALSANEX.XIA.Common
Imports CALSANEX.XIA.Support

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tvMenuTree As System.Windows.Forms.TreeView
    Friend WithEvents ctxmHomePageApplication As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxmHomePageApplication_UnPin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents apChangeHomePage As ActionPoint
    Friend WithEvents ctxmApplication_CopyPermissions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxmApplication_Repair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colApplicationName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colApplicationDescription As System.Windows.Forms.ColumnHeader

#Region "  Variable Declarations  "

    Private oRootNode As TreeNode
    Private MyApplications As MyApplications
    Private oCurrentSection As Section = Nothing
    ''' <summary>
    ''' Both flags start False, so admin-only and offline behaviour stay off until other code sets
    ''' them.
    ''' </summary>
    Private IsXIAAdmin As Boolean = False
    Private IsOffline As Boolean = False

    Private HomePageSettings As HomePageSettings = Nothing
    Private CurrentHoverNode As TreeNode = Nothing


#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents control fields exist before anything
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components may be Nothing, and it is released only on an explicit dispose, not
            ' during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
