Partial Class frmPrivacyPolicy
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

    Friend WithEvents CtrlTextSeparator5 As FenraNor.ctrlTextSeparator
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrivacyPolicy))
        Me.CtrlTextSeparator5 = New FenraNor.ctrlTextSeparator()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(5, 9)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "FenraNor Software Systems Privacy Policy"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(438, 16)
        Me.CtrlTextSeparator5.TabIndex = 79
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(6, 32)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(432, 287)
        Me.TextBox1.TabIndex = 80
        Me.TextBox1.Text = "FenraNor Software Systems Privacy Policy" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "FenraNor Software Systems (""FenraNor"") is dedicated to" & _
        " protecting your privacy under all circumstances.  You and your software only co" & _
        "mmunicate with FenraNor in the following ways:" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "1." & ChrW(9) & "When you purchase your softw" & _
        "are. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "During the purchasing of any FenraNor product, customers are required to cre" & _
        "ate an account, if they do not already have one,  during which personally ident" & _
        "ifiable information will be gathered. " & ChrW(13) & ChrW(10) & "During the software ordering process, 128-bit SSL" & _
        " encryption is used to process the transaction.  Credit card information is kept" & _
        " encrypted and secure at all times, and is processed through a merchant account" & _
        " and validated using a merchant gateway. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "2." & ChrW(9) & "When you regis" & _
        "ter your software. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "During the software registration process, absolutely no information ab" & _
        "out your computer is transmitted to FenraNor.  The software registration proces" & _
        "s is designed to prevent unauthorized and unlicensed use of FenraNor software. " & _
        "  Note: Registration of FenraNor DataTrack System 2003 does not require internet" & _
        " connectivity. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "3." & ChrW(9) & "When you update your software " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "During the automatic" & _
        " software update process, which updates your software to the latest version, onl" & _
        "y your software version is transmitted to FenraNor.  This allows for the softwa" & _
        "re to determine whether an update may be applied. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "4." & ChrW(9) & "When you s" & _
        "ubmit feedback. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "When you submit feedback regarding any FenraNor product, we ask that you" & _
        " specify your email address so as to allow us to contact you.  We shall not use y" & _
        "our email address for anything other than providing you with a reply to your fee" & _
        "dback. " & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10) & "FENRANOR SOFTWARE SYSTEMS WILL NEVER, UNDER ANY CIRCUMSTANCES, SELL, REN" & _
        "T, OR LEASE YOUR PERSONAL INFORMATION TO THIRD PARTIES."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(363, 328)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 81
        Me.btnOK.Text = "&OK"
        '
        'frmPrivacyPolicy
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(446, 359)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.CtrlTextSeparator5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmPrivacyPolicy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Privacy Policy"
        Me.ResumeLayout(False)

    End Sub

End Class
