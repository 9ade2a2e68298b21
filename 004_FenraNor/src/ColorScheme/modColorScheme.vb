Imports System.Drawing

Namespace ColorScheme

    ''' <summary>
    ''' The colours every part paints with. DetermineTheme picks the scheme from the system highlight
    ''' colour (the Windows XP blue, silver and olive themes, else Classic) and remembers that colour in
    ''' Color_CurrentARGB, so that a change of theme can be noticed. The defaults are the Classic scheme.
    ''' </summary>
    Public Module modColorScheme

        Private xScheme As TheColorScheme = TheColorScheme.Classic
        Private xCurrentARGB As Integer = SystemColors.Highlight.ToArgb

        Public ReadOnly Property Color_CurrentARGB() As Integer
            Get
                Return xCurrentARGB
            End Get
        End Property

        Public Sub DetermineTheme()
            xCurrentARGB = SystemColors.Highlight.ToArgb
            Select Case Color.FromArgb(xCurrentARGB).ToArgb
                Case Color.FromArgb(49, 106, 197).ToArgb : xScheme = TheColorScheme.Blue
                Case Color.FromArgb(178, 180, 191).ToArgb : xScheme = TheColorScheme.Silver
                Case Color.FromArgb(147, 160, 112).ToArgb : xScheme = TheColorScheme.Olive
                Case Else : xScheme = TheColorScheme.Classic
            End Select
        End Sub

        ' One colour for each scheme, in the order Classic, Blue, Silver, Olive, Ergonomic.
        Private Function Pick(ByVal ParamArray Colors() As Color) As Color
            Return Colors(xScheme)
        End Function

        Public ReadOnly Property Color_MainColor() As Color
            Get
                Return Pick(Color.FromArgb(10, 36, 106), Color.FromArgb(33, 89, 201), Color.FromArgb(124, 124, 148), Color.FromArgb(96, 119, 66), Color.FromArgb(64, 64, 64))
            End Get
        End Property

        Public ReadOnly Property Color_SubColor() As Color
            Get
                Return Pick(Color.FromArgb(166, 202, 240), Color.FromArgb(142, 179, 231), Color.FromArgb(219, 219, 229), Color.FromArgb(204, 217, 173), Color.FromArgb(200, 200, 200))
            End Get
        End Property

        Public ReadOnly Property Color_Gradient() As Color
            Get
                Return Pick(Color.FromArgb(212, 208, 200), Color.FromArgb(214, 223, 247), Color.FromArgb(240, 240, 245), Color.FromArgb(229, 235, 214), Color.FromArgb(235, 235, 235))
            End Get
        End Property

        Public ReadOnly Property Color_TabBackColor() As Color
            Get
                Return Pick(Color.FromArgb(236, 233, 216), Color.FromArgb(239, 243, 255), Color.FromArgb(243, 243, 247), Color.FromArgb(242, 245, 232), Color.FromArgb(245, 245, 245))
            End Get
        End Property

        Public ReadOnly Property Color_MiddlePanel() As Color
            Get
                Return Pick(Color.FromArgb(128, 128, 128), Color.FromArgb(110, 141, 212), Color.FromArgb(165, 165, 185), Color.FromArgb(149, 169, 107), Color.FromArgb(150, 150, 150))
            End Get
        End Property

        Public ReadOnly Property Color_LabelText() As Color
            Get
                Return Pick(Color.FromArgb(10, 36, 106), Color.FromArgb(33, 93, 198), Color.FromArgb(63, 61, 86), Color.FromArgb(86, 102, 45), Color.Black)
            End Get
        End Property

        Public ReadOnly Property Color_BackColor() As Color
            Get
                Return Color.White
            End Get
        End Property

        Public ReadOnly Property Color_FormBackColor() As Color
            Get
                Return Pick(SystemColors.Control, Color.FromArgb(236, 233, 216), Color.FromArgb(224, 223, 227), Color.FromArgb(236, 233, 216), SystemColors.Control)
            End Get
        End Property

        Public ReadOnly Property Color_ListViewColor() As Color
            Get
                Return Pick(Color.FromArgb(247, 247, 247), Color.FromArgb(247, 249, 255), Color.FromArgb(250, 250, 252), Color.FromArgb(250, 251, 245), Color.FromArgb(250, 250, 250))
            End Get
        End Property

    End Module

End Namespace
