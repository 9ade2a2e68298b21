Imports System.IO
Imports System.Security.Permissions
Imports FenraNor.DataTrack.Organization
Imports System.Text

Namespace DataTrack.Components
Public Class ArchiveManagement

#Region "Archive Class Utilities"

    Public Shared Function IsArchiveNameUsed(ByVal ArchiveName As String) As Boolean
        'takes into consideration the archive extension
        Dim mArchive As Object

        Try
            'get filenames and check for existences
            Dim FlName As String
            Dim PathPart As String = GenerateArchiveFolder()
            FlName = PathPart & "\" & ArchiveName & modOrganization.ArchiveExtension(False)

            'first check to see if the path exists on the file system
            Dim chkPathExists As Boolean = File.Exists(FlName)
            If chkPathExists = False Then
                'then check the archives already loaded in memory
                mArchive = modOrganization.Archive.Item(ArchiveName & modOrganization.ArchiveExtension(False))
                If mArchive Is Nothing Then
                    Return False
                End If
                Return True
            ElseIf chkPathExists = True Then
                Return True
            End If

        Catch ex As Exception
            Return True
        End Try

    End Function

    Public Shared Function GenerateArchiveFolder() As String
        If Directory.Exists(modOrganization.Collection.Settings_ArchiveFolder) = False Then
            'what are you gonna do if there is no archive directory?
            Dim archDirectory As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\My Archives"
            If Directory.Exists(archDirectory) Then
                'dont create
                modOrganization.Collection.Settings_ArchiveFolder = archDirectory
                Return archDirectory
            Else 'if does not exist
                'creat the folder
                Directory.CreateDirectory(archDirectory)
                'set the folder
                modOrganization.Collection.Settings_ArchiveFolder = archDirectory
                Return archDirectory
            End If
        End If
        'exists, then return
        Return modOrganization.Collection.Settings_ArchiveFolder
    End Function


    Public Shared Function LoadArchive(ByVal Path As String, ByVal ArchiveName As String) As Boolean
        'this procedure is designed to do the basic loading of an archive into the important system variable ARCHIVE
        'this procedure can load it from its path, and the ArchiveName to add to the database of Archive


        Try
            'load all the data from the specified file
            Dim mStreamReader As StreamReader = New StreamReader(Path)
            Dim RawArchiveData As String = mStreamReader.ReadToEnd()
            mStreamReader.Close()

            If RawArchiveData = Nothing Then
                Return False
            End If
            'there is something in the file, so 
            'decode it to another array:
            Dim DecodedData As String = Encode(RawArchiveData, "YOUR_ASSEMBLY_SECURITY_KEY")
            'deserialize it
            Dim mArchive As Archive
            mArchive = CType(GetDeserializedClass(DecodedData, GetType(Archive)), Archive)
            If mArchive Is Nothing Then
                'there was an error!, get out of there!
                Return False
            End If

            'throw in as fullfledged archive
            modOrganization.Archive.Add(ArchiveName, mArchive)
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function
    Public Shared Function SaveArchive(ByVal Path As String, ByVal Archive As Archive) As Boolean
        'this function will save a given archive into any path given

        Try
            'fully serialize the class in wraper form
            Dim FSClass As String = GetSerializedClass(Archive, Archive.GetType)
            If FSClass = Nothing Then
                Return False
            End If
            'encode
            Dim FSEncoded As String = Encode(FSClass, "YOUR_ASSEMBLY_SECURITY_KEY")

            'get ready to save:
            Dim mStreamWriter As StreamWriter = New StreamWriter(Path, False, Encoding.UTF8)
            mStreamWriter.Write(FSEncoded)
            'finalize creationinto teh path directory 
            mStreamWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Retrieves or Loads into Memory an Archive
    ''' </summary>
    ''' <param name="Archive_Name">The name of the Archive to retrieve</param>
    ''' <returns>An Archive Instance</returns>
    ''' <remarks>Provides basic functions like loading an archive, from file to memory</remarks>
    Public Shared Function Archive_Retrieve(ByVal Archive_Name As String) As Archive
        'retrieve an archive from Eidetic Memory
        Try
            'make sure there is an archive path to save archives to
            GenerateArchiveFolder()
            Dim TempArchive As Archive
            'look in Collection for archive and return a reference
            TempArchive = CType(modOrganization.Archive.Item(Archive_Name), Archive)

            If TempArchive Is Nothing Then
                Dim dInfo As New DirectoryInfo(modOrganization.Collection.Settings_ArchiveFolder)
                If dInfo.Exists = True Then
                    Dim FileName As String = Path.GetFullPath(dInfo.FullName & "\" & Archive_Name)
                    If Not IsInArchiveFolder(FileName, dInfo.FullName) Then
                        Return Nothing 'name does not point into the archive folder
                    End If
                    If LoadArchive(FileName, Archive_Name) = True Then
                        'elements have been loaded
                        Return CType(modOrganization.Archive.Item(Archive_Name), Archive)
                    Else
                        Return Nothing 'ended with an error
                    End If
                Else
                    Return Nothing 'no archive folder found
                End If
            End If
            Return CType(modOrganization.Archive.Item(Archive_Name), Archive) 'archive was already loaded in Eidetic Memory
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Private Shared Function IsInArchiveFolder(ByVal FullFileName As String, ByVal FolderName As String) As Boolean
        'the archive file must lie directly inside the archive folder
        Dim FileFolder As String = Path.GetDirectoryName(FullFileName)
        If FileFolder Is Nothing Then
            Return False
        End If
        Dim BaseFolder As String = Path.GetFullPath(FolderName).TrimEnd(Path.DirectorySeparatorChar)
        Return String.Compare(FileFolder.TrimEnd(Path.DirectorySeparatorChar), BaseFolder, True) = 0
    End Function

    'Archives the Specified WorkOrder
    Public Shared Function Archive_Archive(ByVal Username As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer) As TheRequestResponse
        'this proedure archives  a workorder in an archive.
        'params are: username, password for checking permissions
        ' archivename/class, WoID
        'big thing 1: verify user is authenticated with enough priv's
        'big thing 2: verify that the workorder exists in Collection and the archive too
        'big thing 3: remove the work order pinpointed by WoID from its parent folder

        'retrieve the archive
        Dim TempArchive As Archive = Archive_Retrieve(Archive_Name)
        'kept in eidectic memory
        If TempArchive Is Nothing Then
            Return TheRequestResponse.Unknown
        Else
            'proceed to check work order in collection and archive
            Dim tempWo As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(Username, Password, WoID, modOrganization.Collection.Folders.Folders)
            If tempWo Is Nothing Then
                Return TheRequestResponse.WorkOrder_NotFound
            Else
                'get the folder for checking permissions
                Dim tempPfol As Folder = tempWo.WoParentFolder
                'check perms 
                Dim fperms As FolderPermissionEntry
                Dim Resp As TheRequestResponse = UserManagement.UserAuthenticated(Username, Password, tempPfol, fperms)
                If Resp = TheRequestResponse.[True] Then
                    'ok then
                    If fperms.Read = True And fperms.Modify = True Then
                        'erase the work order and add to archive
                        For Each Wo As WorkOrder In tempPfol.FolderItems
                            'search for the work order
                            If Wo.WoId = tempWo.WoId Then
                                tempPfol.FolderItems.Remove(Wo)
                                Exit For
                            End If
                        Next
                        tempWo.WoProperties.Wo_DateModified = DateAndTime.Now
                        Dim gTempArr As New ArrayList
                        gTempArr.Add(Username)
                        gTempArr.Add(DateAndTime.Now)
                        tempWo.WoProperties.Wo_ModificationHistory.Add(gTempArr)
                        tempWo.WoProperties.Wo_DateModified = DateAndTime.Now
                        tempWo.WoProperties.Wo_DateCreated = DateAndTime.Now
                        tempWo.WoProperties.Wo_Deleted = False
                        TempArchive.Archive_DateModified = DateAndTime.Now
                        TempArchive.Archive_Data.Add(tempWo)
                        ChangeNotSaved()
                        Return TheRequestResponse.[True]
                    ElseIf fperms.Modify = False Then
                        Return TheRequestResponse.Permissions_ModifyRestriction
                    ElseIf fperms.Read = False Then
                        Return TheRequestResponse.Permissions_ReadRestriction
                    End If
                Else
                    Return TheRequestResponse.[False]
                End If
            End If
        End If
    End Function

    'retrieve all the workorders and sends back their content for transfer if possible
    ''' <summary>
    ''' Lists the WorkOrders of an Archive
    ''' </summary>
    ''' <param name="Archive_Name">The archive to retrieve its Collection of WorkOrders</param>
    ''' <returns>Object collection comprised of individual object collections for transfered serialization</returns>
    Public Shared Function Archive_RetrieveWorkOrders(ByVal Archive_Name As String) As Object()
        'retrieve all the work orders!
        Try
            Dim TemArchive As Archive = Archive_Retrieve(Archive_Name)
            If TemArchive Is Nothing Then
                Return Nothing 'archive not detected
            Else
                Select Case TemArchive.Archive_Type
                    Case TheArchiveType.Archive_Backup
                        Return Nothing
                    Case TheArchiveType.Archive_WorkOrder
                        Dim TemArray As New ArrayList
                        For Each tWo As WorkOrder In TemArchive.Archive_Data
                            Dim tempCollectionArray() As Object
                            tempCollectionArray = New Object() {"Work Order", tWo.WoSummary, tWo.WoId, tWo.WoProperties.Wo_DateModified}
                            TemArray.Add(tempCollectionArray)
                        Next
                        'generate the collectionarray
                        Dim TemReturnCollection(TemArray.Count - 1) As Object
                        TemArray.CopyTo(TemReturnCollection)
                        Return TemReturnCollection
                End Select
            End If
            Return Nothing 'Archive Type Not Available

        Catch ex As Exception
            Return Nothing
            'server error
        End Try
    End Function
    ''' <summary>
    ''' Retrieves all the Archives in the archive folder
    ''' </summary>
    ''' <param name="Collection">Collection list to add to</param>
    ''' <returns>Nothing; the archives are added to Collection</returns>
    ''' <remarks>The parameter Collection compliments the function to add to a specified list of any object</remarks>
    Public Shared Function Archive_RetrieveArchives(ByVal Collection As ArrayList) As Object
        'functon that scans for all the archives in the archive directory
        GenerateArchiveFolder()

        'attach a FileEnumerator to the specified directory for particular archives of the equipollent extensions
        Dim dInfo As New DirectoryInfo(modOrganization.Collection.Settings_ArchiveFolder)
        If dInfo.Exists = True Then
            Dim dArray As FileInfo() = dInfo.GetFiles("*.dta")
            If Not (dArray Is Nothing) Then
                For Each dElem As FileInfo In dArray
                    'add the files to the end of the list
                    'send to the collection
                    Collection.Add(New Object() {"Archive", dElem.Name, dElem.FullName, dElem.CreationTime, dElem.LastWriteTime, dElem.Length})
                Next
            End If
        End If
    End Function

    ''' <summary>
    ''' Retrieves a Workorder from an Archive
    ''' </summary>
    ''' <param name="Archive_Name">The name of the Archive whose Collection will be searched</param>
    ''' <param name="WoId">The ID of the WorkOrder</param>
    ''' <returns>Workorder instance</returns>
    Public Shared Function Archive_RetrieveWorkOrder(ByVal Archive_Name As String, ByVal WoId As Integer) As WorkOrder
        'retrieves workorder the from the archive!
        Try
            Dim TemArchive As Archive = Archive_Retrieve(Archive_Name)
            If Not (TemArchive Is Nothing) Then
                'sense work order type
                Select Case TemArchive.Archive_Type
                    Case TheArchiveType.Archive_WorkOrder
                        Try
                            For Each tWo As WorkOrder In TemArchive.Archive_Data
                                Try
                                    If Not (tWo Is Nothing) Then
                                        If tWo.WoId = WoId Then
                                            'return this work order
                                            Return tWo
                                        End If
                                    End If
                                Catch ex As Exception
                                End Try
                            Next
                        Catch ex As Exception
                            Return Nothing
                        End Try
                    Case TheArchiveType.Archive_Backup
                        Return Nothing
                End Select
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    'extract a workorder from the archive and place in a folder
    ''' <summary>
    ''' Extract a WorkOrder from an Archive
    ''' </summary>
    ''' <param name="UserName">Username for security checks</param>
    ''' <param name="Password">Password for security checks</param>
    ''' <param name="Archive_Name">The name of the Archive to search</param>
    ''' <param name="WoId">The ID of the WorkOrder to extract</param>
    ''' <param name="Path">The path of the destination Folder to extract the WorkOrder to.</param>
    ''' <returns>The collection array of the extracted WorkOrder, or a TheRequestResponse error</returns>
    ''' <remarks>If the specified WorkOrder satisfies all the parameters,
    ''' it is extracted from the archive and placed in the Folder pinpointed by Path.
    ''' An error is returned it either the Archive, WorkOrder or Path to a current folder is not found.
    ''' The User must be authorized for write access in the destination Folder.</remarks>
    Public Shared Function Archive_ExtractWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoId As Integer, ByVal Path As String) As Object
        'extract an archived work order and place to a folder of choice
        Try
            'check to see if work order exists
            Dim TempWo As WorkOrder = WorkOrderManagement.WorkOrder_Retrieve(UserName, Password, WoId, modOrganization.Collection.Folders.Folders)
            If TempWo Is Nothing Then
                'check whether user is authenticated
                If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True] Then
                    Dim TempArchive As Archive = Archive_Retrieve(Archive_Name)
                    If Not (TempArchive Is Nothing) Then
                        'sense work order type
                        Dim TempWorkOrder As WorkOrder = Archive_RetrieveWorkOrder(Archive_Name, WoId)
                        If Not (TempWorkOrder Is Nothing) Then
                            'go and find the folder to place it:
                            Dim tempFolder As Folder = FolderManagement.Locate(Path, modOrganization.Collection.Folders.Folders)
                            If Not (tempFolder Is Nothing) Then
                                'check permissions of that folder
                                Dim FolderPerms As FolderPermissionEntry
                                Dim PermResp As TheRequestResponse = UserManagement.UserAuthenticated(UserName, Password, tempFolder, FolderPerms)
                                If PermResp = TheRequestResponse.[True] Then
                                    If FolderPerms.Write = True Then
                                        'go ahead and commit
                                        'locate the specified work order in the archive and remove it
                                        For Each Elem As WorkOrder In TempArchive.Archive_Data
                                            Try
                                                If Not (Elem Is Nothing) Then
                                                    If Elem.WoId = WoId Then
                                                        'delete this one
                                                        TempArchive.Archive_Data.Remove(Elem)
                                                        Exit For
                                                    End If
                                                End If
                                            Catch ex As Exception
                                                'catch this errror and procede
                                            End Try
                                        Next
                                        Dim xArr As New ArrayList
                                        xArr.Add(UserName)
                                        xArr.Add(DateAndTime.Now)
                                        TempWorkOrder.WoProperties.Wo_ModificationHistory.Add(xArr)

                                        TempWorkOrder.WoParentFolder = tempFolder
                                        TempWorkOrder.WoProperties.Wo_DateModified = DateAndTime.Now
                                        TempWorkOrder.WoProperties.Wo_Deleted = False
                                        TempWorkOrder.WoPath = Path
                                        tempFolder.FolderItems.Add(TempWorkOrder)
                                        'save changes
                                        ChangeNotSaved()
                                        Return CType(TempWorkOrder.GenerateCollectionArray, Object())
                                    Else
                                        Return TheRequestResponse.Permissions_WriteRestriction
                                    End If
                                Else
                                    Return TheRequestResponse.[False] 'no permission at all?
                                End If
                            Else
                                Return TheRequestResponse.Folder_NotFound
                            End If
                        Else
                            Return TheRequestResponse.WorkOrder_NotFound
                            'ws not in archive, thus not found
                        End If
                    Else
                        'no archive 
                        Return TheRequestResponse.ArchiveExtractionError_ArchiveNotFound
                    End If
                Else
                    Return TheRequestResponse.[False]
                End If
            Else
                'workorder is still in system
                Return TheRequestResponse.ArchiveExtractionError_WorkOrderExists
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    'delete work order from an archive
    ''' <summary>
    ''' Delete an Archived WorkOrder
    ''' </summary>
    ''' <param name="UserName">UserNamme for security checks</param>
    ''' <param name="Password">Password for security checks</param>
    ''' <param name="Archive_Name">The name ofthe archive to seach</param>
    ''' <param name="WoID">The ID of the WorkOrder to delete</param>
    ''' <returns>True if the WorkOrder was deleted</returns>
    ''' <remarks>If an Archive and WorkOrder were found with the matching paramters,
    ''' the WorkOrder is deleted from the Archive.</remarks>
    Public Shared Function Archive_DeleteWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer) As Boolean
        'This function is responsible for deleting a workorder
        'from its archive. easy.
        Try
            'the user must be known and allowed to manage archives
            Dim Restrictions As UserSecurityRestrictions
            If UserManagement.UserAuthenticated(UserName, Password, Restrictions) <> TheRequestResponse.[True] OrElse Not Restrictions.Allow_manageArchives Then Return False
            Dim tempArchive As Archive = Archive_Retrieve(Archive_Name)
            If Not (tempArchive Is Nothing) Then
                Try
                    If tempArchive.Archive_Type = TheArchiveType.Archive_WorkOrder Then
                        For Each tempWorkOrder As WorkOrder In tempArchive.Archive_Data
                            Try
                                If Not (tempWorkOrder Is Nothing) Then
                                    If tempWorkOrder.WoId = WoID Then
                                        'remove this
                                        tempArchive.Archive_Data.Remove(tempWorkOrder)
                                        ChangeNotSaved()
                                        Return True
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                        Next
                    Else
                        'not a work order archive
                        Return False
                    End If
                Catch ex As Exception
                End Try
            Else
                Return False 'no archive
            End If
        Catch ex As Exception
            Return False
        End Try
        Return False
    End Function

    Public Shared Sub SaveAll()
        'saves all the archives updated from thier Collection in the System Varible ARCHIVE
        Dim ArchiveName As String
        Dim ArchiveFolder As String = GenerateArchiveFolder()
        Dim TempArchive As Archive
        For Each ArchiveName In modOrganization.Archive.Keys
            'get the item
            TempArchive = CType(modOrganization.Archive(ArchiveName), Archive)
            If Not (TempArchive Is Nothing) Then
                'save it
                SaveArchive(ArchiveFolder & "\" & ArchiveName, TempArchive)
            End If
        Next
    End Sub
End Class
End Namespace
