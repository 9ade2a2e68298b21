' Builds the main window's menus: a menu bar with File, Edit, View, Go, Favorites, Tools, Window
' and Help drop-downs, and a File menu whose items change with the kind of folder being shown.
' InitializeMenus fills every drop-down, attaches the context menus and applies the saved toolbar,
' status bar, info bar and summary bar settings. xRenderMenu can be called again whenever the
' folder type changes; it clears and refills the File menu and rebuilds View > Arrange By from the
' current list columns. When the OS major version is below 5, the same item collections are shown
' through a classic form menu. Each top-level legacy item is pointed at its matching drop-down's
' items every time it opens, so later rebuilds appear there too.
Imports System.configuration
Imports System.Data.SqlClient
Imports System.IO

Imports FenraNor.Components.Toolbar
Imports FenraNor.Components.Shell
Imports FenraNor.DataTrack.Settings.ModSettings
Imports modForms = FenraNor.DataTrack.Forms.modForms

Partial Public Class frmMain
    Inherits Form


    ''' <summary>
    ''' Rebuilds the File drop-down for the given folder type, then the Arrange By submenu. A type
    ''' matched by no branch leaves the File menu as it was, but Arrange By is still rebuilt.
    ''' </summary>
    Public Sub xRenderMenu(ByVal FolderType As TheFolderType)
        Dim itmColumnHeaders As Windows.Forms.ColumnHeader
        Dim itmArrangeBy As DraderelBarItem


        ' Work orders, plain folders and archives share one File layout with the full
        ' open/save/export set.
        If FolderType = TheFolderType.WorkOrders Or FolderType = TheFolderType.Folder Or FolderType = TheFolderType.Archives Then

            ' Each branch starts by clearing the menu, so calling this again for the same or
            ' another type replaces the items instead of adding to them.
            mnuFile.Items.Clear()

            mnuFile.Items.Add(mnuNewWorkOrder)
            mnuNewWorkOrder.Image = modForms.frmMain.ImagingComponent.img16NewWorkOrder.ItemImage

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuOpen)
            mnuOpen.Image = modForms.frmMain.ImagingComponent.img16Open.ItemImage

            mnuFile.Items.Add(mnuOpenSelected)
            mnuFile.Items.Add(mnuOpenSelectedAs)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuSave)
            mnuSave.Image = modForms.frmMain.ImagingComponent.img16Save.ItemImage
            ' Save and Save As are turned off on every rebuild, so switching folders never leaves
            ' them enabled from an earlier view; other code must enable them when there is
            ' something to save.
            mnuSave.Enabled = False

            mnuFile.Items.Add(mnuSaveAs)
            mnuSaveAs.Enabled = False

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuPrint)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuExportImport)

            With mnuExportImport
                ' The Export/Import submenu is cleared before it is filled for the same reason as
                ' the File menu, because this branch can run many times.
                .Items.Clear()
                .Items.Add(mnuExportCurrentView)
                .Items.Add(mnuSep)
                .Items.Add(mnuExportSelectedWorkOrder)
                .Items.Add(mnuExportSelectedHTML)
                .Items.Add(mnuExportSelectedXML)
                .Items.Add(mnuSep)
                .Items.Add(mnuImport)
            End With

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuSendTo)

            mnuFile.Items.Add(mnuProperties)
            mnuProperties.Enabled = False

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuRecentWorkOrders)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuLogOff)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuExit)

        ElseIf FolderType = TheFolderType.fdArchivesWhereFound Then

            ' The archive-search result view gets a short menu: new archive, open the selected
            ' archive, print, log off and exit.
            mnuFile.Items.Clear()

            mnuFile.Items.Add(mnuNewArchive)
            mnuNewArchive.Image = modForms.frmMain.ImagingComponent.img16NewArchive.ItemImage

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuOpenSelectedArchive)
            mnuOpenSelectedArchive.Image = modForms.frmMain.ImagingComponent.img16Open.ItemImage

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuPrint)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuLogOff)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuExit)

        ElseIf FolderType = TheFolderType.RecycleBin Then

            ' The recycle bin offers empty and restore in place of new and save; Properties is
            ' disabled here too.
            mnuFile.Items.Clear()

            mnuFile.Items.Add(mnuRecycleBinEmpty)
            mnuRecycleBinEmpty.Image = modForms.frmMain.ImagingComponent.img16RecycleBinClear.ItemImage

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuRecycleBinRestore)
            mnuRecycleBinRestore.Image = modForms.frmMain.ImagingComponent.img16RecycleBinRestore.ItemImage

            mnuFile.Items.Add(mnuOpenSelected)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuPrint)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuSendTo)

            mnuFile.Items.Add(mnuProperties)
            mnuProperties.Enabled = False

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuLogOff)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuExit)

        ElseIf FolderType = TheFolderType.Users Then

            ' User folders use their own open and save items, with the save items disabled until
            ' other code enables them.
            mnuFile.Items.Clear()

            mnuFile.Items.Add(mnuNewUser)
            mnuNewUser.Image = modForms.frmMain.ImagingComponent.img16NewUser.ItemImage

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuOpenSelectedUser)
            mnuFile.Items.Add(mnuOpenSelectedUserAs)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuSaveUser)
            mnuSaveUser.Enabled = False
            mnuSaveUser.Image = modForms.frmMain.ImagingComponent.img16Save.ItemImage

            mnuFile.Items.Add(mnuSaveUserAs)
            mnuSaveUserAs.Enabled = False

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuPrint)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuLogOff)

            mnuFile.Items.Add(mnuSep)

            mnuFile.Items.Add(mnuExit)

        ElseIf FolderType = TheFolderType.Search Then

            ' A search view has no File layout of its own; it reuses the layout of whatever the
            ' search panel is searching. For example, a search in Users mode renders exactly the
            ' Users menu. A search mode not listed here leaves the File menu unchanged.
            Select Case pnlFenraNor.CurrentSearchMode

                Case TheSearchMode.WorkOrders

                    xRenderMenu(TheFolderType.WorkOrders)

                Case TheSearchMode.Archives

                    xRenderMenu(TheFolderType.fdArchivesWhereFound)

                Case TheSearchMode.Users

                    xRenderMenu(TheFolderType.Users)

                Case TheSearchMode.RecycleBin

                    xRenderMenu(TheFolderType.RecycleBin)

            End Select

        End If


        ' Clearing first matters in the Search case too: the recursive call above has already
        ' filled Arrange By, and without this clear the entries would appear twice.
        mnuArrangeBy.Items.Clear()

        ' One entry per column currently in the main list, captioned with the column header text;
        ' if the list has no columns the submenu stays empty.
        For Each itmColumnHeaders In ctrlMain.lstMain.Columns

            itmArrangeBy = New DraderelBarItem
            itmArrangeBy.Caption = itmColumnHeaders.Text
            ' The column header object is kept in Tag so the shared click handler can tell which
            ' column was picked.
            itmArrangeBy.Tag = itmColumnHeaders

            ' A fresh handler is attached to each newly created item, so rebuilding does not stack
            ' handlers on old items; the old items are only dropped from the submenu.
            AddHandler itmArrangeBy.Click, AddressOf OnMnuArrangeByItemClick

            mnuArrangeBy.Items.Add(itmArrangeBy)

        Next

    End Sub

    ''' <summary>
    ''' Builds the whole menu bar, attaches context menus and applies the saved display settings. It
    ''' creates SystemBar and adds it to the form, so repeating it would add further bars and menu
    ''' items.
    ''' </summary>
    Public Sub InitializeMenus()

        ' SystemBar must exist before the band checks below use it.
        SystemBar = New SystemBar

        With mnubar

            .Items.Add(mnuFile)
            With mnuFile
                ' The File drop-down starts with the work-order layout, matching the default
                ' folder type.
                RenderMenu(TheFolderType.WorkOrders)
            End With

            .Items.Add(mnuEdit)
            With mnuEdit

                .Items.Add(mnuUndo)
                mnuUndo.Image = modForms.frmMain.ImagingComponent.img16Undo.ItemImage
                ' Undo and Redo start disabled; other code has to enable them once there is
                ' something to undo or redo.
                mnuUndo.Enabled = False

                .Items.Add(mnuRedo)
                mnuRedo.Image = modForms.frmMain.ImagingComponent.img16Redo.ItemImage
                mnuRedo.Enabled = False

                .Items.Add(mnuSep)

                .Items.Add(mnuCut)
                mnuCut.Image = modForms.frmMain.ImagingComponent.img16Cut.ItemImage

                .Items.Add(mnuCopy)
                mnuCopy.Image = modForms.frmMain.ImagingComponent.img16Copy.ItemImage

                .Items.Add(mnuPaste)
                mnuPaste.Image = modForms.frmMain.ImagingComponent.img16Paste.ItemImage

                .Items.Add(mnuSep)

                .Items.Add(mnuDelete)
                mnuDelete.Image = modForms.frmMain.ImagingComponent.img16Delete.ItemImage

                .Items.Add(mnuSep)

                .Items.Add(mnuCopyToFolder)
                .Items.Add(mnuMoveToFolder)

                .Items.Add(mnuSep)

                .Items.Add(mnuSelectAll)
                .Items.Add(mnuDeSelectAll)

            End With

            .Items.Add(mnuView)
            With mnuView

                .Items.Add(mnuEnableToolbar)
                .Items.Add(mnuEnableStatusbar)
                .Items.Add(mnuEnableSummaryBar)
                .Items.Add(mnuEnableInfoBar)
                .Items.Add(mnuSep)

                .Items.Add(mnuPanels)
                With mnuPanels
                    .Items.Add(mnuSearch)
                    mnuSearch.Image = modForms.frmMain.ImagingComponent.img16Search.ItemImage
                    .Items.Add(mnuFolders)
                    mnuFolders.Image = modForms.frmMain.ImagingComponent.img16Folders.ItemImage
                End With

                .Items.Add(mnuSep)

                .Items.Add(mnuArrangeBy)
                .Items.Add(mnuDetails)

                .Items.Add(mnuSep)

                .Items.Add(mnuRefresh)
                mnuRefresh.Image = modForms.frmMain.ImagingComponent.img16Refresh.ItemImage

            End With

            .Items.Add(mnuGo)


            With mnuGo

                .Items.Add(mnuNavigation)
                With mnuNavigation
                    .Items.Add(mnuUp)
                    mnuUp.Image = modForms.frmMain.ImagingComponent.img16Up.ItemImage
                    mnuUp.Enabled = False

                    .Items.Add(mnuSep)

                    .Items.Add(mnuBack)
                    mnuBack.Image = modForms.frmMain.ImagingComponent.img16Back.ItemImage
                    mnuBack.Enabled = False

                    .Items.Add(mnuForward)
                    mnuForward.Image = modForms.frmMain.ImagingComponent.img16Forward.ItemImage
                    mnuForward.Enabled = False

                End With

                .Items.Add(mnuSep)

                .Items.Add(mnuWorkOrders)
                mnuWorkOrders.Image = modForms.frmMain.ImagingComponent.img16WorkOrders.ItemImage

                .Items.Add(mnuUsers)
                mnuUsers.Image = modForms.frmMain.ImagingComponent.img16Users.ItemImage

                .Items.Add(mnuArchive)
                mnuArchive.Image = modForms.frmMain.ImagingComponent.img16Archives.ItemImage

                .Items.Add(mnuSep)

                .Items.Add(mnuRecycleBin)

                .Items.Add(mnuSep)

                .Items.Add(mnuRecentDirectories)

                .Items.Add(mnuSep)

                .Items.Add(mnuGoToFolder)

            End With


            .Items.Add(mnuFavorites)
            ' The Favorites menu is always built, but it is shown only when the EnableFavorites
            ' setting is on.
            mnuFavorites.Visible = EnableFavorites

            '   Favorites
            With mnuFavorites

                .Items.Add(mnuAddFavorite)
                mnuAddFavorite.Enabled = False

                .Items.Add(mnuOrganizeFavorites)

                .Items.Add(mnuSep)

            End With

            .Items.Add(mnuTools)

            With mnuTools

                .Items.Add(mnuWorkOrderRestore)

                .Items.Add(mnuSep)

                .Items.Add(mnuCurrentConnections)
                .Items.Add(mnuSessionInformation)
                .Items.Add(mnuServerInformation)
                .Items.Add(mnuSecurityRestrictions)

                .Items.Add(mnuSep)

                .Items.Add(mnuIdentification)

                .Items.Add(mnuSep)

                .Items.Add(mnuWebClient)

                .Items.Add(mnuSep)

                .Items.Add(mnuSettings)
                mnuSettings.Image = modForms.frmMain.ImagingComponent.img16Settings.ItemImage

            End With


            .Items.Add(mnuWindow)

            With mnuWindow

                .Items.Add(mnuCloseAll)

                .Items.Add(mnuWindows)

            End With


            .Items.Add(mnuHelp)

            With mnuHelp

                .Items.Add(mnuHelpCenter)

                .Items.Add(mnuSep)

                ' Tips
                .Items.Add(mnuTipOfTheDay)

                .Items.Add(mnuSep)

                .Items.Add(mnuRegister)

                .Items.Add(mnuSep)

                ' Licensing Info
                .Items.Add(mnuLicenseAgreement)
                .Items.Add(mnuPrivacyPolicy)
                '  Contact Number
                .Items.Add(mnuViewContactInformation)

                .Items.Add(mnuSep)

                '   Check for Updates
                .Items.Add(mnuFenraNorOnline)

                .Items.Add(mnuSubmitFeedback)

                .Items.Add(mnuCheckForUpdates)

                .Items.Add(mnuSep)

                .Items.Add(mnuAbout)

            End With

        End With

        ' The main list, tray icon and tab strip each get their own context menu.
        ctrlMain.lstMain.ContextMenu = MainContextMenu
        Me.notificationIcon.ContextMenu = MainContextMenuTray
        tbMain.ContextMenu = MainContextMenuTabs

        ' With OS major version 5 or higher, the menu bar is hosted as a band of SystemBar;
        ' otherwise the toolbar is restyled and the classic form menu is used instead.
        If System.Environment.OSVersion.Version.Major >= 5 Then
            SystemBar.Bands.Add(mnubar)
        Else

            ' On the legacy path the toolbar gets a divider and a fixed height of 32.
            tlbar.Divider = True
            tlbar.Height = 32

            GenerateLegacyMenu()
        End If

        ' The toolbar is hidden first; only the enabled-toolbar case below makes it visible again.
        tlbar.Visible = False

        ' The View menu check mark is kept in step with the setting, and the band is added or
        ' removed only when needed.
        Select Case EnableToolbar

            Case False

                mnuEnableToolbar.Checked = False

                ' IndexOf returns -1 when the toolbar is not a band, so removal happens only when
                ' it is actually present.
                If SystemBar.Bands.IndexOf(Me.tlbar) <> -1 Then
                    tlbar.Visible = False
                    SystemBar.Bands.Remove(Me.tlbar)
                End If


            Case True

                mnuEnableToolbar.Checked = True

                ' Adding only when absent keeps the toolbar from being inserted as a second band.
                If SystemBar.Bands.IndexOf(Me.tlbar) = -1 Then
                    tlbar.Visible = True
                    SystemBar.Bands.Add(Me.tlbar)
                End If


        End Select

        ' The status and info bars follow the same pattern: their visibility and the matching View
        ' menu check mark both come from one setting.
        Select Case EnableStatusBar
            Case False
                Me.pnlStat.Visible = False
                mnuEnableStatusbar.Checked = False

            Case True
                Me.pnlStat.Visible = True
                mnuEnableStatusbar.Checked = True

        End Select

        Select Case EnableInfoBar
            Case False
                Me.ctrlMain.InfoBarEnabled = False
                mnuEnableInfoBar.Checked = False

            Case True
                Me.ctrlMain.InfoBarEnabled = True
                mnuEnableInfoBar.Checked = True

        End Select

        ' The summary bar has no Select here; its setting is passed straight to the control, and
        ' its menu check mark is not updated in this method.
        Me.ctrlMain.SummaryBarEnabled = EnableSummaryBar

        ' SystemBar joins the form only after all its bands have been configured.
        Me.Controls.Add(SystemBar)
    End Sub

    ''' <summary>
    ''' Mirrors the menu bar into a classic main menu, one legacy item per top-level menu-bar item,
    ''' and makes it the form's menu.
    ''' </summary>
    Public Sub GenerateLegacyMenu()

        Dim mnuItem As DraderelBarItem
        Dim mnuMenuItem As MyMenuItem
        Dim tName As String

        For Each mnuItem In mnubar.Items
            mnuMenuItem = New MyMenuItem
            mnuMenuItem.Text = mnuItem.Caption
            ' This first assignment is only a starting value; OnDropDownLegacyMenu swaps in the
            ' correct collection each time the item opens.
            mnuMenuItem.Items = Me.mnuFile.Items
            ' The first '&' in the caption is removed to get a plain name, for example "&File"
            ' becomes "File". A caption with no '&' gives IndexOf -1, and Remove then throws
            ' ArgumentOutOfRangeException, so every top-level caption must contain one.
            tName = mnuMenuItem.Text.Remove(mnuMenuItem.Text.IndexOf("&"), 1)

            ' Only Favorites, File, Edit and Window get the same drop-down handlers the new-style
            ' menus use, so their contents can be refreshed before they are shown.
            If tName = "Favorites" Then
                AddHandler mnuMenuItem.Popup, AddressOf mnuFavorites_DropDown
            ElseIf tName = "File" Then
                AddHandler mnuMenuItem.Popup, AddressOf mnuFile_DropDown
            ElseIf tName = "Edit" Then
                AddHandler mnuMenuItem.Popup, AddressOf mnuEdit_DropDown
            ElseIf tName = "Window" Then
                AddHandler mnuMenuItem.Popup, AddressOf mnuWindow_DropDown
            End If

            ' Every legacy item also gets the handler that repoints it to the current items of its
            ' matching drop-down.
            AddHandler mnuMenuItem.Popup, AddressOf OnDropDownLegacyMenu

            Me.mnubarLegacy.MenuItems.Add(mnuMenuItem)

        Next

        ' Assigning the form's Menu shows the classic menu bar, which this path uses in place of
        ' the SystemBar band.
        Me.Menu = mnubarLegacy


    End Sub


    ''' <summary>
    ''' Runs whenever a legacy top-level item opens. It gives the item the current Items collection
    ''' of the matching drop-down, so changes made later, such as an xRenderMenu rebuild of File,
    ''' appear in the legacy menu.
    ''' </summary>
    Public Sub OnDropDownLegacyMenu(ByVal sender As Object, ByVal e As EventArgs)
        Dim tItem As MyMenuItem
        Dim tName As String

        ' The cast assumes the event came from a MyMenuItem; GenerateLegacyMenu only attaches this
        ' handler to such items.
        tItem = CType(sender, MyMenuItem)

        ' The name is found the same way as in GenerateLegacyMenu, so the same '&' precondition
        ' applies.
        tName = tItem.Text.Remove(tItem.Text.IndexOf("&"), 1)


        ' The match is on exact text, so a renamed caption falls through and the item keeps
        ' whatever Items it last had, which at first is the File menu's items.
        If tName = "File" Then
            tItem.Items = Me.mnuFile.Items
        ElseIf tName = "Edit" Then
            tItem.Items = Me.mnuEdit.Items
        ElseIf tName = "View" Then
            tItem.Items = Me.mnuView.Items
        ElseIf tName = "Go" Then
            tItem.Items = Me.mnuGo.Items
        ElseIf tName = "Favorites" Then
            tItem.Items = Me.mnuFavorites.Items
        ElseIf tName = "Tools" Then
            tItem.Items = Me.mnuTools.Items
        ElseIf tName = "Window" Then
            tItem.Items = Me.mnuWindow.Items
        ElseIf tName = "Help" Then
            tItem.Items = Me.mnuHelp.Items
        End If

    End Sub


End Class
