Imports System.ComponentModel

Namespace Components.Toolbar

    Public Enum DraderelBarItemStyle
        Normal
        Separator
    End Enum

    ''' <summary>The child items of a bar item, bar or context menu (shared by reference when assigned).</summary>
    Public Class DraderelBarItemCollection
        Inherits ArrayList
    End Class

    ''' <summary>
    ''' One menu entry of the menu bar, a context menu or a sub-menu. It holds its state only; the
    ''' visible Windows menu items are built from it each time a menu opens (BuildMenuItems), so one
    ''' item (the separators) may stand in several menus at once.
    ''' </summary>
    <DesignTimeVisible(False), ToolboxItem(False)> _
    Public Class DraderelBarItem
        Inherits Component

        Public Event Click(ByVal sender As Object, ByVal e As EventArgs)
        Public Event DropDown(ByVal sender As Object, ByVal e As EventArgs)

        Private xItems As New DraderelBarItemCollection
        Private xCaption As String = ""
        Public Property Caption() As String
            Get
                Return xCaption
            End Get
            Set(ByVal Value As String)
                xCaption = Value
            End Set
        End Property
        Public Image As System.Drawing.Image
        Public Enabled As Boolean = True
        Public Checked As Boolean
        Public Visible As Boolean = True
        Public Tag As Object
        Public Shortcut As Keys = Keys.None
        Public [Default] As Boolean
        Public Style As DraderelBarItemStyle = DraderelBarItemStyle.Normal

        Public Sub New()
        End Sub

        Public Sub New(ByVal Style As DraderelBarItemStyle)
            Me.Style = Style
            If Style = DraderelBarItemStyle.Separator Then Caption = "-"
        End Sub

        Public Sub New(ByVal Caption As String)
            Me.Caption = Caption
            If Caption = "-" Then Style = DraderelBarItemStyle.Separator
        End Sub

        Public Sub New(ByVal Caption As String, ByVal Image As System.Drawing.Image)
            Me.New(Caption)
            Me.Image = Image
        End Sub

        Public Sub New(ByVal Caption As String, ByVal Image As System.Drawing.Image, ByVal ClickHandler As EventHandler, ByVal Shortcut As Keys)
            Me.New(Caption, Image)
            Me.Shortcut = Shortcut
            If Not ClickHandler Is Nothing Then AddHandler Click, AddressOf ClickHandler.Invoke
        End Sub

        Public Sub New(ByVal Caption As String, ByVal Image As System.Drawing.Image, ByVal ClickHandler As EventHandler, ByVal Shortcut As Keys, ByVal [Default] As Boolean)
            Me.New(Caption, Image, ClickHandler, Shortcut)
            Me.Default = [Default]
        End Sub

        Public Property Items() As DraderelBarItemCollection
            Get
                Return xItems
            End Get
            Set(ByVal Value As DraderelBarItemCollection)
                xItems = Value
            End Set
        End Property

        Public Sub PerformClick()
            If Enabled Then RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Public Sub PerformDropDown()
            RaiseEvent DropDown(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The shortcut of this item or of one below it, clicked; True when one matched.</summary>
        Friend Shared Function ProcessShortcut(ByVal Items As IList, ByVal KeyData As Keys) As Boolean
            For Each Item As DraderelBarItem In Items
                If Item.Visible AndAlso Item.Enabled Then
                    If Item.Shortcut <> Keys.None AndAlso Item.Shortcut = KeyData Then
                        Item.PerformClick()
                        Return True
                    End If
                    If Item.Items.Count > 0 AndAlso ProcessShortcut(Item.Items, KeyData) Then Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>The Windows menu item showing this item (with its sub-menu).</summary>
        Public Function CreateMenuItem() As MenuItem
            Dim mnu As New MenuItem(IIf(Style = DraderelBarItemStyle.Separator, "-", Caption))
            mnu.Enabled = Enabled
            mnu.Checked = Checked
            mnu.Visible = Visible
            mnu.DefaultItem = [Default]
            If Shortcut <> Keys.None Then
                Try
                    mnu.Shortcut = CType(Shortcut, System.Windows.Forms.Shortcut)
                Catch
                End Try
            End If
            AddHandler mnu.Click, AddressOf OnMenuItemClick
            If Items.Count > 0 Then
                BuildMenuItems(mnu.MenuItems, Items)
                AddHandler mnu.Popup, AddressOf OnMenuItemPopup
            End If
            Return mnu
        End Function

        Private Sub OnMenuItemClick(ByVal sender As Object, ByVal e As EventArgs)
            PerformClick()
        End Sub

        Private Sub OnMenuItemPopup(ByVal sender As Object, ByVal e As EventArgs)
            PerformDropDown()
            BuildMenuItems(CType(sender, MenuItem).MenuItems, Items)
        End Sub

        Friend Shared Sub BuildMenuItems(ByVal Target As Menu.MenuItemCollection, ByVal Items As IList)
            Target.Clear()
            For Each Item As DraderelBarItem In Items
                Target.Add(Item.CreateMenuItem())
            Next
        End Sub

    End Class

    ''' <summary>A context menu whose entries are DraderelBarItems, rebuilt at each Popup.</summary>
    Public Class DraderelBarContextMenu
        Inherits ContextMenu

        Private xItems As New DraderelBarItemCollection

        Public Property Items() As DraderelBarItemCollection
            Get
                Return xItems
            End Get
            Set(ByVal Value As DraderelBarItemCollection)
                xItems = Value
            End Set
        End Property

        Protected Overrides Sub OnPopup(ByVal e As EventArgs)
            MyBase.OnPopup(e)
            DraderelBarItem.BuildMenuItems(MenuItems, xItems)
        End Sub
    End Class

    ''' <summary>A classic menu item whose sub-menu is a (settable) list of DraderelBarItems.</summary>
    Public Class MyMenuItem
        Inherits MenuItem

        Private xItems As New DraderelBarItemCollection

        Public Property Items() As DraderelBarItemCollection
            Get
                Return xItems
            End Get
            Set(ByVal Value As DraderelBarItemCollection)
                xItems = Value
                DraderelBarItem.BuildMenuItems(MenuItems, xItems)
            End Set
        End Property

        Protected Overrides Sub OnPopup(ByVal e As EventArgs)
            MyBase.OnPopup(e)
            DraderelBarItem.BuildMenuItems(MenuItems, xItems)
        End Sub
    End Class

    ''' <summary>
    ''' The menu bar band: shows the captions of its top-level items; a click raises the item's
    ''' DropDown and opens its items as a menu below the caption.
    ''' </summary>
    Public Class DraderelBar
        Inherits Control

        Private xItems As New DraderelBarItemCollection
        Private xHot As Integer = -1

        Public Sub New()
            Me.Height = 22
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Items() As DraderelBarItemCollection
            Get
                Return xItems
            End Get
            Set(ByVal Value As DraderelBarItemCollection)
                xItems = Value
                Invalidate()
            End Set
        End Property

        Private Function CaptionBounds() As ArrayList
            Dim list As New ArrayList
            Dim x As Integer = 4
            Dim g As Graphics = Me.CreateGraphics()
            For Each Item As DraderelBarItem In xItems
                If Item.Visible Then
                    Dim w As Integer = CInt(g.MeasureString(Item.Caption.Replace("&", ""), Me.Font).Width) + 12
                    list.Add(New Object() {Item, New Rectangle(x, 1, w, Me.Height - 2)})
                    x += w
                End If
            Next
            g.Dispose()
            Return list
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(Me.BackColor)
            Dim i As Integer
            For Each entry As Object() In CaptionBounds()
                Dim r As Rectangle = CType(entry(1), Rectangle)
                Dim Item As DraderelBarItem = CType(entry(0), DraderelBarItem)
                If i = xHot Then e.Graphics.FillRectangle(SystemBrushes.Highlight, r)
                Dim sf As New StringFormat
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                sf.HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show
                e.Graphics.DrawString(Item.Caption, Me.Font, IIf(i = xHot, SystemBrushes.HighlightText, IIf(Item.Enabled, SystemBrushes.ControlText, SystemBrushes.GrayText)), RectangleF.op_Implicit(r), sf)
                i += 1
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim i As Integer, hot As Integer = -1
            For Each entry As Object() In CaptionBounds()
                If CType(entry(1), Rectangle).Contains(e.X, e.Y) Then hot = i
                i += 1
            Next
            If hot <> xHot Then xHot = hot : Invalidate()
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            xHot = -1
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For Each entry As Object() In CaptionBounds()
                Dim r As Rectangle = CType(entry(1), Rectangle)
                If r.Contains(e.X, e.Y) Then
                    Dim Item As DraderelBarItem = CType(entry(0), DraderelBarItem)
                    If Not Item.Enabled Then Return
                    Item.PerformDropDown()
                    If Item.Items.Count = 0 Then
                        Item.PerformClick()
                    Else
                        Dim mnu As New ContextMenu
                        DraderelBarItem.BuildMenuItems(mnu.MenuItems, Item.Items)
                        mnu.Show(Me, New Point(r.Left, r.Bottom))
                    End If
                    Return
                End If
            Next
        End Sub
    End Class

    ''' <summary>The list of bands (menu bar, toolbar) of a SystemBar.</summary>
    Public Class SystemBarBandCollection
        Inherits CollectionBase

        Private xOwner As SystemBar

        Friend Sub New(ByVal Owner As SystemBar)
            xOwner = Owner
        End Sub

        Public Function Add(ByVal Band As Control) As Integer
            Dim i As Integer = List.Add(Band)
            xOwner.Controls.Add(Band)
            AddHandler Band.SizeChanged, AddressOf xOwner.OnBandSizeChanged
            xOwner.ArrangeBands()
            Return i
        End Function

        Public Sub Remove(ByVal Band As Control)
            If List.Contains(Band) Then
                List.Remove(Band)
                xOwner.Controls.Remove(Band)
                RemoveHandler Band.SizeChanged, AddressOf xOwner.OnBandSizeChanged
                xOwner.ArrangeBands()
            End If
        End Sub

        Public Function IndexOf(ByVal Band As Control) As Integer
            Return List.IndexOf(Band)
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Control
            Get
                Return CType(List(Index), Control)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The strip at the top of the main window holding the bands one under the other, and the
    ''' keyboard shortcuts of the menu bar items while its form is active.
    ''' </summary>
    Public Class SystemBar
        Inherits Control

        Private xBands As SystemBarBandCollection
        Private xForm As Form
        Private xArranging As Boolean

        Public Sub New()
            xBands = New SystemBarBandCollection(Me)
            Me.Dock = DockStyle.Top
            Me.Height = 0
        End Sub

        Public ReadOnly Property Bands() As SystemBarBandCollection
            Get
                Return xBands
            End Get
        End Property

        ''' <summary>A band that changes its height (a tool bar laying out its buttons) moves the ones below it.</summary>
        Friend Sub OnBandSizeChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not xArranging Then ArrangeBands()
        End Sub

        Friend Sub ArrangeBands()
            If xArranging Then Return
            xArranging = True
            Dim y As Integer = 0
            For Each Band As Control In xBands
                Band.Dock = DockStyle.None
                Band.Visible = True
                ' A band never gets narrower than it is here: a tool bar squeezed to no width wraps
                ' its buttons one under the other and grows tall.
                Band.SetBounds(0, y, Math.Max(Me.Width, Band.Width), Band.Height)
                Band.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
                y += Band.Height
            Next
            Me.Height = y
            xArranging = False
            If Not Me.Parent Is Nothing Then Me.Parent.PerformLayout()
        End Sub

        ''' <summary>The strip is always as high as its bands (the form's scaling and docking do not stretch it).</summary>
        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            Dim BandsHeight As Integer = 0
            For Each Band As Control In xBands
                BandsHeight += Band.Height
            Next
            MyBase.SetBoundsCore(x, y, width, BandsHeight, specified)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            For Each Band As Control In xBands
                Band.Width = Me.Width
            Next
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If Not xForm Is Nothing Then RemoveHandler xForm.KeyDown, AddressOf OnFormKeyDown
            xForm = Me.FindForm()
            If Not xForm Is Nothing Then
                xForm.KeyPreview = True
                AddHandler xForm.KeyDown, AddressOf OnFormKeyDown
            End If
            ArrangeBands()
        End Sub

        Private Sub OnFormKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            For Each Band As Control In xBands
                If TypeOf Band Is DraderelBar AndAlso DraderelBarItem.ProcessShortcut(CType(Band, DraderelBar).Items, e.KeyData) Then
                    e.Handled = True
                    Return
                End If
            Next
        End Sub
    End Class

End Namespace
