Imports FenraNor.DataTrack.Windows
Partial Class frmFavoriteAddEdit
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

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtWoID As System.Windows.Forms.TextBox
    Friend WithEvents txtWoCaption As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As ctrlSeparator_Standard
    Friend WithEvents lblWorkOrderID As System.Windows.Forms.Label
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lstFavorites As System.Windows.Forms.TreeView
    Friend WithEvents CtrlSeparator_VeryLong2 As ctrlSeparator_VeryLong
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents CtrlVerticalSeparator1 As ctrlVerticalSeparator

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFavoriteAddEdit))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblheader = New System.Windows.Forms.Label
        Me.txtWoID = New System.Windows.Forms.TextBox
        Me.lblWorkOrderID = New System.Windows.Forms.Label
        Me.lblCaption = New System.Windows.Forms.Label
        Me.txtWoCaption = New System.Windows.Forms.TextBox
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.pnlSep = New ctrlSeparator_Standard
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lstFavorites = New System.Windows.Forms.TreeView
        Me.CtrlSeparator_VeryLong2 = New ctrlSeparator_VeryLong
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.CtrlVerticalSeparator1 = New ctrlVerticalSeparator
        Me.pnlHeader.SuspendLayout()
        Me.pnlSide.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lblheader
        '
        Me.lblheader.BackColor = System.Drawing.Color.Transparent
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(54, 18)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(236, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Add to Favorites"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWoID
        '
        Me.txtWoID.Location = New System.Drawing.Point(108, 72)
        Me.txtWoID.Name = "txtWoID"
        Me.txtWoID.ReadOnly = True
        Me.txtWoID.Size = New System.Drawing.Size(220, 20)
        Me.txtWoID.TabIndex = 2
        Me.txtWoID.Text = ""
        '
        'lblWorkOrderID
        '
        Me.lblWorkOrderID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkOrderID.Location = New System.Drawing.Point(14, 70)
        Me.lblWorkOrderID.Name = "lblWorkOrderID"
        Me.lblWorkOrderID.Size = New System.Drawing.Size(90, 23)
        Me.lblWorkOrderID.TabIndex = 3
        Me.lblWorkOrderID.Text = "Work Order #:"
        Me.lblWorkOrderID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(14, 100)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(90, 23)
        Me.lblCaption.TabIndex = 5
        Me.lblCaption.Text = "Caption:"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWoCaption
        '
        Me.txtWoCaption.AcceptsReturn = True
        Me.txtWoCaption.Location = New System.Drawing.Point(108, 102)
        Me.txtWoCaption.Name = "txtWoCaption"
        Me.txtWoCaption.Size = New System.Drawing.Size(220, 20)
        Me.txtWoCaption.TabIndex = 4
        Me.txtWoCaption.Text = ""
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.pnlSep)
        Me.pnlHeader.Controls.Add(Me.lblheader)
        Me.pnlHeader.Controls.Add(Me.PictureBox1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(450, 56)
        Me.pnlHeader.TabIndex = 230
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSep.Location = New System.Drawing.Point(-8, 48)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(472, 14)
        Me.pnlSep.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(11, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 280
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(11, 42)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 281
        Me.btnCancel.Text = "&Cancel"
        '
        'lstFavorites
        '
        Me.lstFavorites.FullRowSelect = True
        Me.lstFavorites.HideSelection = False
        Me.lstFavorites.ImageIndex = -1
        Me.lstFavorites.Location = New System.Drawing.Point(14, 148)
        Me.lstFavorites.Name = "lstFavorites"
        Me.lstFavorites.SelectedImageIndex = -1
        Me.lstFavorites.ShowLines = False
        Me.lstFavorites.ShowRootLines = False
        Me.lstFavorites.Size = New System.Drawing.Size(314, 174)
        Me.lstFavorites.Sorted = True
        Me.lstFavorites.TabIndex = 283
        '
        'CtrlSeparator_VeryLong2
        '
        Me.CtrlSeparator_VeryLong2.BackColor = System.Drawing.Color.White
        Me.CtrlSeparator_VeryLong2.Location = New System.Drawing.Point(2, 130)
        Me.CtrlSeparator_VeryLong2.Name = "CtrlSeparator_VeryLong2"
        Me.CtrlSeparator_VeryLong2.Size = New System.Drawing.Size(339, 16)
        Me.CtrlSeparator_VeryLong2.TabIndex = 284
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSide.Controls.Add(Me.CtrlVerticalSeparator1)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.btnCancel)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSide.Location = New System.Drawing.Point(338, 56)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(112, 279)
        Me.pnlSide.TabIndex = 285
        '
        'CtrlVerticalSeparator1
        '
        Me.CtrlVerticalSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CtrlVerticalSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CtrlVerticalSeparator1.Location = New System.Drawing.Point(-6, -4)
        Me.CtrlVerticalSeparator1.Name = "CtrlVerticalSeparator1"
        Me.CtrlVerticalSeparator1.Size = New System.Drawing.Size(16, 289)
        Me.CtrlVerticalSeparator1.TabIndex = 3
        '
        'frmFavoriteAddEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(450, 335)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.CtrlSeparator_VeryLong2)
        Me.Controls.Add(Me.lstFavorites)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.txtWoCaption)
        Me.Controls.Add(Me.txtWoID)
        Me.Controls.Add(Me.lblWorkOrderID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFavoriteAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add to Favorites"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlSide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
