' Declares the main window's shared state and its control references. The state covers untyped
' arrays for the work orders, folders and users being shown, a parent directory string, a
' management mode, the selected tree node, three worker threads and two delegate slots. WithEvents
' fields link the toolbar, status bar, list columns, panels, labels and images to handlers.
' Members are Public or Friend, so code elsewhere in the assembly can read and replace them
' directly.
Imports System.Threading
Imports System.ComponentModel
Imports FenraNor.DataTrack.Components

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The field shares its name with its type and has no initializer, so it holds that type's
    ''' default value until code assigns it.
    ''' </summary>
    Public ClipBoard As ClipBoard

#End Region

    '--------------------------------------------------------------------------------------------------------------
    Private xCurrentDirectoryParent As String
    ''' <summary>
    ''' These arrays are declared without a size, so each stays Nothing until a whole array is
    ''' assigned. Reading Length or indexing before then raises NullReferenceException. Elements are
    ''' typed Object, so code reading them must cast or use late binding.
    ''' </summary>
    Private xCurrentCollection_WorkOrders() As Object
    Private xCurrentCollection_Folders() As Object
    Private xCurrentCollection_Users() As Object
    ''' <summary>
    ''' There is no initializer, so this holds its type's default value until a mode is assigned.
    ''' </summary>
    Private xCurrentManagementMode As TheCurrentManagementMode
    '--------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Windows Forms controls may only be changed from the thread that created them, so any UI
    ''' update made from these threads has to go through Invoke or BeginInvoke. A Thread object
    ''' cannot be started a second time, so each new run needs a new Thread assigned to its field.
    ''' </summary>
    Public GetWorkOrdersThread As Threading.Thread
    ''' <summary>
    ''' Assigning a new Thread to one of these fields does not stop the thread it held before. An
    ''' earlier run that is still going keeps running and can still post UI updates after the newer
    ''' run has started.
    ''' </summary>
    Public GetWorkOrderInformationThread As Threading.Thread
    Public GetRenderDetailsThread As Threading.Thread
    '--------------------------------------------------------------------------------------------------------------
    Private xCurrentSelectedNode As TreeNode
    '--------------------------------------------------------------------------------------------------------------
    Public RenderDeletion_Variable As RenderDeletion_Delegate
    ''' <summary>
    ''' Invoking either delegate while it is Nothing raises NullReferenceException. Handing it to
    ''' Control.Invoke or BeginInvoke runs the target on the UI thread.
    ''' </summary>
    Public RenderTransfer_Variable As RenderTransfer_Delegate
    '--------------------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------

#Region " System Form Controls "

    ''' <summary>
    ''' Methods declared with Handles on a WithEvents field receive that control's events. Assigning
    ''' a different instance to the field moves those handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents mnuCtxtExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cntxtMain As System.Windows.Forms.ContextMenu
    Friend WithEvents pnlSelection As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents pnlSecurity As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlUser As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlConnected As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlPath As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuCtxtShowHideDT As System.Windows.Forms.MenuItem
    Friend WithEvents tbMain As System.Windows.Forms.TabControl
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CtrlLinkLabel5 As ctrlLinkLabel
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents colWoID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctrlMain As ctrlMain
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImagingComponent As ImagingComponent
    Friend WithEvents lstImages16 As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlBack As System.Windows.Forms.Panel
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlPanelHeader1 As ctrlPanelHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolBarButton13 As System.Windows.Forms.ToolBarButton

#End Region

#Region " Data Control Forms "

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstImages24 As System.Windows.Forms.ImageList
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The type is named pnlMain, the same as the Panel field above. In an As clause the name is
    ''' read as the type, but in expressions inside this class it refers to the field.
    ''' </summary>
    Friend WithEvents pnlFenraNor As pnlMain
    Friend WithEvents colDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSummary As System.Windows.Forms.ColumnHeader
#End Region

#Region " System Form Controls "

    ''' <summary>
    ''' Clicks on any of this ToolBar's buttons raise the ToolBar's single ButtonClick event.
    ''' Handlers tell buttons apart through e.Button, because ToolBarButton has no Click event of
    ''' its own.
    ''' </summary>
    Friend WithEvents tlbar As System.Windows.Forms.ToolBar
    Friend WithEvents btnForward As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnUp As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents colRequester As ColumnHeader
    Friend WithEvents colTechnician As ColumnHeader
    Friend WithEvents colStatus As ColumnHeader
    Friend WithEvents colHours As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbWorkOrders As TabPage
    Friend WithEvents btnRemove As System.Windows.Forms.ToolBarButton

#End Region

#Region " Menu Items "

#End Region

#Region " ToolBar Buttons "

    Friend WithEvents btnBack As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnFolders As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCut As System.Windows.Forms.ToolBarButton
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnPaste As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSep4 As System.Windows.Forms.ToolBarButton

#End Region

#Region " Control Items "

    ''' <summary>
    ''' The field name matches its type, so inside this class a bare pnlStatus in an expression
    ''' means this field.
    ''' </summary>
    Friend WithEvents pnlStatus As pnlStatus

#End Region

#Region " Top Level Menus "

#End Region

#Region " Context Menus "

    ''' <summary>
    ''' The StatusBarPanel fields above appear only when this StatusBar has ShowPanels set to True.
    ''' Otherwise the bar shows its single Text value.
    ''' </summary>
    Friend WithEvents pnlStat As System.Windows.Forms.StatusBar
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton

#End Region

End Class
