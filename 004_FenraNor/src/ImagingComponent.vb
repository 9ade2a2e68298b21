' Builds a reusable component that loads toolbar and list images from the class's embedded
' resources and groups them into image containers. InitializeComponent creates each ImageItem,
' assigns its primary image and any alternative image, and adds the items to imgContainer24 or
' imgContainer16. The constructor then registers those two containers in the ImagingItems
' collection, which is exposed to the designer. imgContainerIcons and the two PictureBox fields
' are also created but are not placed in ImagingItems.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class ImagingComponent
    Inherits System.ComponentModel.Component

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Runs the parameterless constructor first so that every image is loaded, then adds the
    ''' component to Container so the container disposes it. A Nothing Container throws at the Add
    ''' call, after the images have already been loaded.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run before the Add calls below, because the container fields stay
    ''' Nothing until it creates them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.ImagingItems.Add(imgContainer16)
        ' Only these two containers are registered, so callers that go through ImagingItems cannot
        ' reach imgContainerIcons.
        Me.ImagingItems.Add(imgContainer24)

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose. The Nothing check covers the
        ' case where InitializeComponent never assigned components.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base Component cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are Public, so forms that hold this component read images straight from them as
    ''' well as through ImagingItems.
    ''' </summary>
    Public WithEvents imgContainer24 As FenraNor.Components.ImageContainer
    Public WithEvents imgBack As FenraNor.Components.ImageItem
    Public WithEvents imgForward As FenraNor.Components.ImageItem
    Public WithEvents imgUp As FenraNor.Components.ImageItem
    Public WithEvents imgSearch As FenraNor.Components.ImageItem
    Public WithEvents imgFolders As FenraNor.Components.ImageItem
    Public WithEvents imgCut As FenraNor.Components.ImageItem
    Public WithEvents imgCopy As FenraNor.Components.ImageItem
    Public WithEvents imgPaste As FenraNor.Components.ImageItem
    Public WithEvents imgDelete As FenraNor.Components.ImageItem
    Public WithEvents imgContainer16 As FenraNor.Components.ImageContainer
    Public WithEvents img16Folder As FenraNor.Components.ImageItem
    Public WithEvents img16High As FenraNor.Components.ImageItem
    Public WithEvents img16Medium As FenraNor.Components.ImageItem
    Public WithEvents img16Low As FenraNor.Components.ImageItem
    Public WithEvents img16Cut As FenraNor.Components.ImageItem
    Public WithEvents img16Copy As FenraNor.Components.ImageItem
    Public WithEvents img16Paste As FenraNor.Components.ImageItem
    Public WithEvents img16Delete As FenraNor.Components.ImageItem
    Public WithEvents imgBugManager As FenraNor.Components.ImageItem
    Public WithEvents img16Open As FenraNor.Components.ImageItem
    Public WithEvents img16NewWorkOrder As FenraNor.Components.ImageItem
    Public WithEvents img16Save As FenraNor.Components.ImageItem
    Public WithEvents img16NewArchive As FenraNor.Components.ImageItem
    Public WithEvents img16RecycleBinClear As FenraNor.Components.ImageItem
    Public WithEvents img16RecycleBinRestore As FenraNor.Components.ImageItem
    Public WithEvents img16NewUser As FenraNor.Components.ImageItem
    Public WithEvents img16Undo As FenraNor.Components.ImageItem
    Public WithEvents img16Redo As FenraNor.Components.ImageItem
    Public WithEvents img16Refresh As FenraNor.Components.ImageItem
    Public WithEvents img16Search As FenraNor.Components.ImageItem
    Public WithEvents img16Folders As FenraNor.Components.ImageItem
    Public WithEvents img16Up As FenraNor.Components.ImageItem
    Public WithEvents img16Back As FenraNor.Components.ImageItem
    Public WithEvents img16Forward As FenraNor.Components.ImageItem
    Public WithEvents img16BugManager As FenraNor.Components.ImageItem
    Public WithEvents img16Settings As FenraNor.Components.ImageItem
    Public WithEvents imgContainerIcons As FenraNor.Components.ImageContainer
    Public WithEvents img16WorkOrder As FenraNor.Components.ImageItem
    Public WithEvents img16People As FenraNor.Components.ImageItem
    Public WithEvents imgWorkOrderCut As FenraNor.Components.ImageItem
    Public WithEvents img16Archive As FenraNor.Components.ImageItem
    Public WithEvents img16WorkOrders As FenraNor.Components.ImageItem
    Public WithEvents img16Archives As FenraNor.Components.ImageItem
    Public WithEvents img16Users As FenraNor.Components.ImageItem
    Public WithEvents img16RecycleBin As FenraNor.Components.ImageItem
    Public WithEvents iconCopyTo As System.Windows.Forms.PictureBox
    Public WithEvents iconMoveTo As System.Windows.Forms.PictureBox
    Public WithEvents img16SearchResults As FenraNor.Components.ImageItem
    Public WithEvents img16NewFolder As FenraNor.Components.ImageItem
    Public WithEvents imgSettings As FenraNor.Components.ImageItem
    Public WithEvents imgRefresh As FenraNor.Components.ImageItem
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ImagingComponent))
        Me.imgContainer24 = New FenraNor.Components.ImageContainer
        Me.imgBack = New FenraNor.Components.ImageItem
        Me.imgForward = New FenraNor.Components.ImageItem
        Me.imgUp = New FenraNor.Components.ImageItem
        Me.imgSearch = New FenraNor.Components.ImageItem
        Me.imgFolders = New FenraNor.Components.ImageItem
        Me.imgCut = New FenraNor.Components.ImageItem
        Me.imgCopy = New FenraNor.Components.ImageItem
        Me.imgPaste = New FenraNor.Components.ImageItem
        Me.imgDelete = New FenraNor.Components.ImageItem
        Me.imgBugManager = New FenraNor.Components.ImageItem
        Me.imgSettings = New FenraNor.Components.ImageItem
        Me.imgContainer16 = New FenraNor.Components.ImageContainer
        Me.img16Folder = New FenraNor.Components.ImageItem
        Me.img16High = New FenraNor.Components.ImageItem
        Me.img16Medium = New FenraNor.Components.ImageItem
        Me.img16Low = New FenraNor.Components.ImageItem
        Me.imgWorkOrderCut = New FenraNor.Components.ImageItem
        Me.img16Cut = New FenraNor.Components.ImageItem
        Me.img16Copy = New FenraNor.Components.ImageItem
        Me.img16Paste = New FenraNor.Components.ImageItem
        Me.img16Delete = New FenraNor.Components.ImageItem
        Me.img16Open = New FenraNor.Components.ImageItem
        Me.img16NewWorkOrder = New FenraNor.Components.ImageItem
        Me.img16Save = New FenraNor.Components.ImageItem
        Me.img16NewArchive = New FenraNor.Components.ImageItem
        Me.img16RecycleBinClear = New FenraNor.Components.ImageItem
        Me.img16RecycleBinRestore = New FenraNor.Components.ImageItem
        Me.img16NewUser = New FenraNor.Components.ImageItem
        Me.img16Undo = New FenraNor.Components.ImageItem
        Me.img16Redo = New FenraNor.Components.ImageItem
        Me.img16Refresh = New FenraNor.Components.ImageItem
        Me.img16Search = New FenraNor.Components.ImageItem
        Me.img16Folders = New FenraNor.Components.ImageItem
        Me.img16Up = New FenraNor.Components.ImageItem
        Me.img16Back = New FenraNor.Components.ImageItem
        Me.img16Forward = New FenraNor.Components.ImageItem
        Me.img16BugManager = New FenraNor.Components.ImageItem
        Me.img16Settings = New FenraNor.Components.ImageItem
        Me.img16WorkOrder = New FenraNor.Components.ImageItem
        Me.img16People = New FenraNor.Components.ImageItem
        Me.img16Archive = New FenraNor.Components.ImageItem
        Me.img16WorkOrders = New FenraNor.Components.ImageItem
        Me.img16Archives = New FenraNor.Components.ImageItem
        Me.img16Users = New FenraNor.Components.ImageItem
        Me.img16RecycleBin = New FenraNor.Components.ImageItem
        Me.img16SearchResults = New FenraNor.Components.ImageItem
        Me.img16NewFolder = New FenraNor.Components.ImageItem
        Me.imgContainerIcons = New FenraNor.Components.ImageContainer
        Me.iconCopyTo = New System.Windows.Forms.PictureBox
        Me.iconMoveTo = New System.Windows.Forms.PictureBox
        Me.imgRefresh = New FenraNor.Components.ImageItem
        '
        'imgContainer24
        '
        Me.imgContainer24.ImageItems.Add(Me.imgBack)
        Me.imgContainer24.ImageItems.Add(Me.imgForward)
        Me.imgContainer24.ImageItems.Add(Me.imgUp)
        Me.imgContainer24.ImageItems.Add(Me.imgSearch)
        Me.imgContainer24.ImageItems.Add(Me.imgFolders)
        Me.imgContainer24.ImageItems.Add(Me.imgCut)
        Me.imgContainer24.ImageItems.Add(Me.imgCopy)
        Me.imgContainer24.ImageItems.Add(Me.imgPaste)
        Me.imgContainer24.ImageItems.Add(Me.imgDelete)
        Me.imgContainer24.ImageItems.Add(Me.imgBugManager)
        Me.imgContainer24.ImageItems.Add(Me.imgSettings)
        Me.imgContainer24.ImageItems.Add(Me.imgRefresh)
        '
        'imgBack
        '
        Me.imgBack.ItemAlternativeImage = Nothing
        Me.imgBack.ItemImage = CType(resources.GetObject("imgBack.ItemImage"), System.Drawing.Image)
        Me.imgBack.ItemUseAlternative = False
        '
        'imgForward
        '
        Me.imgForward.ItemAlternativeImage = Nothing
        Me.imgForward.ItemImage = CType(resources.GetObject("imgForward.ItemImage"), System.Drawing.Image)
        Me.imgForward.ItemUseAlternative = False
        '
        'imgUp
        '
        Me.imgUp.ItemAlternativeImage = Nothing
        Me.imgUp.ItemImage = CType(resources.GetObject("imgUp.ItemImage"), System.Drawing.Image)
        Me.imgUp.ItemUseAlternative = False
        '
        'imgSearch
        '
        Me.imgSearch.ItemAlternativeImage = Nothing
        Me.imgSearch.ItemImage = CType(resources.GetObject("imgSearch.ItemImage"), System.Drawing.Image)
        Me.imgSearch.ItemUseAlternative = False
        '
        'imgFolders
        '
        Me.imgFolders.ItemAlternativeImage = Nothing
        Me.imgFolders.ItemImage = CType(resources.GetObject("imgFolders.ItemImage"), System.Drawing.Image)
        Me.imgFolders.ItemUseAlternative = False
        '
        'imgCut
        '
        Me.imgCut.ItemAlternativeImage = Nothing
        Me.imgCut.ItemImage = CType(resources.GetObject("imgCut.ItemImage"), System.Drawing.Image)
        Me.imgCut.ItemUseAlternative = False
        '
        'imgCopy
        '
        Me.imgCopy.ItemAlternativeImage = Nothing
        Me.imgCopy.ItemImage = CType(resources.GetObject("imgCopy.ItemImage"), System.Drawing.Image)
        Me.imgCopy.ItemUseAlternative = False
        '
        'imgPaste
        '
        Me.imgPaste.ItemAlternativeImage = Nothing
        Me.imgPaste.ItemImage = CType(resources.GetObject("imgPaste.ItemImage"), System.Drawing.Image)
        Me.imgPaste.ItemUseAlternative = False
        '
        'imgDelete
        '
        Me.imgDelete.ItemAlternativeImage = Nothing
        Me.imgDelete.ItemImage = CType(resources.GetObject("imgDelete.ItemImage"), System.Drawing.Image)
        Me.imgDelete.ItemUseAlternative = False
        '
        'imgBugManager
        '
        Me.imgBugManager.ItemAlternativeImage = Nothing
        Me.imgBugManager.ItemImage = CType(resources.GetObject("imgBugManager.ItemImage"), System.Drawing.Image)
        Me.imgBugManager.ItemUseAlternative = False
        '
        'imgSettings
        '
        Me.imgSettings.ItemAlternativeImage = Nothing
        Me.imgSettings.ItemImage = CType(resources.GetObject("imgSettings.ItemImage"), System.Drawing.Image)
        Me.imgSettings.ItemUseAlternative = False
        '
        'imgContainer16
        '
        Me.imgContainer16.ImageItems.Add(Me.img16Folder)
        Me.imgContainer16.ImageItems.Add(Me.img16High)
        Me.imgContainer16.ImageItems.Add(Me.img16Medium)
        Me.imgContainer16.ImageItems.Add(Me.img16Low)
        Me.imgContainer16.ImageItems.Add(Me.imgWorkOrderCut)
        Me.imgContainer16.ImageItems.Add(Me.img16Cut)
        Me.imgContainer16.ImageItems.Add(Me.img16Copy)
        Me.imgContainer16.ImageItems.Add(Me.img16Paste)
        Me.imgContainer16.ImageItems.Add(Me.img16Delete)
        Me.imgContainer16.ImageItems.Add(Me.img16Open)
        Me.imgContainer16.ImageItems.Add(Me.img16NewWorkOrder)
        Me.imgContainer16.ImageItems.Add(Me.img16Save)
        Me.imgContainer16.ImageItems.Add(Me.img16NewArchive)
        Me.imgContainer16.ImageItems.Add(Me.img16RecycleBinClear)
        Me.imgContainer16.ImageItems.Add(Me.img16RecycleBinRestore)
        Me.imgContainer16.ImageItems.Add(Me.img16NewUser)
        Me.imgContainer16.ImageItems.Add(Me.img16Undo)
        Me.imgContainer16.ImageItems.Add(Me.img16Redo)
        Me.imgContainer16.ImageItems.Add(Me.img16Refresh)
        Me.imgContainer16.ImageItems.Add(Me.img16Search)
        Me.imgContainer16.ImageItems.Add(Me.img16Folders)
        Me.imgContainer16.ImageItems.Add(Me.img16Up)
        Me.imgContainer16.ImageItems.Add(Me.img16Back)
        Me.imgContainer16.ImageItems.Add(Me.img16Forward)
        Me.imgContainer16.ImageItems.Add(Me.img16BugManager)
        Me.imgContainer16.ImageItems.Add(Me.img16Settings)
        Me.imgContainer16.ImageItems.Add(Me.img16WorkOrder)
        Me.imgContainer16.ImageItems.Add(Me.img16People)
        Me.imgContainer16.ImageItems.Add(Me.img16Archive)
        Me.imgContainer16.ImageItems.Add(Me.img16WorkOrders)
        Me.imgContainer16.ImageItems.Add(Me.img16Archives)
        Me.imgContainer16.ImageItems.Add(Me.img16Users)
        Me.imgContainer16.ImageItems.Add(Me.img16RecycleBin)
        Me.imgContainer16.ImageItems.Add(Me.img16SearchResults)
        Me.imgContainer16.ImageItems.Add(Me.img16NewFolder)
        '
        'img16Folder
        '
        Me.img16Folder.ItemAlternativeImage = CType(resources.GetObject("img16Folder.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16Folder.ItemImage = CType(resources.GetObject("img16Folder.ItemImage"), System.Drawing.Image)
        Me.img16Folder.ItemUseAlternative = True
        '
        'img16High
        '
        Me.img16High.ItemAlternativeImage = Nothing
        Me.img16High.ItemImage = CType(resources.GetObject("img16High.ItemImage"), System.Drawing.Image)
        Me.img16High.ItemUseAlternative = False
        '
        'img16Medium
        '
        Me.img16Medium.ItemAlternativeImage = Nothing
        Me.img16Medium.ItemImage = CType(resources.GetObject("img16Medium.ItemImage"), System.Drawing.Image)
        Me.img16Medium.ItemUseAlternative = False
        '
        'img16Low
        '
        Me.img16Low.ItemAlternativeImage = Nothing
        Me.img16Low.ItemImage = CType(resources.GetObject("img16Low.ItemImage"), System.Drawing.Image)
        Me.img16Low.ItemUseAlternative = False
        '
        'imgWorkOrderCut
        '
        Me.imgWorkOrderCut.ItemAlternativeImage = Nothing
        Me.imgWorkOrderCut.ItemImage = CType(resources.GetObject("imgWorkOrderCut.ItemImage"), System.Drawing.Image)
        Me.imgWorkOrderCut.ItemUseAlternative = False
        '
        'img16Cut
        '
        Me.img16Cut.ItemAlternativeImage = Nothing
        Me.img16Cut.ItemImage = CType(resources.GetObject("img16Cut.ItemImage"), System.Drawing.Image)
        Me.img16Cut.ItemUseAlternative = False
        '
        'img16Copy
        '
        Me.img16Copy.ItemAlternativeImage = Nothing
        Me.img16Copy.ItemImage = CType(resources.GetObject("img16Copy.ItemImage"), System.Drawing.Image)
        Me.img16Copy.ItemUseAlternative = False
        '
        'img16Paste
        '
        Me.img16Paste.ItemAlternativeImage = Nothing
        Me.img16Paste.ItemImage = CType(resources.GetObject("img16Paste.ItemImage"), System.Drawing.Image)
        Me.img16Paste.ItemUseAlternative = False
        '
        'img16Delete
        '
        Me.img16Delete.ItemAlternativeImage = Nothing
        Me.img16Delete.ItemImage = CType(resources.GetObject("img16Delete.ItemImage"), System.Drawing.Image)
        Me.img16Delete.ItemUseAlternative = False
        '
        'img16Open
        '
        Me.img16Open.ItemAlternativeImage = Nothing
        Me.img16Open.ItemImage = CType(resources.GetObject("img16Open.ItemImage"), System.Drawing.Image)
        Me.img16Open.ItemUseAlternative = False
        '
        'img16NewWorkOrder
        '
        Me.img16NewWorkOrder.ItemAlternativeImage = Nothing
        Me.img16NewWorkOrder.ItemImage = CType(resources.GetObject("img16NewWorkOrder.ItemImage"), System.Drawing.Image)
        Me.img16NewWorkOrder.ItemUseAlternative = False
        '
        'img16Save
        '
        Me.img16Save.ItemAlternativeImage = Nothing
        Me.img16Save.ItemImage = CType(resources.GetObject("img16Save.ItemImage"), System.Drawing.Image)
        Me.img16Save.ItemUseAlternative = False
        '
        'img16NewArchive
        '
        Me.img16NewArchive.ItemAlternativeImage = Nothing
        Me.img16NewArchive.ItemImage = CType(resources.GetObject("img16NewArchive.ItemImage"), System.Drawing.Image)
        Me.img16NewArchive.ItemUseAlternative = False
        '
        'img16RecycleBinClear
        '
        Me.img16RecycleBinClear.ItemAlternativeImage = Nothing
        Me.img16RecycleBinClear.ItemImage = CType(resources.GetObject("img16RecycleBinClear.ItemImage"), System.Drawing.Image)
        Me.img16RecycleBinClear.ItemUseAlternative = False
        '
        'img16RecycleBinRestore
        '
        Me.img16RecycleBinRestore.ItemAlternativeImage = Nothing
        Me.img16RecycleBinRestore.ItemImage = CType(resources.GetObject("img16RecycleBinRestore.ItemImage"), System.Drawing.Image)
        Me.img16RecycleBinRestore.ItemUseAlternative = False
        '
        'img16NewUser
        '
        Me.img16NewUser.ItemAlternativeImage = Nothing
        Me.img16NewUser.ItemImage = CType(resources.GetObject("img16NewUser.ItemImage"), System.Drawing.Image)
        Me.img16NewUser.ItemUseAlternative = False
        '
        'img16Undo
        '
        Me.img16Undo.ItemAlternativeImage = Nothing
        Me.img16Undo.ItemImage = CType(resources.GetObject("img16Undo.ItemImage"), System.Drawing.Image)
        Me.img16Undo.ItemUseAlternative = False
        '
        'img16Redo
        '
        Me.img16Redo.ItemAlternativeImage = Nothing
        Me.img16Redo.ItemImage = CType(resources.GetObject("img16Redo.ItemImage"), System.Drawing.Image)
        Me.img16Redo.ItemUseAlternative = False
        '
        'img16Refresh
        '
        Me.img16Refresh.ItemAlternativeImage = Nothing
        Me.img16Refresh.ItemImage = CType(resources.GetObject("img16Refresh.ItemImage"), System.Drawing.Image)
        Me.img16Refresh.ItemUseAlternative = False
        '
        'img16Search
        '
        Me.img16Search.ItemAlternativeImage = Nothing
        Me.img16Search.ItemImage = CType(resources.GetObject("img16Search.ItemImage"), System.Drawing.Image)
        Me.img16Search.ItemUseAlternative = False
        '
        'img16Folders
        '
        Me.img16Folders.ItemAlternativeImage = Nothing
        Me.img16Folders.ItemImage = CType(resources.GetObject("img16Folders.ItemImage"), System.Drawing.Image)
        Me.img16Folders.ItemUseAlternative = False
        '
        'img16Up
        '
        Me.img16Up.ItemAlternativeImage = Nothing
        Me.img16Up.ItemImage = CType(resources.GetObject("img16Up.ItemImage"), System.Drawing.Image)
        Me.img16Up.ItemUseAlternative = False
        '
        'img16Back
        '
        Me.img16Back.ItemAlternativeImage = Nothing
        Me.img16Back.ItemImage = CType(resources.GetObject("img16Back.ItemImage"), System.Drawing.Image)
        Me.img16Back.ItemUseAlternative = False
        '
        'img16Forward
        '
        Me.img16Forward.ItemAlternativeImage = Nothing
        Me.img16Forward.ItemImage = CType(resources.GetObject("img16Forward.ItemImage"), System.Drawing.Image)
        Me.img16Forward.ItemUseAlternative = False
        '
        'img16BugManager
        '
        Me.img16BugManager.ItemAlternativeImage = Nothing
        Me.img16BugManager.ItemImage = CType(resources.GetObject("img16BugManager.ItemImage"), System.Drawing.Image)
        Me.img16BugManager.ItemUseAlternative = False
        '
        'img16Settings
        '
        Me.img16Settings.ItemAlternativeImage = Nothing
        Me.img16Settings.ItemImage = CType(resources.GetObject("img16Settings.ItemImage"), System.Drawing.Image)
        Me.img16Settings.ItemUseAlternative = False
        '
        'img16WorkOrder
        '
        Me.img16WorkOrder.ItemAlternativeImage = Nothing
        Me.img16WorkOrder.ItemImage = CType(resources.GetObject("img16WorkOrder.ItemImage"), System.Drawing.Image)
        Me.img16WorkOrder.ItemUseAlternative = False
        '
        'img16People
        '
        Me.img16People.ItemAlternativeImage = CType(resources.GetObject("img16People.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16People.ItemImage = CType(resources.GetObject("img16People.ItemImage"), System.Drawing.Image)
        Me.img16People.ItemUseAlternative = True
        '
        'img16Archive
        '
        Me.img16Archive.ItemAlternativeImage = Nothing
        Me.img16Archive.ItemImage = CType(resources.GetObject("img16Archive.ItemImage"), System.Drawing.Image)
        Me.img16Archive.ItemUseAlternative = False
        '
        'img16WorkOrders
        '
        Me.img16WorkOrders.ItemAlternativeImage = CType(resources.GetObject("img16WorkOrders.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16WorkOrders.ItemImage = CType(resources.GetObject("img16WorkOrders.ItemImage"), System.Drawing.Image)
        Me.img16WorkOrders.ItemUseAlternative = True
        '
        'img16Archives
        '
        Me.img16Archives.ItemAlternativeImage = CType(resources.GetObject("img16Archives.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16Archives.ItemImage = CType(resources.GetObject("img16Archives.ItemImage"), System.Drawing.Image)
        Me.img16Archives.ItemUseAlternative = True
        '
        'img16Users
        '
        Me.img16Users.ItemAlternativeImage = CType(resources.GetObject("img16Users.ItemAlternativeImage"), System.Drawing.Image)
        Me.img16Users.ItemImage = CType(resources.GetObject("img16Users.ItemImage"), System.Drawing.Image)
        Me.img16Users.ItemUseAlternative = False
        '
        'img16RecycleBin
        '
        Me.img16RecycleBin.ItemAlternativeImage = Nothing
        Me.img16RecycleBin.ItemImage = CType(resources.GetObject("img16RecycleBin.ItemImage"), System.Drawing.Image)
        Me.img16RecycleBin.ItemUseAlternative = False
        '
        'img16SearchResults
        '
        Me.img16SearchResults.ItemAlternativeImage = Nothing
        Me.img16SearchResults.ItemImage = CType(resources.GetObject("img16SearchResults.ItemImage"), System.Drawing.Image)
        Me.img16SearchResults.ItemUseAlternative = False
        '
        'img16NewFolder
        '
        Me.img16NewFolder.ItemAlternativeImage = Nothing
        Me.img16NewFolder.ItemImage = CType(resources.GetObject("img16NewFolder.ItemImage"), System.Drawing.Image)
        Me.img16NewFolder.ItemUseAlternative = False
        '
        'iconCopyTo
        '
        Me.iconCopyTo.Image = CType(resources.GetObject("iconCopyTo.Image"), System.Drawing.Image)
        Me.iconCopyTo.Location = New System.Drawing.Point(17, 54)
        Me.iconCopyTo.Name = "iconCopyTo"
        Me.iconCopyTo.TabIndex = 0
        Me.iconCopyTo.TabStop = False
        '
        'iconMoveTo
        '
        Me.iconMoveTo.Image = CType(resources.GetObject("iconMoveTo.Image"), System.Drawing.Image)
        Me.iconMoveTo.Location = New System.Drawing.Point(17, 91)
        Me.iconMoveTo.Name = "iconMoveTo"
        Me.iconMoveTo.TabIndex = 0
        Me.iconMoveTo.TabStop = False
        '
        'imgRefresh
        '
        Me.imgRefresh.ItemAlternativeImage = Nothing
        Me.imgRefresh.ItemImage = CType(resources.GetObject("imgRefresh.ItemImage"), System.Drawing.Image)
        Me.imgRefresh.ItemUseAlternative = False

    End Sub

#End Region


    ''' <summary>
    ''' The field initializer runs right after MyBase.New and before InitializeComponent, so the
    ''' collection already exists when the constructor adds containers to it.
    ''' </summary>
    Private xImagingItems As New ImagingCollection(Me)

    ''' <summary>
    ''' Content visibility makes the designer serialize the collection's items instead of assigning
    ''' a new collection to the property.
    ''' </summary>
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Property ImagingItems() As ImagingCollection
        Get
            Return xImagingItems
        End Get
        Set(ByVal Value As ImagingCollection)
            ' Replaces the whole collection, so the two containers added by the constructor are
            ' kept only if Value also holds them. Assigning Nothing makes the getter return
            ' Nothing.
            xImagingItems = Value
        End Set
    End Property
End Class
