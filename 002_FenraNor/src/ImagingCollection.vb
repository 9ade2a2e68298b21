Imports FenraNor.Components

''' <summary>
''' Typed list of ImageContainer items built on CollectionBase's inner List; it keeps a reference to
''' its owning ImagingComponent, and only code in the same assembly can create one.
''' </summary>
Public Class ImagingCollection
    Inherits CollectionBase

#Region "Private Member Variables"
    ''' <summary>
    ''' The owning component, set once by the constructor; nothing else in this class reads it.
    ''' </summary>
    Private Parent As ImagingComponent
#End Region

#Region "Constructors"
    Friend Sub New(ByVal Control As ImagingComponent)
        Parent = Control
    End Sub

#End Region

#Region "Properties"

    Default Public ReadOnly Property Item(ByVal Index As Integer) As ImageContainer
        Get
            ' Casts the stored object back to ImageContainer; an Index outside 0 to Count-1 throws
            ' from the underlying list.
            Return CType(List.Item(Index), ImageContainer)
        End Get
    End Property
#End Region

#Region "Methods"
    Public Function Contains(ByVal ImageContainer As ImageContainer) As Boolean
        Return List.Contains(ImageContainer)
    End Function
    ''' <summary>
    ''' Returns the zero-based position of the new item, which equals the Count before the add.
    ''' </summary>
    Public Function Add(ByVal ImageContainer As ImageContainer) As Integer
        Return List.Add(ImageContainer)
    End Function

    Public Sub Remove(ByVal ImageContainer As ImageContainer)
        List.Remove(ImageContainer)
    End Sub

    Public Function IndexOf(ByVal ImageContainer As ImageContainer) As Integer
        ' A missing item yields -1 here, the same value the inner list's IndexOf gives for it.
        If Contains(ImageContainer) Then
            Return List.IndexOf(ImageContainer)
        End If
        Return -1
    End Function

#End Region


End Class
