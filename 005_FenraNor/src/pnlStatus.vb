' Shows an error panel, shows a progress panel or hides itself, depending on PanelMode. Setting
' PanelMode stores the value and, when the control is on a form and has a handle, runs ChangeMode
' through Invoke so the change happens on the control's thread. PanelErrorMessage reads and writes
' the error label directly.
Partial Public Class pnlStatus

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Enum TheStatusRenderMode
        [Error]
        Progress
        Search
        None
    End Enum

    Dim xPanelMode As TheStatusRenderMode
    Public Property PanelMode() As TheStatusRenderMode
        Get
            Return Me.xPanelMode
        End Get
        Set(ByVal Value As TheStatusRenderMode)
            xPanelMode = Value
            If Not Me.ParentForm Is Nothing Then
                ' Invoke needs a created handle, so before that the mode is only stored and
                ' nothing changes on screen until ChangeMode is called.
                If Me.IsHandleCreated Then
                    Me.Invoke(New delChangeMode(AddressOf Me.ChangeMode))
                End If
            End If
        End Set
    End Property
    Public Delegate Sub delChangeMode()
    Public Sub ChangeMode()
        Select Case Me.PanelMode
            Case TheStatusRenderMode.Error
                Me.pnlError.BringToFront()
                Me.progMain.Animated = False
                Me.Show()
                ' DoEvents processes pending messages so the panel repaints at once, even if the
                ' caller keeps the UI thread busy afterwards.
                System.Windows.Forms.Application.DoEvents()
            Case TheStatusRenderMode.Progress
                Me.lblStat.Text = "Retrieving Information.  Please standby..."
                Me.pnlProgress.BringToFront()
                Me.progMain.Animated = True
                Me.Show()
                System.Windows.Forms.Application.DoEvents()
            Case TheStatusRenderMode.None
                Me.progMain.Animated = False
                Me.Hide()
                System.Windows.Forms.Application.DoEvents()
            ' Search reuses the progress panel, and only the label text differs from Progress.
            Case TheStatusRenderMode.Search
                Me.lblStat.Text = "Searching File System.  Please standby."
                Me.pnlProgress.BringToFront()
                Me.progMain.Animated = True
                Me.Show()
                System.Windows.Forms.Application.DoEvents()
        End Select
    End Sub

    Public Property PanelErrorMessage() As String
        Get
            Return Me.lblErrorMessage.Text
        End Get
        Set(ByVal Value As String)
            lblErrorMessage.Text = Value
        End Set
    End Property
End Class
