Imports System
Imports System.Xml.Serialization

Namespace DataTrack.Components
  <Serializable()> _
  Public Class LogEntry
    Public Operation As String
    Public User As String
    Public DateTime As Date
    Public FilePath As String
  End Class
  ''' <summary>
  ''' Collection of log entries
  ''' </summary>
  <Serializable(), XmlInclude(GetType(LogEntry))> _
  Public Class Log
    ''' <summary>
    ''' Untyped list of LogEntry objects. The XmlInclude on the class lets XmlSerializer write and
    ''' read them.
    ''' </summary>
    Public LogEntries As New ArrayList
  End Class
End Namespace
