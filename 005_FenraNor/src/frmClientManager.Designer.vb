<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientManager
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientManager))
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnProperties = New System.Windows.Forms.Button()
        Me.btnMessage = New System.Windows.Forms.Button()
        Me.lstClients = New System.Windows.Forms.ListView()
        Me.colID = New System.Windows.Forms.ColumnHeader()
        Me.colClientName = New System.Windows.Forms.ColumnHeader()
        Me.colClientUserName = New System.Windows.Forms.ColumnHeader()
        Me.pnlError = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblError = New System.Windows.Forms.Label()
        Me.imgCaution = New System.Windows.Forms.PictureBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlHide = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ctrlProgress = New FenraNor.DraderelProgress()
        Me.grpMain.SuspendLayout()
        Me.pnlError.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain
        '
        Me.grpMain.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.grpMain.Controls.Add(Me.btnRefresh)
        Me.grpMain.Controls.Add(Me.btnProperties)
        Me.grpMain.Controls.Add(Me.btnMessage)
        Me.grpMain.Controls.Add(Me.lstClients)
        Me.grpMain.Controls.Add(Me.pnlError)
        Me.grpMain.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMain.Location = New System.Drawing.Point(6, 3)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(708, 312)
        Me.grpMain.TabIndex = 0
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "Current Server Connections"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnRefresh.Enabled = False
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(607, 105)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 23)
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = "Refresh"
        '
        'btnProperties
        '
        Me.btnProperties.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnProperties.Enabled = False
        Me.btnProperties.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProperties.Location = New System.Drawing.Point(607, 50)
        Me.btnProperties.Name = "btnProperties"
        Me.btnProperties.Size = New System.Drawing.Size(90, 23)
        Me.btnProperties.TabIndex = 4
        Me.btnProperties.Text = "&Properties"
        '
        'btnMessage
        '
        Me.btnMessage.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnMessage.Enabled = False
        Me.btnMessage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMessage.Location = New System.Drawing.Point(607, 19)
        Me.btnMessage.Name = "btnMessage"
        Me.btnMessage.Size = New System.Drawing.Size(90, 23)
        Me.btnMessage.TabIndex = 3
        Me.btnMessage.Text = "&Message"
        '
        'lstClients
        '
        Me.lstClients.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.lstClients.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colClientName, Me.colClientUserName})
        Me.lstClients.FullRowSelect = True
        Me.lstClients.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstClients.HideSelection = False
        Me.lstClients.Location = New System.Drawing.Point(10, 20)
        Me.lstClients.MultiSelect = False
        Me.lstClients.Name = "lstClients"
        Me.lstClients.Size = New System.Drawing.Size(587, 279)
        Me.lstClients.TabIndex = 2
        Me.lstClients.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Text = "Client ID"
        Me.colID.Width = 215
        '
        'colClientName
        '
        Me.colClientName.Text = "Computer Name"
        Me.colClientName.Width = 175
        '
        'colClientUserName
        '
        Me.colClientUserName.Text = "Logged User"
        Me.colClientUserName.Width = 175
        '
        'pnlError
        '
        Me.pnlError.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlError.Controls.Add(Me.Label2)
        Me.pnlError.Controls.Add(Me.lblError)
        Me.pnlError.Controls.Add(Me.imgCaution)
        Me.pnlError.Location = New System.Drawing.Point(5, 15)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(699, 293)
        Me.pnlError.TabIndex = 324
        Me.pnlError.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(52, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(522, 24)
        Me.Label2.TabIndex = 326
        Me.Label2.Text = "Please contact the developer at support@developer.example, thank you."
        '
        'lblError
        '
        Me.lblError.Location = New System.Drawing.Point(52, 118)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(522, 30)
        Me.lblError.TabIndex = 324
        Me.lblError.Text = "An error occurred while attempting to retrieve the list.  An underlying TCP/IP co" & _
        "nnection could not be fully established."
        '
        'imgCaution
        '
        Me.imgCaution.Image = CType(resources.GetObject("imgCaution.Image"), System.Drawing.Image)
        Me.imgCaution.Location = New System.Drawing.Point(16, 127)
        Me.imgCaution.Name = "imgCaution"
        Me.imgCaution.Size = New System.Drawing.Size(32, 32)
        Me.imgCaution.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgCaution.TabIndex = 325
        Me.imgCaution.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(624, 326)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlHide.Controls.Add(Me.Label3)
        Me.pnlHide.Controls.Add(Me.ctrlProgress)
        Me.pnlHide.Location = New System.Drawing.Point(14, 22)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(591, 285)
        Me.pnlHide.TabIndex = 321
        Me.pnlHide.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(178, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Retriving information.  Please standby..."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlProgress
        '
        Me.ctrlProgress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ctrlProgress.Animated = False
        Me.ctrlProgress.Location = New System.Drawing.Point(179, 143)
        Me.ctrlProgress.Name = "ctrlProgress"
        Me.ctrlProgress.Size = New System.Drawing.Size(234, 23)
        Me.ctrlProgress.TabIndex = 0
        '
        'frmClientManager
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(722, 359)
        Me.Controls.Add(Me.pnlHide)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Current Connections"
        Me.grpMain.ResumeLayout(False)
        Me.pnlError.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnMessage As System.Windows.Forms.Button
    Friend WithEvents btnProperties As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lstClients As System.Windows.Forms.ListView
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ctrlProgress As FenraNor.DraderelProgress
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents imgCaution As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
