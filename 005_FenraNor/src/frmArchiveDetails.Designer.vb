<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmArchiveDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tbAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtArchiveName As System.Windows.Forms.TextBox
    Friend WithEvents txtArchiveDescription As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtArchiveDateModified As System.Windows.Forms.TextBox
    Friend WithEvents txtArchiveDateCreated As System.Windows.Forms.TextBox
    Friend WithEvents txtArchiveLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents colWoSummary As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents colWoID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWoDateArchived As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstWorkOrders As System.Windows.Forms.ListView
    Friend WithEvents txtArchiveEncryption As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtArchiveType As System.Windows.Forms.TextBox
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents btnExtract As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmArchiveDetails))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtArchiveEncryption = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtArchiveDateModified = New System.Windows.Forms.TextBox
        Me.txtArchiveDateCreated = New System.Windows.Forms.TextBox
        Me.txtArchiveLocation = New System.Windows.Forms.TextBox
        Me.txtArchiveType = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtArchiveDescription = New System.Windows.Forms.TextBox
        Me.txtArchiveName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbAdvanced = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.pnlHide = New System.Windows.Forms.Panel
        Me.lblStat = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstWorkOrders = New System.Windows.Forms.ListView
        Me.colWoSummary = New System.Windows.Forms.ColumnHeader
        Me.colWoID = New System.Windows.Forms.ColumnHeader
        Me.colWoDateArchived = New System.Windows.Forms.ColumnHeader
        Me.btnExtract = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tbAdvanced.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tbGeneral)
        Me.TabControl1.Controls.Add(Me.tbAdvanced)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(536, 319)
        Me.TabControl1.TabIndex = 0
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.GroupBox2)
        Me.tbGeneral.Controls.Add(Me.GroupBox1)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(528, 293)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtArchiveEncryption)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtArchiveDateModified)
        Me.GroupBox2.Controls.Add(Me.txtArchiveDateCreated)
        Me.GroupBox2.Controls.Add(Me.txtArchiveLocation)
        Me.GroupBox2.Controls.Add(Me.txtArchiveType)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(6, 111)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(514, 173)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Details"
        '
        'txtArchiveEncryption
        '
        Me.txtArchiveEncryption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchiveEncryption.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtArchiveEncryption.Location = New System.Drawing.Point(96, 137)
        Me.txtArchiveEncryption.Name = "txtArchiveEncryption"
        Me.txtArchiveEncryption.ReadOnly = True
        Me.txtArchiveEncryption.Size = New System.Drawing.Size(408, 13)
        Me.txtArchiveEncryption.TabIndex = 12
        Me.txtArchiveEncryption.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(13, 132)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 23)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Encryption"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtArchiveDateModified
        '
        Me.txtArchiveDateModified.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchiveDateModified.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtArchiveDateModified.Location = New System.Drawing.Point(96, 108)
        Me.txtArchiveDateModified.Name = "txtArchiveDateModified"
        Me.txtArchiveDateModified.ReadOnly = True
        Me.txtArchiveDateModified.Size = New System.Drawing.Size(408, 13)
        Me.txtArchiveDateModified.TabIndex = 10
        Me.txtArchiveDateModified.Text = ""
        '
        'txtArchiveDateCreated
        '
        Me.txtArchiveDateCreated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchiveDateCreated.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtArchiveDateCreated.Location = New System.Drawing.Point(96, 79)
        Me.txtArchiveDateCreated.Name = "txtArchiveDateCreated"
        Me.txtArchiveDateCreated.ReadOnly = True
        Me.txtArchiveDateCreated.Size = New System.Drawing.Size(408, 13)
        Me.txtArchiveDateCreated.TabIndex = 9
        Me.txtArchiveDateCreated.Text = ""
        '
        'txtArchiveLocation
        '
        Me.txtArchiveLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchiveLocation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtArchiveLocation.Location = New System.Drawing.Point(96, 50)
        Me.txtArchiveLocation.Name = "txtArchiveLocation"
        Me.txtArchiveLocation.ReadOnly = True
        Me.txtArchiveLocation.Size = New System.Drawing.Size(408, 13)
        Me.txtArchiveLocation.TabIndex = 7
        Me.txtArchiveLocation.Text = ""
        '
        'txtArchiveType
        '
        Me.txtArchiveType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchiveType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtArchiveType.Location = New System.Drawing.Point(96, 20)
        Me.txtArchiveType.Name = "txtArchiveType"
        Me.txtArchiveType.ReadOnly = True
        Me.txtArchiveType.Size = New System.Drawing.Size(408, 13)
        Me.txtArchiveType.TabIndex = 6
        Me.txtArchiveType.Text = "Archive"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Modified:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Created:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 23)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Location:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(13, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 23)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Type:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtArchiveDescription)
        Me.GroupBox1.Controls.Add(Me.txtArchiveName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(514, 105)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Summary"
        '
        'txtArchiveDescription
        '
        Me.txtArchiveDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchiveDescription.Location = New System.Drawing.Point(97, 51)
        Me.txtArchiveDescription.Multiline = True
        Me.txtArchiveDescription.Name = "txtArchiveDescription"
        Me.txtArchiveDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArchiveDescription.Size = New System.Drawing.Size(407, 42)
        Me.txtArchiveDescription.TabIndex = 3
        Me.txtArchiveDescription.Text = ""
        '
        'txtArchiveName
        '
        Me.txtArchiveName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtArchiveName.Location = New System.Drawing.Point(97, 22)
        Me.txtArchiveName.Name = "txtArchiveName"
        Me.txtArchiveName.ReadOnly = True
        Me.txtArchiveName.Size = New System.Drawing.Size(407, 20)
        Me.txtArchiveName.TabIndex = 2
        Me.txtArchiveName.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Archive Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Archive Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbAdvanced
        '
        Me.tbAdvanced.Controls.Add(Me.GroupBox3)
        Me.tbAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.tbAdvanced.Name = "tbAdvanced"
        Me.tbAdvanced.Size = New System.Drawing.Size(528, 293)
        Me.tbAdvanced.TabIndex = 1
        Me.tbAdvanced.Text = "Advanced"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.pnlHide)
        Me.GroupBox3.Controls.Add(Me.btnRefresh)
        Me.GroupBox3.Controls.Add(Me.btnDetails)
        Me.GroupBox3.Controls.Add(Me.btnDelete)
        Me.GroupBox3.Controls.Add(Me.txtFilter)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.lstWorkOrders)
        Me.GroupBox3.Controls.Add(Me.btnExtract)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(514, 281)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Advanced"
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHide.Controls.Add(Me.lblStat)
        Me.pnlHide.Location = New System.Drawing.Point(11, 52)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(409, 216)
        Me.pnlHide.TabIndex = 304
        '
        'lblStat
        '
        Me.lblStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(16, 50)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(376, 117)
        Me.lblStat.TabIndex = 3
        Me.lblStat.Text = "Retrieving Work Orders..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnRefresh.Enabled = False
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(429, 157)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "Re&fresh"
        '
        'btnDetails
        '
        Me.btnDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetails.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDetails.Enabled = False
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(429, 51)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.TabIndex = 5
        Me.btnDetails.Text = "&Details"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(429, 109)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "D&elete"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.Location = New System.Drawing.Point(58, 22)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.ReadOnly = True
        Me.txtFilter.Size = New System.Drawing.Size(446, 20)
        Me.txtFilter.TabIndex = 1
        Me.txtFilter.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 23)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Filter:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstWorkOrders
        '
        Me.lstWorkOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstWorkOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colWoSummary, Me.colWoID, Me.colWoDateArchived})
        Me.lstWorkOrders.FullRowSelect = True
        Me.lstWorkOrders.GridLines = True
        Me.lstWorkOrders.HideSelection = False
        Me.lstWorkOrders.Location = New System.Drawing.Point(10, 51)
        Me.lstWorkOrders.Name = "lstWorkOrders"
        Me.lstWorkOrders.Size = New System.Drawing.Size(411, 218)
        Me.lstWorkOrders.TabIndex = 0
        Me.lstWorkOrders.View = System.Windows.Forms.View.Details
        '
        'colWoSummary
        '
        Me.colWoSummary.Text = "Summary"
        Me.colWoSummary.Width = 200
        '
        'colWoID
        '
        Me.colWoID.Text = "WO#"
        '
        'colWoDateArchived
        '
        Me.colWoDateArchived.Text = "Date Archived"
        Me.colWoDateArchived.Width = 130
        '
        'btnExtract
        '
        Me.btnExtract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtract.Enabled = False
        Me.btnExtract.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExtract.Location = New System.Drawing.Point(429, 80)
        Me.btnExtract.Name = "btnExtract"
        Me.btnExtract.TabIndex = 3
        Me.btnExtract.Text = "E&xtract"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(350, 334)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(446, 334)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        '
        'frmArchiveDetails
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(548, 373)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "frmArchiveDetails"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Archive Details"
        Me.TabControl1.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tbAdvanced.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
