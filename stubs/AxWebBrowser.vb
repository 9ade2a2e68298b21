' Stand-in for the Windows web-browser ActiveX control (AxSHDocVw.AxWebBrowser, shdocvw.dll) that the
' Help Center hosts. That control exists only on Windows. This one shows the text of a local HTML
' page (title, paragraphs, table cells, links), follows the page's links, keeps Back/Forward history
' and raises NavigateComplete2 after each navigation. It is no renderer: styles, fonts and pictures
' are not drawn. Only the members the Help Center calls are here.
Imports System.Text.RegularExpressions

Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public pDisp As Object
        Public uRL As Object

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Delegate Sub DWebBrowserEvents2_NavigateComplete2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)

    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler

        Private WithEvents lblPage As New LinkLabel
        Private History As New ArrayList
        Private Position As Integer = -1
        Private xLocationName As String = ""
        Private xShownHtml As String
        Private xText As String = ""
        Private xLinks As New ArrayList

        Public Sub New()
            MyBase.New()
            Me.AutoScroll = True
            Me.BackColor = Color.White
            lblPage.AutoSize = False
            lblPage.Location = New Point(8, 8)
            lblPage.Font = New Font("Tahoma", 9)
            lblPage.LinkBehavior = LinkBehavior.HoverUnderline
            Me.Controls.Add(lblPage)
        End Sub

        Public Property OcxState() As AxHost.State
            Get
                Return Nothing
            End Get
            Set(ByVal Value As AxHost.State)
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>The page's title, as the Windows control reports it; the file name when it has none.</summary>
        Public ReadOnly Property LocationName() As String
            Get
                Return xLocationName
            End Get
        End Property

        Private ReadOnly Property LocationURL() As String
            Get
                If Position < 0 Then Return ""
                Return CStr(History(Position))
            End Get
        End Property

        ''' <summary>Opens a page; the page already shown is only reloaded, not added to the history again.</summary>
        Public Sub Navigate2(ByVal URL As String)
            If Position >= 0 AndAlso String.Compare(URL, LocationURL, True) = 0 Then
                Display(True)
                Return
            End If
            Do While History.Count > Position + 1
                History.RemoveAt(History.Count - 1)
            Loop
            History.Add(URL)
            Position = History.Count - 1
            Display(True)
        End Sub

        Public Sub GoBack()
            If Position <= 0 Then Throw New InvalidOperationException("No page to go back to.")
            Position -= 1
            Display(True)
        End Sub

        Public Sub GoForward()
            If Position >= History.Count - 1 Then Throw New InvalidOperationException("No page to go forward to.")
            Position += 1
            Display(True)
        End Sub

        ''' <summary>Reads the page again; redraws only when it changed (the Help Center calls this on every paint).</summary>
        Public Sub Refresh2()
            If Position >= 0 Then Display(False)
        End Sub

        Private Sub Display(ByVal Navigated As Boolean)
            Dim Path As String = LocationURL
            Dim Html As String
            Try
                Html = IO.File.ReadAllText(Path)
            Catch ex As Exception
                Html = "<title>Page not found</title>The page cannot be displayed: " & ex.Message
            End Try
            If Navigated OrElse Html <> xShownHtml Then
                xShownHtml = Html
                Dim Title As Match = Regex.Match(Html, "<title>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If Title.Success Then
                    xLocationName = Net.WebUtility.HtmlDecode(Title.Groups(1).Value.Trim)
                Else
                    xLocationName = Path.Substring(Path.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
                    If xLocationName.LastIndexOf(".") > 0 Then xLocationName = xLocationName.Substring(0, xLocationName.LastIndexOf("."))
                End If
                ShowText(Html)
            End If
            If Navigated Then RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event(Nothing, Path))
        End Sub

        ' Turns the page into plain text with one link area for each anchor. A link's words are
        ' joined by no-break spaces so that the wrapping keeps them on one line.
        Private Sub ShowText(ByVal Html As String)
            Html = Regex.Replace(Html, "<(head|script|style)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Html = Regex.Replace(Html, "\s+", " ")
            Html = Regex.Replace(Html, "<(br|p|/p|tr|/tr|hr|h\d|/h\d|li|div|/div|/table)\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            Dim Text As New System.Text.StringBuilder
            xLinks.Clear()
            For Each Piece As String In Regex.Split(Html, "(<a\s[^>]*>.*?</a>)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                Dim Anchor As Match = Regex.Match(Piece, "^<a\s[^>]*href\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]*))[^>]*>(.*)</a>$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If Anchor.Success Then
                    Dim Caption As String = PlainText(Anchor.Groups(4).Value).Trim.Replace(" ", ChrW(160))
                    xLinks.Add(New Object() {Caption, Anchor.Groups(1).Value & Anchor.Groups(2).Value & Anchor.Groups(3).Value})
                    Text.Append(Caption)
                Else
                    Text.Append(PlainText(Piece))
                End If
            Next
            xText = Regex.Replace(Text.ToString, " *\n[ \n]*", vbLf & vbLf).Trim
            LayoutPage()
        End Sub

        Private Function PlainText(ByVal Html As String) As String
            Return Net.WebUtility.HtmlDecode(Regex.Replace(Html, "<[^>]*>", ""))
        End Function

        ' Wraps the text to the control's width and places the links in it, in order.
        Private Sub LayoutPage()
            Dim Width As Integer = Math.Max(Me.ClientSize.Width - 24, 50)
            Dim Lines As New System.Text.StringBuilder
            For Each Paragraph As String In xText.Split(CChar(vbLf))
                Dim Line As String = ""
                For Each Word As String In Paragraph.Split(" "c)
                    If Line.Length > 0 AndAlso TextRenderer.MeasureText(Line & " " & Word, lblPage.Font).Width > Width Then
                        Lines.Append(Line).Append(vbCrLf)
                        Line = Word
                    ElseIf Line.Length > 0 Then
                        Line &= " " & Word
                    Else
                        Line = Word
                    End If
                Next
                Lines.Append(Line).Append(vbCrLf)
            Next
            lblPage.Links.Clear()
            lblPage.Text = Lines.ToString
            Dim From As Integer = 0
            For Each Link As Object() In xLinks
                Dim At As Integer = lblPage.Text.IndexOf(CStr(Link(0)), From)
                If CStr(Link(0)).Length > 0 AndAlso At >= 0 Then
                    lblPage.Links.Add(At, CStr(Link(0)).Length, Link(1))
                    From = At + CStr(Link(0)).Length
                End If
            Next
            lblPage.Size = New Size(Width, TextRenderer.MeasureText(lblPage.Text, lblPage.Font).Height + 20)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            If Not lblPage Is Nothing Then LayoutPage()
        End Sub

        ' A link is taken relative to the current page's folder, as the Windows control does.
        Private Sub lblPage_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblPage.LinkClicked
            Dim Target As String = Uri.UnescapeDataString(CStr(e.Link.LinkData))
            If Target.StartsWith("#") OrElse Target.Length = 0 Then Return
            If Target.Contains("://") OrElse Target.StartsWith("mailto:") Then
                Process.Start(Target)
                Return
            End If
            Dim Folder As String = LocationURL.Substring(0, Math.Max(LocationURL.LastIndexOfAny(New Char() {"\"c, "/"c}), 0))
            Navigate2(Folder & "\" & Target.Replace("/", "\"))
        End Sub
    End Class
End Namespace
