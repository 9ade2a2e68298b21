Namespace DataTrack.Components

  ''' <summary>
  ''' The XmlInclude attributes tell XmlSerializer which concrete types may appear in the untyped
  ''' Archive_Data list. A type stored there without an entry here cannot be serialized.
  ''' </summary>
  <Serializable(), _
  Xml.Serialization.XmlInclude(GetType(Notification)), _
  Xml.Serialization.XmlInclude(GetType(LogEntry)), _
  Xml.Serialization.XmlInclude(GetType(User)), _
  Xml.Serialization.XmlInclude(GetType(ExceptionItem)), _
  Xml.Serialization.XmlInclude(GetType(ShadowCopyGroup)), _
  Xml.Serialization.XmlInclude(GetType(WorkOrder)), _
  Xml.Serialization.XmlInclude(GetType(ShadowCopy))> _
  Public Class Archive
    Public Archive_Type As TheArchiveType = TheArchiveType.Archive_WorkOrder
    Public Archive_Description As String
    Public Archive_Password As String
    ''' <summary>
    ''' Holds the archived objects, which can be of mixed types.
    ''' </summary>
    Public Archive_Data As New ArrayList
    ''' <summary>
    ''' Both dates are stored as strings rather than Date, so their format is whatever the writer
    ''' used.
    ''' </summary>
    Public Archive_DateModified As String
    Public Archive_DateCreated As String
  End Class


End Namespace
