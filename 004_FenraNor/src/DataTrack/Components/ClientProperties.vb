Namespace DataTrack.Components
  <Serializable()> _
  Public Class ClientProperties
    Public Client_CompanyName As String
    Public Client_Name As String
    ''' <summary>
    ''' Filled from the running machine's OS version (major.minor.build.revision) when an instance
    ''' is built. A deserialized value then overwrites it, so a loaded object keeps the sender's
    ''' version.
    ''' </summary>
    Public Client_OperatingSystem As String = Environment.OSVersion.Version.ToString
    Public Client_GUID As String
    Public Client_Description As String
    Public Client_Phone1 As String
    Public Client_Phone2 As String
    Public Client_Street1 As String
    Public Client_City As String
    Public Client_State As String
    Public Client_Zip As String
    Public Client_Country As String
    Public Client_EnableClientNotification As Boolean
  End Class

End Namespace
