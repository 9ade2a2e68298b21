' Runs a three-step wizard that finds shadow-copy restores of work orders. Step one takes either a
' work order ID or search text, and CheckFeatures enables Next only for usable input. Step two
' starts a background thread that queries the remote service and hands the rows back through
' Invoke to fill lstMain. Each row's object array stays on its list item as Tag, and the Details
' and Restore buttons open other dialogs using its fields 0, 3 and 5. Setting CurrentStep drives
' the wizard, and the third step closes the form.
Imports FenraNor.DataTrack
Imports FenraNor.ColorScheme

Public Class frmWorkOrderRestore

    ''' <summary>
    ''' Size and location are set after InitializeComponent so they replace the designer's values.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Size = New Size(501, 380)
        dtFunctions.SetFormLocation(Me)
        PaintForm()
    End Sub

    ''' <summary>
    ''' Holds the most recent lookup thread; GetRestores replaces it each time step two is entered.
    ''' </summary>
    Public GetShadowCopyRestoresThread As System.Threading.Thread

    Private xCurrentStep As TheCurrentStep
    ''' <summary>
    ''' The setter stores the step before running that step's setup, so Step1's CheckFeatures call
    ''' already sees First. Next and Back add or subtract one, so the wizard depends on First,
    ''' Second and Third being consecutive values.
    ''' </summary>
    Public Property CurrentStep() As TheCurrentStep
        Get
            Return xCurrentStep
        End Get
        Set(ByVal Value As TheCurrentStep)
            xCurrentStep = Value
            Select Case Value
                Case TheCurrentStep.First
                    Step1()
                Case TheCurrentStep.Second
                    Step2()
                Case TheCurrentStep.Third
                    Step3()
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Back is disabled because there is no earlier step; CheckFeatures then sets Next from the
    ''' current input.
    ''' </summary>
    Public Sub Step1()
        btnNext.Text = "&Next >"
        btnBack.Enabled = False
        pnlStep1.BringToFront()
        CheckFeatures()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Finish is enabled at once; clicking it moves to Third, which closes the form. The pnlHide
    ''' overlay covers the list until RenderCollection hides it.
    ''' </summary>
    Public Sub Step2()
        pnlHide.Visible = True
        btnBack.Enabled = True
        btnNext.Enabled = True
        btnNext.Text = "&Finish"
        ' Step two's panel is moved to step one's position so both pages occupy the same area.
        pnlStep2.Location = pnlStep1.Location
        pnlStep2.BringToFront()
        pnlStep2.Visible = True
        Application.DoEvents()
        GetRestores()
    End Sub
    Public Sub Step3()
        Me.Close()
    End Sub

    ''' <summary>
    ''' These snapshot the step-one inputs; GetRestores writes them on the UI thread and
    ''' xGetRestores reads them on the worker thread.
    ''' </summary>
    Private xByWoID As Boolean
    Private xWoIDText As String
    Private xSearchText As String

    Public Sub GetRestores()
        pnlHide.Visible = True
        ' Control values are copied here on the UI thread for the worker thread to use.
        xByWoID = chkByWoID.Checked
        xWoIDText = txtWoID.Text
        xSearchText = txtSearch.Text
        ' The remote call runs on its own thread so the form keeps painting while it waits.
        GetShadowCopyRestoresThread = New Threading.Thread(AddressOf xGetRestores)
        GetShadowCopyRestoresThread.Start()
    End Sub
    Public Sub xGetRestores()
        Try
            Dim xNewResult() As Object
            Select Case xByWoID
                Case True
                    ' This depends on CheckFeatures allowing only whole-number text, so "42"
                    ' becomes 42.
                    xNewResult = CType(RemoteAccess.Service.modService.WorkOrder_GetShadowCopyRestore_WorkOrderID(CInt(xWoIDText)), Object())
                Case False
                    xNewResult = CType(RemoteAccess.Service.modService.WorkOrder_GetShadowCopyRestore_Criteria(xSearchText), Object())
            End Select
            ' Invoke runs RenderCollection on the UI thread, because the worker thread may not
            ' touch the ListView. The array is wrapped in an Object() so it arrives as the single
            ' Collection argument.
            Me.Invoke(New del_RenderCollection(AddressOf RenderCollection), New Object() {xNewResult})
        Catch ex As Exception
            ' A failed lookup or a form closed meanwhile ends the thread; the overlay stays.
        End Try
    End Sub
    Public Delegate Sub del_RenderCollection(ByVal Collection() As Object)
    Public Sub RenderCollection(ByVal Collection() As Object)
        lstMain.Items.Clear()
        ' A Nothing result returns before pnlHide is hidden, so the overlay stays over the empty
        ' list.
        If Collection Is Nothing Then Exit Sub
        Try
            Dim xFirstValue() As Object
            ' Each element is converted to an Object() row. A row that is not one, or has fewer
            ' than six items, throws, and the Catch ends the loop with the rows added so far kept.
            For Each xFirstValue In Collection
                Dim xNewItem As New ListViewItem
                xNewItem.Text = CType(xFirstValue(0), String)
                xNewItem.SubItems.Add(xFirstValue(1))
                ' The third column is filled only when index 5 holds a value; the Details and
                ' Restore handlers read the same index as the copy's date.
                If xFirstValue(5) IsNot Nothing Then
                    xNewItem.SubItems.Add(CType(xFirstValue(5), String))
                End If
                ' The whole row is kept so later handlers can read IDs that are not shown in the
                ' list.
                xNewItem.Tag = xFirstValue
                lstMain.Items.Add(xNewItem)
            Next
        Catch ex As Exception

        End Try
        pnlHide.Visible = False
    End Sub
    Public Sub CheckFeatures()
        Select Case CurrentStep
            Case TheCurrentStep.First
                Select Case chkByWoID.Checked
                    Case False
                        ' Search mode needs only non-blank text; "   " leaves Next disabled.
                        If txtSearch.Text.Trim.Length > 0 Then
                            btnNext.Enabled = True
                        Else
                            btnNext.Enabled = False
                        End If
                    Case True
                        ' Next is enabled only for non-empty whole-number text, which the CInt in
                        ' xGetRestores relies on.
                        If txtWoID.Text.Trim.Length > 0 And IsNumeric(txtWoID.Text) = True AndAlso Fix(CDbl(txtWoID.Text)) = CDbl(txtWoID.Text) Then
                            ' For "12", Fix gives 12 and Next is enabled; for "12.5", Fix gives 12
                            ' and Next stays disabled. AndAlso stops CDbl from running on text
                            ' such as "abc".
                            btnNext.Enabled = True
                        Else
                            btnNext.Enabled = False
                        End If
                End Select
            ' During step two, a text edit or mode change disables Next.
            Case TheCurrentStep.Second
                btnBack.Enabled = True
                btnNext.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' This runs on every Paint event as well as at construction and load, so the colors follow the
    ''' current ColorScheme values.
    ''' </summary>
    Public Sub PaintForm()
        pnlHeader.BackColor = Color_MainColor
        pnl1.BackColor = Color_MainColor
        pnl2.BackColor = Color_MainColor
        lbl1.BackColor = Color_MiddlePanel
        lbl2.BackColor = Color_MiddlePanel
        lbl1.ForeColor = Color_MainColor
        lbl2.ForeColor = Color_MainColor
        Me.BackColor = Color_BackColor
    End Sub

    Private Sub frmWorkOrderRestore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        ' Setting the property rather than the field runs Step1, which brings the first panel
        ' forward and evaluates Next.
        CurrentStep = TheCurrentStep.First
        txtWoID.Select()
    End Sub

    ''' <summary>
    ''' Only a checked box switches which input is enabled, but CheckFeatures runs on both check and
    ''' uncheck.
    ''' </summary>
    Private Sub chkByWoID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkByWoID.CheckedChanged
        If chkByWoID.Checked = True Then
            lblSearch.Enabled = False
            txtSearch.Enabled = False
            lblWoID.Enabled = True
            txtWoID.Enabled = True
            txtWoID.Select()
        End If
        CheckFeatures()
        Application.DoEvents()
    End Sub

    Private Sub chkBySearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBySearch.CheckedChanged
        If chkBySearch.Checked = True Then
            lblSearch.Enabled = True
            txtSearch.Enabled = True
            lblWoID.Enabled = False
            txtWoID.Enabled = False
            txtSearch.Select()
        End If
        CheckFeatures()
        Application.DoEvents()
    End Sub

    Private Sub frmWorkOrderRestore_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnNext.Enabled = True Then
            ' From Second this reaches Third, which closes the form.
            CurrentStep = CurrentStep + 1
        End If
    End Sub

    Private Sub txtWoID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWoID.TextChanged
        CheckFeatures()
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        CheckFeatures()
    End Sub

    ''' <summary>
    ''' With two or more items selected, neither case matches and both buttons keep their previous
    ''' state.
    ''' </summary>
    Private Sub lstMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMain.SelectedIndexChanged
        Select Case lstMain.SelectedItems.Count
            Case 0
                btnDetails.Enabled = False
                btnRestore.Enabled = False
            Case 1
                btnDetails.Enabled = True
                btnRestore.Enabled = True
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' From Second this returns to First and reruns Step1; on step one Back is disabled.
        CurrentStep = CurrentStep - 1
    End Sub

    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        If btnDetails.Enabled = True Then
            If lstMain.SelectedItems.Count = 1 Then
                Dim xFirstValue() As Object
                Cursor.Current = Cursors.WaitCursor
                xFirstValue = CType(lstMain.SelectedItems(0).Tag, Object())
                If xFirstValue IsNot Nothing Then
                    Dim dg As New frmWorkOrderDetails(TheRetrievalType.ShadowCopy_Restore)
                    ' Index 5 is read as the shadow copy date and index 3 as its ID. The wait
                    ' cursor is reset only after the modal details dialog closes.
                    dg.WorkOrder_ShadowCopyDate = CType(xFirstValue(5), Date)
                    dg.WorkOrder_ShadowCopyID = CType(xFirstValue(3), Integer)
                    dg.ShowDialog()
                End If
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click repeats the Details button's behavior and is gated on the same Enabled state.
    ''' </summary>
    Private Sub lstMain_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMain.DoubleClick
        If btnDetails.Enabled = True Then
            If lstMain.SelectedItems.Count = 1 Then
                Dim xFirstValue() As Object
                Cursor.Current = Cursors.WaitCursor
                xFirstValue = CType(lstMain.SelectedItems(0).Tag, Object())
                If xFirstValue IsNot Nothing Then
                    Dim dg As New frmWorkOrderDetails(TheRetrievalType.ShadowCopy_Restore)
                    dg.WorkOrder_ShadowCopyDate = CType(xFirstValue(5), Date)
                    dg.WorkOrder_ShadowCopyID = CType(xFirstValue(3), Integer)
                    dg.ShowDialog()
                End If
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' This reads the first selected item; lstMain_SelectedIndexChanged enables the button when
        ' one item is selected.
        Dim xFirstValue() As Object = CType(lstMain.SelectedItems(0).Tag, Object())
        If xFirstValue IsNot Nothing Then
            Cursor.Current = Cursors.WaitCursor
            Dim dg As New frmRevertRestore
            dg.ShadowCopy_RestoreRevertType = TheRevertOrRestore.Restore
            ' Index 0, shown as the list item's text, is passed as the work order ID, and index 3
            ' as the shadow copy ID.
            dg.WorkOrder_Id = CType(xFirstValue(0), Integer)
            dg.ShadowCopy_Id = CType(xFirstValue(3), Integer)
            ' The label shows the long date and the long time, joined by a comma.
            dg.lblDate.Text = FormatDateTime(CType(xFirstValue(5), Date), DateFormat.LongDate) & ", " & FormatDateTime(CType(xFirstValue(5), Date), DateFormat.LongTime)
            dg.ShowDialog()
            Cursor.Current = Cursors.Default
        End If
    End Sub

End Class
