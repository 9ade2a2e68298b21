' Draws a ListBox whose rows the control paints itself, with a variable height for each row. Each
' row shows the optional shared Image at its left and its text starting at x+23. The text is split
' at '|', so the first piece is drawn in bold and, when EnableSubText is on, the second piece is
' drawn beneath it in gray. OnMeasureItem gives rows 25 or 38 pixels to match the mode, and
' OnDrawItem outlines each row at the same height. EnableAdvancedObject switches the text source
' from each item's ToString to DraderelListBoxItem.Text and turns EnableSubText on or off with it.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel.Design

<System.ComponentModel.ToolboxItem(True)> _
Public Class DraderelListBox
    Inherits System.Windows.Forms.ListBox
    ''' <summary>
    ''' One image shared by every row, drawn at (5,5) inside each row's bounds; Nothing means no
    ''' image is drawn.
    ''' </summary>
    Private xImage As Image
    Private xEnableSubText As Boolean = False
    Private xEnabledAdvancedObject As Boolean = False

    Public Sub New()
        MyBase.New()
        ' OwnerDrawVariable makes the ListBox call OnMeasureItem for each item's height and
        ' OnDrawItem to paint it, instead of drawing the text itself.
        Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
    End Sub

    ''' <summary>
    ''' Gets or Sets the image displayed next to each item
    ''' </summary>
    Public Property Image() As Image
        Get
            Return xImage
        End Get
        Set(ByVal Value As Image)
            xImage = Value
            ' Refresh repaints the whole control, so every row shows the new image at once.
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the EnableAdvancedObject to true or false, when setting this property, also enables or disables the EnableSubText property
    ''' </summary>
    Public Property EnableAdvancedObject() As Boolean
        Get
            Return xEnabledAdvancedObject
        End Get
        Set(ByVal value As Boolean)
            Me.xEnabledAdvancedObject = value
            ' Because this also sets EnableSubText, turning advanced mode off drops the subtext
            ' line too; to get subtext with plain items, set EnableSubText after this property.
            Me.EnableSubText = value
            ' Each existing row is refreshed so it is redrawn under the new mode; with no items
            ' the loop runs zero times.
            For i As Integer = 0 To Items.Count - 1
                Me.RefreshItem(i)
            Next
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets EnableSubText true or false
    ''' </summary>
    Public Property EnableSubText() As Boolean
        Get
            Return Me.xEnableSubText
        End Get
        Set(ByVal value As Boolean)
            Me.xEnableSubText = value
            ' The same per-row refresh as in EnableAdvancedObject; that setter calls this one, so
            ' rows are refreshed twice when advanced mode changes.
            For i As Integer = 0 To Items.Count - 1
                Me.RefreshItem(i)
            Next

        End Set
    End Property
    Protected Overrides Sub RefreshItem(ByVal index As Integer)
        MyBase.RefreshItem(index)
    End Sub
    Protected Overrides Sub SetItemsCore(ByVal items As System.Collections.IList)
        MyBase.SetItemsCore(items)


    End Sub
    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' Nothing is painted while the list is empty; when there are items, a negative e.Index
        ' gets only the background and focus rectangle.
        If Me.Items.Count > 0 Then

            Dim xForeColor As Brush
            Dim xSubBrush As Brush
            If e.Index >= 0 Then
                Try
                    e.DrawBackground()
                    e.DrawFocusRectangle()

                    '***********Drawing item*************
                    Select Case Me.EnableSubText
                        Case True
                            ' The 38 and 25 outline heights match what OnMeasureItem assigns, so
                            ' the border frames the whole row.
                            e.Graphics.DrawRectangle(System.Drawing.SystemPens.Control, e.Bounds.X, e.Bounds.Y, e.Bounds.Width, 38)

                        Case False
                            e.Graphics.DrawRectangle(System.Drawing.SystemPens.Control, e.Bounds.X, e.Bounds.Y, e.Bounds.Width, 25)
                    End Select

                    If Me.Image IsNot Nothing Then

                        e.Graphics.DrawImage(Me.Image, New Point(e.Bounds.X + 5, e.Bounds.Y + 5))


                    End If


                    ' This is a bitwise test of the Selected flag, and a nonzero result converts
                    ' to True; selected rows use white for both lines so they stay readable on the
                    ' highlight background.
                    If e.State And DrawItemState.Selected Then
                        xForeColor = Brushes.White
                        xSubBrush = Brushes.White
                    Else
                        xForeColor = Brushes.Black
                        xSubBrush = Brushes.Gray
                    End If

                    Select Case Me.EnableSubText

                        Case True

                            Dim xText As String
                            Dim str As String
                            Dim sItems() As String
                            Dim sText As String
                            Dim sText2 As String

                            Select Case Me.EnableAdvancedObject
                                Case True
                                    ' In advanced mode every item must be a DraderelListBoxItem.
                                    ' Any other type throws here, and the Catch below leaves that
                                    ' row with only its background.
                                    xText = CType(Items(e.Index), DraderelListBoxItem).Text
                                Case False
                                    xText = Items(e.Index).ToString
                            End Select
                            str = xText
                            ' Split cuts at every '|' and only the first two pieces are used, so
                            ' 'Pump repair|Room 4|x' draws 'Pump repair' in bold at y+6 and 'Room
                            ' 4' in gray at y+21, and 'x' is never shown.
                            sItems = str.Split("|")

                            If Not sItems Is Nothing Then
                                If sItems.Length > 1 Then
                                    sText = sItems(0)
                                    sText2 = sItems(1)
                                Else
                                    sText = sItems(0)
                                End If
                                ' Both fonts are created for each row and disposed by Using once
                                ' that row is drawn.
                                Using xBoldFont As New Font("Tahoma", 8, FontStyle.Bold), xRegularFont As New Font("Tahoma", 8, FontStyle.Regular)
                                    e.Graphics.DrawString(sText, xBoldFont, xForeColor, e.Bounds.X + 23, e.Bounds.Y + 6)
                                    e.Graphics.DrawString(sText2, xRegularFont, xSubBrush, e.Bounds.X + 23, e.Bounds.Y + 21)
                                End Using


                            End If


                        Case False
                            Dim xLBText As String
                            Select Case Me.EnableAdvancedObject

                                Case True
                                    xLBText = CType(Items(e.Index), DraderelListBoxItem).Text
                                Case False
                                    xLBText = Items(e.Index).ToString
                            End Select
                            ' Without subtext, only the part before the first '|' is drawn, so
                            ' 'A|B' shows just 'A' in bold; text with no '|' is drawn whole.
                            If xLBText.IndexOf("|") = -1 Then
                                Using xBoldFont As New Font("Tahoma", 8, FontStyle.Bold)
                                    e.Graphics.DrawString(xLBText, xBoldFont, xForeColor, e.Bounds.X + 23, e.Bounds.Y + 6)
                                End Using

                            Else
                                Dim sText() As String = xLBText.Split("|")
                                Using xBoldFont As New Font("Tahoma", 8, FontStyle.Bold)
                                    e.Graphics.DrawString(sText(0), xBoldFont, xForeColor, e.Bounds.X + 23, e.Bounds.Y + 6)
                                End Using
                            End If
                    End Select
                Catch ex As Exception
                    If e.Index < 0 Then
                        e.DrawBackground()
                        e.DrawFocusRectangle()
                        Exit Sub
                    End If

                End Try

            Else
                e.DrawBackground()
                e.DrawFocusRectangle()
            End If
        End If

    End Sub
    Protected Overrides Sub OnMeasureItem(ByVal e As System.Windows.Forms.MeasureItemEventArgs)
        ' These heights must stay equal to the outline heights in OnDrawItem, and the second text
        ' line at y+21 needs the taller 38-pixel row.
        Select Case Me.EnableSubText
            Case False
                e.ItemHeight = 25
            Case True
                e.ItemHeight = 38
        End Select
    End Sub

End Class
