Partial Class frmArchiveSendTo
    Inherits System.Windows.Forms.Form
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents lblMain As System.Windows.Forms.Label
    Friend WithEvents imgMain As System.Windows.Forms.PictureBox
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlSep As FenraNor.ctrlSeparator_Standard
    Friend WithEvents colArchiveName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstArchives As System.Windows.Forms.ListView
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend WithEvents lblStat As System.Windows.Forms.Label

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmArchiveSendTo))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.lblMain = New System.Windows.Forms.Label()
        Me.imgMain = New System.Windows.Forms.PictureBox()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.pnlSep = New FenraNor.ctrlSeparator_Standard()
        Me.lstArchives = New System.Windows.Forms.ListView()
        Me.colArchiveName = New System.Windows.Forms.ColumnHeader()
        Me.pnlHide = New System.Windows.Forms.Panel()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.pnlHeader.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(177, 348)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 295
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnSelect.Enabled = False
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(79, 348)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(90, 23)
        Me.btnSelect.TabIndex = 297
        Me.btnSelect.Text = "&Select"
        '
        'lblMain
        '
        Me.lblMain.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblMain.Location = New System.Drawing.Point(42, 13)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(229, 26)
        Me.lblMain.TabIndex = 299
        Me.lblMain.Text = "Select the archive into which you'd like to place the work order(s)."
        Me.lblMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgMain
        '
        Me.imgMain.Image = CType(resources.GetObject("imgMain.Image"), System.Drawing.Image)
        Me.imgMain.Location = New System.Drawing.Point(9, 9)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Size = New System.Drawing.Size(30, 34)
        Me.imgMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgMain.TabIndex = 300
        Me.imgMain.TabStop = False
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.pnlSep)
        Me.pnlHeader.Controls.Add(Me.lblMain)
        Me.pnlHeader.Controls.Add(Me.imgMain)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(287, 54)
        Me.pnlHeader.TabIndex = 301
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSep.Location = New System.Drawing.Point(-9, 46)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(309, 14)
        Me.pnlSep.TabIndex = 301
        '
        'lstArchives
        '
        Me.lstArchives.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.lstArchives.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colArchiveName})
        Me.lstArchives.FullRowSelect = True
        Me.lstArchives.HideSelection = False
        Me.lstArchives.Location = New System.Drawing.Point(8, 66)
        Me.lstArchives.MultiSelect = False
        Me.lstArchives.Name = "lstArchives"
        Me.lstArchives.Size = New System.Drawing.Size(271, 274)
        Me.lstArchives.TabIndex = 302
        Me.lstArchives.View = System.Windows.Forms.View.Details
        '
        'colArchiveName
        '
        Me.colArchiveName.Text = "Archive Name"
        Me.colArchiveName.Width = 250
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.pnlHide.Controls.Add(Me.lblStat)
        Me.pnlHide.Location = New System.Drawing.Point(9, 67)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(268, 271)
        Me.pnlHide.TabIndex = 303
        '
        'lblStat
        '
        Me.lblStat.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(16, 50)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(235, 172)
        Me.lblStat.TabIndex = 3
        Me.lblStat.Text = "Retrieving Archives..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmArchiveSendTo
        '
        Me.AcceptButton = Me.btnSelect
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(287, 378)
        Me.Controls.Add(Me.pnlHide)
        Me.Controls.Add(Me.lstArchives)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(295, 285)
        Me.Name = "frmArchiveSendTo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Send To Archive"
        Me.TopMost = True
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
