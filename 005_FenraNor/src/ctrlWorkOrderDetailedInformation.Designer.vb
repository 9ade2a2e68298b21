<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlWorkOrderDetailedInformation
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents chkShowAdvanced As System.Windows.Forms.CheckBox
    Friend WithEvents btnItemRemove As System.Windows.Forms.Button
    Friend WithEvents btnItemEdit As System.Windows.Forms.Button
    Friend WithEvents btnItemAdd As System.Windows.Forms.Button
    Friend WithEvents txtCharge As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseDate1 As System.Windows.Forms.Button
    Friend WithEvents txtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtResolutionDescription As System.Windows.Forms.TextBox
    Friend WithEvents pnlItems As System.Windows.Forms.Panel
    Friend WithEvents pnlComments As System.Windows.Forms.Panel
    Friend WithEvents lstItems As FenraNor.DraderelListBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlWorkOrderDetailedInformation))
        Me.pnlItems = New System.Windows.Forms.Panel
        Me.chkShowAdvanced = New System.Windows.Forms.CheckBox
        Me.btnItemRemove = New System.Windows.Forms.Button
        Me.btnItemEdit = New System.Windows.Forms.Button
        Me.btnItemAdd = New System.Windows.Forms.Button
        Me.lstItems = New FenraNor.DraderelListBox
        Me.pnlComments = New System.Windows.Forms.Panel
        Me.txtCharge = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnBrowseDate1 = New System.Windows.Forms.Button
        Me.txtDate2 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtHours = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtResolutionDescription = New System.Windows.Forms.TextBox
        Me.pnlItems.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        CType(Me.txtHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlItems
        '
        Me.pnlItems.Controls.Add(Me.chkShowAdvanced)
        Me.pnlItems.Controls.Add(Me.btnItemRemove)
        Me.pnlItems.Controls.Add(Me.btnItemEdit)
        Me.pnlItems.Controls.Add(Me.btnItemAdd)
        Me.pnlItems.Controls.Add(Me.lstItems)
        Me.pnlItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlItems.Location = New System.Drawing.Point(0, 0)
        Me.pnlItems.Name = "pnlItems"
        Me.pnlItems.Size = New System.Drawing.Size(620, 800)
        Me.pnlItems.TabIndex = 1
        '
        'chkShowAdvanced
        '
        Me.chkShowAdvanced.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.chkShowAdvanced.Enabled = False
        Me.chkShowAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowAdvanced.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAdvanced.Location = New System.Drawing.Point(8, 770)
        Me.chkShowAdvanced.Name = "chkShowAdvanced"
        Me.chkShowAdvanced.Size = New System.Drawing.Size(193, 24)
        Me.chkShowAdvanced.TabIndex = 4
        Me.chkShowAdvanced.Text = "Show advanced item information"
        '
        'btnItemRemove
        '
        Me.btnItemRemove.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnItemRemove.Enabled = False
        Me.btnItemRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemRemove.Location = New System.Drawing.Point(537, 70)
        Me.btnItemRemove.Name = "btnItemRemove"
        Me.btnItemRemove.TabIndex = 3
        Me.btnItemRemove.Text = "Re&move"
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnItemEdit.Enabled = False
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemEdit.Location = New System.Drawing.Point(537, 39)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.btnItemEdit.TabIndex = 2
        Me.btnItemEdit.Text = "Ed&it"
        '
        'btnItemAdd
        '
        Me.btnItemAdd.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnItemAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemAdd.Location = New System.Drawing.Point(537, 8)
        Me.btnItemAdd.Name = "btnItemAdd"
        Me.btnItemAdd.TabIndex = 1
        Me.btnItemAdd.Text = "A&dd"
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstItems.EnableAdvancedObject = True
        Me.lstItems.EnableSubText = True
        Me.lstItems.Image = CType(resources.GetObject("lstItems.Image"), System.Drawing.Image)
        Me.lstItems.Location = New System.Drawing.Point(8, 8)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(521, 758)
        Me.lstItems.TabIndex = 0
        '
        'pnlComments
        '
        Me.pnlComments.Controls.Add(Me.txtCharge)
        Me.pnlComments.Controls.Add(Me.Label3)
        Me.pnlComments.Controls.Add(Me.btnBrowseDate1)
        Me.pnlComments.Controls.Add(Me.txtDate2)
        Me.pnlComments.Controls.Add(Me.Label15)
        Me.pnlComments.Controls.Add(Me.txtHours)
        Me.pnlComments.Controls.Add(Me.Label13)
        Me.pnlComments.Controls.Add(Me.Label20)
        Me.pnlComments.Controls.Add(Me.txtResolutionDescription)
        Me.pnlComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlComments.Location = New System.Drawing.Point(0, 0)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Size = New System.Drawing.Size(620, 800)
        Me.pnlComments.TabIndex = 2
        '
        'txtCharge
        '
        Me.txtCharge.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtCharge.Location = New System.Drawing.Point(414, 8)
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Size = New System.Drawing.Size(96, 20)
        Me.txtCharge.TabIndex = 111
        Me.txtCharge.Text = ""
        '
        'Label3
        '
        Me.Label3.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(360, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 20)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "Charge:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowseDate1
        '
        Me.btnBrowseDate1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnBrowseDate1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseDate1.Location = New System.Drawing.Point(325, 8)
        Me.btnBrowseDate1.Name = "btnBrowseDate1"
        Me.btnBrowseDate1.Size = New System.Drawing.Size(23, 20)
        Me.btnBrowseDate1.TabIndex = 110
        Me.btnBrowseDate1.Text = "..."
        '
        'txtDate2
        '
        Me.txtDate2.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtDate2.Location = New System.Drawing.Point(95, 8)
        Me.txtDate2.Name = "txtDate2"
        Me.txtDate2.Size = New System.Drawing.Size(224, 20)
        Me.txtDate2.TabIndex = 109
        Me.txtDate2.Text = ""
        '
        'Label15
        '
        Me.Label15.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(519, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 21)
        Me.Label15.TabIndex = 117
        Me.Label15.Text = "Hours:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHours
        '
        Me.txtHours.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtHours.DecimalPlaces = 1
        Me.txtHours.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.txtHours.Location = New System.Drawing.Point(564, 8)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(48, 20)
        Me.txtHours.TabIndex = 112
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 24)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "Date Completed:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 16)
        Me.Label20.TabIndex = 115
        Me.Label20.Text = "Comments:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtResolutionDescription
        '
        Me.txtResolutionDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResolutionDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResolutionDescription.Location = New System.Drawing.Point(95, 40)
        Me.txtResolutionDescription.Multiline = True
        Me.txtResolutionDescription.Name = "txtResolutionDescription"
        Me.txtResolutionDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResolutionDescription.Size = New System.Drawing.Size(517, 751)
        Me.txtResolutionDescription.TabIndex = 113
        Me.txtResolutionDescription.Text = ""
        '
        'ctrlWorkOrderDetailedInformation
        '
        Me.Controls.Add(Me.pnlComments)
        Me.Controls.Add(Me.pnlItems)
        Me.Name = "ctrlWorkOrderDetailedInformation"
        Me.Size = New System.Drawing.Size(620, 800)
        Me.pnlItems.ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        CType(Me.txtHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
