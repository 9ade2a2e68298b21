Namespace DataTrack.Components
  ''' <summary>
  ''' Every right defaults to True and User to an empty string, so a new entry grants everything
  ''' until fields are cleared.
  ''' </summary>
  <Serializable()> _
  Public Class FolderPermissionEntry
    Public User As String = ""
    Public Read As Boolean = True
    Public Write As Boolean = True
    Public Modify As Boolean = True
    Public Delete As Boolean = True
    Public ListContents As Boolean = True
  End Class
End Namespace
