Namespace DataTrack.Components
  <Serializable()> _
  Public Class ExceptionItem
    Public Exception_Message As String
    Public Exception_DateTime As DateTime
    Public Exception_Source As String
    Public Exception_StackTrace As String
    ''' <summary>
    ''' Every new item starts as not uploaded; the flag carries no logic of its own here.
    ''' </summary>
    Public Exception_Uploaded As Boolean = False
  End Class


End Namespace
