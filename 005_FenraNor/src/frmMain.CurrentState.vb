' This partial frmMain keeps the form's current navigation state and keeps the screen in step
' whenever that state changes. Setting CurrentFolderHeader saves columns for the outgoing folder
' type, renders columns for the new type, refreshes the list mode and menu through
' RenderCollectionMode, and re-applies the management mode so the side panel matches.
' CurrentDirectory, CurrentDirectoryParent and CurrentFolderType all read through the header, so a
' header must exist before they are used. SelectAll and DeSelectAll set IsOperating while they
' change the list selection, then refresh features and details once at the end.
Imports FenraNor.Common.System
Imports FenraNor.Common.System.ManagementConsole
Imports System.Threading
Imports FenraNor.DataTrack.Common
Imports FenraNor.Common
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.IO
Imports FenraNor.Components.Menu
Imports FenraNor.Components.Toolbar
Imports FenraNor.Components.Taskband
Imports FenraNor.Components.Statusbar
Imports FenraNor.Components.Button
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' The setter reads the previous header's Folder_Type before assigning, so a header must
    ''' already be in place when this property is first set.
    ''' </summary>
    Public Property CurrentFolderHeader() As DataTrack.Components.FolderHeader
        Set(ByVal fhFolderHeader As DataTrack.Components.FolderHeader)

            'Call the Save Columns on the Previous Folder Type

            'NOTE: We Need to Save the Columns For The Previous Folder type

            'Since the Current Folder type is changing
            Me.SaveColumns(Me.CurrentFolderHeader.Folder_Type)

            ' A Nothing argument keeps the previous header, yet columns are still saved and
            ' re-rendered for that same folder type.
            If Not (fhFolderHeader Is Nothing) Then xCurrentFolderHeader = fhFolderHeader
            RenderColumns(Me.CurrentFolderHeader.Folder_Type)
            Me.RenderCollectionMode()
            ' Assigning the mode to itself runs the CurrentManagementMode setter again, so the
            ' side panel is re-chosen for the new folder type; without it the panel would still
            ' show the old folder's panel.
            Me.CurrentManagementMode = Me.CurrentManagementMode
        End Set
        Get
            Return xCurrentFolderHeader
        End Get
    End Property
    Public Property CurrentCollection_Folders() As Object()
        Set(ByVal FolderArray() As Object)
            xCurrentCollection_Folders = FolderArray
        End Set
        Get
            Return xCurrentCollection_Folders
        End Get
    End Property
    ''' <summary>
    ''' Every branch renders a panel and then calls RenderCollectionMode. The backing field is
    ''' written only after rendering, so the getter still returns the old mode while the panels
    ''' render.
    ''' </summary>
    Public Property CurrentManagementMode() As TheCurrentManagementMode
        Set(ByVal AppMode As TheCurrentManagementMode)

            Select Case AppMode

                Case TheCurrentManagementMode.Mode_Standard

                    ' The first control on the selected tab wins. A work order or user tab shows
                    ' its information panel whatever the folder type, and only other tabs fall
                    ' back to the folder type. The selected tab must hold at least one control.
                    If TypeOf tbMain.SelectedTab.Controls(0) Is ctrlWorkOrder Then

                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_WorkOrderInformation)

                    ElseIf TypeOf tbMain.SelectedTab.Controls(0) Is ctrlUser Then

                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_UserInformation)
                    Else

                        Select Case Me.CurrentFolderType

                            Case TheFolderType.Archives

                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Archives)

                            Case TheFolderType.RecycleBin

                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_RecycleBin)

                            Case TheFolderType.Users

                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Users)

                            ' WorkOrders, Folder and None folder types all end up on the work
                            ' orders panel.
                            Case Else
                                'Default: Management Mode
                                pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_WorkOrders)

                        End Select
                    End If

                    Me.RenderCollectionMode()

                Case TheCurrentManagementMode.Mode_Search
                    ' The search panel's directory box is filled from the current header's path
                    ' before the panel is shown.
                    pnlFenraNor.txtDirectory.Text = Me.CurrentDirectory
                    pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Search)
                    Me.RenderCollectionMode()

                    ' Focus moves to the criteria box that matches the search mode, so the user
                    ' can type at once. Any other mode leaves focus where it was.
                    Select Case pnlFenraNor.CurrentSearchMode

                        Case TheSearchMode.WorkOrders
                            pnlFenraNor.pnlSearchPanel.txtWoCriteria.Select()
                        Case TheSearchMode.Archives
                            pnlFenraNor.pnlSearchPanel.txtArchiveCriteria.Select()
                        Case TheSearchMode.Users
                            pnlFenraNor.pnlSearchPanel.txtUserCriteria.Select()
                        Case TheSearchMode.RecycleBin
                            pnlFenraNor.pnlSearchPanel.txtRecycleBinCriteria.Select()

                    End Select

                Case TheCurrentManagementMode.Mode_Folders
                    pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Folders)
                    Me.RenderCollectionMode()

            End Select

            ' A mode that matches no case renders nothing but is still stored.
            xCurrentManagementMode = AppMode

        End Set
        Get
            Return xCurrentManagementMode
        End Get
    End Property
    Public Property CurrentDirectoryCreatedFrom() As TheCreatedFrom
        Set(ByVal TheCreatedFrom As TheCreatedFrom)
            xCurrentDirectoryCreatedFrom = TheCreatedFrom
        End Set

        Get
            Return xCurrentDirectoryCreatedFrom

        End Get
    End Property
    Public Property CurrentBackOrForward() As Boolean
        Set(ByVal pBackOrForwardFalse As Boolean)
            xCurrentBackOrForward = pBackOrForwardFalse
        End Set
        Get
            Return xCurrentBackOrForward
        End Get
    End Property
    Public Property CurrentSelectedNode() As TreeNode
        Set(ByVal SelectedNode As TreeNode)
            xCurrentSelectedNode = SelectedNode
        End Set
        Get
            Return xCurrentSelectedNode
        End Get
    End Property
    Public ReadOnly Property CurrentDirectoryParent() As String
        Get
            Return Me.CurrentFolderHeader.Folder_ParentPath
        End Get
    End Property
    Public ReadOnly Property CurrentDirectory() As String
        Get
            Return Me.CurrentFolderHeader.Folder_Path
        End Get
    End Property
    Public ReadOnly Property CurrentFolderType() As TheFolderType
        Get
            Return Me.CurrentFolderHeader.Folder_Type
        End Get
    End Property
    Public ReadOnly Property CurrentClosedWorkOrders() As ArrayList
        Get
            Return xCurrentClosedWorkOrders
        End Get
    End Property
    Public ReadOnly Property CurrentUndoRedoItems() As DataTrack.Components.UndoRedo
        Get
            Return xCurrentUndoRedoItems
        End Get
    End Property
    ''' <summary>
    ''' The path is written into the existing header object rather than a new header being assigned,
    ''' so the CurrentFolderHeader setter does not run and columns are neither saved nor
    ''' re-rendered. GetItems then reloads the list for the new path.
    ''' </summary>
    Public Sub SetCurrentDirectory(ByVal Path As String)
        Cursor.Current = Cursors.WaitCursor

        'Select the Collection Tab
        tbMain.SelectedIndex = 0
        ' A short pause of 100 ms after switching to the first tab, before the folder is loaded.
        Thread.Sleep(100)

        Me.CurrentFolderHeader.Folder_Path = Path

        Me.GetItems()

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Maps the folder type to a list view mode, with Folder sharing the work orders mode. None
    ''' leaves the current mode unchanged. RenderMenu runs for every type.
    ''' </summary>
    Public Sub RenderCollectionMode()

        Select Case Me.CurrentFolderType

            Case TheFolderType.Archives
                ctrlMain.ListViewCollectionMode = TheListViewCollectionMode.Management_Archive

            Case TheFolderType.RecycleBin
                ctrlMain.ListViewCollectionMode = TheListViewCollectionMode.Management_RecycleBin

            Case TheFolderType.WorkOrders
                ctrlMain.ListViewCollectionMode = TheListViewCollectionMode.Management_WorkOrders

            Case TheFolderType.Folder
                ctrlMain.ListViewCollectionMode = TheListViewCollectionMode.Management_WorkOrders

            Case TheFolderType.Users
                ctrlMain.ListViewCollectionMode = TheListViewCollectionMode.Management_Users

            Case TheFolderType.None

        End Select
        RenderMenu(Me.CurrentFolderType)


    End Sub
    Public Property IsOperating() As Boolean
        Set(ByVal pOperating As Boolean)
            xIsOperating = pOperating
        End Set
        Get
            Return xIsOperating
        End Get
    End Property
    Public Sub SelectAll()
        Dim item As ListViewItem
        ' The menu item's Enabled state acts as the gate even when this is called from outside the
        ' menu.
        If Not mnuSelectAll.Enabled Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' DoEvents lets the wait cursor show before the loop starts.
        Application.DoEvents()
        IsOperating = True
        ctrlMain.lstMain.Focus()


        ' Every item is selected, not only the visible ones. CheckFeatures and RenderDetails run
        ' once after the loop rather than once per item.
        For Each item In ctrlMain.lstMain.Items
            item.Selected = True
        Next

        Cursor.Current = Cursors.Default
        IsOperating = False

        Me.CheckFeatures()
        Me.RenderDetails()


    End Sub
    Public Sub DeSelectAll()
        Dim item As ListViewItem
        ' Exits early when the deselect menu item is disabled, in the same way as SelectAll.
        If Not mnuDeSelectAll.Enabled Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        IsOperating = True
        ctrlMain.lstMain.Focus()

        For Each item In ctrlMain.lstMain.SelectedItems
            item.Selected = False
        Next

        ' The object count is recomputed here, after clearing, while IsOperating is still true.
        ' SelectAll does not do this step.
        Me.DetermineObjectCount()


        Cursor.Current = Cursors.Default
        IsOperating = False

        ' Features and details are refreshed only after IsOperating is cleared.
        Me.CheckFeatures()
        Me.RenderDetails()


    End Sub
End Class
