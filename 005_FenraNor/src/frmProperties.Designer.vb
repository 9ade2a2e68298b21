Partial Public Class frmProperties
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents txtCreated As System.Windows.Forms.TextBox
    Friend WithEvents txtModified As System.Windows.Forms.TextBox
    Friend WithEvents lstModificationHistory As System.Windows.Forms.ListView
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTimeDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbShadowCopies As System.Windows.Forms.TabPage
    Friend WithEvents colShadowID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colShadowCreatedBy As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRevert As System.Windows.Forms.Button
    Friend WithEvents lstShadowCopies As System.Windows.Forms.ListView
    Friend WithEvents chkEnableShadowCopy As System.Windows.Forms.CheckBox
    Friend WithEvents grpShadowCopies As System.Windows.Forms.GroupBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProperties))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.txtModified = New System.Windows.Forms.TextBox
        Me.txtCreated = New System.Windows.Forms.TextBox
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstModificationHistory = New System.Windows.Forms.ListView
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colUser = New System.Windows.Forms.ColumnHeader
        Me.colTimeDate = New System.Windows.Forms.ColumnHeader
        Me.tbShadowCopies = New System.Windows.Forms.TabPage
        Me.grpShadowCopies = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnRevert = New System.Windows.Forms.Button
        Me.lblInfo2 = New System.Windows.Forms.Label
        Me.lblInfo = New System.Windows.Forms.Label
        Me.chkEnableShadowCopy = New System.Windows.Forms.CheckBox
        Me.lstShadowCopies = New System.Windows.Forms.ListView
        Me.colShadowID = New System.Windows.Forms.ColumnHeader
        Me.colShadowCreatedBy = New System.Windows.Forms.ColumnHeader
        Me.colDateTime = New System.Windows.Forms.ColumnHeader
        Me.btnClose = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.tbShadowCopies.SuspendLayout()
        Me.grpShadowCopies.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbGeneral)
        Me.TabControl1.Controls.Add(Me.tbShadowCopies)
        Me.TabControl1.Location = New System.Drawing.Point(5, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(354, 411)
        Me.TabControl1.TabIndex = 0
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.Label1)
        Me.tbGeneral.Controls.Add(Me.GroupBox1)
        Me.tbGeneral.Controls.Add(Me.GroupBox6)
        Me.tbGeneral.Controls.Add(Me.PictureBox3)
        Me.tbGeneral.Controls.Add(Me.txtSummary)
        Me.tbGeneral.Controls.Add(Me.Label3)
        Me.tbGeneral.Controls.Add(Me.Label4)
        Me.tbGeneral.Controls.Add(Me.Label5)
        Me.tbGeneral.Controls.Add(Me.Label2)
        Me.tbGeneral.Controls.Add(Me.Label6)
        Me.tbGeneral.Controls.Add(Me.txtType)
        Me.tbGeneral.Controls.Add(Me.txtLocation)
        Me.tbGeneral.Controls.Add(Me.txtSize)
        Me.tbGeneral.Controls.Add(Me.txtCreated)
        Me.tbGeneral.Controls.Add(Me.txtModified)
        Me.tbGeneral.Controls.Add(Me.lstModificationHistory)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(346, 385)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'txtModified
        '
        Me.txtModified.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtModified.Location = New System.Drawing.Point(90, 170)
        Me.txtModified.Name = "txtModified"
        Me.txtModified.ReadOnly = True
        Me.txtModified.Size = New System.Drawing.Size(206, 13)
        Me.txtModified.TabIndex = 10
        Me.txtModified.Text = ""
        '
        'txtCreated
        '
        Me.txtCreated.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCreated.Location = New System.Drawing.Point(90, 142)
        Me.txtCreated.Name = "txtCreated"
        Me.txtCreated.ReadOnly = True
        Me.txtCreated.Size = New System.Drawing.Size(206, 13)
        Me.txtCreated.TabIndex = 9
        Me.txtCreated.Text = ""
        '
        'txtSize
        '
        Me.txtSize.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSize.Location = New System.Drawing.Point(90, 112)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.ReadOnly = True
        Me.txtSize.Size = New System.Drawing.Size(206, 13)
        Me.txtSize.TabIndex = 8
        Me.txtSize.Text = ""
        '
        'txtLocation
        '
        Me.txtLocation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLocation.Location = New System.Drawing.Point(90, 84)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(206, 13)
        Me.txtLocation.TabIndex = 7
        Me.txtLocation.Text = ""
        '
        'txtType
        '
        Me.txtType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtType.Location = New System.Drawing.Point(90, 54)
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(206, 13)
        Me.txtType.TabIndex = 6
        Me.txtType.Text = "Work Order"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Modified:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Created:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 23)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Size:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Location:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Type:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstModificationHistory
        '
        Me.lstModificationHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstModificationHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colUser, Me.colTimeDate})
        Me.lstModificationHistory.FullRowSelect = True
        Me.lstModificationHistory.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstModificationHistory.HideSelection = False
        Me.lstModificationHistory.Location = New System.Drawing.Point(16, 240)
        Me.lstModificationHistory.MultiSelect = False
        Me.lstModificationHistory.Name = "lstModificationHistory"
        Me.lstModificationHistory.Size = New System.Drawing.Size(315, 132)
        Me.lstModificationHistory.TabIndex = 1
        Me.lstModificationHistory.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Text = "ID"
        Me.colID.Width = 30
        '
        'colUser
        '
        Me.colUser.Text = "Modified By"
        Me.colUser.Width = 110
        '
        'colTimeDate
        '
        Me.colTimeDate.Text = "Date and Time"
        Me.colTimeDate.Width = 142
        '
        'tbShadowCopies
        '
        Me.tbShadowCopies.Controls.Add(Me.grpShadowCopies)
        Me.tbShadowCopies.Location = New System.Drawing.Point(4, 22)
        Me.tbShadowCopies.Name = "tbShadowCopies"
        Me.tbShadowCopies.Size = New System.Drawing.Size(346, 385)
        Me.tbShadowCopies.TabIndex = 2
        Me.tbShadowCopies.Text = "Shadow Copies"
        '
        'grpShadowCopies
        '
        Me.grpShadowCopies.Controls.Add(Me.Label8)
        Me.grpShadowCopies.Controls.Add(Me.btnRevert)
        Me.grpShadowCopies.Controls.Add(Me.lblInfo2)
        Me.grpShadowCopies.Controls.Add(Me.lblInfo)
        Me.grpShadowCopies.Controls.Add(Me.chkEnableShadowCopy)
        Me.grpShadowCopies.Controls.Add(Me.lstShadowCopies)
        Me.grpShadowCopies.Enabled = False
        Me.grpShadowCopies.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpShadowCopies.Location = New System.Drawing.Point(7, 5)
        Me.grpShadowCopies.Name = "grpShadowCopies"
        Me.grpShadowCopies.Size = New System.Drawing.Size(331, 370)
        Me.grpShadowCopies.TabIndex = 1
        Me.grpShadowCopies.TabStop = False
        Me.grpShadowCopies.Text = "Shadow Copies"
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(8, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(313, 28)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "To view in-depth details for the shadow copy, double click it in the list below."
        '
        'btnRevert
        '
        Me.btnRevert.Enabled = False
        Me.btnRevert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRevert.Location = New System.Drawing.Point(231, 338)
        Me.btnRevert.Name = "btnRevert"
        Me.btnRevert.Size = New System.Drawing.Size(90, 23)
        Me.btnRevert.TabIndex = 5
        Me.btnRevert.Text = "&Revert"
        '
        'lblInfo2
        '
        Me.lblInfo2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInfo2.Location = New System.Drawing.Point(8, 314)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(312, 32)
        Me.lblInfo2.TabIndex = 4
        Me.lblInfo2.Text = "You can revert to a shadow copy by selecting one from the list above, then clickin" & _
            "g Revert."
        '
        'lblInfo
        '
        Me.lblInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInfo.Location = New System.Drawing.Point(8, 42)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(315, 40)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = "Enabling this feature helps prevent inadvertant loss of data.  Shadow copies are b" & _
            "ackup versions of Work Orders which are created before they are mistakenly delet" & _
            "ed or modified."
        '
        'chkEnableShadowCopy
        '
        Me.chkEnableShadowCopy.Checked = True
        Me.chkEnableShadowCopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableShadowCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableShadowCopy.Location = New System.Drawing.Point(8, 18)
        Me.chkEnableShadowCopy.Name = "chkEnableShadowCopy"
        Me.chkEnableShadowCopy.Size = New System.Drawing.Size(284, 24)
        Me.chkEnableShadowCopy.TabIndex = 2
        Me.chkEnableShadowCopy.Text = "Enable shadow copies for this work order"
        '
        'lstShadowCopies
        '
        Me.lstShadowCopies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstShadowCopies.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colShadowID, Me.colShadowCreatedBy, Me.colDateTime})
        Me.lstShadowCopies.FullRowSelect = True
        Me.lstShadowCopies.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstShadowCopies.HideSelection = False
        Me.lstShadowCopies.Location = New System.Drawing.Point(8, 124)
        Me.lstShadowCopies.MultiSelect = False
        Me.lstShadowCopies.Name = "lstShadowCopies"
        Me.lstShadowCopies.Size = New System.Drawing.Size(314, 180)
        Me.lstShadowCopies.TabIndex = 1
        Me.lstShadowCopies.View = System.Windows.Forms.View.Details
        '
        'colShadowID
        '
        Me.colShadowID.Text = "ID"
        Me.colShadowID.Width = 30
        '
        'colShadowCreatedBy
        '
        Me.colShadowCreatedBy.Text = "Created By"
        Me.colShadowCreatedBy.Width = 110
        '
        'colDateTime
        '
        Me.colDateTime.Text = "Date and Time"
        Me.colDateTime.Width = 142
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(284, 426)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(16, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 22
        Me.PictureBox3.TabStop = False
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Location = New System.Drawing.Point(54, 12)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ReadOnly = True
        Me.txtSummary.Size = New System.Drawing.Size(280, 20)
        Me.txtSummary.TabIndex = 21
        Me.txtSummary.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(326, 4)
        Me.GroupBox6.TabIndex = 27
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 201)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 4)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 210)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 23)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Modification History:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmProperties
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(366, 457)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmProperties"
        Me.Text = "Properties"
        Me.TabControl1.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.tbShadowCopies.ResumeLayout(False)
        Me.grpShadowCopies.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
