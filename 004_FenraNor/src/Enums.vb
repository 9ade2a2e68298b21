''' <summary>
''' Declares the enumerations the program uses for balloon tooltips, folder and work-order handling,
''' server and service responses, interface modes and search filters. Every member outside
''' TheCurrentStep takes its implicit value, starting at 0 and rising by one in declaration order.
''' As a result, an unassigned field holds the first member, and inserting a member anywhere but the
''' end shifts the value of every member after it.
''' </summary>
Public Enum BalloonTooltipIcon
    None
    Info
    Warning
    ''' <summary>
    ''' The brackets let the keyword Error be used as a member name, and [True] and [False] below do
    ''' the same.
    ''' </summary>
    [Error]
End Enum

Public Enum BalloonAlignment
    TopLeft
    TopMiddle
    TopRight
    LeftMiddle
    RightMiddle
    BottomLeft
    BottomMiddle
    BottomRight
    MiddleCenter
End Enum
Public Enum BalloonPosition
    Absolute
    Track
End Enum


''' <summary>
''' None is 13 here, not 0, so a field of this type that was never set reads as Folder rather than
''' None.
''' </summary>
Public Enum TheFolderType
    Folder
    WorkOrders
    RecycleBin
    Archives
    Users
    Search
    fdArchivesWhereFound
    FilesAndFolders
    UserWorkOrders
    OutlookMode
    ReportManagement_WorkOrders
    ShortcutFolder
    UserFolder
    None
    UserInbox
    UserOutbox
    UserArchives
    UserRecycleBin
End Enum


''' <summary>
''' NONE is 7; the zero value is Simple.
''' </summary>
Public Enum TheFolderRetrievalMode
    Simple
    Advanced
    AllFolders
    BrowseAllFolders
    Directories
    FoldersOnly
    GoToFolder
    NONE
    RetrieveFolders
End Enum

Public Enum TheLicensesManagementMode
    Login
    Management
End Enum

Public Enum TheApplicationType
    DataTrackServer2003
    DataTrackDesktopClient2003
    DataTrackMobileClient2003
End Enum

''' <summary>
''' None is 5, and the zero value is ListView.
''' </summary>
Public Enum TheCreatedFrom
    ListView
    TreeView
    Search
    Back
    Forward
    None
    FromOther
    Rendered
    ToolbarFolderButton
End Enum


''' <summary>
''' Disconnected is 0, [True] is 1 and [False] is 2, so a Boolean or a 0/1 flag does not map onto
''' these members by value; the last member, WorkOrder_PasswordRequired, is 24.
''' </summary>
Public Enum TheRequestResponse
    Disconnected
    [True]
    [False]
    Permissions_ReadRestriction
    Permissions_WriteRestriction
    Permissions_DeleteRestriction
    Permissions_ModifyRestriction
    Folder_NotFound
    Folder_InUse
    WorkOrder_NotFound
    WorkOrder_InUse
    Restricted
    Unknown
    ArchiveExtractionError_WorkOrderExists
    ArchiveExtractionError_ArchiveNotFound
    Folder_AlreadyExists
    WorkOrder_Modified
    User_ModifyAccessDenied
    User_ReadAccessDenied
    User_UsernameAlreadyUsed
    User_NotFound
    User_UsernameRestrictedCharacters
    Server_ClientIncompatible
    Server_RecycleBinDisabled
    WorkOrder_PasswordRequired
  
End Enum

Public Enum TheRevertOrRestore
    Revert
    Restore
End Enum

Public Enum TheUndoRedoOperationType
    Copy
    Move
    Delete
    Rename
End Enum

Public Enum TheColorScheme
    Classic
    Blue
    Silver
    Olive
    Ergonomic
End Enum

Public Enum TheClipBoardType
    Cut
    Copy
End Enum

Public Enum TheRequestType
    OK
    FillOutAllFields
    UnknownError
    NoPermission
    WrongPassword
    UserNotFound
    SettingsSaved
End Enum

Public Enum TheMinimizationMode
    Minimized
    Maximized
    Hidden
    ' How a DataTrackPanel collapses (Animate); Minimized is what it reads while collapsed.
    Manipulated
    SlideSize
    Expandable
    CompleteMinimize
    HiddenVertically
    MinimumSizeByContent
End Enum

''' <summary>
''' [True] is 0 here, so an unassigned TheServiceResponse reads as [True]; Unknown is 9.
''' </summary>
Public Enum TheServiceResponse
    [True]
    Server_AccountNameAlreadyUsed
    Server_AccountNotFound
    Server_InvalidCredentials
    Server_InvalidAccountName
    Server_ProductNotFound
    Server_ActivationInadequateLicenses
    Server_DeActivationError
    Server_LicenseAlreadyActivated
    Unknown
End Enum

Public Enum TheManagementMode
    Home
    WorkOrders
    OnScreenBased
End Enum

Public Enum TheMainFormCurrentMode
    ConfigureFolders
    ConfigureUsers
    ViewConnectedClients
    ViewServerLog
    ViewProductRegistration
End Enum

''' <summary>
''' None is 2, so the zero value is ConnectionError, not None.
''' </summary>
Public Enum TheConnectionError
    ConnectionError
    InvalidUserNamePassword
    None
End Enum

Public Enum TheRetrievalType
    Standard
    ShadowCopy
    RecycleBin
    ShadowCopy_Restore
    Archived
End Enum

Public Enum TheUserInformationMode
    JobHistory
    Notes
End Enum

''' <summary>
''' None is 4; the zero value is WorkOrders.
''' </summary>
Public Enum TheSearchMode
    WorkOrders
    Users
    Archives
    RecycleBin
    None
End Enum

Public Enum TheNotificationType
    Standard
    CheckForUpdates
    ExecuteProcess
    OpenWorkOrder
End Enum

Public Enum TheUserType
    Staff
    Administrator
    Technician
    AllUsers
End Enum

''' <summary>
''' All is 3, the last member, both here and in TheWorkOrderPriority.
''' </summary>
Public Enum TheWorkOrderStatus
    Completed
    Started
    Pending
    All
End Enum

Public Enum TheWorkOrderPriority
    High
    Medium
    Low
    All
End Enum

Public Enum TheDateSearchType
    DateCreated
    DateModified
    DateAssigned
    DateCompleted
End Enum

Public Enum TheDateSearch
    DontRemember
    PastWeek
    PastMonth
    PastYear
    Specify
End Enum

Public Enum TheOperationMode
    Delete
    Copy
    Move
    RecycleBinRestore
    Archive
    Extract
    DeleteArchiveWorkOrder
    DeleteUser
    Import
    ChangeUserRestrictions
End Enum

Public Enum TheCurrentManagementMode
    Mode_Standard
    Mode_Search
    Mode_Folders
End Enum

Public Enum TheGenerationType
    ExportLog
    UploadExceptions
    Backup
    Restore
    Other
End Enum

''' <summary>
''' The values are consecutive from 1, so First + 1 is Second up to Finish at 6, and an unset field
''' holds 0, which names no member.
''' </summary>
Public Enum TheCurrentStep
    First = 1
    Second = 2
    Third = 3
    Fourth = 4
    Fifth = 5
    Finish = 6
End Enum

Public Enum TheExportType
    WorkOrder
    HTML
    XML
End Enum


Public Enum TheArchiveType
    Archive_WorkOrder
    Archive_Backup
    Archive_Users
End Enum

Public Enum TheCurrentMode

    Add
    Edit

End Enum

Public Enum TheDataType
    Type_Archive
    Type_Organization
End Enum

Public Enum TheSummaryMode
    NoSelection
    RetrievingInformation
    ErrorOccurred
    Restricted
    Retrieved
    MultipleSelection
End Enum
