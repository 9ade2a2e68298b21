<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelpCreator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHelpCreator))
        Me.lstContents = New System.Windows.Forms.TreeView
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExport = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnChangeImage = New System.Windows.Forms.Button
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.imageContainer16 = New FenraNor.Components.ImageContainer
        Me.ImageItem1 = New FenraNor.Components.ImageItem
        Me.ImageItem2 = New FenraNor.Components.ImageItem
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstContents
        '
        Me.lstContents.AllowDrop = True
        Me.lstContents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstContents.HideSelection = False
        Me.lstContents.ImageList = Me.lstImages16
        Me.lstContents.LabelEdit = True
        Me.lstContents.Location = New System.Drawing.Point(0, 0)
        Me.lstContents.Name = "lstContents"
        Me.lstContents.Size = New System.Drawing.Size(710, 592)
        Me.lstContents.TabIndex = 0
        '
        'lstImages16
        '
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Enabled = False
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.Location = New System.Drawing.Point(624, 12)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "&Save"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnChangeImage)
        Me.Panel1.Controls.Add(Me.btnMoveDown)
        Me.Panel1.Controls.Add(Me.btnMoveUp)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 592)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 45)
        Me.Panel1.TabIndex = 2
        '
        'btnChangeImage
        '
        Me.btnChangeImage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnChangeImage.Location = New System.Drawing.Point(360, 12)
        Me.btnChangeImage.Name = "btnChangeImage"
        Me.btnChangeImage.Size = New System.Drawing.Size(132, 23)
        Me.btnChangeImage.TabIndex = 7
        Me.btnChangeImage.Text = "&Change Image"
        '
        'btnMoveDown
        '
        Me.btnMoveDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMoveDown.Location = New System.Drawing.Point(272, 12)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.TabIndex = 6
        Me.btnMoveDown.Text = "Move D&own"
        '
        'btnMoveUp
        '
        Me.btnMoveUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMoveUp.Location = New System.Drawing.Point(184, 12)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.TabIndex = 5
        Me.btnMoveUp.Text = "Move &Up"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDelete.Location = New System.Drawing.Point(96, 12)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnNew
        '
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNew.Location = New System.Drawing.Point(8, 12)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "&New"
        '
        'imageContainer16
        '
        Me.imageContainer16.ImageItems.Add(Me.ImageItem1)
        Me.imageContainer16.ImageItems.Add(Me.ImageItem2)
        '
        'ImageItem1
        '
        Me.ImageItem1.ItemAlternativeImage = Nothing
        Me.ImageItem1.ItemImage = CType(resources.GetObject("ImageItem1.ItemImage"), System.Drawing.Image)
        Me.ImageItem1.ItemUseAlternative = False
        '
        'ImageItem2
        '
        Me.ImageItem2.ItemAlternativeImage = Nothing
        Me.ImageItem2.ItemImage = CType(resources.GetObject("ImageItem2.ItemImage"), System.Drawing.Image)
        Me.ImageItem2.ItemUseAlternative = False
        '
        'frmHelpCreator
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(710, 637)
        Me.Controls.Add(Me.lstContents)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelpCreator"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Help Creator"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstContents As System.Windows.Forms.TreeView 'used to store the help documents
    Friend WithEvents btnExport As System.Windows.Forms.Button 'saves the help structure that has been made
    Friend WithEvents Panel1 As System.Windows.Forms.Panel 'bottom panel that holds the save button, etc
    Friend WithEvents imageContainer16 As FenraNor.Components.ImageContainer
    Friend WithEvents lstImages16 As System.Windows.Forms.ImageList '16x16 image list for lstContents
    Friend WithEvents ImageItem1 As FenraNor.Components.ImageItem
    Friend WithEvents ImageItem2 As FenraNor.Components.ImageItem
    Friend WithEvents btnNew As System.Windows.Forms.Button 'creates a new node (document)
    Friend WithEvents btnDelete As System.Windows.Forms.Button 'deletes the current node (document)
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button 'moves the current node (document) up one
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button 'moves the current node (document) down one
    Friend WithEvents btnChangeImage As System.Windows.Forms.Button 'changes the image that the current node (document) has
End Class
