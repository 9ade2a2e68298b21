' Lists the main window's open tabs so the user can jump to one, save the selected ones, or close
' the selected ones. After the form loads, LoadItems fills lstMain from frmMain.WindowList_Menu,
' and each list item's Tag holds its TabPage, which every button handler casts back. The selection
' count decides which buttons are enabled. The work-orders list tab (frmMain.tbWorkOrders) can be
' activated but is skipped by Save and Close. Closing a tab removes its list item only once the
' page has actually left frmMain.tbMain.
Imports System.Threading
Imports System.Threading.Thread

Imports FenraNor.DataTrack.Forms.modForms

Imports FenraNor.DataTrack.RemoteAccess.Service.modService

Imports FenraNor.ColorScheme.modColorScheme

Partial Public Class frmWindowManager

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me)
    End Sub

    ''' <summary>
    ''' Runs on every repaint, so the tab control always shows the current Color_TabBackColor, not
    ''' just the colour set in Load.
    ''' </summary>
    Private Sub tbTabs_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles tbTabs.Paint
        tbTabs.BackColor = Color_TabBackColor
    End Sub

    Private Sub btnCloseTabs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseTabs.Click
        ' DoEvents lets the wait cursor appear before the closes, which can be slow, begin.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        Dim lstMainItem As ListViewItem
        Dim tbPage As TabPage
        Dim ctrlWorkOrder As ctrlWorkOrder
        Dim ctrlUser As ctrlUser
        Dim WorkOrderMode As TheCurrentMode

        ' Every selected item other than the work-orders tab must hold a TabPage with at least one
        ' control, because Controls.Item(0) is read without a count check.
        For Each lstMainItem In lstMain.SelectedItems
            tbPage = CType(lstMainItem.Tag, TabPage)
            If Not tbPage Is DataTrack.Forms.modForms.frmMain.tbWorkOrders Then
                'This is a work order
                If TypeOf tbPage.Controls.Item(0) Is ctrlWorkOrder Then
                    'The tabpage contains a ctrlWorkOrder object
                    'Closing ctrlWorkOrder now closes the tab from frmmain
                    ctrlWorkOrder = CType(tbPage.Controls.Item(0), ctrlWorkOrder)
                    WorkOrderMode = ctrlWorkOrder.CurrentMode
                    ' Only tabs in Edit mode are closed. Tabs in Add mode stay open and stay in
                    ' this list.
                    If WorkOrderMode = TheCurrentMode.Edit Then
                        ctrlWorkOrder.Close()
                        ' If the page is still in tbMain after Close, its list item is kept, so
                        ' this list stays in step with what frmMain actually shows.
                        If DataTrack.Forms.modForms.frmMain.tbMain.TabPages.IndexOf(tbPage) = -1 Then
                            'The work order has been closed
                            lstMainItem.Remove()            'so remove the corresponding
                            'item from this form too
                        End If
                    End If

                ElseIf TypeOf tbPage.Controls.Item(0) Is ctrlUser Then
                    ctrlUser = CType(tbPage.Controls.Item(0), ctrlUser)
                    ' As with work orders, user tabs in Add mode are left open and stay listed.
                    If ctrlUser.CurrentMode = TheCurrentMode.Edit Then
                        ctrlUser.Close()
                        If DataTrack.Forms.modForms.frmMain.tbMain.TabPages.IndexOf(tbPage) = -1 Then
                            'The USER has been closed
                            lstMainItem.Remove()            'so remove the corresponding item
                        End If
                    End If
                End If
            End If
        Next lstMainItem

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmWindowManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbTabs.BackColor = Color_TabBackColor
        ' ImageIndex values that LoadItems copies from the tab pages are looked up in this shared
        ' image list.
        lstMain.SmallImageList = DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.SmallImageList
        ' BeginInvoke queues LoadItems behind the Load event, so the list fills after Load returns
        ' and not inside it.
        BeginInvoke(New del_LoadItems(AddressOf LoadItems))
    End Sub

    Private Sub lstMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMain.SelectedIndexChanged
        ' With 0 items selected, every button is off. With 1 item, only the work-orders tab
        ' disables Save and Close. With 2 or more, Activate is off because it needs exactly one
        ' tab to select.
        Select Case lstMain.SelectedItems.Count
            Case 0
                btnSave.Enabled = False
                btnActivate.Enabled = False
                btnCloseTabs.Enabled = False
            Case 1
                If lstMain.SelectedItems(0).Tag Is DataTrack.Forms.modForms.frmMain.tbWorkOrders Then
                    btnSave.Enabled = False
                    btnActivate.Enabled = True
                    btnCloseTabs.Enabled = False
                Else
                    btnSave.Enabled = True
                    btnActivate.Enabled = True
                    btnCloseTabs.Enabled = True
                End If
            Case Else
                btnSave.Enabled = True
                btnActivate.Enabled = False
                btnCloseTabs.Enabled = True
        End Select
    End Sub

    Private Sub btnActivate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        If lstMain.SelectedItems.Count = 1 Then
            ' The Tag holds the TabPage itself, so setting SelectedTab brings that page forward in
            ' frmMain before this form closes.
            DataTrack.Forms.modForms.frmMain.tbMain.SelectedTab = CType(lstMain.SelectedItems(0).Tag, TabPage)
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSave.MouseDown

    End Sub

    ''' <summary>
    ''' Queued on the UI thread by btnSave_Click. Edit(True) is called only for tabs in
    ''' Edit mode. User tabs are also skipped when CurrentChangesSaved is set, but work orders have
    ''' no such check.
    ''' </summary>
    Public Sub SaveItems()
        Cursor.Current = Cursors.WaitCursor

        Dim lstMainItem As ListViewItem
        Dim tbPage As TabPage
        Dim ctrlWorkOrder As ctrlWorkOrder
        Dim ctrlUser As ctrlUser
        Dim WorkOrderMode As TheCurrentMode

        For Each lstMainItem In lstMain.SelectedItems
            tbPage = CType(lstMainItem.Tag, TabPage)
            If Not tbPage Is DataTrack.Forms.modForms.frmMain.tbWorkOrders Then
                If TypeOf tbPage.Controls.Item(0) Is ctrlWorkOrder Then
                    ctrlWorkOrder = CType(tbPage.Controls.Item(0), ctrlWorkOrder)
                    WorkOrderMode = ctrlWorkOrder.CurrentMode
                    If WorkOrderMode = TheCurrentMode.Edit Then
                        ctrlWorkOrder.Edit(True)
                    End If

                ElseIf TypeOf tbPage.Controls.Item(0) Is ctrlUser Then
                    ctrlUser = CType(tbPage.Controls.Item(0), ctrlUser)
                    If ctrlUser.CurrentChangesSaved = False Then
                        If ctrlUser.CurrentMode = TheCurrentMode.Edit Then
                            ctrlUser.Edit(True)
                        End If
                    End If

                End If
            End If

        Next lstMainItem

        ' Turns Save back on after btnSave_Click turned it off. This happens even when no tab was
        ' in Edit mode.
        btnSave.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' A page with exactly one control is listed only if that control is a ctrlWorkOrder or a
    ''' ctrlUser, and user pages get a prefix. For example, pages titled "WO 17" and "Admin" become
    ''' "WO 17" and "User: Admin". A page whose control count is not 1 is listed only when its
    ''' TabIndex is 0. Pages matching none of these cases are left out.
    ''' </summary>
    Public Sub LoadItems()
        Try
            Dim tbMainPage As TabPage
            Dim lstMainItem As System.Windows.Forms.ListViewItem
            Dim lstMainItem2 As System.Windows.Forms.ListViewItem
            Dim lstMainItem3 As System.Windows.Forms.ListViewItem

            ' BeginUpdate and EndUpdate hold back repainting while the items are added one by one.
            lstMain.BeginUpdate()

            For Each tbMainPage In DataTrack.Forms.modForms.frmMain.WindowList_Menu
                If tbMainPage.Controls.Count = 1 Then
                    If TypeOf tbMainPage.Controls.Item(0) Is ctrlWorkOrder Then
                        lstMainItem = New ListViewItem
                        lstMainItem.Text = tbMainPage.Text
                        lstMainItem.Tag = tbMainPage
                        lstMainItem.ImageIndex = tbMainPage.ImageIndex
                        lstMain.Items.Add(lstMainItem)

                    ElseIf TypeOf tbMainPage.Controls.Item(0) Is ctrlUser Then
                        lstMainItem2 = New ListViewItem
                        lstMainItem2.Text = "User: " + tbMainPage.Text
                        lstMainItem2.Tag = tbMainPage
                        lstMainItem2.ImageIndex = tbMainPage.ImageIndex
                        lstMain.Items.Add(lstMainItem2)
                    End If
                ElseIf tbMainPage.TabIndex = 0 Then
                    'This is the main tab set
                    lstMainItem3 = New System.Windows.Forms.ListViewItem
                    lstMainItem3.Text = tbMainPage.Text
                    lstMainItem3.Tag = tbMainPage
                    lstMainItem3.ImageIndex = tbMainPage.ImageIndex
                    lstMain.Items.Add(lstMainItem3)
                End If
            Next tbMainPage

            lstMain.EndUpdate()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' These delegates let BeginInvoke queue LoadItems and SaveItems on the form's message loop.
    ''' </summary>
    Public Delegate Sub del_LoadItems()
    Public Delegate Sub del_SaveItems()
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save stays disabled while SaveItems runs. DoEvents lets the disabled button
        ' repaint before Service.Abort and SaveItems is queued.
        btnSave.Enabled = False
        Application.DoEvents()

        ' Service.Abort is called on the UI thread before SaveItems is queued, so it always runs
        ' before any Edit(True) call.
        Service.Abort()


        ' BeginInvoke lets the click handler return before the saves run.
        BeginInvoke(New del_SaveItems(AddressOf SaveItems))
    End Sub

    Private Sub lstMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMain.DoubleClick
        ' Works the same way as btnActivate_Click: it acts only when exactly one item is selected.
        If lstMain.SelectedItems.Count = 1 Then
            DataTrack.Forms.modForms.frmMain.tbMain.SelectedTab = CType(lstMain.SelectedItems(0).Tag, TabPage)
            Me.Close()
        End If
    End Sub
End Class
