Imports FenraNor.DataTrack.Components

Imports System.Windows.Forms

Namespace DataTrack.Organization
Friend Module modOrganization

    Private xCollection As New Components.Organization

    Private xCollectionSaved As Boolean = True

    Private xCollectionPath As String
    Public Property CollectionPath() As String
        Get

            Return xCollectionPath

        End Get
        Set(ByVal Value As String)

            xCollectionPath = Value

        End Set
    End Property

    Private xCollectionLastModified As Date
    Private xCollectionModifications As ArrayList = ArrayList.Synchronized(New ArrayList)
    Public Property Collection() As FenraNor.DataTrack.Components.Organization

        Get

            Return xCollection

        End Get

        Set(ByVal Value As Components.Organization)

            xCollection = Value

        End Set

    End Property
    Public Property CollectionSaved() As Boolean

        Get

            Return xCollectionSaved

        End Get

        Set(ByVal Value As Boolean)

            xCollectionSaved = Value

        End Set

    End Property
    Public Property CollectionLastModified() As Date
        Get

            Return xCollectionLastModified

        End Get
        Set(ByVal Value As Date)

            xCollectionLastModified = Value

        End Set
    End Property

    Public Property CollectionModifications() As ArrayList
        Get

            Return xCollectionModifications

        End Get
        Set(ByVal Value As ArrayList)

            xCollectionModifications = Value

        End Set
    End Property

    Private xIsSaving As Boolean = False
    Public Property IsSaving() As Boolean
        Get

            Return xIsSaving

        End Get
        Set(ByVal Value As Boolean)

            xIsSaving = Value

        End Set
    End Property

    ''' <summary>
    ''' Marks the collection unsaved first, so a failed write leaves it flagged unsaved. A call made
    ''' while IsSaving is True does nothing.
    ''' </summary>
    Public Sub Save()

        CollectionSaved = False

        Select Case IsSaving
            Case False
                IsSaving = True
                Cursor.Current = Cursors.WaitCursor
                Dim objStreamWriter As IO.StreamWriter
                Try

                    ' In VB, a Nothing case also matches an empty string, so an empty path uses
                    ' the default file in the startup folder.
                    Select Case CollectionPath
                        Case Nothing
                            objStreamWriter = New IO.StreamWriter(Application.StartupPath & "\Collection.dt")
                        Case Else
                            objStreamWriter = New IO.StreamWriter(CollectionPath)
                    End Select

                    ' The same Encode call and key are used by Load to read the file back.
                    ' Changing either makes existing files unreadable, and Load would then refuse
                    ' them.
                    objStreamWriter.Write(Encode(GetSerializedClass(Collection, Collection.GetType), _
                                                 "YOUR_ASSEMBLY_SECURITY_KEY"))

                    objStreamWriter.Close()

                    SaveMemory()

                    IsSaving = False
                    CollectionSaved = True

                Catch ex As Exception
                    IsSaving = False
                    CollectionSaved = False
                    MessageBox.Show(ex.Message, Application.ProductName, _
                                 MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                End Try
                Cursor.Current = Cursors.Default

            Case True
        End Select

    End Sub
    Private Delegate Sub del_SaveProcedures(ByVal strCollection As String)

    Private xSaveProcedures As del_SaveProcedures

    ''' <summary>
    ''' Writes the text exactly as given, to the same path Save uses. It clears IsSaving, so it
    ''' closes a save that was started elsewhere.
    ''' </summary>
    Public Sub SavingProcedures(ByVal strCollection As String)

        SaveMemory()
        Dim objCollection As IO.TextWriter

        Select Case CollectionPath
            Case Nothing
                objCollection = New IO.StreamWriter(Application.StartupPath & "\Collection.dt")
            Case Else
                objCollection = New IO.StreamWriter(CollectionPath)
        End Select

        objCollection.Write(strCollection)
        objCollection.Close()

        SaveMemory()

        CollectionSaved = True
        IsSaving = False

    End Sub

    ''' <summary>
    ''' Writes the Server Log list to Log.dtl, oldest entry first, as RetrieveLogEntries reads it
    ''' back (it inserts each entry at the top).
    ''' </summary>
    Public Sub SaveLogEntries()

        Try
            Dim objLog As New Log
            Dim lstLog As ListView = DataTrack.Forms.modForms.frmMain.lstLog
            For i As Integer = lstLog.Items.Count - 1 To 0 Step -1
                If TypeOf lstLog.Items(i).Tag Is LogEntry Then objLog.LogEntries.Add(lstLog.Items(i).Tag)
            Next
            Dim objWriter As New IO.StreamWriter(Application.StartupPath & "\Log.dtl")
            objWriter.Write(GetSerializedClass(objLog, GetType(Log)))
            objWriter.Close()

        Catch ex As Exception

        End Try

    End Sub

    Public Function Load(Optional ByVal Path As String = Nothing) As Components.Organization

        Dim objStreamReader As IO.StreamReader

        ' A missing file gives a fresh default organization. A file that is there but can't be
        ' read is passed on as the error, so no Save overwrites it.
        Try

            Select Case Path
                Case Nothing
                    objStreamReader = New IO.StreamReader(Application.StartupPath & "\Collection.dt")
                Case Else
                    objStreamReader = New IO.StreamReader(Path)
            End Select

            Dim objOrganization As Components.Organization = CType(GetDeserializedClass(Encode(objStreamReader.ReadToEnd, _
                             "YOUR_ASSEMBLY_SECURITY_KEY"), GetType(Components.Organization), True), Components.Organization)

            objStreamReader.Close()

            Return objOrganization

        Catch ex As Exception

            ' The reader is still Nothing when opening the file was what failed.
            If Not objStreamReader Is Nothing Then
                objStreamReader.Close()
            End If
            If IO.File.Exists(If(Path = Nothing, Application.StartupPath & "\Collection.dt", Path)) Then Throw

            Dim objNewOrganization As New Components.Organization
            Dim objWorkOrderFolder_Root As New Components.Folder("Work Orders", TheFolderType.WorkOrders)
            Dim objUsersFolder As New Components.Folder("Users", TheFolderType.Users)
            Dim objArchivesFolder As New Components.Folder("Archives", TheFolderType.Archives)

            Dim objRecycleBin As New Components.Folder("Recycle Bin", TheFolderType.RecycleBin)

            Components.FolderManagement.NewFolder(objWorkOrderFolder_Root, objNewOrganization.Folders)
            Components.FolderManagement.NewFolder(objUsersFolder, objNewOrganization.Folders)
            Components.FolderManagement.NewFolder(objArchivesFolder, objNewOrganization.Folders)
            Components.FolderManagement.NewFolder(objRecycleBin, objNewOrganization.Folders)
            objWorkOrderFolder_Root.CreateNew("Incoming Work Orders", TheFolderType.Folder)
            objWorkOrderFolder_Root.CreateNew("Completed Work Orders", TheFolderType.Folder)
            objNewOrganization.Settings_StartServerStartup = True
            objNewOrganization.Settings_ClientImportSettings = True
            ' This path must match the folder names created above.
            objNewOrganization.Settings_ClientDefaultCompletionFolder = "\Work Orders\Completed Work Orders"
            objNewOrganization.Settings_ClientEnableClientNotification = True
            objNewOrganization.Settings_ClientEnableDefaultCompletionFolder = True
            ' The recycle bin is cached only for a newly created organization. For a loaded file,
            ' RecycleBin looks it up on first use.
            xRecycleBin = objRecycleBin

            Return objNewOrganization

        End Try


    End Function


    Public Sub ChangeSaved()

        xCollectionSaved = True

    End Sub

    Public Sub ChangeNotSaved()

        xCollectionSaved = False
        ' Each change records its time, and the collection stays unsaved until Save or ChangeSaved
        ' runs.
        xCollectionLastModified = Now

    End Sub


    Private xRecycleBin As Components.Folder

    ''' <summary>
    ''' The lookup runs while the cache is empty or no longer in the collection's folders (after
    ''' a load or a restore).
    ''' </summary>
    Public ReadOnly Property RecycleBin() As Components.Folder
        Get

            Select Case xRecycleBin Is Nothing OrElse Not Collection.Folders.Folders.Contains(xRecycleBin)
                Case True
                    xRecycleBin = FolderManagement.Locate(TheFolderType.RecycleBin, Collection.Folders.Folders)
                    Return xRecycleBin
                Case False
                    Return xRecycleBin
            End Select

        End Get
    End Property

    Private xArchive As New Hashtable

    Public ReadOnly Property Archive() As Hashtable
        Get

            ' Recreates the table if it has been cleared to Nothing, so callers never get Nothing.
            Select Case xArchive Is Nothing
                Case True

                    xArchive = New Hashtable

                    Return xArchive

                Case False

                    Return xArchive

            End Select

        End Get

    End Property


    Private Const xArchiveExtension As String = "*.dta"
    Private Const xArchiveExtension2 As String = ".dta"
    ''' <summary>
    ''' True gives the search pattern "*.dta"; False gives ".dta", for adding to file names.
    ''' </summary>
    Public ReadOnly Property ArchiveExtension(ByVal Asterisk As Boolean) As String
        Get
            Select Case Asterisk
                Case False
                    Return xArchiveExtension2
                Case True

                    Return xArchiveExtension

            End Select

        End Get
    End Property

    Private xFenraNorService As Global.FenraNor.Components.FenraNor
    Public Property FenraNorService() As Global.FenraNor.Components.FenraNor
        Get

            Return xFenraNorService

        End Get
        Set(ByVal Value As Global.FenraNor.Components.FenraNor)
            xFenraNorService = Value
        End Set
    End Property

End Module
End Namespace
