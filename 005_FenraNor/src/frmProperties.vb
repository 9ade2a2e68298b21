' Shows a work order's properties and its shadow-copy history. The service calls run on worker
' threads, and the results are drawn on the UI thread through Invoke. The constructor only stores
' the ID. Load re-assigns WorkOrderID, and that setter starts the fetch that ends in RenderForm.
' The shadow-copy list is fetched the first time its tab paints. Toggling the check box calls the
' service synchronously, and the revert and double-click actions open dialogs for the single
' selected row.
Imports FenraNor.DataTrack.RemoteAccess
Imports FenraNor.DataTrack.Components
Imports System.ComponentModel
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack

Partial Public Class frmProperties

    ''' <summary>
    ''' Only the ID is stored here; no service call happens until Load re-runs the WorkOrderID
    ''' setter.
    ''' </summary>
    Public Sub New(ByVal WoID As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        xWorkOrderID = WoID
    End Sub


#Region " Declarations "

    ''' <summary>
    ''' Each element is read as an Object() row: the shadow copy ID, then two database values shown
    ''' as the second and third columns. It stays Nothing until a history fetch returns a result.
    ''' </summary>
    Private xShadowCopyCollection() As Object
    ''' <summary>
    ''' Holds a thread only while a history fetch is running. Together with ShadowCopyCollection, it
    ''' keeps the tab paint handler from starting a second fetch.
    ''' </summary>
    Private tempThread As Threading.Thread
    ''' <summary>
    ''' Assigned before the worker thread starts, so xGetProperties always has a delegate to Invoke.
    ''' </summary>
    Private varRenderWorkOrders As delRenderWorkOrders

    Private xWorkOrderID As Integer
    Private xWorkOrderProperties As WoProperties

#End Region


#Region " Properties "

    Public Property WorkOrderID() As Integer
        Get
            Return xWorkOrderID
        End Get
        Set(ByVal Value As Integer)
            ' Every assignment disables the General tab and starts a new fetch, even if the value
            ' is unchanged. Only RenderForm re-enables the tab.
            xWorkOrderID = Value

            tbGeneral.Enabled = False
            varRenderWorkOrders = New delRenderWorkOrders(AddressOf RenderForm)
            Dim l_Thread As New Threading.Thread(AddressOf xGetProperties)
            l_Thread.Start()
        End Set
    End Property


    Public Property WorkOrderProperties() As WoProperties
        Get
            Return xWorkOrderProperties
        End Get
        Set(ByVal Value As WoProperties)
            xWorkOrderProperties = Value
        End Set
    End Property

    Public Property ShadowCopyCollection() As Object()
        Get
            Return xShadowCopyCollection
        End Get
        Set(ByVal Value() As Object)
            xShadowCopyCollection = Value
        End Set
    End Property

#End Region


#Region " Private Methods "

    ''' <summary>
    ''' Runs on the worker thread. Invoke throws InvalidOperationException when the form has no
    ''' handle, for example after it closes mid-fetch, and that case is ignored.
    ''' </summary>
    Private Sub xGetProperties()
        Me.WorkOrderProperties = Service.modService.WorkOrder_Properties(Me.WorkOrderID)
        If Me.WorkOrderProperties IsNot Nothing Then
            Try
                Me.Invoke(varRenderWorkOrders)
            Catch ex As InvalidOperationException
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Unlike xGetProperties, it renders even when the service returns
    ''' Nothing, so the group box is still enabled and tempThread is cleared.
    ''' </summary>
    Private Sub xGetShadowCopyhistory()
        Me.ShadowCopyCollection = CType(Service.modService.WorkOrder_GetShadowCopyHistory(Me.WorkOrderID), Object())
        Try
            Me.Invoke(New MethodInvoker(AddressOf xRenderShadowCopyHistory))
        Catch ex As InvalidOperationException
        End Try
    End Sub

    Private Sub xRenderShadowCopyHistory()

        If Me.ShadowCopyCollection IsNot Nothing Then
            ' Rows are inserted at index 0, so their order is reversed: service rows A, B, C are
            ' listed as C, B, A. A row that fails to convert is skipped by the empty Catch.
            For Each l_Object As Object() In Me.ShadowCopyCollection
                Try
                    If l_Object IsNot Nothing Then
                        Dim l_ListItem As New ListViewItem
                        l_ListItem.Text = CType(l_Object(0), String)
                        l_ListItem.SubItems.Add(FormatDataBaseText(l_Object(1), False))
                        l_ListItem.SubItems.Add(FormatDataBaseText(l_Object(2), False))
                        lstShadowCopies.Items.Insert(0, l_ListItem)
                    End If

                Catch ex As Exception

                End Try
            Next
        End If

        Me.grpShadowCopies.Enabled = True
        ' Clearing this lets the tab paint handler fetch again, but only while
        ' ShadowCopyCollection is still Nothing.
        Me.tempThread = Nothing
        ' The list is rebuilt with no selection, so there is nothing to revert yet.
        Me.btnRevert.Enabled = False
    End Sub

    Private Sub RenderForm()

        If Me.WorkOrderProperties IsNot Nothing Then
            txtCreated.Text = CType(Me.WorkOrderProperties.Wo_DateCreated, String)
            txtSummary.Text = Me.WorkOrderProperties.Wo_Summary
            txtSize.Text = Me.WorkOrderProperties.Wo_Size
            txtLocation.Text = FormatPath(Me.WorkOrderProperties.Wo_Location)
            chkEnableShadowCopy.Checked = Me.WorkOrderProperties.Wo_EnableShadowCopy
            tbShadowCopies.Enabled = Not Me.WorkOrderProperties.Wo_Deleted

            ' Each entry is numbered by its IndexOf position plus one, so the first entry shows
            ' "1". The entry whose position equals Count - 1 also supplies txtModified; with three
            ' entries, that is position 2.
            For Each l_Object As ArrayList In Me.WorkOrderProperties.Wo_ModificationHistory
                Try
                    If l_Object IsNot Nothing Then
                        Dim l_ListItem As New ListViewItem
                        l_ListItem.Text = CType(Me.WorkOrderProperties.Wo_ModificationHistory.IndexOf(l_Object) + 1, String)
                        l_ListItem.SubItems.Add(l_Object(0))
                        l_ListItem.SubItems.Add(FormatDataBaseText(l_Object(1), False))

                        Dim l_Index As Integer = Me.WorkOrderProperties.Wo_ModificationHistory.IndexOf(l_Object)
                        If l_Index = Me.WorkOrderProperties.Wo_ModificationHistory.Count - 1 Then
                            Me.txtModified.Text = l_Object(1)
                        End If
                        lstModificationHistory.Items.Add(l_ListItem)
                    End If
                Catch ex As Exception

                End Try

            Next

            ' The title is only updated when properties arrived.
            Me.Text = "Properties for Work Order #" & Me.WorkOrderID
        End If

        tbGeneral.Enabled = True
    End Sub

    ''' <summary>
    ''' Called on Load and again on every form Paint, so the tab colours are reapplied each time the
    ''' form redraws.
    ''' </summary>
    Private Sub PaintForm()
        Me.tbGeneral.BackColor = Color_TabBackColor
        Me.tbShadowCopies.BackColor = Color_TabBackColor
        Me.txtCreated.BackColor = Color_TabBackColor
        Me.txtLocation.BackColor = Color_TabBackColor
        Me.txtModified.BackColor = Color_TabBackColor
        Me.txtSize.BackColor = Color_TabBackColor
        Me.txtType.BackColor = Color_TabBackColor

    End Sub

#End Region


#Region " Public Methods "

    Public Sub GetShadowCopyHistory()
        ' Clearing first keeps a repeated fetch from leaving the old rows alongside the new ones.
        Me.lstShadowCopies.Items.Clear()
        Me.tempThread = New Threading.Thread(AddressOf xGetShadowCopyhistory)
        Me.tempThread.Start()
    End Sub

#End Region


#Region " Event Handlers "

    Private Sub frmProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        ' Pumps pending messages so the recoloured controls appear before the fetch begins.
        Application.DoEvents()
        ' Assigning the property to its own field exists only to trigger the setter's background
        ' fetch.
        Me.WorkOrderID = Me.xWorkOrderID
    End Sub

    Private Sub frmProperties_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub tbShadowCopies_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tbShadowCopies.Paint
        ' The fetch starts only when there is no result yet and none is in flight.
        If Me.ShadowCopyCollection Is Nothing And Me.tempThread Is Nothing Then
            Me.GetShadowCopyHistory()
        End If
    End Sub

    Private Sub lstShadowCopies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstShadowCopies.SelectedIndexChanged
        Dim l_Count As Integer = lstShadowCopies.SelectedItems.Count
        If l_Count = 0 Then
            Me.btnRevert.Enabled = False
        Else
            Me.btnRevert.Enabled = True
        End If
    End Sub

    Private Sub chkEnableShadowCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableShadowCopy.CheckedChanged
        Me.lblInfo.Enabled = Me.chkEnableShadowCopy.Checked
        Me.lblInfo2.Enabled = Me.chkEnableShadowCopy.Checked
        Me.btnRevert.Enabled = Me.chkEnableShadowCopy.Checked
        Me.lstShadowCopies.Enabled = Me.chkEnableShadowCopy.Checked
        Application.DoEvents()
    End Sub

    Private Sub chkEnableShadowCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableShadowCopy.Click
        Cursor.Current = Cursors.WaitCursor

        ' This runs synchronously on the UI thread. Click fires after Checked has already toggled,
        ' so the value sent is the new state.
        Dim l_Response As TheRequestResponse = Service.modService.WorkOrder_EnableDisableShadowCopy(Me.WorkOrderID, Me.chkEnableShadowCopy.Checked)
        Select Case l_Response
            Case TheRequestResponse.[True]
                ' do nothing!
            Case Else
                MessageBox.Show(ErrorGenerator(l_Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                ' On failure the box is flipped back. Setting Checked in code raises
                ' CheckedChanged but not Click, so the service is not called a second time.
                Me.chkEnableShadowCopy.Checked = Not Me.chkEnableShadowCopy.Checked
        End Select

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRevert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRevert.Click
        If Me.btnRevert.Enabled = True Then
            ' Reverting requires a work order that isn't deleted and exactly one selected row. The
            ' row's Text is taken as the shadow copy ID, and its third column is parsed as a date
            ' in the current culture.
            If Me.WorkOrderProperties.Wo_Deleted = False AndAlso Me.lstShadowCopies.SelectedItems.Count = 1 Then
                Cursor.Current = Cursors.WaitCursor
                Dim l_frmRevertRestore As New frmRevertRestore
                l_frmRevertRestore.WorkOrder_Id = Me.WorkOrderID
                l_frmRevertRestore.ShadowCopy_Id = CType(Me.lstShadowCopies.SelectedItems(0).Text, Integer)
                ' The same date text is converted twice, once for the long date and once for the
                ' long time, and the two are joined with a comma.
                l_frmRevertRestore.lblDate.Text = FormatDateTime(CType(Me.lstShadowCopies.SelectedItems(0).SubItems(2).Text, Date), DateFormat.LongDate) & ", " & FormatDateTime(CType(Me.lstShadowCopies.SelectedItems(0).SubItems(2).Text, Date), DateFormat.LongTime)
                l_frmRevertRestore.ShowDialog()

                Cursor.Current = Cursors.Default
            End If
        End If

    End Sub

    Private Sub lstShadowCopies_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstShadowCopies.DoubleClick
        ' Opening details checks only for a single selection, not for the deleted flag that revert
        ' requires.
        If lstShadowCopies.SelectedItems.Count = 1 Then
            Cursor.Current = Cursors.WaitCursor
            Dim l_Properties As New frmWorkOrderDetails(TheRetrievalType.ShadowCopy)
            l_Properties.Text = "Shadow Copy Details (Work Order #" & Me.WorkOrderID & ")"
            l_Properties.WorkOrder_ShadowCopyID = CType(Me.lstShadowCopies.SelectedItems(0).Text, Integer)
            l_Properties.WorkOrderID = Me.WorkOrderID
            l_Properties.WorkOrder_ShadowCopyDate = CType(Me.lstShadowCopies.SelectedItems(0).SubItems(2).Text, Date)
            l_Properties.ShowDialog()
            Cursor.Current = Cursors.Default
        End If
    End Sub

#End Region


#Region " Private Delegates "

    ''' <summary>
    ''' Has the same parameterless shape as RenderForm, so Invoke can call it without arguments.
    ''' </summary>
    Private Delegate Sub delRenderWorkOrders()

#End Region

End Class
