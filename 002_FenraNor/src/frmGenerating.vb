' Runs one long task on a worker thread behind a small progress dialog: an HTML export of the main
' window's log list, an encoded backup of the whole organization, or a restore from such a backup.
' The caller sets GenerationType, GeneratePath and, for a restore, RestoreUsers and
' RestoreWorkOrders before the form loads. The Load handler picks the worker from GenerationType,
' and the workers read the other properties. The workers do their file work off the UI thread and
' reach the UI only through Me.Invoke, for message boxes, main-window refreshes and closing the
' dialog. The cancel button aborts the worker and closes the dialog.
Imports FenraNor.ColorScheme
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Forms
Imports FenraNor.DataTrack.Organization

Partial Public Class frmGenerating

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private xGeneratePath As String
    ''' <summary>
    ''' The report is written to this file, and so is the backup; the restore reads from it.
    ''' </summary>
    Public Property GeneratePath As String
        Get
            Return xGeneratePath
        End Get
        Set(ByVal Value As String)
            xGeneratePath = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to ExportLog, so an unset type runs the HTML log report.
    ''' </summary>
    Private xGenerationType As TheGenerationType = TheGenerationType.ExportLog
    Public Property GenerationType As TheGenerationType
        Get
            Return xGenerationType
        End Get
        Set(ByVal Value As TheGenerationType)
            xGenerationType = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept so the cancel button can abort whichever worker Load started.
    ''' </summary>
    Private xGenerationThread As System.Threading.Thread

    Private xRestoreWorkOrders As Boolean
    ''' <summary>
    ''' Read only by GenerateRestore: when True, folders, shadow copies and work order ids are taken
    ''' from the backup.
    ''' </summary>
    Public Property RestoreWorkOrders As Boolean
        Get
            Return xRestoreWorkOrders
        End Get
        Set(ByVal Value As Boolean)
            xRestoreWorkOrders = Value
        End Set
    End Property

    Private xRestoreUsers As Boolean
    ''' <summary>
    ''' Read only by GenerateRestore: when True, users and user ids are taken from the backup.
    ''' </summary>
    Public Property RestoreUsers As Boolean
        Get
            Return xRestoreUsers
        End Get
        Set(ByVal Value As Boolean)
            xRestoreUsers = Value
        End Set
    End Property

    ''' <summary>
    ''' Applies the color scheme, places the form, then starts exactly one worker thread chosen by
    ''' GenerationType, so the properties must already be set when the form is shown.
    ''' </summary>
    Private Sub frmGenerating_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = modColorScheme.Color_MiddlePanel
        lblStat.ForeColor = modColorScheme.Color_LabelText

        dtFunctions.SetFormLocation(Me)

        Select Case (GenerationType)

            ' The ExportLog job writes the HTML log report and keeps the designer's default title and
            ' status text.
            Case TheGenerationType.ExportLog
                xGenerationThread = New System.Threading.Thread(AddressOf GenerateReport)
                xGenerationThread.Start()

            Case TheGenerationType.UploadExceptions
                Me.Text = "Upload Exception(s)"
                lblStat.Text = "Uploading Exception(s)..."

                xGenerationThread = New System.Threading.Thread(AddressOf GenerateExceptionUpload)
                xGenerationThread.Start()

            Case TheGenerationType.Backup
                Me.Text = "Generating Backup"
                lblStat.Text = "Generating backup.  Please wait..."

                xGenerationThread = New System.Threading.Thread(AddressOf GenerateBackup)
                xGenerationThread.Start()

            Case TheGenerationType.Restore
                Me.Text = "Restoring Backup"
                lblStat.Text = "Restoring backup.  Please wait..."

                xGenerationThread = New System.Threading.Thread(AddressOf GenerateRestore)
                xGenerationThread.Start()

        End Select
    End Sub


    ''' <summary>
    ''' Runs on the worker thread and reads DataTrack.Forms.modForms.frmMain.lstLog directly. The one-second sleep comes
    ''' before any work, so every export takes at least that long.
    ''' </summary>
    Public Sub GenerateReport()
        System.Threading.Thread.Sleep(1000)

        Dim lvItem As ListViewItem
        Dim Shaded As Boolean
        Dim Body As String
        Body = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN"">" & _
                          "<html>" & _
                          "	<head>" & _
                          "		<title>BrareLio DataTrack Server Export File</title>" & _
                          "	</head>" & _
                          "	<body>" & _
                          "		<TABLE id=""" & "Table1" & """ cellSpacing=""" & "1" & """ cellPadding=""" & "1" & """ width=""" & "100%" & """ border=""" & "0" & """ style=""HEIGHT: 64px"">" & _
                          "			<TR>" & _
                          "				<TD width=""167"" height=""23""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & _
                          "<STRONG>Fenranor 			" & _
                          "				DataTrack 2003</STRONG></FONT></TD>" & _
                          "				<TD height=""23"">" & _
                          "					<P align=""right""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & FormatDateTime(Now, DateFormat.LongDate) & "</FONT></P>" & _
                          "				</TD>" & _
                          "			</TR>" & _
                          "			<TR>" & _
                          "				<TD width=""167"" height=""1""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">Server 			" & _
                          "			Log Export</FONT></TD>" & _
                          "				<TD height=""1""></TD>" & _
                          "			</TR>" & _
                          "			<TR>" & _
                          "				<TD width=""167"" height=""23""></TD>" & _
                          "				<TD height=""23""></TD>" & _
                          "			</TR>" & _
                          "			<TR>" & _
                          "				<TD colSpan=""3"">" & _
                          "				</TD>" & _
                          "			</TR>" & _
                          "		</TABLE>" & _
                          "		<TABLE id=""" & "Table2" & """ borderColor=""" & "lightgrey" & """ cellSpacing=""" & "0" & """ cellPadding=""" & "0" & """ width=""" & "100%" & """" & _
                          "			border=""" & "1" & """ borderColorLight=""" & "lightgrey" & """ style=""HEIGHT: 48px"" borderColorDark=""" & "lightgrey" & """>" & _
                          "			<TR>" & _
                          "				<TD width=""57"" height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & _
                          "<STRONG>ID</STRONG></FONT></TD>" & _
                          "				<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & _
                          "<STRONG>Operation</STRONG></FONT></TD>" & _
                          "				<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & _
                          "<STRONG>User</STRONG></FONT></TD>" & _
                          "				<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & _
                          "<STRONG>Date &amp; 			" & _
                          "				Time</STRONG></FONT></TD>" & _
                          "			</TR>"


        ' Rows alternate and start unshaded: with three log items, the first and third get plain
        ' rows and the second gets the grey row, since Shaded flips after each item.
        Shaded = False

        For Each lvItem In DataTrack.Forms.modForms.frmMain.lstLog.Items
            Dim entry As LogEntry
            ' Each item's Tag must hold a LogEntry and its Text must be a number; otherwise
            ' DirectCast or CInt throws on this worker thread.
            entry = DirectCast(lvItem.Tag, LogEntry)
            Body = Body & GenerateTableRow(CInt(lvItem.Text), entry.Operation, entry.User, entry.DateTime, Shaded)
            Shaded = Not Shaded
        Next


        ' Closes the data table opened in the header string, then the document.
        Body = Body & "		</TABLE>" & _
              "	</body>" & _
              "</html>"

        ' False means overwrite, so an existing file at GeneratePath is replaced rather than
        ' appended to.
        Dim writer As IO.TextWriter = New IO.StreamWriter(Me.GeneratePath, False)
        writer.Write(Body)
        writer.Close()

        ' The dialog is closed before the report is opened, on its own thread (from this worker,
        ' Hide waits forever on Mono, and a Hide before Close left the main window disabled).
        Me.Invoke(New MethodInvoker(AddressOf Close))

        ' Opens the written file with whatever program the shell associates with its extension.
        ' Where there is none (Mono on Linux refuses), the written file stays: this worker must
        ' not end the process.
        Try : Process.Start(Me.GeneratePath)
        Catch ex As Exception
        End Try

    End Sub

    Public Sub GenerateExceptionUpload()

    End Sub

    Public Sub GenerateBackup()
        Dim xClassData As String
        Dim xEncodedDataClass As String
        Dim xDelegate As del_RenderMessage

        ' The whole organization is serialized as its runtime type and then passed through Encode
        ' with a fixed key; GenerateRestore applies the same Encode call and key to the file text
        ' before deserializing it.
        xClassData = dtFunctions.GetSerializedClass(modOrganization.Collection, modOrganization.Collection.GetType())

        xEncodedDataClass = dtFunctions.Encode(xClassData, "YOUR_ASSEMBLY_SECURITY_KEY")

        Dim xWriter As IO.TextWriter

        ' UTF-8 here matches the encoding GenerateRestore reads with.
        xWriter = New IO.StreamWriter(GeneratePath, False, System.Text.Encoding.UTF8)
        xWriter.Write(xEncodedDataClass)
        xWriter.Close()

        xDelegate = New del_RenderMessage(AddressOf RenderMessage)
        ' Invoke runs the message box on the UI thread and waits for it, so the dialog closes only
        ' after the user dismisses the box.
        Me.Invoke(xDelegate, New Object() {"Backup completed successfully!"})

        Me.Invoke(New MethodInvoker(AddressOf Close))

    End Sub

    ''' <summary>
    ''' Reads the backup at GeneratePath (written by GenerateBackup) and puts its users and/or its
    ''' folders with their work orders (and shadow copies) in place of the running organization's,
    ''' as RestoreUsers and RestoreWorkOrders ask; then refreshes the main window's lists.
    ''' </summary>
    Public Sub GenerateRestore()
        ' The reader is closed before any parsing, so the backup file is not held open during the
        ' restore.
        Dim xReader As New IO.StreamReader(GeneratePath, System.Text.Encoding.UTF8)
        Dim xEncodedDataClass As String = xReader.ReadToEnd
        xReader.Close()

        ' The file text goes through the same Encode call and key as in GenerateBackup, and the
        ' result is deserialized as an Organization.
        Dim xBackup As Organization = DirectCast(dtFunctions.GetDeserializedClass( _
            dtFunctions.Encode(xEncodedDataClass, "YOUR_ASSEMBLY_SECURITY_KEY"), GetType(Organization)), Organization)

        ' When deserialization yields Nothing, nothing in the running organization is touched and
        ' only the error message shows.
        If xBackup Is Nothing Then
            Me.Invoke(New del_RenderMessage(AddressOf RenderMessage), New Object() {"The file is not a valid DataTrack backup."})
        Else
            ' Each flag replaces its group as a whole. Users come with UserIds, and folders with
            ' ShadowCopies and WorkOrderIds, so the ids always come from the same backup as the
            ' items they go with.
            If RestoreUsers Then
                modOrganization.Collection.Users = xBackup.Users
                modOrganization.Collection.UserIds = xBackup.UserIds
            End If
            If RestoreWorkOrders Then
                modOrganization.Collection.Folders = xBackup.Folders
                modOrganization.Collection.ShadowCopies = xBackup.ShadowCopies
                modOrganization.Collection.WorkOrderIds = xBackup.WorkOrderIds
            End If
            ' This runs even when both flags are False, and the success message still shows in
            ' that case.
            modOrganization.ChangeNotSaved()
            ' The refresh goes through Invoke because RefreshMainLists works on the main window's
            ' controls, which belong to the UI thread.
            Me.Invoke(New del_InitializationProcedure(AddressOf RefreshMainLists))
            Me.Invoke(New del_RenderMessage(AddressOf RenderMessage), New Object() {"Restore completed successfully!"})
        End If

        ' Both branches end here, so the dialog closes after either message.
        Me.Invoke(New MethodInvoker(AddressOf Close))
    End Sub

    ''' <summary>
    ''' Reloads the main window's folder list and user list and its work order count after a
    ''' restore; it does nothing when no main window exists.
    ''' </summary>
    Private Sub RefreshMainLists()
        If DataTrack.Forms.modForms.frmMain Is Nothing Then Exit Sub
        With DataTrack.Forms.modForms.frmMain
            .RetrieveFolders()
            UserManagement.Populate(TheUserType.AllUsers, .lstDraderelUsers)
            ' For example, a restored collection holding 12 work orders gives "12 Work Order(s)".
            .pnlStatistics.Text = modOrganization.Collection.Folders.GetContentsCount & " Work Order(s)"
        End With
    End Sub

    ''' <summary>
    ''' A parameterless signature so RefreshMainLists can be passed to Invoke.
    ''' </summary>
    Private Delegate Sub del_InitializationProcedure()

    ''' <summary>
    ''' The message text reaches the UI thread through Invoke's object array as this delegate's
    ''' single argument.
    ''' </summary>
    Private Delegate Sub del_RenderMessage(ByVal Message As String)
    Public Sub RenderMessage(ByVal Message As String)
        MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' Builds one four-cell row (ID, operation, user, date and time) for the report table. Shade is
    ''' always True, so every Shaded = True call takes the ElseIf branch and Body is always
    ''' assigned. The ID cell is prefixed with a non-breaking space.
    ''' </summary>
    Public Function GenerateTableRow(ByVal ID As Integer, ByVal Operation As String, ByVal User As String, ByVal DateTime As String, ByVal Shaded As Boolean)
        Dim Body As String
        Dim Shade As Boolean = True
        If Shaded = False Then
            Body = "			<TR style=""HEIGHT: 20px"">" & _
                          "				<TD width=""57""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">&nbsp;" & CStr(ID) & _
                          "</FONT></TD>" & _
                          "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & Operation & _
                          "</FONT></TD>" & _
                          "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & User & _
                          "</FONT></TD>" & _
                          "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & DateTime & _
                          "</FONT></TD>" & _
                          "			</TR>" & vbNewLine
        ElseIf Shaded = Shade Then
            Body = "			<TR bgcolor=""#edeeef"" style=""HEIGHT: 20px"">" & _
                          "				<TD width=""57""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">&nbsp;" & CStr(ID) & _
                          "</FONT></TD>" & _
                          "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & Operation & _
                          "</FONT></TD>" & _
                          "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & User & _
                          "</FONT></TD>" & _
                          "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & DateTime & _
                          "</FONT></TD>" & _
                          "			</TR>" & vbNewLine
        End If

        Return Body
    End Function

    ''' <summary>
    ''' The scheme colors are applied again on every paint, so a scheme change made while the dialog
    ''' is open shows on its next repaint.
    ''' </summary>
    Private Sub frmGenerating_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Me.BackColor = modColorScheme.Color_MiddlePanel
        lblStat.ForeColor = modColorScheme.Color_LabelText
    End Sub

    ''' <summary>
    ''' The Enabled check turns a second click into a no-op while the first one is still being
    ''' handled.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If btnCancel.Enabled = True Then
            btnCancel.Enabled = False
            ' Lets the disabled button repaint before the worker is aborted.
            Application.DoEvents()

            If Not xGenerationThread Is Nothing Then
                ' Abort stops the worker wherever it is, possibly part-way through writing its
                ' file or replacing collections.
                xGenerationThread.Abort()
                xGenerationThread = Nothing
            End If

            Me.Hide()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Any close request is refused while btnCancel is disabled.
    ''' </summary>
    Private Sub frmGenerating_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If btnCancel.Enabled = False Then
            e.Cancel = True
        End If
    End Sub
End Class
