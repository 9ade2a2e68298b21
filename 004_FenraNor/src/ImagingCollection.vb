''' <summary>
''' Keeps a typed list of ImageContainer items in CollectionBase's inner List, along with the
''' ImagingComponent that owns it, which is passed in when the collection is created.
''' </summary>
Public Class ImagingCollection
    Inherits CollectionBase

    Private Parent As ImagingComponent

    Friend Sub New(Control As ImagingComponent)
        Parent = Control
    End Sub

    Overloads Default ReadOnly Property Item(Index As Integer) As Components.ImageContainer
        Get
            ' An index outside 0 to Count-1 makes List throw rather than return Nothing.
            Return CType(List(Index), Components.ImageContainer)
        End Get
    End Property

    Overloads Function Contains(ImageContainer As Components.ImageContainer) As Boolean
        Return List.Contains(ImageContainer)
    End Function

    Overloads Function Add(ImageContainer As Components.ImageContainer) As Integer
        Return List.Add(ImageContainer)
    End Function

    Overloads Sub Remove(ImageContainer As Components.ImageContainer)
        List.Remove(ImageContainer)
    End Sub

    Function IndexOf(ImageContainer As Components.ImageContainer) As Integer
        ' Checks Contains first so an absent container returns -1 without searching further.
        If Contains(ImageContainer) = True Then
            Return List.IndexOf(ImageContainer)
        Else
            Return -1
        End If
    End Function
End Class
