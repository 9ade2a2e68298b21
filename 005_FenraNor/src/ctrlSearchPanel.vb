''' <summary>
''' A section of the search pane: a caption bar over its controls. With EnableHeaderClick a click
''' on the caption folds the section to its caption (Minimized) or opens it to MaximumHeight.
''' </summary>
Public Class ctrlSearchPanel
    Inherits System.Windows.Forms.Panel

    Private xCaption As String = ""
    Private xEnableHeaderClick As Boolean = True
    Private xMaximumHeight As Integer = 100
    Private xMinimized As Boolean
    Private Const HeaderHeight As Integer = 20

    Public Sub New()
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        Me.DockPadding.Top = HeaderHeight
    End Sub

    Public Property Caption() As String
        Get
            Return xCaption
        End Get
        Set(ByVal Value As String)
            xCaption = Value
            Invalidate()
        End Set
    End Property

    Public Property EnableHeaderClick() As Boolean
        Get
            Return xEnableHeaderClick
        End Get
        Set(ByVal Value As Boolean)
            xEnableHeaderClick = Value
        End Set
    End Property

    Public Property MaximumHeight() As Integer
        Get
            Return xMaximumHeight
        End Get
        Set(ByVal Value As Integer)
            xMaximumHeight = Value
            If Not xMinimized Then Me.Height = Value
        End Set
    End Property

    Public Property Minimized() As Boolean
        Get
            Return xMinimized
        End Get
        Set(ByVal Value As Boolean)
            xMinimized = Value
            Me.Height = IIf(Value, HeaderHeight, xMaximumHeight)
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim r As New Rectangle(0, 0, Me.Width - 1, HeaderHeight - 2)
        Dim f As New Font(Me.Font, FontStyle.Bold)
        e.Graphics.DrawString(xCaption, f, SystemBrushes.ControlText, 4, 3)
        If xEnableHeaderClick Then
            e.Graphics.DrawString(IIf(xMinimized, "+", "-"), f, SystemBrushes.ControlText, Me.Width - 16, 3)
        End If
        e.Graphics.DrawLine(SystemPens.ControlDark, 2, HeaderHeight - 2, Me.Width - 3, HeaderHeight - 2)
        f.Dispose()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If xEnableHeaderClick AndAlso e.Y < HeaderHeight Then Minimized = Not xMinimized
    End Sub
End Class
