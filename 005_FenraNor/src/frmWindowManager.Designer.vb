Partial Class frmWindowManager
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
    Friend WithEvents tbCtrlTabs As System.Windows.Forms.TabControl
    Friend WithEvents tbTabs As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lstMain As System.Windows.Forms.ListView
    Friend WithEvents colTabName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCloseTabs As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWindowManager))
        Me.tbCtrlTabs = New System.Windows.Forms.TabControl()
        Me.tbTabs = New System.Windows.Forms.TabPage()
        Me.btnCloseTabs = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lstMain = New System.Windows.Forms.ListView()
        Me.colTabName = New System.Windows.Forms.ColumnHeader()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tbCtrlTabs.SuspendLayout()
        Me.tbTabs.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbCtrlTabs
        '
        Me.tbCtrlTabs.Controls.Add(Me.tbTabs)
        Me.tbCtrlTabs.Location = New System.Drawing.Point(6, 6)
        Me.tbCtrlTabs.Name = "tbCtrlTabs"
        Me.tbCtrlTabs.SelectedIndex = 0
        Me.tbCtrlTabs.Size = New System.Drawing.Size(490, 322)
        Me.tbCtrlTabs.TabIndex = 0
        '
        'tbTabs
        '
        Me.tbTabs.Controls.Add(Me.btnCloseTabs)
        Me.tbTabs.Controls.Add(Me.btnSave)
        Me.tbTabs.Controls.Add(Me.btnActivate)
        Me.tbTabs.Controls.Add(Me.GroupBox1)
        Me.tbTabs.Location = New System.Drawing.Point(4, 22)
        Me.tbTabs.Name = "tbTabs"
        Me.tbTabs.Size = New System.Drawing.Size(482, 296)
        Me.tbTabs.TabIndex = 0
        Me.tbTabs.Text = "Tabs"
        '
        'btnCloseTabs
        '
        Me.btnCloseTabs.Enabled = False
        Me.btnCloseTabs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCloseTabs.Location = New System.Drawing.Point(356, 74)
        Me.btnCloseTabs.Name = "btnCloseTabs"
        Me.btnCloseTabs.Size = New System.Drawing.Size(115, 23)
        Me.btnCloseTabs.TabIndex = 3
        Me.btnCloseTabs.Text = "Close &Tab(s)"
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(356, 44)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(115, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        '
        'btnActivate
        '
        Me.btnActivate.Enabled = False
        Me.btnActivate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnActivate.Location = New System.Drawing.Point(356, 14)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(115, 23)
        Me.btnActivate.TabIndex = 1
        Me.btnActivate.Text = "&Activate"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstMain)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 282)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tabs"
        '
        'lstMain
        '
        Me.lstMain.AllowDrop = True
        Me.lstMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTabName})
        Me.lstMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMain.FullRowSelect = True
        Me.lstMain.GridLines = True
        Me.lstMain.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstMain.HideSelection = False
        Me.lstMain.Location = New System.Drawing.Point(10, 18)
        Me.lstMain.Name = "lstMain"
        Me.lstMain.Size = New System.Drawing.Size(318, 254)
        Me.lstMain.TabIndex = 303
        Me.lstMain.View = System.Windows.Forms.View.Details
        '
        'colTabName
        '
        Me.colTabName.Text = "Tab"
        Me.colTabName.Width = 290
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(374, 334)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(115, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        '
        'frmWindowManager
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(502, 364)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tbCtrlTabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWindowManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tab Manager"
        Me.tbCtrlTabs.ResumeLayout(False)
        Me.tbTabs.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
