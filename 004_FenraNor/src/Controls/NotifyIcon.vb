''' <summary>
''' The programs' tray icon. The WinForms NotifyIcon is sealed, so this component wraps one and
''' adds ShowBalloon (icon first, timeout in milliseconds) and BalloonClick with the sender alone.
''' </summary>
Public Class NotifyIcon
    Inherits System.ComponentModel.Component

    Public Enum EBalloonIcon
        None
        Info
        Warning
        [Error]
    End Enum

    Public Event DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event BalloonClick(ByVal sender As Object)

    Private WithEvents xIcon As New System.Windows.Forms.NotifyIcon
    ' Made on the window's thread: a balloon asked for from another thread (a background loop) is shown through it.
    Private xInvoker As New Control

    Public Sub New()
        MyBase.New()
        xInvoker.CreateControl()
    End Sub

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Property Icon() As Icon
        Get
            Return xIcon.Icon
        End Get
        Set(ByVal Value As Icon)
            xIcon.Icon = Value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return xIcon.Text
        End Get
        Set(ByVal Value As String)
            xIcon.Text = Value
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return xIcon.Visible
        End Get
        Set(ByVal Value As Boolean)
            xIcon.Visible = Value
        End Set
    End Property

    Public Property ContextMenu() As ContextMenu
        Get
            Return xIcon.ContextMenu
        End Get
        Set(ByVal Value As ContextMenu)
            xIcon.ContextMenu = Value
        End Set
    End Property

    Delegate Sub del_ShowBalloon(ByVal Icon As EBalloonIcon, ByVal Text As String, ByVal Title As String, ByVal TimeOut As Integer)

    Public Sub ShowBalloon(ByVal Icon As EBalloonIcon, ByVal Text As String, ByVal Title As String, ByVal TimeOut As Integer)
        If xInvoker.InvokeRequired Then
            xInvoker.BeginInvoke(New del_ShowBalloon(AddressOf ShowBalloon), New Object() {Icon, Text, Title, TimeOut})
        Else
            xIcon.ShowBalloonTip(TimeOut, Title, Text, CType(Icon, ToolTipIcon))
        End If
    End Sub

    Private Sub xIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles xIcon.DoubleClick
        RaiseEvent DoubleClick(Me, e)
    End Sub

    Private Sub xIcon_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles xIcon.BalloonTipClicked
        RaiseEvent BalloonClick(Me)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then xIcon.Dispose() : xInvoker.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
