Imports System.Windows.Forms
Imports System.IO
Imports System.Xml.Serialization
Imports Microsoft.Win32

Namespace DataTrack.Components

#Region "Tips Structures"
    ''' <summary>
    ''' The XmlInclude lets XmlSerializer write and read Tip objects held in the untyped ArrayList.
    ''' </summary>
    <System.Serializable(), XmlInclude(GetType(Tip))> Public Class Tips
        '/// The list of tips.
        ''' <summary>The list of tips.</summary>
        Public b As New ArrayList
    End Class
    <System.Serializable()> Public Class Tip
        '/// The ID of this tip or the order that it shows up in.
        ''' <summary>The ID of this tip or the order that it shows up in.</summary>
        Public TipID As Integer
        '/// The application that this tip is supposed to belong to.
        ''' <summary>The application that this tip is supposed to belong to.</summary>
        Public TipApplicationType As TheApplicationType
        '/// The contents of the tip.
        ''' <summary>The contents of the tip.</summary>
        Public TipContents As String
    End Class
#End Region

#Region "Options Structures"
    ''' <summary>
    ''' Unlike HelpStructure, Structure starts as Nothing.
    ''' </summary>
    <System.Serializable()> Public Class MobileFileStructure
        '/// The mobile filestructure sent by the desktop application
        ''' <summary>The mobile filestructure sent by the desktop application</summary>
        Public [Structure] As ArrayList
    End Class
#End Region

#Region "Help Structures"
    ''' <summary>
    ''' The XmlInclude lets the untyped list hold HelpDocument objects through XML serialization.
    ''' </summary>
    <System.Serializable(), XmlInclude(GetType(HelpDocument))> Public Class HelpStructure
        '/// The file structure of the help documents.
        ''' <summary>The file structure of the help documents.</summary>
        Public [Structure] As New ArrayList
    End Class
    <System.Serializable()> Public Class HelpDocument
        '/// The name of the HTML file.
        ''' <summary>The name of the HTML file.</summary>
        Public DocumentName As String
        '/// The link to the HTML file.
        ''' <summary>The link to the HTML file.</summary>
        Public DocumentLink As String
        '/// The HTML code of the help file.
        ''' <summary>The HTML code of the help file.</summary>
        Public DocumentContent As String
    End Class
#End Region

#Region "Undo/Redo Structures"
    <System.Serializable()> Public Class UndoRedo
        '/// The list of undo items.
        ''' <summary>The list of undo items.</summary>
        Public UndoItems As New ArrayList
        '/// The list of redo items.
        ''' <summary>The list of redo items.</summary>
        Public RedoItems As New ArrayList
    End Class
    <System.Serializable()> Public Class UndoRedoItem
        '/// The undo/redo operation type.
        ''' <summary>The undo/redo operation type.</summary>
        Public UndoRedoOperationType As TheUndoRedoOperationType
        '/// The list of objects (Work orders and folders).
        ''' <summary>The list of objects (Work orders and folders).</summary>
        Public UndoRedoObjects As New ArrayList
        '/// The source directory of what objects were moved in this operation.
        ''' <summary>The source directory of what objects were moved in this operation.</summary>
        Public UndoRedoSourceDirectory As String
        '/// The destination directory of what objects were moved.
        ''' <summary>The destination directory of what objects were moved.</summary>
        Public UndoRedoDestinationDirectory As String
    End Class
#End Region

#Region "Offline Work Order Structures"
    ''' <summary>
    ''' The XmlInclude types are those reachable from the work order and user, so XmlSerializer can
    ''' handle them.
    ''' </summary>
    <System.Serializable(), XmlInclude(GetType(WorkOrder)), XmlInclude(GetType(UserSecurityRestrictions)), XmlInclude(GetType(User)), XmlInclude(GetType(WorkOrderItem))> Public Class OfflineExtension
        '/// The work order that is being copied offline.
        ''' <summary>The work order that is being copied offline.</summary>
        Public WorkOrder As WorkOrder
        '/// The user who created the offline copy.
        ''' <summary>The user who created the offline copy.</summary>
        Public User As User
    End Class
#End Region

#Region "Folder Structures"
    <System.Serializable()> Public Class Folder
        '/// The name of the folder.
        ''' <summary>The name of the folder.</summary>
        Public FolderName As String
        '/// The list of subfolders that this folder has.
        ''' <summary>The list of subfolders that this folder has.</summary>
        Public Folders As New ArrayList
        '/// The list of items that the folder contains.
        ''' <summary>The list of items that the folder contains.</summary>
        Public FolderItems As New ArrayList
        '/// The type of folder.
        ''' <summary>The type of folder.</summary>
        Public FolderType As TheFolderType = TheFolderType.Folder
        '/// The permission entries for this folder.
        ''' <summary>The permission entries for this folder.</summary>
        Public FolderPermissionEntries As New ArrayList
        ''' <summary>
        ''' Nothing for a Date means its minimum value; only CreateNew sets a real date.
        ''' </summary>
        Public FolderDateCreated As Date = Nothing
        Public FolderIsRestricted As Boolean = False
        ''' <summary>
        ''' Folder names from the root down to this folder. Only CreateNew and the path constructor
        ''' fill it.
        ''' </summary>
        Public FolderPath As New ArrayList
        ''' <summary>
        ''' Not serialized, because a child pointing back to its parent would form a cycle. After
        ''' loading it is Nothing until it is linked again.
        ''' </summary>
        <XmlIgnore()> Public ParentFolder As Folder

        ''' <summary>
        ''' Parameterless constructor used by XmlSerializer when loading.
        ''' </summary>
        Public Sub New()

        End Sub
        Public Sub New(ByVal Name As String)
            FolderName = Name
        End Sub
        Public Sub New(ByVal Name As String, ByVal FolderType As TheFolderType)
            FolderName = Name
            Me.FolderType = FolderType
        End Sub
        ''' <summary>
        ''' The entries are copied, so later changes to the caller's list do not change this
        ''' folder's path.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal Path As ArrayList)
            FolderName = Name
            For i As Integer = 0 To Path.Count - 1
                FolderPath.Add(Path.Item(i))
            Next
        End Sub

#Region "Create New Folder"
        ' Summary:
        '     Creates a new folder under this folder.
        ' Parameters:
        '   Name:
        '     The name of the new folder.
        '   FolderType:
        '     The type of folder to create.
        Public Function CreateNew(ByVal Name As String,
Optional ByVal FolderType As TheFolderType = TheFolderType.Folder) As Folder
            Try
                Dim NewFolder As New Folder(Name)
                NewFolder.FolderType = FolderType
                ' Uses the local clock time.
                NewFolder.FolderDateCreated = Now()
                ' The child path is the parent's path plus the new name. For example, {"Work
                ' Orders", "IT"} plus "Printers" gives {"Work Orders", "IT", "Printers"}.
                For Each item As String In FolderPath
                    NewFolder.FolderPath.Add(item)
                Next
                NewFolder.FolderPath.Add(Name)
                NewFolder.ParentFolder = Me

                For Each i As Folder In Folders
                    ' Names are compared without regard to case, so "Printers" and "printers"
                    ' clash. On a clash Nothing is returned and no folder is added.
                    If i.FolderName.ToLower = Name.ToLower Then Return Nothing
                Next
                Folders.Add(NewFolder)
                Return NewFolder
            Catch ex As Exception
                ' A failure also returns Nothing, so callers cannot tell it apart from a duplicate
                ' name.
                Return Nothing
            End Try
        End Function
#End Region

        Public Function Delete(ByVal ShowPrompts As Boolean) As Boolean
            ' With prompts, answering No returns the default False. Without prompts, errors are
            ' not caught and reach the caller.
            If ShowPrompts = True Then
                Select Case MessageBox.Show("Are you sure you'd like to delete the selected folder and all of its subfolders and work orders?", Application.ProductName,
MessageBoxButtons.YesNo, MessageBoxIcon.Question,
MessageBoxDefaultButton.Button1)
                    Case DialogResult.Yes
                        Try
                            ' When ParentFolder is Nothing this throws, and the caught error
                            ' returns False. Removing only detaches this folder from its parent's
                            ' list.
                            ParentFolder.Folders.Remove(Me)
                            Return True
                        Catch ex As Exception
                            Return False
                        End Try
                    Case DialogResult.No

                End Select
            Else
                ParentFolder.Folders.Remove(Me)

                Return True
            End If
        End Function

#Region "Get Folder Path"
        Public Function GetFolderPath() As String
            Try
                If Not Me Is Nothing Then
                    Dim s As String = ""
                    For Each item As String In FolderPath
                        ' Each path entry gets a leading backslash. {"Work Orders", "IT"} gives
                        ' "\Work Orders\IT", and an empty path gives "".
                        s &= "\" & item
                    Next
                    Return s
                End If
                Return ""
            Catch ex As Exception
                Return ""
            End Try
        End Function
#End Region

#Region "Get Contents Count"
        ''' <summary>
        ''' Counts every entry in FolderItems, plus the contents of all subfolders; the subfolders
        ''' themselves are not counted. For example, 2 items plus a subfolder holding 3 items gives
        ''' 5. Any error gives 0.
        ''' </summary>
        Public Function GetContentsCount() As Integer
            Try
                Dim TotalCount As Integer
                For Each item As Folder In Folders
                    TotalCount += item.GetContentsCount
                Next
                For Each item As Object In FolderItems
                    TotalCount += 1
                Next
                Return TotalCount
            Catch ex As Exception
                Return 0
            End Try
        End Function
#End Region

#Region "Generate Folder Properties Array"
        '/// Generates te data for this folder in array form.
        ''' <summary>Generates te data for this folder in array form.</summary>
        Public Function GenerateCollectionData() As Object
            Try
                ' When ParentFolder is Nothing, for example at a root or after loading, the call
                ' throws and the function returns Nothing.
                Dim FolderInfo As Object() = {"File Folder", FolderName, GetFolderPath, ParentFolder.GetFolderPath}
                Return FolderInfo
            Catch ex As Exception

            End Try
        End Function
#End Region

#Region "Generate Folder Properties String"
        '/// Generates te data for this folder in string form.
        ''' <summary>Generates te data for this folder in string form.</summary>
        Public Function GenerateCollectionString() As String
            Try
                Dim FolderInfo As String = Nothing
                ' Four fields, each followed by "|", including the last. Text fields go through
                ' Format_EncodeChar for "|" before the separator is added.
                FolderInfo &= "File Folder" & "|"
                FolderInfo &= dtFunctions.Format_EncodeChar("|"c, FolderName) & "|"
                FolderInfo &= dtFunctions.Format_EncodeChar("|"c, GetFolderPath) & "|"
                FolderInfo &= dtFunctions.Format_EncodeChar("|"c, ParentFolder.GetFolderPath) & "|"
                Return FolderInfo
            Catch ex As Exception

            End Try
        End Function
#End Region

#Region "Generate Folder Properties"
        '/// Generates te data for this folder in properties form.
        ''' <summary>Generates te data for this folder in properties form.</summary>
        Public Function GenerateFolderProperties() As FolderProperties
            Try
                Dim FolderInfo As New FolderProperties
                FolderInfo.FolderName = FolderName
                ' The Date is turned into text using the current culture. A folder not made by
                ' CreateNew shows 1/1/0001.
                FolderInfo.FolderCreated = FolderDateCreated
                FolderInfo.FolderPath = GetFolderPath()
                ' A folder type not listed here leaves FolderType as Nothing.
                Select Case Me.FolderType
                    Case TheFolderType.Archives
                        FolderInfo.FolderType = "Archives Folder"
                    Case TheFolderType.RecycleBin
                        FolderInfo.FolderType = "Recycle Bin Folder"
                    Case TheFolderType.WorkOrders
                        FolderInfo.FolderType = "Work Orders Folder"
                    Case TheFolderType.Folder
                        FolderInfo.FolderType = "File Folder"
                    Case TheFolderType.Users
                        FolderInfo.FolderType = "Users Folder"
                End Select
                FolderInfo.FolderWorkOrders = GetContentsCount() & " Work Order(s)"
                Return FolderInfo
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

    End Class
#End Region

#Region "Work Order Structures"
    <System.Serializable(), XmlInclude(GetType(WorkOrderItem)), XmlInclude(GetType(WoProperties))> Public Class WorkOrder
        '/// The ID of the work order.
        ''' <summary>The ID of the work order.</summary>
        Public WoId As Integer
        '/// The requester of the work order.
        ''' <summary>The requester of the work order.</summary>
        Public WoRequester As String = ""
        Public WoDepartment As String = ""
        Public WoLocation As String = ""
        '/// The list of users to whom this work order has been assigned.
        ''' <summary>The list of users to whom this work order has been assigned.</summary>
        Public WoTechnician As New ArrayList
        '/// The summary of the work order.
        ''' <summary>The summary of the work order.</summary>
        Public WoSummary As String = ""
        '/// The problem description.
        ''' <summary>The problem description.</summary>
        Public WoProblemDescription As String = ""
        '/// The date that this work order was assigned.
        ''' <summary>The date that this work order was assigned.</summary>
        Public WoDateAssigned As String = ""
        '/// The date that this work order was completed.
        ''' <summary>The date that this work order was completed.</summary>
        Public WoDateCompleted As String = ""
        '/// The total hours that this work order represents.
        ''' <summary>The total hours that this work order represents.</summary>
        Public WoHours As String = 0
        '/// The total charge of this work order.
        ''' <summary>The total charge of this work order.</summary>
        Public WoCharge As String = 0
        '/// The resolution of this problem.
        ''' <summary>The resolution of this problem.</summary>
        Public WoProblemResolution As String = ""
        '/// The current status of the work order.
        ''' <summary>The current status of the work order.</summary>
        Public WoStatus As TheWorkOrderStatus
        '/// The priority of this work order.
        ''' <summary>The priority of this work order.</summary>
        Public WoPriority As TheWorkOrderPriority
        '/// The path of the work order on the server.
        ''' <summary>The path of the work order on the server.</summary>
        Public WoPath As String = ""
        Public WoApproved As Boolean = False
        '/// The parent folder of this work order.
        ''' <summary>The parent folder of this work order.</summary>
        <XmlIgnore()> Public WoParentFolder As Folder
        '/// The properties of the work order.
        ''' <summary>The properties of the work order.</summary>
        Public WoProperties As New WoProperties
        '/// The list of additional items that apply to this work order.
        ''' <summary>The list of additional items that apply to this work order.</summary>
        Public WoItems As New ArrayList

        ''' <summary>Generates the list of technicians as one string.</summary>
        Public Function GenerateTechnicianString(ByVal WithCommas As Boolean) As Object
            Dim TechString As String
            For Each item As String In WoTechnician
                ' Without commas each name gets a leading space, for example " Ann Bob". With
                ' commas the result is "Ann, Bob". An empty list returns Nothing.
                If WithCommas = False Then
                    TechString &= " " & item
                ElseIf WithCommas = True Then
                    If TechString Is Nothing Then
                        TechString = item
                    Else
                        TechString &= ", " & item
                    End If
                End If
            Next
            Return TechString
        End Function

        ''' <summary>Generates the searchable text of this work order.</summary>
        Public Function GenerateCriteriaString() As String
            ' Fields are joined with single spaces for text search. Status and priority appear by
            ' their enum names.
            Dim Criteria As String = WoRequester & " " & WoDepartment & " " & WoLocation & " " & GenerateTechnicianString(False) & " " & WoSummary & " " & WoProblemDescription & " " & WoDateAssigned & " " & WoDateCompleted & " " & WoHours & " " & WoCharge & " " & WoProblemResolution & " " & WoStatus.ToString & " " & WoPriority.ToString
            Dim ItemCriteria As String
            ' With no items ItemCriteria stays Nothing, and the result ends in a trailing space.
            For Each item As WorkOrderItem In WoItems
                ItemCriteria &= " " & item.GenerateCriteriaString
            Next
            Return Criteria & " " & ItemCriteria
        End Function

        ''' <summary>Generates the size of this work order as text.</summary>
        Public Function GenerateSize() As String
            Dim Criteria As String = GenerateCriteriaString()
            ' Length counts characters, and KB is taken as 1000. For example, 999 characters gives
            ' "999 Bytes", and 2345 gives "2.3 KB (2345 Bytes)". Math.Round rounds halves to even,
            ' so 1250 gives "1.2 KB".
            If Criteria.Length < 1000 Then
                Return Criteria.Length & " Bytes"
            End If
            Return Math.Round(Criteria.Length / 1000, 1) & " KB (" & Criteria.Length & " Bytes)"
        End Function

        ''' <summary>Generates the data for this work order in array form.</summary>
        Public Function GenerateCollectionArray() As Object()
            Dim WoInfo As Object()
            ' Consumers read these values by position, so keep the order. Priority is given as a
            ' number and status as its name.
            Dim Info As Object() = {"Work Order", WoSummary, WoId, WoDateAssigned, WoDateCompleted, WoRequester, GenerateTechnicianString(True), WoStatus.ToString, WoHours, CInt(WoPriority), WoPath, WoApproved, WoCharge}
            WoInfo = Info
            Return WoInfo
        End Function

        ''' <summary>Generates the data for this work order in string form.</summary>
        Public Function GenerateCollectionString() As String
            ' Eight fields, each ending in "|". Status and priority are written as numbers, and
            ' the completed date is left out, unlike the array form.
            Dim WoInfo As String
            WoInfo &= "Work Order" & "|"
            WoInfo &= dtFunctions.Format_EncodeChar("|"c, WoSummary) & "|"
            WoInfo &= dtFunctions.Format_EncodeChar("|"c, CStr(WoId)) & "|"
            WoInfo &= dtFunctions.Format_EncodeChar("|"c, WoDateAssigned) & "|"
            WoInfo &= dtFunctions.Format_EncodeChar("|"c, WoRequester) & "|"
            WoInfo &= dtFunctions.Format_EncodeChar("|"c, CStr(GenerateTechnicianString(True))) & "|"
            WoInfo &= dtFunctions.Format_EncodeChar("|"c, CStr(CInt(WoStatus))) & "|"
            WoInfo &= dtFunctions.Format_EncodeChar("|"c, CStr(CInt(WoPriority))) & "|"
            Return WoInfo
        End Function

        ''' <summary>Generates the data for this work order in array form for the recycle bin.</summary>
        Public Function GenerateCollectionArray_RecycleBin() As Object()
            ' Recycle bin rows show the deletion date and original path kept in WoProperties, not
            ' the assignment dates.
            Dim WoInfo As Object() = {"Work Order", WoSummary, WoId, Me.WoProperties.Wo_DateDeleted, Me.WoProperties.Wo_OriginalPath, CInt(WoPriority)}
            Return WoInfo
        End Function
    End Class
    <System.Serializable()> Public Class FolderProperties

        Public FolderName As String
        Public FolderPath As String
        Public FolderType As String
        Public FolderCreated As String
        Public FolderWorkOrders As String

    End Class
    ''' <summary>
    ''' Every permission defaults to True and the response defaults to True until set otherwise.
    ''' </summary>
    <System.Serializable()> Public Class FolderHeader
        '/// The path of the folder or object to check permissions for.
        ''' <summary>The path of the folder or object to check permissions for.</summary>
        Public Folder_Path As String
        '/// The parent path of the folder.
        ''' <summary>The parent path of the folder.</summary>
        Public Folder_ParentPath As String
        '/// The response from the server concerning this object.
        ''' <summary>The response from the server concerning this object.</summary>
        Public Folder_RequestResponse As TheRequestResponse = TheRequestResponse.True
        Public Folder_Read As Boolean = True
        Public Folder_Write As Boolean = True
        Public Folder_Modify As Boolean = True
        Public Folder_Delete As Boolean = True
        Public Folder_ListContents As Boolean = True
        '/// The type of folder.
        ''' <summary>The type of folder.</summary>
        Public Folder_Type As TheFolderType = TheFolderType.Folder
    End Class
    ''' <summary>
    ''' The five permission flags default to False, unlike FolderHeader, where all default to True.
    ''' </summary>
    <System.Serializable(), XmlInclude(GetType(FolderPermissionEntry))> Public Class FolderSecurityProperties
        Public Folder_Read As Boolean
        Public Folder_Write As Boolean
        Public Folder_Modify As Boolean
        Public Folder_Delete As Boolean
        Public Folder_ListContents As Boolean
        Public FolderIsRestricted As Boolean = False
        Public FolderPermissionEntries As New ArrayList
        '/// The type of folder.
        ''' <summary>The type of folder.</summary>
        Public Folder_Type As TheFolderType = TheFolderType.Folder
    End Class
#End Region

End Namespace
