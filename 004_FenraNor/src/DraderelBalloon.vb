' Shows a native Windows balloon tooltip pointing at a WinForms control, falling back to a message
' box where balloons are not used. BalloonManager keeps one BalloonTip and copies each Show
' request's settings onto it. It attaches handlers to the parent control and its form, shows the
' balloon and starts a one-second timer that hides it after TimeOut ticks. BalloonTip.Show hides
' any earlier balloon, builds a tooltips_class32 window through the BalloonTool NativeWindow,
' registers a tracking tool and positions it from the parent's screen rectangle. Hiding by any
' route (a click in the balloon, a parent event or the timer) destroys the native window and
' raises OnDeactivate, which stops the timer.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Class DraderelBalloon

#Region "Private classes"

#Region "Ballon Tool Tip Class"
    Private Class BalloonTool 'Inherits the Native WIndow hook
        Inherits NativeWindow

        Public Event DeActivate As DeActivateEventHandler
        Private Const WM_LBUTTONDOWN As Integer = &H201
        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

            ' A left click anywhere in the balloon window hides it, because BalloonTip.Hide
            ' handles this event.
            If m.Msg = WM_LBUTTONDOWN Then
                RaiseEvent DeActivate()
            End If

            ' The click still goes to default processing after the event is raised.
            MyBase.WndProc(m)
        End Sub
    End Class
#End Region

#Region "BalloonTip"

    Private Class BalloonTip
        Implements IDisposable
        Public Delegate Sub OnDeactivateEventHandler()
        ''' <summary>
        ''' WithEvents keeps the Handles clause on Hide attached to whichever BalloonTool is
        ''' currently assigned, including the one replaced in MessageBalloon.
        ''' </summary>
        Private WithEvents m_tool As BalloonTool = Nothing
        Public Event OnDeactivate As OnDeactivateEventHandler
        Private m_parent As Control = Nothing
        Private ti As TOOLINFO
        ''' <summary>
        ''' Sent as TTM_SETMAXTIPWIDTH in CreateTool, so text wider than this many pixels wraps.
        ''' </summary>
        Private m_maxWidth As Integer = 250
        Private m_text As String = "RALVIDOR Balloon Tooltip Control " & _
        "Display Message"
        Private m_title As String = "RALVIDOR Balloon Tooltip " & _
        "Message"
        Private m_titleIcon As BalloonTooltipIcon = BalloonTooltipIcon.None
        Private m_align As BalloonAlignment = BalloonAlignment.TopRight
        Private m_absPosn As Boolean = False
        Private m_centerStem As Boolean = False

#Region "Declarations"
#Region "Constants"
        Private Const TOOLTIPS_CLASS As String = "tooltips_class32"
        Private Const WS_POPUP As Integer = &H80000000
        Private Const WM_USER As Integer = &H400

        Private Structure TOOLINFO
            Dim cbSize As Integer
            Dim uFlags As Integer
            Dim hwnd As IntPtr
            Dim uId As IntPtr
            Dim rect As RECT
            Dim hinst As IntPtr
            <MarshalAs(UnmanagedType.LPTStr)> Dim lpszText As String
            Dim lParam As UInt32
        End Structure

        Private Structure RECT
            Dim left As Integer
            Dim top As Integer
            Dim right As Integer
            Dim bottom As Integer
        End Structure

        Private ReadOnly HWND_TOPMOST As New IntPtr(-1)
        Private Const SWP_NOSIZE As Integer = &H1
        Private Const SWP_NOMOVE As Integer = &H2
        Private Const SWP_NOACTIVATE As Integer = &H10
        Private Const SWP_NOZORDER As Integer = &H4

        Private Const TTS_ALWAYSTIP As Integer = &H1
        Private Const TTS_NOPREFIX As Integer = &H2
        Private Const TTS_BALLOON As Integer = &H40
        Private Const TTS_CLOSE As Integer = &H80

        Private Const TTM_TRACKPOSITION As Integer = (WM_USER + 18)
        Private Const TTM_SETMAXTIPWIDTH As Integer = (WM_USER + 24)
        Private Const TTM_TRACKACTIVATE As Integer = (WM_USER + 17)
        Private Const TTM_ADDTOOL As Integer = (WM_USER + 50)
        Private Const TTM_SETTITLE = WM_USER + 33

        Private Const TTF_IDISHWND As Integer = &H1
        Private Const TTF_SUBCLASS As Integer = &H10
        Private Const TTF_TRACK As Integer = &H20
        Private Const TTF_ABSOLUTE As Integer = &H80
        Private Const TTF_TRANSPARENT As Integer = &H100
        Private Const TTF_CENTERTIP As Integer = &H2
        Private Const TTF_PARSELINKS As Integer = &H1000

#End Region

#Region "Functions"

        Private Declare Function SetWindowPos Lib "User32" _
       (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, _
       ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, _
       ByVal cy As Integer, ByVal uFlags As Integer) As Integer

        Private Declare Function GetClientRect Lib "User32" (ByVal hWnd As IntPtr, _
        ByRef lpRect As RECT) As Integer

        Private Declare Function ClientToScreen Lib "User32" _
        (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Integer

        Private Declare Function SendMessage Lib "User32" (ByVal hWnd As IntPtr, _
        ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer

#End Region

#End Region

        Public Sub New()
            MyBase.New()
            m_tool = New BalloonTool
        End Sub
        Public Sub MessageBalloon(ByVal parent As Control)
            m_parent = parent
            m_tool = New BalloonTool

        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
        Private disposed As Boolean = False
        ''' <summary>
        ''' Hide runs on both the Dispose and the finalizer path, and disposed is set afterwards so
        ''' a repeated Dispose does nothing.
        ''' </summary>
        Private Sub Dispose(ByVal disposing As Boolean)
            If Not disposed Then
                If disposing Then

                End If
                Hide()
            End If
            disposed = True
        End Sub
        Public Sub CreateTool()
            ' The native tooltip window is created through m_tool, so its messages pass through
            ' BalloonTool.WndProc. TTS_CLOSE adds a close button and TTS_NOPREFIX keeps ampersands
            ' literal.
            Dim cp As New CreateParams
            cp.ClassName = TOOLTIPS_CLASS
            cp.Style = WS_POPUP Or TTS_NOPREFIX Or _
            TTS_BALLOON Or TTS_ALWAYSTIP Or TTS_CLOSE
            m_tool.CreateHandle(cp)
            ti = New TOOLINFO

            ' cbSize must hold the marshaled size of TOOLINFO, or the control rejects the
            ' structure.
            ti.cbSize = Marshal.SizeOf(ti)
            ' TTF_TRACK means the balloon appears only where TTM_TRACKPOSITION puts it.
            ' TTF_IDISHWND marks uId as a window handle.
            ti.uFlags = TTF_TRACK Or TTF_IDISHWND Or _
            TTF_SUBCLASS Or TTF_TRANSPARENT Or TTF_PARSELINKS
            If m_absPosn Then
                ti.uFlags = ti.uFlags Or TTF_ABSOLUTE
            End If
            If m_centerStem Then
                ti.uFlags = ti.uFlags Or TTF_CENTERTIP
            End If
            ' The tool is identified by the tooltip's own handle in uId plus the parent handle in
            ' hwnd. Display later sends this same pair, so both must stay unchanged until Hide.
            ' m_parent must be set first, or reading Handle throws.
            ti.uId = m_tool.Handle
            ti.lpszText = m_text
            ti.hwnd = m_parent.Handle
            ' GetClientRect yields left=top=0 with right and bottom set to the client width and
            ' height. ClientToScreen then converts only the first point (left, top) to screen
            ' coordinates. Afterwards right and bottom still hold the size, which is why
            ' SetBalloonPosition adds them to left and top.
            GetClientRect(m_parent.Handle, ti.rect)
            ClientToScreen(m_parent.Handle, ti.rect)
            ' Makes the balloon topmost without moving, resizing or activating it, so focus stays
            ' on the form.
            SetWindowPos(m_tool.Handle, HWND_TOPMOST, _
            0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE Or SWP_NOACTIVATE)
            ' SendMessage takes an IntPtr lParam, so the structure is copied into unmanaged memory
            ' and read back after TTM_ADDTOOL.
            Dim pTI As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(ti))

            Marshal.StructureToPtr(ti, pTI, False)
            SendMessage(m_tool.Handle, TTM_ADDTOOL, 0, pTI)
            ti = DirectCast(Marshal.PtrToStructure(pTI, GetType(TOOLINFO)), TOOLINFO)
            SendMessage(m_tool.Handle, TTM_SETMAXTIPWIDTH, 0, New IntPtr(m_maxWidth))
            Dim pTitle As IntPtr = Marshal.StringToHGlobalAuto(m_title)

            ' The icon enum value is passed directly as wParam.
            SendMessage(m_tool.Handle, TTM_SETTITLE, Me.m_titleIcon, pTitle)
            ' The position is set only after the tool is registered, because TTM_TRACKPOSITION
            ' applies to the tracked tool.
            SetBalloonPosition(ti.rect)

            ' DestroyStructure frees the text string that StructureToPtr marshaled, then
            ' FreeHGlobal frees the block itself.
            Marshal.DestroyStructure(pTI, GetType(TOOLINFO))
            Marshal.FreeHGlobal(pTI)
            Marshal.FreeHGlobal(pTitle)
        End Sub
        ''' <summary>
        ''' Packs x into the low 16 bits and y into the high 16 bits, as TTM_TRACKPOSITION expects.
        ''' For example, x=400 and y=100 give 100*65536+400 = 6554000.
        ''' </summary>
        Private Function MAKELONG(ByVal wLow As Integer, ByVal wHigh As Integer) As Long
            MAKELONG = (wLow And &HFFFF&) Or (&H10000 * LoWord(wHigh))
        End Function
        ''' <summary>
        ''' When bit 15 is set the value is sign-extended, so a y of -5 stays -5 and yields a
        ''' negative high word.
        ''' </summary>
        Private Function LoWord(ByVal DWord As Long) As Integer
            If DWord And &H8000& Then
                LoWord = DWord Or &HFFFF0000
            Else
                LoWord = DWord And &HFFFF&
            End If
        End Function
        ''' <summary>
        ''' rect holds the screen origin in left/top and the client size in right/bottom. With a
        ''' 200x40 client at screen (300,100), TopMiddle gives (300+200/2, 100) = (400,100) and
        ''' BottomRight gives (500,140). Halving uses "/", so the integer assignment rounds to the
        ''' nearest value with halves going to even: 101/2 becomes 50.
        ''' </summary>
        Private Sub SetBalloonPosition(ByVal rect As RECT)
            Dim x As Integer = -1
            Dim y As Integer = 0

            Select Case m_align
                Case BalloonAlignment.TopLeft
                    x = rect.left
                    y = rect.top
                Case BalloonAlignment.TopMiddle
                    x = rect.left + (rect.right / 2)
                    y = rect.top
                Case BalloonAlignment.TopRight
                    x = rect.left + rect.right
                    y = rect.top
                Case BalloonAlignment.LeftMiddle
                    x = rect.left
                    y = rect.top + (rect.bottom / 2)
                Case BalloonAlignment.RightMiddle
                    x = rect.left + rect.right
                    y = rect.top + (rect.bottom / 2)
                Case BalloonAlignment.BottomLeft
                    x = rect.left
                    y = rect.top + rect.bottom
                Case BalloonAlignment.BottomMiddle
                    x = rect.left + (rect.right / 2)
                    y = rect.top + rect.bottom
                Case BalloonAlignment.BottomRight
                    x = rect.left + rect.right
                    y = rect.top + rect.bottom
                Case BalloonAlignment.MiddleCenter
                    x = rect.left + (rect.right / 2)
                    y = rect.top + (rect.bottom / 2)
            End Select
            Dim pnt As IntPtr = New IntPtr(MAKELONG(x, y))
            SendMessage(m_tool.Handle, TTM_TRACKPOSITION, 0, pnt)
        End Sub
        ''' <summary>
        ''' show=-1 activates tracking and 0 deactivates it. The TOOLINFO is marshaled again because
        ''' TTM_TRACKACTIVATE identifies the tool by its hwnd and uId.
        ''' </summary>
        Private Sub Display(ByVal show As Integer)
            Dim pTrack As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(ti))
            Marshal.StructureToPtr(ti, pTrack, False)
            SendMessage(m_tool.Handle, TTM_TRACKACTIVATE, show, pTrack)
            Marshal.DestroyStructure(pTrack, GetType(TOOLINFO))
            Marshal.FreeHGlobal(pTrack)
        End Sub
        ''' <summary>
        ''' Runs on a click in the balloon, from Show before each rebuild, and from Dispose. Raising
        ''' OnDeactivate on every call stops the manager's timer, even when Show is about to
        ''' re-create the balloon.
        ''' </summary>
        Public Sub Hide() Handles m_tool.DeActivate

            Display(0)
            m_tool.DestroyHandle()
            RaiseEvent OnDeactivate()
        End Sub

        Public Property Title() As String
            Get
                Return m_title
            End Get
            Set(ByVal Value As String)
                m_title = Value
            End Set
        End Property
        Public Property TitleIcon() As BalloonTooltipIcon
            Get
                Return m_titleIcon
            End Get
            Set(ByVal Value As BalloonTooltipIcon)
                m_titleIcon = Value
            End Set
        End Property
        Public Property Text() As String
            Get
                Return m_text
            End Get
            Set(ByVal Value As String)
                m_text = Value
            End Set
        End Property
        Public Property Parent() As Control
            Get
                Return m_parent
            End Get
            Set(ByVal Value As Control)
                m_parent = Value
            End Set
        End Property
        ''' <summary>
        ''' Hide comes first so each Show destroys the previous native window before building a
        ''' fresh one with the current properties.
        ''' </summary>
        Public Sub Show()
            Hide()
            CreateTool()
            Display(-1)

        End Sub
        Public Property Align() As BalloonAlignment
            Get
                Return m_align
            End Get
            Set(ByVal Value As BalloonAlignment)
                m_align = Value
            End Set
        End Property
        Public Property UseAbsolutePositioning() As Boolean
            Get
                Return m_absPosn
            End Get
            Set(ByVal Value As Boolean)
                m_absPosn = Value
            End Set
        End Property
        Public Property CenterStem() As Boolean
            Get
                Return m_centerStem
            End Get
            Set(ByVal Value As Boolean)
                m_centerStem = Value
            End Set
        End Property

    End Class
#End Region

#End Region

    Public Class BalloonManager
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' A single balloon is shared by all Show calls, so a new Show replaces the one already
        ''' visible.
        ''' </summary>
        Private WithEvents Balloon As New BalloonTip
        Private WithEvents Timer As New Timer
        Private TimerCount As Integer = 0
        ''' <summary>
        ''' Counted in one-second ticks. Show overwrites it from its TimeOut argument.
        ''' </summary>
        Private TimeOut As Integer = 10 'In Seconds
        ''' <summary>
        ''' When set, and the parent is not itself a TabPage, a tab change on this control hides the
        ''' balloon.
        ''' </summary>
        Public TabControl As TabControl
        Private xText As String
        Private xTitle As String
        Private xIcon As BalloonTooltipIcon
        Private xParentControl As Control
        Private xAlignment As BalloonAlignment
        Private xShowAlternativeMessage As Boolean
        Private xUseCenterPosition As Boolean = False
        Private xTimeOut As Integer

        ''' <summary>
        ''' Every exception is swallowed, so a failure such as a parent with no form shows nothing
        ''' and reports nothing.
        ''' </summary>
        Public Sub Show(ByVal Text As String, ByVal Title As String, ByVal Icon As BalloonTooltipIcon, ByVal ParentControl As Control, ByVal Alignment As BalloonAlignment, ByVal ShowAlternativeMessage As Boolean, ByVal UseCenterPosition As Boolean, Optional ByVal TimeOut As Integer = 10)
            Try
                ' Balloons are used on Windows of OS major version 5 and later. Earlier versions get a
                ' message box only when ShowAlternativeMessage is True; otherwise nothing is
                ' shown. Mono (Unix) has no native tooltip window: it always gets the message box.
                If Environment.OSVersion.Version.Major >= 5 AndAlso Environment.OSVersion.Platform <> PlatformID.Unix Then
                    'Unsubscribe
                    If Not Balloon.Parent Is Nothing Then
                        'Remove subscription to handle parent move
                        RemoveHandler CType(Balloon.Parent.FindForm, Form).Move, AddressOf OnParentMove 'Not working for maximize/ normal
                        'Unsubscribe from Form deactivated event to hide the Ballon
                        RemoveHandler Balloon.Parent.FindForm.Deactivate, AddressOf OnParentDeactivate
                        'Remove onEnter event
                        RemoveHandler Balloon.Parent.Enter, AddressOf OnParentEnter
                        'Remove the remaining parent subscriptions
                        Call RemoveParentHandlers(Balloon.Parent)
                    End If
                    ' All properties are set before GenerateHandlers, because that method
                    ' subscribes through Balloon.Parent.
                    Balloon.Align = Alignment
                    Balloon.CenterStem = UseCenterPosition
                    Balloon.Parent = ParentControl
                    Balloon.Text = Text
                    Balloon.Title = Title
                    Balloon.TitleIcon = Icon
                    Balloon.UseAbsolutePositioning = False
                    Call GenerateHandlers()
                    Balloon.Show()
                    ' Me is needed because the parameter TimeOut hides the field of the same name.
                    Me.TimeOut = TimeOut
                    ' The timer starts after Balloon.Show, because Show's internal Hide raises
                    ' OnDeactivate, which disables the timer. With TimeOut=10 the balloon hides on
                    ' the tenth tick. A TimeOut of zero or less is never matched, so the balloon
                    ' stays until another event hides it.
                    TimerCount = 0
                    Timer.Interval = 1000
                    Timer.Enabled = True
                Else
                    ' On Unix a message box is shown whether or not ShowAlternativeMessage is set.
                    If ShowAlternativeMessage = True OrElse Environment.OSVersion.Platform = PlatformID.Unix Then
                        Select Case Icon
                            Case BalloonTooltipIcon.Error
                                MessageBox.Show(Text, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Case BalloonTooltipIcon.Info
                                MessageBox.Show(Text, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case BalloonTooltipIcon.None
                                MessageBox.Show(Text, Title, MessageBoxButtons.OK, MessageBoxIcon.None)
                            Case BalloonTooltipIcon.Warning
                                MessageBox.Show(Text, Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Select
                    End If

                End If
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Shorter overloads default to BottomLeft alignment, no centered stem, no message-box
        ''' fallback and a 10-second timeout.
        ''' </summary>
        Public Sub Show(ByVal Text As String, ByVal Title As String, ByVal ParentControl As Control)
            Call Show(Text, Title, BalloonTooltipIcon.None, ParentControl, BalloonAlignment.BottomLeft, False, False)
        End Sub

        Public Sub Show(ByVal Text As String, ByVal Title As String, ByVal ParentControl As Control, ByVal Icon As BalloonTooltipIcon)
            Call Show(Text, Title, Icon, ParentControl, BalloonAlignment.BottomLeft, False, False)
        End Sub

        Public Sub Show(ByVal Text As String, ByVal Title As String, ByVal ParentControl As Control, ByVal Icon As BalloonTooltipIcon, ByVal AlternateErrorMessage As Boolean)
            Call Show(Text, Title, Icon, ParentControl, BalloonAlignment.BottomLeft, AlternateErrorMessage, False)
        End Sub

        ''' <summary>
        ''' The parent must be inside a form, or FindForm returns Nothing and the cast or
        ''' subscription throws. Each call adds handlers again, which is why Show removes the old
        ''' parent's handlers before calling it.
        ''' </summary>
        Public Sub GenerateHandlers()
            'Handle parent move
            AddHandler CType(Balloon.Parent.FindForm, Form).Move, AddressOf OnParentMove 'Not working for maximize/ normal
            'Parent form deactivation
            AddHandler Balloon.Parent.FindForm.Deactivate, AddressOf OnParentDeactivate
            'Parent control is not visible
            AddHandler Balloon.Parent.Enter, AddressOf OnParentEnter
            ' Disposal reuses OnParentEnter, whose Hide(Sender) call also clears Parent and
            ' removes these handlers.
            AddHandler CType(Balloon.Parent, Component).Disposed, AddressOf Me.OnParentEnter 'PArent control disposed
            'Parent layout changed
            AddHandler Balloon.Parent.Layout, AddressOf OnParentLayOutChanged
            'Tab Sppt control on the Form
            If TypeOf Balloon.Parent Is TabPage Then

                ' A TabPage's Parent is cast to TabControl, so a tab change in its own tab control
                ' hides the balloon.
                AddHandler CType(Balloon.Parent.Parent, TabControl).SelectedIndexChanged, AddressOf OnParentPerformedEvent
            ElseIf Not TabControl Is Nothing Then
                Try

                    AddHandler TabControl.SelectedIndexChanged, AddressOf OnParentPerformedEvent
                Catch ex As Exception

                End Try
            End If
        End Sub
        ''' <summary>
        ''' Matching is by reference, so events from any other control leave the balloon alone.
        ''' </summary>
        Public Sub Hide(ByVal Control As Control)
            Try
                ' Only the current parent can hide the balloon this way. Clearing Parent
                ' afterwards also removes the handlers that were attached for that parent.
                If Balloon.Parent Is Control Then
                    Balloon.Hide()
                    Balloon.Parent = Nothing
                    Call RemoveParentHandlers(Control)
                End If
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Mirrors GenerateHandlers. It tolerates a control with no form, and removing a handler
        ''' that was never added has no effect.
        ''' </summary>
        Private Sub RemoveParentHandlers(ByVal ParentControl As Control)
            Dim ParentForm As Form = ParentControl.FindForm
            If Not ParentForm Is Nothing Then
                RemoveHandler ParentForm.Move, AddressOf OnParentMove
                RemoveHandler ParentForm.Deactivate, AddressOf OnParentDeactivate
            End If
            RemoveHandler ParentControl.Enter, AddressOf OnParentEnter
            RemoveHandler CType(ParentControl, Component).Disposed, AddressOf Me.OnParentEnter
            RemoveHandler ParentControl.Layout, AddressOf OnParentLayOutChanged
            If TypeOf ParentControl Is TabPage Then
                ' A TabPage detached from its TabControl has no tab-change subscription to remove.
                If Not ParentControl.Parent Is Nothing Then
                    RemoveHandler CType(ParentControl.Parent, TabControl).SelectedIndexChanged, AddressOf OnParentPerformedEvent
                End If
            ElseIf Not TabControl Is Nothing Then
                RemoveHandler TabControl.SelectedIndexChanged, AddressOf OnParentPerformedEvent
            End If
        End Sub
        Private Sub OnParentFormGotFocus(ByVal Sender As Object, ByVal e As EventArgs)
            Call Show(xText, xTitle, xIcon, xParentControl, xAlignment, xShowAlternativeMessage, xUseCenterPosition, xTimeOut)
            RemoveHandler CType(Sender, Form).GotFocus, AddressOf OnParentFormGotFocus
        End Sub

        ''' <summary>
        ''' Only hides the balloon and leaves Parent set, so the handlers stay attached until the
        ''' next Show or Hide(Control).
        ''' </summary>
        Private Sub OnParentMove(ByVal sender As Object, ByVal e As EventArgs) 'Parent control Moved
            If Not Balloon.Parent Is Nothing Then
                'Hide ballon if parent control is moved
                Balloon.Hide()
            End If
        End Sub

        ''' <summary>
        ''' Sender is the control that raised Enter or Disposed. Hide(Control) acts only when Sender
        ''' is still the current parent.
        ''' </summary>
        Private Sub OnParentEnter(ByVal Sender As Object, ByVal e As EventArgs) 'Control is not visible
            If Not Balloon.Parent Is Nothing Then
                'Hide ballon if parent control is not visible
                Hide(Sender)
            End If
        End Sub

        Private Sub OnParentDeactivate(ByVal Sender As Object, ByVal e As EventArgs) 'Parent Form is not Active
            If Not Balloon.Parent Is Nothing Then
                'Hide ballon if Parent form is deactivated
                Balloon.Hide()
            End If
        End Sub

        Private Sub OnParentPerformedEvent(ByVal Sender As Object, ByVal e As EventArgs) 'Parent Sender tab is clicked
            If Not Balloon.Parent Is Nothing Then
                'Hide ballon if Parent sender control is clicked
                Balloon.Hide()
            End If
        End Sub

        ''' <summary>
        ''' Unlike the other handlers, this one hides the balloon without checking Parent.
        ''' </summary>
        Private Sub OnParentLayOutChanged(ByVal sender As Object, ByVal e As LayoutEventArgs)
            Balloon.Hide()
        End Sub

        ''' <summary>
        ''' Once TimeOut ticks are reached the count resets. Balloon.Hide then raises OnDeactivate,
        ''' which disables the timer until the next Show.
        ''' </summary>
        Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
            TimerCount += 1
            If TimerCount = TimeOut Then
                Balloon.Hide()
                TimerCount = 0
            End If
        End Sub

        ''' <summary>
        ''' Every hide, whatever its cause, stops the countdown.
        ''' </summary>
        Private Sub Balloon_OnDeactivate() Handles Balloon.OnDeactivate
            Timer.Enabled = False
        End Sub
    End Class

    ''' <summary>
    ''' Event type of BalloonTool.DeActivate, the event raised on a click in the balloon.
    ''' </summary>
    Public Delegate Sub DeActivateEventHandler()

End Class
