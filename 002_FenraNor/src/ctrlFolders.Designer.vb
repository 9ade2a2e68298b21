<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlFolders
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

    Friend WithEvents lstFolders As System.Windows.Forms.TreeView
    Friend WithEvents btnProperties As System.Windows.Forms.Button
    Friend WithEvents btnCollapseAll As System.Windows.Forms.Button
    Friend WithEvents btnExpandAll As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnFolderDelete As System.Windows.Forms.Button
    Friend WithEvents btnFolderNew As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lstFolders = New System.Windows.Forms.TreeView
        Me.btnProperties = New System.Windows.Forms.Button
        Me.btnCollapseAll = New System.Windows.Forms.Button
        Me.btnExpandAll = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnFolderDelete = New System.Windows.Forms.Button
        Me.btnFolderNew = New System.Windows.Forms.Button
        Me.CtrlTextSeparator4 = New ctrlTextSeparator
        Me.imgComponent = New ImagingComponent(Me.components)
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'lstFolders
        '
        Me.lstFolders.AllowDrop = True
        Me.lstFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFolders.FullRowSelect = True
        Me.lstFolders.HideSelection = False
        Me.lstFolders.HotTracking = True
        Me.lstFolders.ImageIndex = -1
        Me.lstFolders.ItemHeight = 20
        Me.lstFolders.LabelEdit = True
        Me.lstFolders.Location = New System.Drawing.Point(7, 33)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.SelectedImageIndex = -1
        Me.lstFolders.ShowLines = False
        Me.lstFolders.ShowRootLines = False
        Me.lstFolders.Size = New System.Drawing.Size(364, 461)
        Me.lstFolders.TabIndex = 309
        '
        'btnProperties
        '
        Me.btnProperties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProperties.Enabled = False
        Me.btnProperties.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProperties.Location = New System.Drawing.Point(381, 91)
        Me.btnProperties.Name = "btnProperties"
        Me.btnProperties.Size = New System.Drawing.Size(90, 23)
        Me.btnProperties.TabIndex = 308
        Me.btnProperties.Text = "&Properties"
        '
        'btnCollapseAll
        '
        Me.btnCollapseAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCollapseAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCollapseAll.Location = New System.Drawing.Point(381, 213)
        Me.btnCollapseAll.Name = "btnCollapseAll"
        Me.btnCollapseAll.Size = New System.Drawing.Size(90, 23)
        Me.btnCollapseAll.TabIndex = 307
        Me.btnCollapseAll.Text = "Collap&se All"
        '
        'btnExpandAll
        '
        Me.btnExpandAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExpandAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExpandAll.Location = New System.Drawing.Point(381, 183)
        Me.btnExpandAll.Name = "btnExpandAll"
        Me.btnExpandAll.Size = New System.Drawing.Size(90, 23)
        Me.btnExpandAll.TabIndex = 306
        Me.btnExpandAll.Text = "E&xpand All"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(381, 153)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 23)
        Me.btnRefresh.TabIndex = 305
        Me.btnRefresh.Text = "&Refresh"
        '
        'btnFolderDelete
        '
        Me.btnFolderDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFolderDelete.Enabled = False
        Me.btnFolderDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFolderDelete.Location = New System.Drawing.Point(381, 62)
        Me.btnFolderDelete.Name = "btnFolderDelete"
        Me.btnFolderDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnFolderDelete.TabIndex = 304
        Me.btnFolderDelete.Text = "D&elete Folder"
        '
        'btnFolderNew
        '
        Me.btnFolderNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFolderNew.Enabled = False
        Me.btnFolderNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFolderNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFolderNew.Location = New System.Drawing.Point(381, 33)
        Me.btnFolderNew.Name = "btnFolderNew"
        Me.btnFolderNew.Size = New System.Drawing.Size(90, 23)
        Me.btnFolderNew.TabIndex = 303
        Me.btnFolderNew.Text = "New &Folder"
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Configure Folders"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(471, 16)
        Me.CtrlTextSeparator4.TabIndex = 310
        '
        'imgComponent
        '
        '
        'lstImages16
        '
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctrlFolders
        '
        Me.Controls.Add(Me.CtrlTextSeparator4)
        Me.Controls.Add(Me.lstFolders)
        Me.Controls.Add(Me.btnProperties)
        Me.Controls.Add(Me.btnCollapseAll)
        Me.Controls.Add(Me.btnExpandAll)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnFolderDelete)
        Me.Controls.Add(Me.btnFolderNew)
        Me.Name = "ctrlFolders"
        Me.Size = New System.Drawing.Size(482, 504)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlTextSeparator4 As ctrlTextSeparator
    Public WithEvents lstImages16 As System.Windows.Forms.ImageList
    Public WithEvents imgComponent As ImagingComponent

End Class
