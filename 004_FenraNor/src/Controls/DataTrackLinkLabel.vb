''' <summary>
''' The link label of the task panels (Back, Forward, Refresh in the Help Center; Search in the
''' Desktop Client): a LinkLabel whose link colour follows the colour scheme unless the designer
''' sets its own.
''' </summary>
Public Class DataTrackLinkLabel
    Inherits System.Windows.Forms.LinkLabel

    Public Sub New()
        MyBase.New()
        Me.LinkColor = FenraNor.ColorScheme.modColorScheme.Color_MainColor
        Me.LinkBehavior = Windows.Forms.LinkBehavior.HoverUnderline
    End Sub
End Class
