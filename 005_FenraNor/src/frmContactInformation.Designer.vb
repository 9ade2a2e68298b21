<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactInformation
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
    Friend WithEvents CtrlTextSeparator1 As FenraNor.ctrlTextSeparator
    Friend WithEvents pnlSide As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlSep As FenraNor.ctrlVerticalSeparator
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblFenraNor As FenraNor.ctrlLinkLabel
    Friend WithEvents lblEmail As FenraNor.ctrlLinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmContactInformation))
        Me.CtrlTextSeparator1 = New FenraNor.ctrlTextSeparator
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlSep = New FenraNor.ctrlVerticalSeparator
        Me.lblFenraNor = New FenraNor.ctrlLinkLabel
        Me.lblEmail = New FenraNor.ctrlLinkLabel
        Me.pnlSide.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(8, 7)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "FenraNor Software Information"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(223, 16)
        Me.CtrlTextSeparator1.TabIndex = 0
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAddress.Location = New System.Drawing.Point(18, 34)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.Size = New System.Drawing.Size(222, 53)
        Me.txtAddress.TabIndex = 4
        Me.txtAddress.Text = "FenraNor Software Systems Incorporated" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "100 Sample Road" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Springfield, ST" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "00000"
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.pnlSep)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSide.Location = New System.Drawing.Point(238, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(90, 154)
        Me.pnlSide.TabIndex = 225
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(8, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'pnlSep
        '
        Me.pnlSep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSep.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSep.Location = New System.Drawing.Point(-6, -4)
        Me.pnlSep.Name = "pnlSep"
        Me.pnlSep.Size = New System.Drawing.Size(16, 164)
        Me.pnlSep.TabIndex = 3
        '
        'lblFenraNor
        '
        Me.lblFenraNor.BackColor = System.Drawing.SystemColors.Control
        Me.lblFenraNor.LinkImage = CType(resources.GetObject("lblFenraNor.LinkImage"), System.Drawing.Image)
        Me.lblFenraNor.LinkText = "www.vendor.example"
        Me.lblFenraNor.Location = New System.Drawing.Point(6, 99)
        Me.lblFenraNor.Name = "lblFenraNor"
        Me.lblFenraNor.Size = New System.Drawing.Size(188, 25)
        Me.lblFenraNor.TabIndex = 226
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.SystemColors.Control
        Me.lblEmail.LinkImage = CType(resources.GetObject("lblEmail.LinkImage"), System.Drawing.Image)
        Me.lblEmail.LinkText = "contact@vendor.example"
        Me.lblEmail.Location = New System.Drawing.Point(6, 118)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(188, 25)
        Me.lblEmail.TabIndex = 227
        '
        'frmContactInformation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(328, 154)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblFenraNor)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.CtrlTextSeparator1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContactInformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Contact Information"
        Me.pnlSide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
