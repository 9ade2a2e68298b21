Imports System.Xml.Serialization

Namespace DataTrack.Components
''' <summary>
''' Holds one organization's whole stored state in public fields: ID counters, a folder tree, user
''' and shadow-copy lists, contact details, settings and three role profiles. Every field has an
''' inline default, so a freshly constructed instance is a complete first-run configuration. The
''' class is marked Serializable, and the XmlInclude attributes declare the derived and element
''' types that XmlSerializer must know about, so the whole graph can be written as XML.
''' </summary>
<XmlInclude(GetType(LogEntry))> _
<XmlInclude(GetType(FolderPermissionEntry))> _
<XmlInclude(GetType(User))> _
<XmlInclude(GetType(ShadowCopy))> _
<XmlInclude(GetType(ShadowCopyGroup))> _
<XmlInclude(GetType(WorkOrder))> _
<Serializable()> Public Class Organization
    ''' <summary>
    ''' ID counters: WorkOrderIds starts at 50, while UserIds, BugIds and ShadowCopyIds start at the
    ''' Integer default of 0.
    ''' </summary>
    Public WorkOrderIds As Integer = 50
    Public UserIds As Integer
    Public BugIds As Integer
    Public ShadowCopyIds As Integer
    Public Folders As New Folder()
    ''' <summary>
    ''' These ArrayLists are untyped, so XmlSerializer depends on the XmlInclude attributes on the
    ''' class to recognize User and ShadowCopy elements stored in them.
    ''' </summary>
    Public Users As New ArrayList()
    Public ShadowCopies As New ArrayList()

    Public Organization_Name As String = ""
    Public Organization_ServerName As String = ""
    Public Organization_Password As String = ""
    Public Organization_Description As String = ""
    Public Organization_Phone1 As String = ""
    Public Organization_Phone2 As String = ""
    Public Organization_Fax As String = ""
    Public Organization_Street1 As String = ""
    Public Organization_Street2 As String = ""
    Public Organization_City As String = ""
    Public Organization_State As String = ""
    Public Organization_Zip As String = ""
    Public Organization_Country As String = ""
    
    Public Settings_MinimizeToTrayStartup As Boolean
    Public Settings_StartServerStartup As Boolean
    Public Settings_AutoUpdateClientComputers As Boolean
    Public Settings_DefaultTCPipPort As Integer = 1988
    Public Settings_AuxiliarTCPipPort As Integer = 1989
    Public Settings_StartupSecurity As Boolean = False
    Public Settings_MaxShadowCopies As Integer = 8
    Public Settings_MaxLogEntries As Integer = 500
    Public Settings_LockServer As Boolean = False
    Public Settings_EnableRecycleBin As Boolean = True
    Public Settings_RecycleBinMaxValue As Integer = 500
    Public Settings_RecycleBinClearOnQuit As Boolean = False
    Public Settings_FenraNorCentralServerHost As String = "localhost"
    ''' <summary>
    ''' This is evaluated when an instance is constructed, so the default points into the Documents
    ''' folder of the account running the code. A value read back during deserialization replaces
    ''' it.
    ''' </summary>
    Public Settings_ArchiveFolder As String = Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\My Archives"
    Public Settings_LastRead As Boolean = True
    Public Settings_LastWrite As Boolean = True
    Public Settings_LastModify As Boolean = True
    Public Settings_LastDelete As Boolean = True
    Public Settings_LastListContents As Boolean = True
    Public Settings_DefaultIncomingWorkOrder As String = "\Work Orders"
    Public Settings_HideToTrayWhenMinimized As Boolean = False
    Public Settings_TipOfTheDay As Boolean = True
    Public Settings_WebClientTCPipPort As Integer = 80
    Public Settings_WebClientUserChangePassword As Boolean = True
    Public Settings_WebClientUserChangeContactInformation As Boolean = True
    Public Settings_WebClientUserViewResolution As Boolean = True
    ''' <summary>
    ''' Each profile is a separate User object created with every Organization instance.
    ''' </summary>
    Public Profiles_Administrator As New User()
    Public Profiles_Requester As New User()
    Public Profiles_Technician As New User()
    Public Settings_ClientEnableDefaultCompletionFolder As Boolean = False
    Public Settings_ClientEnableClientNotification As Boolean = True
    Public Settings_ClientImportSettings As Boolean = False
    Public Settings_ClientDefaultCompletionFolder As String = "\Work Orders"
    Public Settings_FirstRun As Boolean = True
End Class
End Namespace
