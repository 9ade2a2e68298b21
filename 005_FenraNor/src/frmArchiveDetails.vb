' Shows one archive's properties and the work orders stored in it, and lets the user filter, open,
' extract or delete those work orders. On load, GetArchive starts a worker thread that fetches the
' archive and marshals RenderArchive onto the UI thread with Invoke, then fetches the work-order
' rows and marshals RenderArchiveWorkOrders the same way. Rendering fills Archive_Filter, which
' maps each ListViewItem to its raw row, so RenderFilter can rebuild the list on each keystroke
' without another remote call. Refresh repeats only the work-order fetch. Archive_Name must be set
' before the form loads, since both retrievals use it.
Imports FenraNor.DataTrack.RemoteAccess.Service
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms


Public Class frmArchiveDetails
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Laid out in its designer font: no font scaling on load (on Mono it pushed the Advanced tab's
        ' buttons off the window).
        Me.AutoScale = False

        'Add any initialization after the InitializeComponent() call

        SetIcon(Me)

    End Sub

    ''' <summary>
    ''' Runs on load and again on every Paint event, so the current color scheme is reapplied
    ''' whenever the form repaints.
    ''' </summary>
    Public Sub PaintForm()
        'Paint General

        tbAdvanced.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        tbGeneral.BackColor = ColorScheme.modColorScheme.Color_TabBackColor

        txtArchiveDateCreated.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        txtArchiveDateModified.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        txtArchiveDescription.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        txtArchiveEncryption.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        txtArchiveLocation.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        txtArchiveType.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
        lblStat.ForeColor = ColorScheme.modColorScheme.Color_LabelText

    End Sub

    ''' <summary>
    ''' Key for both remote retrievals, and also the source of the window title and the location
    ''' text.
    ''' </summary>
    Private xArchive_Name As String
    Public Property Archive_Name() As String
        Get
            Return xArchive_Name
        End Get
        Set(ByVal Value As String)
            xArchive_Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigned on the worker thread in xGetArchive before RenderArchive is invoked, so
    ''' RenderArchive always reads the freshly fetched value.
    ''' </summary>
    Private xArchive As FenraNor.DataTrack.Components.Archive
    Public Property Archive() As FenraNor.DataTrack.Components.Archive
        Get
            Return xArchive
        End Get
        Set(ByVal Value As FenraNor.DataTrack.Components.Archive)
            xArchive = Value
        End Set
    End Property

    ''' <summary>
    ''' Keys are the ListViewItems and values are their raw Object() rows. It is cleared and
    ''' refilled on each render, and Hashtable enumeration does not keep insertion order, so
    ''' filtered results may appear in a different order from the first rendering.
    ''' </summary>
    Private xArchive_Filter As New System.Collections.Hashtable
    Public Property Archive_Filter() As System.Collections.Hashtable
        Get
            Return xArchive_Filter
        End Get
        Set(ByVal Value As System.Collections.Hashtable)
            xArchive_Filter = Value
        End Set
    End Property

    Private Sub lstWorkOrders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstWorkOrders.SelectedIndexChanged
        ' Details needs exactly one selected item, while Delete and Extract accept one or more;
        ' for example, selecting three rows disables only Details.
        Select Case lstWorkOrders.SelectedItems.Count
            Case 0
                btnDetails.Enabled = False
                btnDelete.Enabled = False
                btnExtract.Enabled = False
            Case 1
                btnDetails.Enabled = True
                btnDelete.Enabled = True
                btnExtract.Enabled = True
            Case Else
                btnDetails.Enabled = False
                btnDelete.Enabled = True
                btnExtract.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Every action button, Refresh included, is disabled before the fetch starts; only
    ''' RenderArchiveWorkOrders enables Refresh again. DoEvents lets the disabled state paint before
    ''' the thread starts.
    ''' </summary>
    Public Sub GetArchive()

        btnDetails.Enabled = False
        btnDelete.Enabled = False
        btnExtract.Enabled = False
        btnRefresh.Enabled = False

        System.Windows.Forms.Application.DoEvents()

        Dim xThread As New System.Threading.Thread(AddressOf xGetArchive)
        xThread.Start()

    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so it touches controls only through Me.Invoke.
    ''' </summary>
    Private Sub xGetArchive()

        Archive = FenraNor.DataTrack.RemoteAccess.Service.modService.Archive_Retrieve(Archive_Name)

        ' When no archive comes back, the property fields keep their designer text, but the work
        ' orders are still fetched.
        If Archive IsNot Nothing Then
            Try
                Me.Invoke(New del_RenderArchive(AddressOf RenderArchive))
            Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
                Exit Sub
            End Try
        End If

        ' Leaves a 700 ms gap between the archive request and the work-order request.
        System.Threading.Thread.Sleep(700)

        xGetArchiveWorkOrders()

    End Sub

    Private Sub xGetArchiveWorkOrders()

        ' The result must be an Object() array or Nothing; any other type throws
        ' InvalidCastException here on the worker thread.
        Dim xCollection() As Object = DirectCast(FenraNor.DataTrack.RemoteAccess.Service.modService.Archive_RetrieveWorkOrders(Archive_Name), Object())

        ' If Nothing comes back, the list is rendered empty, so the cover panel comes down,
        ' Refresh is enabled again and the filter becomes editable.
        Try
            ' The array is wrapped in a new Object() so that Invoke passes it as the single
            ' objCollection argument rather than spreading its elements.
            Me.Invoke(New del_RenderArchiveWorkOrders(AddressOf RenderArchiveWorkOrders), New Object() {xCollection})
        Catch ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
        End Try

    End Sub

    Delegate Sub del_RenderArchive()
    Public Sub RenderArchive()
        Me.Text = "Archive Details: " & Archive_Name

        txtArchiveName.Text = Archive_Name

        ' The description is stored encoded and is decoded here before display.
        Dim xDescription As String = dtFunctions.DecodeString(Archive.Archive_Description)
        txtArchiveDescription.Text = xDescription

        txtArchiveDateCreated.Text = Archive.Archive_DateCreated

        txtArchiveDateModified.Text = Archive.Archive_DateModified


        ' In VB, comparing a String with = Nothing is also True for an empty string, so Nothing
        ' and "" both take the Else branch, and a whitespace-only password such as "  " trims to
        ' length 0. Each of these shows Encryption Disabled.
        If Not Archive.Archive_Password = Nothing Then
            Dim xPwdLen As Integer = Archive.Archive_Password.Trim.Length
            If xPwdLen = 0 Then
                txtArchiveEncryption.Text = "Encryption Disabled"
            Else
                txtArchiveEncryption.Text = "Encryption Enabled"
            End If
        Else
            txtArchiveEncryption.Text = "Encryption Disabled"
        End If

        ' Any other archive type leaves txtArchiveType with its previous text.
        Select Case Archive.Archive_Type
            Case TheArchiveType.Archive_Backup
                txtArchiveType.Text = "Backup Archive"
            Case TheArchiveType.Archive_WorkOrder
                txtArchiveType.Text = "Work Order Archive"
        End Select

        ' Derived only from the name, so an archive named Q1 shows \Archives\Q1.
        txtArchiveLocation.Text = "\Archives\" & Archive_Name

    End Sub

    Delegate Sub del_RenderArchiveWorkOrders(ByVal objCollection() As Object)
    ''' <summary>
    ''' Runs on the UI thread through Invoke and reuses the main window's small image list, so the
    ''' icons match that list.
    ''' </summary>
    Public Sub RenderArchiveWorkOrders(ByVal objCollection() As Object)

        'Do rendering
        lstWorkOrders.SmallImageList = modForms.frmMain.ctrlMain.lstMain.SmallImageList
        lstWorkOrders.Items.Clear()
        lstWorkOrders.BeginUpdate()

        ' Cleared so that a refresh does not keep rows from the previous fetch; each pass creates
        ' new ListViewItems, so Hashtable.Add never meets a duplicate key.
        Archive_Filter.Clear()

        If Not objCollection Is Nothing Then
            For Each item As Object In objCollection
                If Not item Is Nothing Then
                    Dim xItem() As Object = DirectCast(item, Object())
                    ' Only rows whose first element is Work Order are shown. Element 1 becomes the
                    ' item text and elements 2 and 3 the subitems, so each matching row needs at
                    ' least four elements.
                    If xItem(0) = "Work Order" Then
                        Dim xLVItem As New System.Windows.Forms.ListViewItem
                        xLVItem.Text = xItem(1)
                        xLVItem.Tag = "Work Order"
                        xLVItem.SubItems.Add(dtFunctions.FormatDataBaseText(xItem(2), False))
                        xLVItem.SubItems.Add(dtFunctions.FormatDataBaseText(xItem(3), False))
                        ' Index into the image list borrowed above.
                        xLVItem.ImageIndex = 2
                        lstWorkOrders.Items.Add(xLVItem)
                        Archive_Filter.Add(xLVItem, xItem)
                    End If
                End If
            Next
        End If

        lstWorkOrders.EndUpdate()

        ' This re-enables Refresh and the filter, and hides the cover panel, whether or not any
        ' rows arrived.
        btnRefresh.Enabled = True
        txtFilter.ReadOnly = False
        pnlHide.Visible = False

        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Re-adds the stored ListViewItem objects rather than new ones. Each row is matched against
    ''' its four elements joined by spaces, and an empty or blank filter shows every row. The action
    ''' buttons are disabled because clearing the list drops the selection.
    ''' </summary>
    Public Sub RenderFilter()
        lstWorkOrders.Items.Clear()
        lstWorkOrders.BeginUpdate()
        btnDetails.Enabled = False
        btnDelete.Enabled = False
        btnExtract.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        ' Any exception here is swallowed, so EndUpdate below still runs.
        Try
            If Not Archive_Filter Is Nothing Then
                For Each xLVItem As System.Windows.Forms.ListViewItem In Archive_Filter.Keys
                    Dim xItem() As Object = DirectCast(Archive_Filter.Item(xLVItem), Object())
                    If Not xItem Is Nothing Then
                        ' Or, unlike OrElse, does not short-circuit, so IsCriteriaInString is
                        ' called even when the filter is blank.
                        If dtFunctions.IsCriteriaInString(txtFilter.Text, xItem(0) & " " & xItem(1) & " " & xItem(2) & " " & xItem(3)) Or txtFilter.Text.Trim.Length = 0 Then
                            lstWorkOrders.Items.Add(xLVItem)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

        lstWorkOrders.EndUpdate()
    End Sub

    ''' <summary>
    ''' Colors are applied and pumped before the fetch starts, so the form appears painted while it
    ''' loads.
    ''' </summary>
    Private Sub frmArchiveDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        System.Windows.Forms.Application.DoEvents()
        GetArchive()
    End Sub

    Private Sub frmArchiveDetails_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Removes this window from the main form's list of open archive-detail windows; any
            ' failure is ignored so the close still goes ahead.
            modForms.frmMain.WindowList_ArchiveDetails.Remove(Me)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub frmArchiveDetails_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    ''' <summary>
    ''' Called on every keystroke, and it filters only the rows already held in Archive_Filter.
    ''' </summary>
    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        RenderFilter()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The Enabled check stops a second fetch from starting while one is still running.
        If btnRefresh.Enabled Then
            txtFilter.ReadOnly = True
            pnlHide.Visible = True
            btnRefresh.Enabled = False
            lstWorkOrders.Items.Clear()
            txtFilter.Clear()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
            ' Only the work orders are fetched again; the archive properties keep their values.
            Dim xThread As New System.Threading.Thread(AddressOf xGetArchiveWorkOrders)
            xThread.Start()
        End If
    End Sub

    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        If lstWorkOrders.SelectedItems.Count = 1 Then
            If btnDetails.Enabled Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim xWorkOrderDetails As New frmWorkOrderDetails(Archive_Name)
                ' SubItems(1) holds element 2 of the row, which is passed to the details dialog as
                ' the work-order ID.
                xWorkOrderDetails.WorkOrderID = lstWorkOrders.SelectedItems(0).SubItems(1).Text
                xWorkOrderDetails.ShowDialog(Me)
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
        End If
    End Sub

    Private Sub btnExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtract.Click
        If lstWorkOrders.SelectedItems.Count > 0 Then
            If btnExtract.Enabled Then
                Dim x As System.Windows.Forms.DialogResult
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' The folder picker opens at \Work Orders and returns the chosen folder through
                ' ReturnDirectory.
                Dim xBrowseForFolderDialog As New frmBrowseForFolder(TheFolderRetrievalMode.RetrieveFolders)
                xBrowseForFolderDialog.ReturnDirectory = "\Work Orders"
                xBrowseForFolderDialog.lblMain.Text = "Select a folder into which you would like to extract the selected work order(s)."

                x = xBrowseForFolderDialog.ShowDialog
                Select Case x
                    Case System.Windows.Forms.DialogResult.OK
                        ' The extraction itself runs in frmOperations, which receives the archive
                        ' name, the target folder and this form.
                        Dim xOperations As New frmOperations(Archive_Name, xBrowseForFolderDialog.ReturnDirectory, Me)
                        xOperations.ShowDialog()
                    ' Cancel returns straight away; any other result besides OK falls through to
                    ' the cursor reset below.
                    Case System.Windows.Forms.DialogResult.Cancel
                        Exit Sub
                End Select

                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstWorkOrders.SelectedItems.Count > 0 Then
            If btnDelete.Enabled Then
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim x As System.Windows.Forms.DialogResult
                ' Button1, which is Yes, is the default button.
                x = System.Windows.Forms.MessageBox.Show("Are you sure you'd like to permanently delete the selected archived work order(s)?", System.Windows.Forms.Application.ProductName, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1)
                If x = System.Windows.Forms.DialogResult.Yes Then
                    ' frmOperations in delete mode receives this form as well as the archive name.
                    Dim xOperations As New frmOperations(Archive_Name, Me, TheOperationMode.DeleteArchiveWorkOrder)
                    xOperations.ShowDialog()
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
        End If
    End Sub
End Class
