Imports System.Xml.Serialization

Namespace DataTrack.Components
  ''' <summary>
  ''' XmlInclude(User) lets XmlSerializer handle the three User profile fields below.
  ''' </summary>
  <Serializable(), XmlInclude(GetType(User))> _
  Public Class ServerProperties
    Public xdtEnableLogOn As Boolean
    Public xCompanyName As String
    Public xServerName As String
    Public xServerDescription As String
    Public xServerPhone1 As String
    Public xServerPhone2 As String
    Public xServerFax As String
    Public xServerStreet1 As String
    Public xServerStreet2 As String
    Public xServerCity As String
    Public xServerState As String
    Public xServerZip As String
    Public xServerCountry As String
    Public xServerCompatibility As String = "1.0.0"
    Public Settings_WebClientTCPipPort As Integer = 1982
    Public Settings_WebClientUserChangePassword As Boolean = True
    Public Settings_WebClientUserChangeContactInformation As Boolean = True
    Public Settings_WebClientUserViewResolution As Boolean = True
    ''' <summary>
    ''' Each profile starts as a fresh User whose restriction fields are all True, so until
    ''' configured every profile allows everything.
    ''' </summary>
    Public Profiles_Administrator As New User
    Public Profiles_Requester As New User
    Public Profiles_Technician As New User
    Public Settings_ClientEnableDefaultCompletionFolder As Boolean = False
    Public Settings_ClientEnableClientNotification As Boolean = True
    Public Settings_ClientImportSettings As Boolean = False
    ''' <summary>
    ''' Matches the default folder used by User_DefaultFolder and Search_Folder.
    ''' </summary>
    Public Settings_ClientDefaultCompletionFolder As String = "\Work Orders"
  End Class
End Namespace
