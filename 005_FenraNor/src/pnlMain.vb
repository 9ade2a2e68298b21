' A Windows Forms user control that groups many child panels, link labels, text boxes, buttons, a
' folder tree and check boxes into sections for work orders, archives, folders, search, users, the
' recycle bin, and requester and technician details. Its constructor builds those children through
' InitializeComponent before anything else touches them. Dispose releases the component container
' before the base control. A few private fields hold search state (mode, path and current search
' object) and two visibility flags, next to a public thread reference that code outside the
' control can assign.
Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds which kind of search is active as a TheSearchMode value; it keeps that type's default
    ''' until something assigns it.
    ''' </summary>
    Private xCurrentSearchMode As TheSearchMode
    ''' <summary>
    ''' Starts as Nothing, so code that reads it must allow for no path having been set yet.
    ''' </summary>
    Private xCurrentSearchPath As String
    ''' <summary>
    ''' Stays Nothing until a Search object is assigned to it.
    ''' </summary>
    Private xCurrentSearch As FenraNor.DataTrack.Components.Search
    ''' <summary>
    ''' Both visibility flags start True, so the quick filter and security sections count as shown
    ''' until something changes them.
    ''' </summary>
    Private xQuickFilterVisible As Boolean = True
    Private xSecurityVisible As Boolean = True
    ''' <summary>
    ''' Public, so callers outside the control can start, join or replace this thread; it is Nothing
    ''' until assigned.
    ''' </summary>
    Public GetSearchThread As System.Threading.Thread

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Calls the base UserControl constructor first, then InitializeComponent, which creates the
    ''' controls declared below; until that call runs, every one of those fields is Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Usercontrol overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed components are released
        ' then and not when the finalizer calls Dispose(False).
        If disposing Then
            ' components can be Nothing when no non-visual components were added to the container,
            ' so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Always reached, whatever the value of disposing, so the base control releases its own
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods handle these controls' events through Handles clauses, and Friend
    ''' keeps the controls reachable from elsewhere in the assembly.
    ''' </summary>
    Friend WithEvents Sep2 As FenraNor.ctrlSeparator
    Friend WithEvents ctrlHeaderMain As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlFenraNor As FenraNor.DataTrackPanel
    Friend WithEvents lblDeleteWorkOrder As FenraNor.ctrlLinkLabel
    Friend WithEvents lblOpenWorkOrder As FenraNor.ctrlLinkLabel
    Friend WithEvents lblNewWorkOrder As FenraNor.ctrlLinkLabel
    Friend WithEvents lblWorkOrderProperties As FenraNor.ctrlLinkLabel
    Friend WithEvents pnlMidFenraNor As System.Windows.Forms.Panel
    Friend WithEvents pnlDetails As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidDetails As System.Windows.Forms.Panel
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents lblCharge As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator1 As FenraNor.ctrlSeparator
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctrlHeaderDetails As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlManagement_WorkOrders As System.Windows.Forms.Panel
    Friend WithEvents pnlManagement_Archives As System.Windows.Forms.Panel
    Friend WithEvents pnlFenraNor2 As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidFenraNor2 As System.Windows.Forms.Panel
    Friend WithEvents lblSearch As FenraNor.DataTrackLinkLabel
    Friend WithEvents DataTrackPanel4 As FenraNor.DataTrackPanel
    Friend WithEvents DataTrackPanel1 As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidTechnician As System.Windows.Forms.Panel
    Friend WithEvents pnlManagement_Folders As System.Windows.Forms.Panel
    Friend WithEvents pnlFenraNor3 As FenraNor.DataTrackPanel
    Friend WithEvents pnlManagement_WorkOrderInformation As System.Windows.Forms.Panel
    Friend WithEvents pnlMidFenraNor3 As System.Windows.Forms.Panel
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents pnlManagement_Search As System.Windows.Forms.Panel
    Friend WithEvents lblRecycleBinEmpty As FenraNor.ctrlLinkLabel
    Friend WithEvents pnlManagement_Users As System.Windows.Forms.Panel
    Friend WithEvents lblRecycleBinRestore As FenraNor.ctrlLinkLabel
    Friend WithEvents lblUserNew As FenraNor.ctrlLinkLabel
    Friend WithEvents imgDelete As System.Windows.Forms.PictureBox
    Friend WithEvents ctrlTextTechnician As FenraNor.ctrlTextSeparator
    Friend WithEvents CtrlPanelHeader5 As FenraNor.ctrlPanelHeader
    Friend WithEvents ctrlFolders As FenraNor.ctrlPanelHeader
    Friend WithEvents lblArchiveNew As FenraNor.ctrlLinkLabel
    Friend WithEvents txtTechnicianName As System.Windows.Forms.TextBox
    Friend WithEvents lblUserEdit As FenraNor.ctrlLinkLabel
    Friend WithEvents txtRequesterName As System.Windows.Forms.TextBox
    Friend WithEvents CtrlSeparator4 As FenraNor.ctrlSeparator
    ''' <summary>
    ''' A TreeView, so folders appear as nested nodes rather than as a flat list.
    ''' </summary>
    Friend WithEvents lstFolders As System.Windows.Forms.TreeView
    Friend WithEvents CtrlPanelHeader1 As FenraNor.ctrlPanelHeader
    Friend WithEvents lblArchiveOpen As FenraNor.ctrlLinkLabel
    Friend WithEvents imgSearch As System.Windows.Forms.PictureBox
    Friend WithEvents pnlManagement_RecycleBin As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator2 As FenraNor.ctrlTextSeparator
    Friend WithEvents CtrlSeparator5 As FenraNor.ctrlSeparator
    Friend WithEvents CtrlPanelHeader2 As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlTasks As FenraNor.DataTrackPanel
    Friend WithEvents pnlMidFolders As System.Windows.Forms.Panel
    Friend WithEvents cltrHeaderUserTasks As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlMainSearch As FenraNor.DataTrackPanel
    Friend WithEvents ctrlPnlHeaderUserInformation As FenraNor.ctrlPanelHeader
    Friend WithEvents CtrlSeparator9 As FenraNor.ctrlSeparator
    Friend WithEvents chkSearchSubFolders As System.Windows.Forms.CheckBox
    Friend WithEvents btnBrowseDirectories As System.Windows.Forms.Button
    Friend WithEvents CtrlSeparator6 As FenraNor.ctrlSeparator
    Friend WithEvents DataTrackPanel3 As FenraNor.DataTrackPanel
    Friend WithEvents btnGetTechnicians As System.Windows.Forms.Button
    Friend WithEvents ctrlTextRequester As FenraNor.ctrlTextSeparator
    Friend WithEvents ctrlTextDept As FenraNor.ctrlTextSeparator
    Friend WithEvents DataTrackPanel5 As FenraNor.DataTrackPanel
    Friend WithEvents lblUserDelete As FenraNor.ctrlLinkLabel
    Friend WithEvents pnlMidApproved As System.Windows.Forms.Panel
    Friend WithEvents chkApproved As System.Windows.Forms.CheckBox
    Friend WithEvents DataTrackPanel2 As FenraNor.DataTrackPanel
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    Friend WithEvents ctrlTextLocation As FenraNor.ctrlTextSeparator
    Friend WithEvents pnlMidUsers As System.Windows.Forms.Panel
    Friend WithEvents btnGetRequester As System.Windows.Forms.Button
    Friend WithEvents pnlMidRequester As System.Windows.Forms.Panel
    Friend WithEvents ctrlHeaderTechnician As FenraNor.ctrlPanelHeader
    Friend WithEvents pnlRequesterInformationBack As FenraNor.DataTrackPanel
    Friend WithEvents CtrlPanelHeader4 As FenraNor.ctrlPanelHeader

#End Region


End Class
