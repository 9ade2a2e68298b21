' Builds the main window's menu system and navigation state, and prepares the form for display.
' Every menu, context menu and menu item is created as a WithEvents field when the form is
' constructed, before the constructor body runs. Each item gets its caption, with & marking the
' mnemonic letter, and its optional shortcut keys. The constructor then themes, positions and
' paints the form and shares two image lists across its controls. The public fields hold the
' current folder, the back and forward history, undo/redo data and lists of open windows, and the
' class's other code reads and changes them. RenderMenu hands a folder type on to xRenderMenu.
Imports System
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Xml
Imports System.Runtime.InteropServices

Imports Microsoft.VisualBasic
Imports FenraNor.DataTrack
Imports FenraNor.DataTrack.Common
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms
Imports FenraNor.Components.Toolbar
Imports FenraNor.Components.StructuredStorageEngine.Components
Imports FenraNor.DataTrack.WindowHotLinks
Imports FenraNor.DataTrack.ContextMenus
Imports FenraNor.DataTrack.DataItems
Imports FenraNor.DataTrack.Events
Imports FenraNor.DataTrack.Configuration
Imports FenraNor.DataTrack.Common.UI
Imports FenraNor.DataTrack.Common.IO
Imports System.Security.Principal
Imports Computerware

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Component Variables "

    ''' <summary>
    ''' Unlike the menu fields below, this is declared without New, so it stays Nothing until
    ''' something assigns it, and touching its members before then raises a NullReferenceException.
    ''' </summary>
    Public WithEvents SystemBar As Components.Toolbar.SystemBar

    ''' <summary>
    ''' Created with New in its declaration, like every item below, so it exists as soon as the form
    ''' is constructed. Being WithEvents lets Handles clauses elsewhere in the class bind to its
    ''' events.
    ''' </summary>
    Public WithEvents mnubar As New Components.Toolbar.DraderelBar()
    ''' <summary>
    ''' A standard Windows Forms MainMenu kept beside the DraderelBar; it starts with no items.
    ''' </summary>
    Public WithEvents mnubarLegacy As New MainMenu

    ''' <summary>
    ''' The first of four separate context menus, one for each surface in the field names (main
    ''' view, tray, tabs, tree view), so each can hold its own set of items.
    ''' </summary>
    Public WithEvents MainContextMenu As New FenraNor.Components.Toolbar.DraderelBarContextMenu
    Public WithEvents MainContextMenuTray As New FenraNor.Components.Toolbar.DraderelBarContextMenu
    Public WithEvents MainContextMenuTabs As New FenraNor.Components.Toolbar.DraderelBarContextMenu
    Public WithEvents MainContextMenuTreeView As New FenraNor.Components.Toolbar.DraderelBarContextMenu

    ''' <summary>
    ''' The one item built with the Separator style rather than a caption; it is Friend, not Public,
    ''' so only code in this assembly sees it.
    ''' </summary>
    Friend WithEvents mnuSep As New FenraNor.Components.Toolbar.DraderelBarItem(FenraNor.Components.Toolbar.DraderelBarItemStyle.Separator)

    ''' <summary>
    ''' This item and the next two share the caption "Context Menu" and differ only in the field
    ''' they live in, one per context menu above.
    ''' </summary>
    Public WithEvents mnuCtxtMenu As New Components.Toolbar.DraderelBarItem("Context Menu")
    Public WithEvents mnuCtxtTrayMenu As New Components.Toolbar.DraderelBarItem("Context Menu")
    Public WithEvents mnuCtxtTreeViewMenu As New Components.Toolbar.DraderelBarItem("Context Menu")

    ''' <summary>
    ''' Top-level File caption; the items that follow down to Exit carry the File commands.
    ''' </summary>
    Public WithEvents mnuFile As New Components.Toolbar.DraderelBarItem("&File")
    Public WithEvents mnuRecycleBinEmpty As New Components.Toolbar.DraderelBarItem("&Empty Recycle Bin")
    Public WithEvents mnuRecycleBinRestore As New Components.Toolbar.DraderelBarItem("&Restore Selected...")
    ''' <summary>
    ''' The last argument casts Control Or N to Keys, giving Ctrl+N. The next two items carry the
    ''' same Ctrl+N value and differ only in caption. Trailing spaces in the caption stay part of
    ''' its text.
    ''' </summary>
    Public WithEvents mnuNewWorkOrder As New Components.Toolbar.DraderelBarItem("New &Work Order        ", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N, System.Windows.Forms.Keys))
    Public WithEvents mnuNewArchive As New Components.Toolbar.DraderelBarItem("New &Archive          ", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N, System.Windows.Forms.Keys))
    Public WithEvents mnuNewUser As New Components.Toolbar.DraderelBarItem("New &User          ", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N, System.Windows.Forms.Keys))
    ''' <summary>
    ''' Ctrl+O here is also given to the selected-archive and selected-user open items further down.
    ''' </summary>
    Public WithEvents mnuOpen As New Components.Toolbar.DraderelBarItem("&Open Work Order...", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O, System.Windows.Forms.Keys))
    Public WithEvents mnuOpenSelected As New Components.Toolbar.DraderelBarItem("Open &Selected Work Order(s)")
    Public WithEvents mnuOpenSelectedAs As New Components.Toolbar.DraderelBarItem("Op&en Selected Work Order(s) As...")
    Public WithEvents mnuOpenSelectedUserAs As New Components.Toolbar.DraderelBarItem("Op&en Selected User(s) As...")
    ''' <summary>
    ''' CType(0, Keys) is Keys.None, so this item has no shortcut; the extra True argument selects
    ''' another DraderelBarItem constructor overload, shared by the two Open items below.
    ''' </summary>
    Public WithEvents mnuOpenItem As New Components.Toolbar.DraderelBarItem("Open Selected Item(s)...", CType(Nothing, System.Drawing.Image), Nothing, CType(0, System.Windows.Forms.Keys), True)
    Public WithEvents mnuOpenFolder As New Components.Toolbar.DraderelBarItem("Open", CType(Nothing, System.Drawing.Image), Nothing, CType(0, System.Windows.Forms.Keys), True)
    Public WithEvents mnuOpenFolderTreeView As New Components.Toolbar.DraderelBarItem("Open", CType(Nothing, System.Drawing.Image), Nothing, CType(0, System.Windows.Forms.Keys), True)
    Public WithEvents mnuChangeSecurityRestrictions As New Components.Toolbar.DraderelBarItem("Change Selected User(s) Restrictions")
    ''' <summary>
    ''' Ctrl+O again, the same key value as mnuOpen and mnuOpenSelectedUser.
    ''' </summary>
    Public WithEvents mnuOpenSelectedArchive As New Components.Toolbar.DraderelBarItem("Op&en Selected Archive(s)", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O, System.Windows.Forms.Keys))
    Public WithEvents mnuOpenSelectedUser As New Components.Toolbar.DraderelBarItem("&Open Selected User(s)", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O, System.Windows.Forms.Keys))
    ''' <summary>
    ''' Built with only a caption and a Nothing image, so no shortcut is attached.
    ''' </summary>
    Public WithEvents mnuClose As New Components.Toolbar.DraderelBarItem("&Close", CType(Nothing, System.Drawing.Image))
    ''' <summary>
    ''' Ctrl+S; mnuSaveUser below carries the same combination.
    ''' </summary>
    Public WithEvents mnuSave As New Components.Toolbar.DraderelBarItem("Sa&ve Work Order", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S, System.Windows.Forms.Keys))
    Public WithEvents mnuSaveAs As New Components.Toolbar.DraderelBarItem("Save Work Order As...")
    ''' <summary>
    ''' Ctrl+S again, matching mnuSave; only the caption tells the two apart.
    ''' </summary>
    Public WithEvents mnuSaveUser As New Components.Toolbar.DraderelBarItem("Save User", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S, System.Windows.Forms.Keys))
    Public WithEvents mnuSaveUserAs As New Components.Toolbar.DraderelBarItem("Save User As...")
    ''' <summary>
    ''' Ctrl+P.
    ''' </summary>
    Public WithEvents mnuPrint As New Components.Toolbar.DraderelBarItem("&Print...", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P, System.Windows.Forms.Keys))
    Public WithEvents mnuExportImport As New Components.Toolbar.DraderelBarItem("&Import/Export....", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuExportCurrentView As New Components.Toolbar.DraderelBarItem("Export Current Folder &Listing...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuExportSelectedWorkOrder As New Components.Toolbar.DraderelBarItem("Export Selected Item(s) as Offline &Work Order", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuExportSelectedHTML As New Components.Toolbar.DraderelBarItem("Export Selected Item(s) as &HTML...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuExportSelectedXML As New Components.Toolbar.DraderelBarItem("Export Selected Item(s) as &XML...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuImport As New Components.Toolbar.DraderelBarItem("&Import Offline Work Order(s)...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuSendTo As New Components.Toolbar.DraderelBarItem("Se&nd To", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuSendToArchive As New Components.Toolbar.DraderelBarItem("Send To &Archive...", CType(Nothing, System.Drawing.Image))
    ''' <summary>
    ''' Four Properties items share this caption, one each for the general view, folders, the tree
    ''' view and tabs, so each can be put on its own menu.
    ''' </summary>
    Public WithEvents mnuProperties As New Components.Toolbar.DraderelBarItem("&Properties", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuFolderProperties As New Components.Toolbar.DraderelBarItem("&Properties", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuFolderPropertiesTreeView As New Components.Toolbar.DraderelBarItem("&Properties", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuTabProperties As New Components.Toolbar.DraderelBarItem("&Properties", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuRecentWorkOrders As New Components.Toolbar.DraderelBarItem("Re&cent Work Orders...")
    ''' <summary>
    ''' Ctrl+L.
    ''' </summary>
    Public WithEvents mnuLogOff As New Components.Toolbar.DraderelBarItem("Lo&g Off", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L, System.Windows.Forms.Keys))
    Public WithEvents mnuExit As New Components.Toolbar.DraderelBarItem("E&xit")

    ''' <summary>
    ''' Top-level Edit caption for the editing and selection items that follow.
    ''' </summary>
    Public WithEvents mnuEdit As New Components.Toolbar.DraderelBarItem("&Edit")
    ''' <summary>
    ''' Ctrl+Z; the next four items take the usual Ctrl+Y, Ctrl+X, Ctrl+C and Ctrl+V.
    ''' </summary>
    Public WithEvents mnuUndo As New Components.Toolbar.DraderelBarItem("Undo", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys))
    Public WithEvents mnuRedo As New Components.Toolbar.DraderelBarItem("Redo", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys))
    Public WithEvents mnuCut As New Components.Toolbar.DraderelBarItem("Cu&t", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X, System.Windows.Forms.Keys))
    Public WithEvents mnuCopy As New Components.Toolbar.DraderelBarItem("&Copy", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C, System.Windows.Forms.Keys))
    Public WithEvents mnuPaste As New Components.Toolbar.DraderelBarItem("&Paste", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V, System.Windows.Forms.Keys))
    ''' <summary>
    ''' Keys.Delete is already a Keys value, so it is passed without the CType used for the combined
    ''' shortcuts.
    ''' </summary>
    Public WithEvents mnuDelete As New Components.Toolbar.DraderelBarItem("&Delete", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.Delete)
    Public WithEvents mnuRename As New Components.Toolbar.DraderelBarItem("R&ename")
    Public WithEvents mnuCopyToFolder As New Components.Toolbar.DraderelBarItem("Copy to Fol&der...")
    Public WithEvents mnuMoveToFolder As New Components.Toolbar.DraderelBarItem("&Move to Folder...")
    ''' <summary>
    ''' Ctrl+A selects; the Deselect item below uses Ctrl+D.
    ''' </summary>
    Public WithEvents mnuSelectAll As New Components.Toolbar.DraderelBarItem("Se&lect All               ", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A, System.Windows.Forms.Keys))
    Public WithEvents mnuDeSelectAll As New Components.Toolbar.DraderelBarItem("De&select All", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D, System.Windows.Forms.Keys))

    ''' <summary>
    ''' Top-level View caption for navigation, bar toggles, arrangement and refresh.
    ''' </summary>
    Public WithEvents mnuView As New Components.Toolbar.DraderelBarItem("&View")
    Public WithEvents mnuNavigation As New Components.Toolbar.DraderelBarItem("&Navigate")
    ''' <summary>
    ''' Alt+D1 means Alt with the top-row 1 key, not the numeric keypad; Back and Forward follow
    ''' with Alt+2 and Alt+3.
    ''' </summary>
    Public WithEvents mnuUp As New Components.Toolbar.DraderelBarItem("&Up", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1, System.Windows.Forms.Keys))
    Public WithEvents mnuBack As New Components.Toolbar.DraderelBarItem("&Back", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2, System.Windows.Forms.Keys))
    Public WithEvents mnuForward As New Components.Toolbar.DraderelBarItem("&Forward", CType(Nothing, System.Drawing.Image), Nothing, CType(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D3, System.Windows.Forms.Keys))
    Public WithEvents mnuSearch As New Components.Toolbar.DraderelBarItem("&Search                 ", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuFolders As New Components.Toolbar.DraderelBarItem("&Folders              ", CType(Nothing, System.Drawing.Image))
    ''' <summary>
    ''' The four Enable items are plain captions with no image or shortcut.
    ''' </summary>
    Public WithEvents mnuEnableToolbar As New Components.Toolbar.DraderelBarItem("Enable &Toolbar")
    Public WithEvents mnuEnableStatusbar As New Components.Toolbar.DraderelBarItem("Enable &Statusbar")
    Public WithEvents mnuEnableSummaryBar As New Components.Toolbar.DraderelBarItem("Enable Su&mmarybar")
    Public WithEvents mnuEnableInfoBar As New Components.Toolbar.DraderelBarItem("Enable In&foBar")
    Public WithEvents mnuArrangeBy As New Components.Toolbar.DraderelBarItem("A&rrange By...")
    Public WithEvents mnuPanels As New Components.Toolbar.DraderelBarItem("Pa&nels...")
    Public WithEvents mnuDetails As New Components.Toolbar.DraderelBarItem("Choose Det&ails...", CType(Nothing, System.Drawing.Image))
    ''' <summary>
    ''' F5 refreshes, passed straight as a Keys value.
    ''' </summary>
    Public WithEvents mnuRefresh As New Components.Toolbar.DraderelBarItem("Refres&h", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F5)

    ''' <summary>
    ''' Top-level Go caption. Its first three items take F6, F7 and F8 in order.
    ''' </summary>
    Public WithEvents mnuGo As New Components.Toolbar.DraderelBarItem("&Go")
    Public WithEvents mnuWorkOrders As New Components.Toolbar.DraderelBarItem("&Work Orders                  ", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F6)
    Public WithEvents mnuUsers As New Components.Toolbar.DraderelBarItem("&Users", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F7)
    Public WithEvents mnuArchive As New Components.Toolbar.DraderelBarItem("&Archives", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F8)
    ''' <summary>
    ''' The only Go destination here with no function key.
    ''' </summary>
    Public WithEvents mnuRecycleBin As New Components.Toolbar.DraderelBarItem("&Recycle Bin", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuRecentDirectories As New Components.Toolbar.DraderelBarItem("Re&cent Folders...")
    Public WithEvents mnuGoToFolder As New Components.Toolbar.DraderelBarItem("Go to &Folder...")
    ''' <summary>
    ''' Caption only.
    ''' </summary>
    Public WithEvents mnuClearRecentDirectories As New Components.Toolbar.DraderelBarItem("&Clear this List...")

    ''' <summary>
    ''' Top-level Favorites caption with its add and organize items.
    ''' </summary>
    Public WithEvents mnuFavorites As New Components.Toolbar.DraderelBarItem("Favo&rites")
    Public WithEvents mnuAddFavorite As New Components.Toolbar.DraderelBarItem("&Add to Favorites")
    Public WithEvents mnuOrganizeFavorites As New Components.Toolbar.DraderelBarItem("&Organize Favorites")

    ''' <summary>
    ''' Top-level Tools caption; four of its items take F9 to F12.
    ''' </summary>
    Public WithEvents mnuTools As New Components.Toolbar.DraderelBarItem("T&ools")
    Public WithEvents mnuWorkOrderRestore As New Components.Toolbar.DraderelBarItem("Work Order &Restore", CType(Nothing, System.Drawing.Image))
    ''' <summary>
    ''' F9; session information, server properties and session restrictions follow on F10, F11 and
    ''' F12.
    ''' </summary>
    Public WithEvents mnuCurrentConnections As New Components.Toolbar.DraderelBarItem("View Current &Connections...", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F9)
    Public WithEvents mnuSessionInformation As New Components.Toolbar.DraderelBarItem("View Session &Information...        ", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F10)
    Public WithEvents mnuServerInformation As New Components.Toolbar.DraderelBarItem("View &Server Properties...           ", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F11)
    Public WithEvents mnuSecurityRestrictions As New Components.Toolbar.DraderelBarItem("View S&ession Restrictions...           ", CType(Nothing, System.Drawing.Image), Nothing, System.Windows.Forms.Keys.F12)
    Public WithEvents mnuIdentification As New Components.Toolbar.DraderelBarItem("DataTrack Iden&tification...           ", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuWebClient As New Components.Toolbar.DraderelBarItem("&Launch DataTrack Web Client...           ", CType(Nothing, System.Drawing.Image))
    ''' <summary>
    ''' Keys.None and the extra True argument, as on the Open items in the File group.
    ''' </summary>
    Public WithEvents mnuSettings As New Components.Toolbar.DraderelBarItem("D&ataTrack Settings", CType(Nothing, System.Drawing.Image), Nothing, CType(0, System.Windows.Forms.Keys), True)

    ''' <summary>
    ''' Top-level Window caption for the tab management items.
    ''' </summary>
    Public WithEvents mnuWindow As New Components.Toolbar.DraderelBarItem("&Window")
    Public WithEvents mnuCloseAll As New Components.Toolbar.DraderelBarItem("Close &All Tabs...")
    Public WithEvents mnuWindows As New Components.Toolbar.DraderelBarItem("&Manage Tabs...                       ")

    ''' <summary>
    ''' Top-level Help caption; none of the Help items has a shortcut.
    ''' </summary>
    Public WithEvents mnuHelp As New Components.Toolbar.DraderelBarItem("&Help")
    Public WithEvents mnuHelpCenter As New Components.Toolbar.DraderelBarItem("Help &Center", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuTipOfTheDay As New Components.Toolbar.DraderelBarItem("Show Tip of the Day", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuFenraNorOnline As New Components.Toolbar.DraderelBarItem("Visit &FenraNor Online...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuRegister As New Components.Toolbar.DraderelBarItem("Re&gister Product...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuLicenseAgreement As New Components.Toolbar.DraderelBarItem("View &License Agreement...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuPrivacyPolicy As New Components.Toolbar.DraderelBarItem("View &Privacy Policy...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuViewContactInformation As New Components.Toolbar.DraderelBarItem("&View Contact Information...", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuSubmitFeedback As New Components.Toolbar.DraderelBarItem("&Submit Product Feedback", CType(Nothing, System.Drawing.Image))
    Public WithEvents mnuCheckForUpdates As New Components.Toolbar.DraderelBarItem("Check for &Updates...")
    ''' <summary>
    ''' Application.ProductName is read once, when the form is constructed, and joined into the
    ''' caption; this overload passes True without any shortcut argument.
    ''' </summary>
    Public WithEvents mnuAbout As New Components.Toolbar.DraderelBarItem("&About " & Application.ProductName & "      ", CType(Nothing, System.Drawing.Image), Nothing, True)

#End Region

    ' The current directory the form is focused on
    ' (used for arranging by settings and such)
    Public Directories_Back As New DraderelArray()
    ''' <summary>
    ''' Forward list paired with Directories_Back above. Both are new, empty DraderelArray objects
    ''' on each form instance.
    ''' </summary>
    Public Directories_Forward As New DraderelArray()
    ''' <summary>
    ''' Starting folder for a new form, written as a backslash-rooted path string.
    ''' </summary>
    Public xCurrentDirectory As String = "\Work Orders"
    ''' <summary>
    ''' The only private field in this group, starting at None, so only this class can change where
    ''' the current folder came from.
    ''' </summary>
    Private xCurrentDirectoryCreatedFrom As TheCreatedFrom = TheCreatedFrom.None
    ''' <summary>
    ''' Untyped ArrayList that starts empty, so nothing stops items of any type from being added.
    ''' </summary>
    Public xCurrentClosedWorkOrders As New ArrayList
    ''' <summary>
    ''' Starts False, so navigation is treated as a plain move until something sets the flag.
    ''' </summary>
    Public xCurrentBackOrForward As Boolean = False
    ''' <summary>
    ''' Starts at zero for each new form.
    ''' </summary>
    Public xCurrentActivationNumber As Integer = 0
    ''' <summary>
    ''' A fresh FolderHeader per form, so two main windows never share header state.
    ''' </summary>
    Public xCurrentFolderHeader As New FolderHeader
    ''' <summary>
    ''' Each form owns one UndoRedo instance, created with the form.
    ''' </summary>
    Public xCurrentUndoRedoItems As New UndoRedo
    ''' <summary>
    ''' Starts False; public, so any code holding the form can read or set it.
    ''' </summary>
    Public xIsOperating As Boolean = False

#Region " Window HotLinks Array Variables "

    ''' <summary>
    ''' Five untyped ArrayLists, each starting empty, one per kind of window in the field names
    ''' (properties, work order details, menu, archive details, recent folders).
    ''' </summary>
    Public WindowList_Properties As New ArrayList
    Public WindowList_WorkOrderDetails As New ArrayList
    Public WindowList_Menu As New ArrayList
    Public WindowList_ArchiveDetails As New ArrayList
    Public WindowList_RecentFolders As New ArrayList

#End Region

    ''' <summary>
    ''' The steps after InitializeComponent depend on the designer-created controls (ctrlMain,
    ''' pnlFenraNor, tlbar, tbMain and the image lists), so they cannot be moved above that
    ''' call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Laid out in its designer font and sized to the screen at log-on: no font scaling on load
        ' (where Tahoma is missing, e.g. Mono, it widened the window off the screen).
        Me.AutoScale = False

        ' Add any initialization after the InitializeComponent() call

        ' Fix the no paint problem.
        Me.SetStyle(ControlStyles.EnableNotifyMessage, True)

        ' Determine Theme & Colors for Graph(s)
        ColorScheme.DetermineTheme()

        ' Paint All Forms and Controls
        PaintForm()

        ' Determine Application Icon
        modForms.SetIcon(Me)

        ' Restore Window Position and Size
        dtFunctions.SetFormLocation(Me)

        ' Setup Imaging Objects
        ImagingComponent.imgContainer24.ConvertItemsToImageList(lstImages24, True)
        ' Same conversion as the line above, but for the 16 container into lstImages16; each image
        ' list is filled from its own container before it is handed to the controls below.
        ImagingComponent.imgContainer16.ConvertItemsToImageList(lstImages16, True)
        ' lstImages16 goes to this list, the folder list and tbMain, and lstImages24 to the
        ' toolbar; since they share one list object, an image index means the same picture in each
        ' control that shares it.
        ctrlMain.lstMain.SmallImageList = lstImages16
        Me.pnlFenraNor.lstFolders.ImageList = lstImages16
        tlbar.ImageList = lstImages24
        tbMain.ImageList = lstImages16

    End Sub

    ''' <summary>
    ''' Forwards FolderType unchanged to xRenderMenu and adds no checks or state of its own, so the
    ''' result depends entirely on that method.
    ''' </summary>
    Public Sub RenderMenu(ByVal FolderType As TheFolderType)
        xRenderMenu(FolderType)
    End Sub

End Class
