' Holds the client's preferences as public fields so that XmlSerializer can write and read the
' whole object. Each initializer is the value on a first run, and it stays in place for any field
' that a saved file lacks. The XmlInclude attributes name types the serializer must know ahead of
' time, since items in the untyped ArrayList fields are only seen as Object. The favorites tree
' hangs off xFavoritesFolder, and its parent links are not stored.
Imports System.Xml.Serialization
Imports FenraNor.DataTrack.Components.Services

Namespace DataTrack.Components
    <Serializable(), _
    XmlInclude(GetType(WorkOrderFavorite)), _
    XmlInclude(GetType(ProxySettings)), _
    XmlInclude(GetType(LogOnInformation)), _
    XmlInclude(GetType(ClientProperties)), _
    XmlInclude(GetType(SearchFavorite)), _
    XmlInclude(GetType(TheDateSearchType))> _
    Public Class Settings
        ''' <summary>
        ''' The default server is this machine, on port 1988, with 1989 as the auxiliary port.
        ''' </summary>
        Public xHost As String = "localhost"
        Public xHostHistory As New ArrayList
        Public xPort As Integer = 1988
        Public xAuxPort As Integer = 1989
        Public xMultiThreading As Boolean
        ''' <summary>
        ''' One array per view, holding 11 entries for the standard view, 4 each for the recycle bin
        ''' and archive views, and 6 for the users view.
        ''' </summary>
        Public xColumnWidths_Standard() As Integer = {180, 50, 90, 0, 130, 130, 70, 60, 0, 0, 70}
        Public xColumnWidths_RecycleBin() As Integer = {180, 50, 120, 130}
        Public xColumnWidths_Archive() As Integer = {180, 120, 120, 100}
        Public xColumnWidths_Users() As Integer = {150, 60, 200, 200, 150, 100}
        ''' <summary>
        ''' The root of the favorites tree, made by the empty constructor, so it has no name, an
        ''' empty FolderPath and no parent.
        ''' </summary>
        Public xFavoritesFolder As New FavoritesFolder
        Public xEnableSidePane As Boolean = True
        Public xEnableToolbar As Boolean = True
        Public xEnableStatusBar As Boolean = True
        Public xEnableSummaryBar As Boolean = True
        Public xEnableInfoBar As Boolean = False
        Public xDefaultUserName As String = ""
        Public xDefaultPassword As String = ""
        Public xRecentMenuItems As New ArrayList
        Public xRecentEntries As Integer = 4
        Public xEnableRecentMenuItems As Boolean = True
        Public xDefaultCompletionFolder As String = "\Work Orders"
        Public xEnableDefaultCompletionFolder As Boolean = False
        Public xEnableAnimations As Boolean = False
        Public xReduceMemoryUsage As Boolean = False
        Public xSearchSubFolders As Boolean = True
        Public xFirstRun As Boolean = True
        Public xMinimizeOnClose As Boolean = False
        Public xMinimizeOnCloseNotify As Boolean = True
        Public xEnableFavorites As Boolean = True
        Public xEnableSendTo As Boolean = True
        Public xEnableClientManager As Boolean = True
        Public xEnableAutoLogOn As Boolean = False
        ''' <summary>
        ''' Stores an enum value; TheUserType numbers Staff as 0.
        ''' </summary>
        Public xLastUserTypeAdded As TheUserType = TheUserType.Staff
        Public xPasswordHistory As New ArrayList
        Public xProxySettings As New ProxySettings
        Public xEnableProxy As Boolean = False
        Public xEnableSendToArchive As Boolean = True
        Public xEnableTips As Boolean = True
        Public xTipID As Integer = 0
        Public xAuthenticationUserName As String
        Public xAuthenticationPassword As String
        Public xAuthenticationRemember As Boolean = False
        Public xSendToItems As New ArrayList
        ''' <summary>
        ''' Three separate default User objects, one for each profile; they do not share an
        ''' instance.
        ''' </summary>
        Public xprofiles_AdministratorProfile As New User
        Public xprofiles_RequesterProfile As New User
        Public xprofiles_TechnicianProfile As New User
        Public xCurrentClientProperties As New ClientProperties
        Public xLogOnHistory As New ArrayList
        ''' <summary>
        ''' The quick filter panel starts maximized and the security panel starts minimized.
        ''' </summary>
        Public xPanel_QuickFilterMinimizationMode As TheMinimizationMode = TheMinimizationMode.Maximized
        Public xPanel_SecurityMinimizationMode As TheMinimizationMode = TheMinimizationMode.Minimized
        Public xSetupCompleted As Boolean = False
        Public xRegistration_FirstName As String
        Public xRegistration_LastName As String
        Public xRegistration_Email As String
        Public xRegistration_Specials As Boolean
        Public xDepartmentHistory As New ArrayList
        Public xLocationHistory As New ArrayList
        Public xBrowseForTechniciansUserType As TheUserType = TheUserType.Technician
        Public xBrowseForRequestersUserType As TheUserType = TheUserType.Staff
        Public xChangeWorkOrderStatusToCompleteDateCompleted As Boolean = True
        Public xEnableUserDateFilter As Boolean = False
        ''' <summary>
        ''' Paired with xUserDateFilter, which holds the chosen range as text, "Today" by default.
        ''' </summary>
        Public xUserDateFilterType As TheDateSearchType = TheDateSearchType.DateCreated
        Public xUserDateFilter As String = "Today"
        Public xShowHelpBalloon_TabularInformation As Boolean = True
        Public xSendToMoveAsDefault As Boolean
        ''' <summary>The maker's central service (Check for Updates, Submit Feedback); by default its stand-in on this machine.</summary>
        Public xCentralServiceURL As String = "http://localhost:1990/Service.asmx"
    End Class
End Namespace
