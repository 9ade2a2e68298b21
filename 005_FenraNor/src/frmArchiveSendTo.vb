' A dialog for choosing one archive. On load it applies the colour scheme and starts a background
' thread that fetches the archive folder items from the remote service. It then marshals back to
' the UI thread to fill the list view. Archive_Collection is shared between the worker thread,
' which writes it, and RenderArchives on the UI thread, which reads it. Picking exactly one row
' enables Select, which stores the row text in ReturnArchiveName and sets DialogResult to OK.
Imports FenraNor.ColorScheme

Public Class frmArchiveSendTo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        pnlHeader.BackColor = modColorScheme.Color_SubColor
        pnlSep.BackColor = modColorScheme.Color_SubColor

        dtFunctions.SetFormLocation(Me)
    End Sub

    ''' <summary>
    ''' Holds the raw service result: element 0 is a serialized FolderHeader, and any later elements
    ''' are row arrays.
    ''' </summary>
    Private xArchive_Collection() As Object
    Public Property Archive_Collection() As Object()
        Get
            Return xArchive_Collection
        End Get
        Set(ByVal Value As Object())
            xArchive_Collection = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only by btnSelect_Click, so a caller should read it only after the dialog returned OK.
    ''' </summary>
    Private xReturnArchiveName As String
    Public Property ReturnArchiveName() As String
        Get
            Return xReturnArchiveName
        End Get
        Set(ByVal Value As String)
            xReturnArchiveName = Value
        End Set
    End Property

#Region " Folder_RenderArchives "
    Public Sub GetArchives()

        '--assign imagelist to listview
        lstArchives.SmallImageList = DataTrack.Forms.modForms.frmMain.ctrlMain.lstMain.SmallImageList

        ' The remote call runs off the UI thread so the form stays responsive; nothing waits for
        ' the thread, so results come back only through Invoke.
        Dim tmpthread As New System.Threading.Thread(AddressOf xGetArchives)
        tmpthread.Start()

    End Sub

    Private Sub xGetArchives()
        ' If the form is closed or not yet created when Invoke runs, the InvalidOperationException
        ' is swallowed by the filtered Catch instead of reaching the general handler.
        Try
            Archive_Collection = CType(DataTrack.RemoteAccess.Service.modService.Folders_RetrieveSpecialFolderItems(DataTrack.Components.Services.TheFolderType.Archives), Object())
            System.Threading.Thread.Sleep(300)
            If Not Archive_Collection Is Nothing Then
                ' Invoke is needed because the list view and label belong to the thread that
                ' created the form.
                Me.Invoke(New del_RenderArchives(AddressOf RenderArchives))
            Else
                Me.Invoke(New MethodInvoker(AddressOf ShowErrorStatus))
            End If
        Catch Ex As InvalidOperationException When Not IsHandleCreated OrElse IsDisposed OrElse Disposing
        Catch Ex As Exception
            MsgBox(Ex.Message)
            Me.Invoke(New MethodInvoker(AddressOf ShowErrorStatus))
        End Try
    End Sub

    Private Sub ShowErrorStatus()
        lblStat.Text = "An error occurred while processing the request."
    End Sub

    Public Delegate Sub del_RenderArchives()

    Public Sub RenderArchives()
        If Not Archive_Collection Is Nothing Then
            Dim tmp_FolderHeader As DataTrack.Components.FolderHeader
            ' If deserialization gives Nothing, no branch runs, so pnlHide stays visible and no
            ' status is set.
            tmp_FolderHeader = dtFunctions.GetDeserializedClass(CStr(Archive_Collection(0)), GetType(DataTrack.Components.FolderHeader))
            If Not tmp_FolderHeader Is Nothing Then
                Select Case tmp_FolderHeader.Folder_RequestResponse
                    Case TheRequestResponse.True
                        '--we expect an array of arrays filled with info
                        Dim qArchive_Collection(Archive_Collection.Length - 1) As Object
                        ' The new array has Length slots but receives only Length - 1 items,
                        ' starting at index 1, so the last slot stays Nothing; for 4 elements,
                        ' slots 0-2 hold rows and slot 3 is skipped by the Nothing check below.
                        Array.Copy(Archive_Collection, 1, qArchive_Collection, 0, Archive_Collection.Length - 1)
                        ' Each row must itself be an Object array, or the For Each conversion
                        ' fails.
                        For Each tmpObject() As Object In qArchive_Collection
                            If Not tmpObject Is Nothing Then
                                'Format:
                                '   ------------    ------------  ---------------       -------------------------
                                '   Object Type     Name          Created On            Created From User Name
                                If tmpObject(0) = "Archive" Then
                                    ' Only entries whose first field is "Archive" become rows;
                                    ' field 2 is not shown, fields 3 and 4 fill the next two
                                    ' columns, and field 5 is converted to an Integer and sized by
                                    ' GenerateSize.
                                    Dim tmpItem As New ListViewItem
                                    tmpItem.ImageIndex = 30
                                    tmpItem.Text = CType(tmpObject(1), String)
                                    tmpItem.SubItems.Add(dtFunctions.FormatDataBaseText(tmpObject(3), False))
                                    tmpItem.SubItems.Add(dtFunctions.FormatDataBaseText(tmpObject(4), False))
                                    tmpItem.SubItems.Add(dtFunctions.GenerateSize(CType(dtFunctions.FormatDataBaseText(tmpObject(5), False), Integer)))
                                    ' The whole row array is kept on the item.
                                    tmpItem.Tag = tmpObject
                                    lstArchives.Items.Add(tmpItem)
                                End If
                            End If
                        Next

                        '--hide the frame
                        pnlHide.Visible = False
                        ' Lets the hidden panel repaint at once.
                        Application.DoEvents()
                    Case Else
                        ' Any response other than True is turned into status text.
                        lblStat.Text = dtFunctions.ErrorGenerator(tmp_FolderHeader.Folder_RequestResponse)
                End Select
            End If
        Else
            MsgBox(False)
            lblStat.Text = "An error occurred while processing the request."
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Runs on Load and on every Paint, so scheme colours are reapplied whenever the form repaints.
    ''' </summary>
    Public Sub PaintForm()
        pnlHeader.BackColor = modColorScheme.Color_SubColor
        pnlSep.BackColor = modColorScheme.Color_SubColor
        lblStat.ForeColor = modColorScheme.Color_LabelText
    End Sub

    Private Sub frmFolderManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        GetArchives()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Disabling the button before returning stops a second click from running this again.
        If btnSelect.Enabled = True AndAlso lstArchives.SelectedItems.Count = 1 Then
            btnSelect.Enabled = False
            Application.DoEvents()
            ReturnArchiveName = lstArchives.SelectedItems(0).Text
            ' On a form shown with ShowDialog, setting DialogResult closes it and returns OK to
            ' the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub frmFolderManager_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub lstArchives_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstArchives.SelectedIndexChanged
        ' Select is usable only with exactly one selected row, matching the check in
        ' btnSelect_Click.
        Select Case lstArchives.SelectedItems.Count
            Case 0
                btnSelect.Enabled = False
            Case 1
                btnSelect.Enabled = True
            Case Else
                btnSelect.Enabled = False
        End Select
    End Sub
End Class
