Namespace DataTrack.Components
  <Serializable()> _
Public Class WorkOrderFavorite
    Public WorkOrderID As Integer
    Public WorkOrderCaption As String
  End Class
  ''' <summary>
  ''' Stores a whole Search object under a name, so saving a favorite serializes all of its
  ''' criteria.
  ''' </summary>
  <Serializable()> _
  Public Class SearchFavorite
    Public SearchName As String
    Public Search As Search
  End Class
End Namespace
