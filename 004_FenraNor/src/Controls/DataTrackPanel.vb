Imports FenraNor.ColorScheme.modColorScheme

''' <summary>
''' Task panel under a ctrlPanelHeader. MaximumSize and MinimumSize are the expanded and collapsed
''' heights in pixels (the designers assign Integers; 32 is the height of the header). Animate slides
''' the panel between them unless MinimizationMode is Manipulated (the owner sizes the panel itself),
''' raising PanelResizing at each step so the owner can move the panels below. While collapsed,
''' MinimizationMode reads Minimized. AutoPaintBorder paints the one-pixel border (the DockPadding)
''' in the scheme's main colour.
''' </summary>
Public Class DataTrackPanel
    Inherits System.Windows.Forms.Panel

    Public Event PanelResizing()

    Private xAutoPaintBorder As Boolean = False
    Private xMaximumSize As Integer = 0
    Private xMinimumSize As Integer = 0
    Private xMode As TheMinimizationMode = TheMinimizationMode.Maximized
    Private xMinimized As Boolean = False

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property AutoPaintBorder() As Boolean
        Get
            Return xAutoPaintBorder
        End Get
        Set(ByVal Value As Boolean)
            xAutoPaintBorder = Value
            Me.Invalidate()
        End Set
    End Property

    Public Shadows Property MaximumSize() As Integer
        Get
            Return xMaximumSize
        End Get
        Set(ByVal Value As Integer)
            xMaximumSize = Value
        End Set
    End Property

    Public Shadows Property MinimumSize() As Integer
        Get
            Return xMinimumSize
        End Get
        Set(ByVal Value As Integer)
            xMinimumSize = Value
        End Set
    End Property

    Public Property MinimizationMode() As TheMinimizationMode
        Get
            If xMinimized Then Return TheMinimizationMode.Minimized
            Return xMode
        End Get
        Set(ByVal Value As TheMinimizationMode)
            xMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Collapses an expanded panel to MinimumSize, or expands a collapsed one to MaximumSize, in
    ''' eight steps.
    ''' </summary>
    Public Sub Animate()
        If xMode = TheMinimizationMode.Manipulated Then Return
        Dim Target As Integer = xMinimumSize
        If xMinimized Then Target = xMaximumSize
        xMinimized = Not xMinimized
        Dim Start As Integer = Me.Height
        For i As Integer = 1 To 8
            Me.Height = Start + (Target - Start) * i \ 8
            RaiseEvent PanelResizing()
            Me.Update()
            If Not Me.Parent Is Nothing Then Me.Parent.Update()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        If xAutoPaintBorder Then
            e.Graphics.DrawRectangle(New Pen(Color_MainColor), 0, 0, Me.Width - 1, Me.Height - 1)
        End If
    End Sub
End Class
