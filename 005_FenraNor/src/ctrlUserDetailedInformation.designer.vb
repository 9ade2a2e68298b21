Partial Class ctrlUserDetailedInformation
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lstNotes As DraderelListBox
    Friend WithEvents pnlNotes As System.Windows.Forms.Panel
    Friend WithEvents pnlWorkOrders As System.Windows.Forms.Panel
    Friend WithEvents lstWorkOrders As System.Windows.Forms.ListView
    Friend WithEvents btnWorkOrderProperties As System.Windows.Forms.Button
    Friend WithEvents btnWorkOrderOpen As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend WithEvents ctrlProgress As DraderelProgress
    Friend WithEvents chkShowAdvanced As System.Windows.Forms.CheckBox
    Friend WithEvents btnNoteRemove As System.Windows.Forms.Button
    Friend WithEvents btnNoteEdit As System.Windows.Forms.Button
    Friend WithEvents btnNoteAdd As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlUserDetailedInformation))
        Me.pnlNotes = New System.Windows.Forms.Panel
        Me.chkShowAdvanced = New System.Windows.Forms.CheckBox
        Me.btnNoteRemove = New System.Windows.Forms.Button
        Me.btnNoteEdit = New System.Windows.Forms.Button
        Me.btnNoteAdd = New System.Windows.Forms.Button
        Me.lstNotes = New DraderelListBox
        Me.pnlWorkOrders = New System.Windows.Forms.Panel
        Me.pnlFilter = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDates = New System.Windows.Forms.Button
        Me.txtWoDates = New System.Windows.Forms.TextBox
        Me.lstWoDate = New System.Windows.Forms.ComboBox
        Me.chkFilter = New System.Windows.Forms.CheckBox
        Me.pnlHide = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.ctrlProgress = New DraderelProgress
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnWorkOrderProperties = New System.Windows.Forms.Button
        Me.btnWorkOrderOpen = New System.Windows.Forms.Button
        Me.lstWorkOrders = New System.Windows.Forms.ListView
        Me.pnlNotes.SuspendLayout()
        Me.pnlWorkOrders.SuspendLayout()
        Me.pnlFilter.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlNotes
        '
        Me.pnlNotes.Controls.Add(Me.chkShowAdvanced)
        Me.pnlNotes.Controls.Add(Me.btnNoteRemove)
        Me.pnlNotes.Controls.Add(Me.btnNoteEdit)
        Me.pnlNotes.Controls.Add(Me.btnNoteAdd)
        Me.pnlNotes.Controls.Add(Me.lstNotes)
        Me.pnlNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNotes.Location = New System.Drawing.Point(0, 0)
        Me.pnlNotes.Name = "pnlNotes"
        Me.pnlNotes.Size = New System.Drawing.Size(593, 514)
        Me.pnlNotes.TabIndex = 0
        '
        'chkShowAdvanced
        '
        Me.chkShowAdvanced.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowAdvanced.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAdvanced.Location = New System.Drawing.Point(8, 484)
        Me.chkShowAdvanced.Name = "chkShowAdvanced"
        Me.chkShowAdvanced.Size = New System.Drawing.Size(214, 24)
        Me.chkShowAdvanced.TabIndex = 5
        Me.chkShowAdvanced.Text = "Show advanced note information"
        '
        'btnNoteRemove
        '
        Me.btnNoteRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoteRemove.Enabled = False
        Me.btnNoteRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNoteRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoteRemove.Location = New System.Drawing.Point(510, 70)
        Me.btnNoteRemove.Name = "btnNoteRemove"
        Me.btnNoteRemove.TabIndex = 3
        Me.btnNoteRemove.Text = "&Remove"
        '
        'btnNoteEdit
        '
        Me.btnNoteEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoteEdit.Enabled = False
        Me.btnNoteEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNoteEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoteEdit.Location = New System.Drawing.Point(510, 39)
        Me.btnNoteEdit.Name = "btnNoteEdit"
        Me.btnNoteEdit.TabIndex = 2
        Me.btnNoteEdit.Text = "&Edit"
        '
        'btnNoteAdd
        '
        Me.btnNoteAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNoteAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNoteAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoteAdd.Location = New System.Drawing.Point(510, 8)
        Me.btnNoteAdd.Name = "btnNoteAdd"
        Me.btnNoteAdd.TabIndex = 1
        Me.btnNoteAdd.Text = "C&reate"
        '
        'lstNotes
        '
        Me.lstNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNotes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstNotes.EnableAdvancedObject = False
        Me.lstNotes.EnableSubText = False
        Me.lstNotes.Image = CType(resources.GetObject("lstNotes.Image"), System.Drawing.Image)
        Me.lstNotes.Location = New System.Drawing.Point(8, 8)
        Me.lstNotes.Name = "lstNotes"
        Me.lstNotes.Size = New System.Drawing.Size(494, 472)
        Me.lstNotes.TabIndex = 0
        '
        'pnlWorkOrders
        '
        Me.pnlWorkOrders.Controls.Add(Me.pnlFilter)
        Me.pnlWorkOrders.Controls.Add(Me.chkFilter)
        Me.pnlWorkOrders.Controls.Add(Me.pnlHide)
        Me.pnlWorkOrders.Controls.Add(Me.btnRefresh)
        Me.pnlWorkOrders.Controls.Add(Me.btnWorkOrderProperties)
        Me.pnlWorkOrders.Controls.Add(Me.btnWorkOrderOpen)
        Me.pnlWorkOrders.Controls.Add(Me.lstWorkOrders)
        Me.pnlWorkOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWorkOrders.Location = New System.Drawing.Point(0, 0)
        Me.pnlWorkOrders.Name = "pnlWorkOrders"
        Me.pnlWorkOrders.Size = New System.Drawing.Size(593, 514)
        Me.pnlWorkOrders.TabIndex = 1
        '
        'pnlFilter
        '
        Me.pnlFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFilter.Controls.Add(Me.Label1)
        Me.pnlFilter.Controls.Add(Me.btnDates)
        Me.pnlFilter.Controls.Add(Me.txtWoDates)
        Me.pnlFilter.Controls.Add(Me.lstWoDate)
        Me.pnlFilter.Enabled = False
        Me.pnlFilter.Location = New System.Drawing.Point(95, 1)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.Size = New System.Drawing.Size(497, 35)
        Me.pnlFilter.TabIndex = 323
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(160, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 343
        Me.Label1.Text = "Date(s):"
        '
        'btnDates
        '
        Me.btnDates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDates.Location = New System.Drawing.Point(429, 6)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(60, 23)
        Me.btnDates.TabIndex = 342
        Me.btnDates.Text = "Date(s)..."
        '
        'txtWoDates
        '
        Me.txtWoDates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWoDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWoDates.Location = New System.Drawing.Point(206, 7)
        Me.txtWoDates.Name = "txtWoDates"
        Me.txtWoDates.ReadOnly = True
        Me.txtWoDates.Size = New System.Drawing.Size(216, 21)
        Me.txtWoDates.TabIndex = 341
        Me.txtWoDates.Text = "Today"
        '
        'lstWoDate
        '
        Me.lstWoDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstWoDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstWoDate.Items.AddRange(New Object() {"Date Created", "Date Modified", "Date Assigned", "Date Completed"})
        Me.lstWoDate.Location = New System.Drawing.Point(1, 7)
        Me.lstWoDate.Name = "lstWoDate"
        Me.lstWoDate.Size = New System.Drawing.Size(147, 21)
        Me.lstWoDate.TabIndex = 340
        '
        'chkFilter
        '
        Me.chkFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFilter.Location = New System.Drawing.Point(8, 7)
        Me.chkFilter.Name = "chkFilter"
        Me.chkFilter.Size = New System.Drawing.Size(72, 24)
        Me.chkFilter.TabIndex = 322
        Me.chkFilter.Text = "Date Filter:"
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHide.Controls.Add(Me.Label3)
        Me.pnlHide.Controls.Add(Me.ctrlProgress)
        Me.pnlHide.Location = New System.Drawing.Point(9, 37)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(574, 440)
        Me.pnlHide.TabIndex = 321
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(170, 196)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Retrieving information.  Please standby..."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctrlProgress
        '
        Me.ctrlProgress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ctrlProgress.Animated = False
        Me.ctrlProgress.Location = New System.Drawing.Point(171, 221)
        Me.ctrlProgress.Name = "ctrlProgress"
        Me.ctrlProgress.Size = New System.Drawing.Size(234, 23)
        Me.ctrlProgress.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(510, 485)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.TabIndex = 241
        Me.btnRefresh.Text = "&Refresh"
        '
        'btnWorkOrderProperties
        '
        Me.btnWorkOrderProperties.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnWorkOrderProperties.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWorkOrderProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWorkOrderProperties.Location = New System.Drawing.Point(91, 485)
        Me.btnWorkOrderProperties.Name = "btnWorkOrderProperties"
        Me.btnWorkOrderProperties.TabIndex = 240
        Me.btnWorkOrderProperties.Text = "&Properties"
        '
        'btnWorkOrderOpen
        '
        Me.btnWorkOrderOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnWorkOrderOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWorkOrderOpen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWorkOrderOpen.Location = New System.Drawing.Point(8, 485)
        Me.btnWorkOrderOpen.Name = "btnWorkOrderOpen"
        Me.btnWorkOrderOpen.TabIndex = 239
        Me.btnWorkOrderOpen.Text = "&Open"
        '
        'lstWorkOrders
        '
        Me.lstWorkOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstWorkOrders.FullRowSelect = True
        Me.lstWorkOrders.GridLines = True
        Me.lstWorkOrders.HideSelection = False
        Me.lstWorkOrders.Location = New System.Drawing.Point(8, 36)
        Me.lstWorkOrders.Name = "lstWorkOrders"
        Me.lstWorkOrders.Size = New System.Drawing.Size(577, 443)
        Me.lstWorkOrders.TabIndex = 238
        Me.lstWorkOrders.View = System.Windows.Forms.View.Details
        '
        'ctrlUserDetailedInformation
        '
        Me.Controls.Add(Me.pnlWorkOrders)
        Me.Controls.Add(Me.pnlNotes)
        Me.Name = "ctrlUserDetailedInformation"
        Me.Size = New System.Drawing.Size(593, 514)
        Me.pnlNotes.ResumeLayout(False)
        Me.pnlWorkOrders.ResumeLayout(False)
        Me.pnlFilter.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Friend WithEvents chkFilter As System.Windows.Forms.CheckBox

    Friend WithEvents btnDates As System.Windows.Forms.Button
    Friend WithEvents txtWoDates As System.Windows.Forms.TextBox
    Friend WithEvents lstWoDate As System.Windows.Forms.ComboBox
    Friend WithEvents pnlFilter As System.Windows.Forms.Panel

End Class
