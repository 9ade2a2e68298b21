''' <summary>
''' Pairs display text with an arbitrary tag object; in advanced mode DraderelListBox draws the
''' Text, where a '|' separates the bold line from the gray subtext. The parameterless constructor
''' leaves both Text and Tag as Nothing.
''' </summary>
Public Class DraderelListBoxItem
    Private xText As String
    Private xTag As Object


#Region "Constructors"
    Public Sub New()

    End Sub
    Public Sub New(ByVal Text As String, ByVal Tag As Object)
        xText = Text
        xTag = Tag
    End Sub
#End Region

#Region "Properties"
    Public Property Text() As String
        Get
            Return xText
        End Get
        Set(ByVal Value As String)
            xText = Value
        End Set
    End Property
    Public Property Tag() As Object
        Get
            Return xTag
        End Get
        Set(ByVal Value As Object)
            xTag = Value
        End Set
    End Property
#End Region


End Class
