Partial Class frmLicenseAgreement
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
    Friend WithEvents CtrlTextSeparator5 As ctrlTextSeparator
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLicenseAgreement))
        Me.CtrlTextSeparator5 = New ctrlTextSeparator
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(5, 9)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "FenraNor DataTrack System 2003 License Agreement"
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
        Me.TextBox1.Text = "" & Chr(13) & Chr(10) & "1.	INTRODUCTION AND ACCEPTANCE.  This End User License Agreement (""EULA"") " & _
        "is a legal agreement between you (an individual or an organization) and FenraNor" & _
        " Software Systems (""FenraNor"") regarding use of software application entitled Mag" & _
        "noSoft DataTrack System, FenraNor DataTrack Desktop Client 2003, FenraNor DataT" & _
        "rack Server 2003, or FenraNor DataTrack Web Client 2003, including documentation," & _
        " future patches, updates or upgrades (""Software"")." & Chr(13) & Chr(10) & "" & Chr(13) & Chr(10) & "BEFORE CONTINUING WITH THE I" & _
        "NSTALLATION OF THE SOFTWARE, CAREFULLY READ THE TERMS AND CONDITIONS OF THIS EULA" & _
        ".  BY CONTINUING WITH THE INSTALLATION OF THIS SOFTWARE, YOU AGREE TO BE BOUND BY" & _
        " THE TERMS AND CONDITIONS SET FORTH BY THIS EULA.  IF YOU DO NOT AGREE TO THE TER" & _
        "MS AND CONDITIONS SET FORTH BY THIS EULA, PLEASE CANCEL THE INSTALLATION IMMEDIAT" & _
        "ELY, AND DESTROY ANY COPIES YOU POSSESS." & Chr(13) & Chr(10) & "" & Chr(13) & Chr(10) & "2.	GRANT OF LICENSE.  FenraNor grants you the following rights pr" & _
        "oviding that you comply with the terms and conditions set forth by this EULA." & Chr(13) & Chr(10) & "" & Chr(13) & Chr(10) & "2.1	Ins" & _
        "tallation and Use.    You may install and use a copy of the Software on one com" & _
        "puter." & Chr(13) & Chr(10) & "2.2	Documentation Licensing.  Any documentation which accompanies this So" & _
        "ftware, including online documentation, is licensed for internal, non-commercial" & _
        " purposes solely." & Chr(13) & Chr(10) & "" & Chr(13) & Chr(10) & "3.	MANDATORY PRODUCT REGISTRATION.  In this Software, there are technolo" & _
        "gical measures designed to thwart unauthorized, unlicensed use of the Software.  " & _
        "An evaluation period of 14 days is offered, after which you must either discard o" & _
        "r register your copy of the Software." & Chr(13) & Chr(10) & "4.	RESERVATION OF RIGHTS AND OWNERSHIP.  FenraNor reserves all righ" & _
        "ts not expressly granted to you in this EULA.  The Software is licensed, not sold" & _
        ", and may not be rented, leased, or loaned.  The Software is protected by copyrig" & _
        "ht and other intellectual property laws and treaties." & Chr(13) & Chr(10) & "5.	LIMITATIONS ON REVER" & _
        "SE ENGINEERING.  You may not in any way reverse engineer, disassemble, or decompi" & _
        "le the Software, unless doing so is expressly permitted by applicable law." & Chr(13) & Chr(10) & "6.	UP" & _
        "GRADES.  Software upgrades at discounted prices may only be purchased if the Soft" & _
        "ware being upgraded is licensed and identified as eligible for upgrade." & Chr(13) & Chr(10) & "7.	SOFT" & _
        "WARE TRANSFER.  As a licensed user of the Software, you may transfer your copy to" & _
        " a different computer.  Once such a transfer has been completed, you must uninsta" & _
        "ll/remove the Software from the original computer.  " & Chr(13) & Chr(10) & "8.	TERMINATION.  Without " & _
        "prejudice to any other rights, FenraNor Software Systems may terminate this EULA" & _
        " if you fail to comply with the terms and conditions set forth by this EULA.  " & Chr(13) & Chr(10) & "9.	L" & _
        "IMITED WARRANTY FOR SOFTWARE ACQUIRED IN THE UNITED STATES.  FenraNor Software S" & _
        "ystems guarantees that the Software will function substantially for a period of " & _
        "thirty (30) days from the date of purchase.  Any use of the Software after this " & _
        "period is at your own risk.  After this period, to the maximum extent permitted " & _
        "by applicable law, FenraNor Software Systems disclaims all warranties and conditi" & _
        "ons, either express or implied, including, but not limited to, implied warranties" & _
        " of merchantability, fitness for a particular purpose, and noninfringement." & Chr(13) & Chr(10) & "10.	N" & _
        "O LIABILITY FOR CONSEQUENTIAL DAMAGES. To the maximum extent permitted by applicab" & _
        "le law, in no event shall FenraNor Software Systems be liable for any special, i" & _
        "ncidental, indirect, or consequential damages whatsoever (including, without limi" & _
        "tation, damages for loss of business profits, business interruption, loss of busin" & _
        "ess information, or any other financial loss) arising out of the use of or inabili" & _
        "ty to use the Software, even if FenraNor Software Systems has been advised of the" & _
        " possibility of such damages.  Because some jurisdictions do not allow the exclus" & _
        "ion or limitation of liability for consequential or incidental damages, the above" & _
        " limitation may not apply to you." & Chr(13) & Chr(10) & "" & Chr(13) & Chr(10)
        '
        'btnOK
        '
        Me.btnOK.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(363, 328)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 81
        Me.btnOK.Text = "&OK"
        '
        'frmLicenseAgreement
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
        Me.Name = "frmLicenseAgreement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "License Agreement"
        Me.ResumeLayout(False)

    End Sub

End Class
