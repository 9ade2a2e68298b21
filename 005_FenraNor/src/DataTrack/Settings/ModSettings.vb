' Keeps the program's settings in one shared Components.Settings instance, and each property reads
' or writes the matching field of that instance. LoadSettings replaces the instance with one
' deserialized from "Configuration Settings.xml" in the startup folder. If the file is missing or
' cannot be read, it uses a fresh default instance instead. SaveSettings serializes the current
' instance back to that same file. DefaultPassword, AuthenticationUsername and
' AuthenticationPassword pass through Encryption, so the instance holds only their encrypted form.
' RecentEntries also trims the recent-items list whenever it is set.
Imports FenraNor.DataTrack.Components

Namespace DataTrack.Settings
    Friend Module ModSettings

#Region " Variables "

        ''' <summary>
        ''' The single settings object that every property reads and writes, shared by the whole
        ''' program because it lives in a module. It starts as a default instance. LoadSettings then
        ''' swaps in a different object, so lists or arrays fetched through the getters before that
        ''' call still belong to the old instance.
        ''' </summary>
        Private xSettings As New FenraNor.DataTrack.Components.Settings

#End Region

#Region " Properties "

#Region " Connection Properties "

        ''' <summary>
        ''' A plain pass-through with no validation: whatever string is assigned, including Nothing
        ''' or an empty string, is stored as is.
        ''' </summary>
        Public Property Host() As String
            Get
                Return xSettings.xHost
            End Get
            Set(ByVal Value As String)
                xSettings.xHost = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the list object held by the settings instance, not a copy, so Add or Remove on
        ''' the result changes the stored history directly. The same holds for every ArrayList and
        ''' Integer array property in this module.
        ''' </summary>
        Public Property HostHistory() As ArrayList
            Get
                Return xSettings.xHostHistory
            End Get
            Set(ByVal Value As ArrayList)
                xSettings.xHostHistory = Value
            End Set
        End Property

        ''' <summary>
        ''' Port and AuxPort accept any Integer. No check against the valid port range is made here.
        ''' </summary>
        Public Property Port() As Integer
            Get
                Return xSettings.xPort
            End Get
            Set(ByVal Value As Integer)
                xSettings.xPort = Value
            End Set
        End Property

        Public Property AuxPort() As Integer
            Get
                Return xSettings.xAuxPort
            End Get
            Set(ByVal Value As Integer)
                xSettings.xAuxPort = Value
            End Set
        End Property

        Public Property MultiThreading() As Boolean
            Get
                Return xSettings.xMultiThreading
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xMultiThreading = Value
            End Set
        End Property

#End Region

#Region " Configuration Properties "


#Region "        UI Components            "

#Region "            Column Widths              "

        ''' <summary>
        ''' Each ColumnWidths property holds one Integer array. Assigning replaces the whole array,
        ''' while editing elements of the returned array changes the stored widths in place. No
        ''' length or value check is applied.
        ''' </summary>
        Public Property ColumnWidths_Standard() As Integer()
            Get
                Return xSettings.xColumnWidths_Standard
            End Get
            Set(ByVal Value As Integer())
                xSettings.xColumnWidths_Standard = Value
            End Set
        End Property

        Public Property ColumnWidths_Archive() As Integer()
            Get
                Return xSettings.xColumnWidths_Archive
            End Get
            Set(ByVal Value As Integer())
                xSettings.xColumnWidths_Archive = Value
            End Set
        End Property

        Public Property ColumnWidths_RecycleBin() As Integer()
            Get
                Return xSettings.xColumnWidths_RecycleBin
            End Get
            Set(ByVal Value As Integer())
                xSettings.xColumnWidths_RecycleBin = Value
            End Set
        End Property

        Public Property ColumnWidths_Users() As Integer()
            Get
                Return xSettings.xColumnWidths_Users
            End Get
            Set(ByVal Value As Integer())
                xSettings.xColumnWidths_Users = Value
            End Set
        End Property

#End Region

        Public Property FavoritesFolder() As FavoritesFolder
            Get
                Return xSettings.xFavoritesFolder
            End Get
            Set(ByVal Value As FavoritesFolder)
                xSettings.xFavoritesFolder = Value
            End Set
        End Property

        Public Property EnableSidePane() As Boolean
            Get
                Return xSettings.xEnableSidePane
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableSidePane = Value
            End Set
        End Property

        Public Property EnableToolbar() As Boolean
            Get
                Return xSettings.xEnableToolbar
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableToolbar = Value
            End Set
        End Property

        Public Property EnableStatusBar() As Boolean
            Get
                Return xSettings.xEnableStatusBar
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableStatusBar = Value
            End Set
        End Property

        Public Property EnableInfoBar() As Boolean
            Get
                Return xSettings.xEnableInfoBar
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableInfoBar = Value
            End Set
        End Property


        ''' <summary>
        ''' Unlike DefaultPassword, the user name is kept as plain text in the settings instance.
        ''' </summary>
        Public Property DefaultUserName() As String
            Get
                Return xSettings.xDefaultUserName
            End Get
            Set(ByVal Value As String)
                xSettings.xDefaultUserName = Value
            End Set
        End Property

        ''' <summary>
        ''' The backing field holds only encrypted text. The setter calls Encrypt on every
        ''' assignment and the getter calls Decrypt on every read, so the serialized instance
        ''' carries only the Encrypt output. Both calls pass the identical key string.
        ''' </summary>
        Public Property DefaultPassword() As String
            Get
                Return Encryption.Decrypt(xSettings.xDefaultPassword, "<ENCRYPTION_KEY>")
            End Get
            Set(ByVal Value As String)
                xSettings.xDefaultPassword = Encryption.Encrypt(Value, "<ENCRYPTION_KEY>")
            End Set
        End Property

        ''' <summary>
        ''' This is the list that RecentEntries trims. Assigning a new list here does not apply the
        ''' limit, so a longer list stays stored until RecentEntries is set again.
        ''' </summary>
        Public Property RecentMenuItems() As ArrayList
            Get
                Return xSettings.xRecentMenuItems
            End Get
            Set(ByVal Value As ArrayList)
                xSettings.xRecentMenuItems = Value
            End Set
        End Property

        Public Property RecentEntries() As Integer
            Get
                Return xSettings.xRecentEntries
            End Get
            Set(ByVal Value As Integer)
                ' The limit is stored before any trimming, so the new value is kept even when the
                ' list needs no change.
                xSettings.xRecentEntries = Value
                ' Trimming runs only when the list holds at least as many items as the new limit.
                ' When Count equals the limit, zero items are removed, and when the list is
                ' shorter nothing happens. Count is read without a check, so the list must not be
                ' Nothing here.
                If xSettings.xRecentMenuItems.Count >= Value Then
                    ' Removes from the front and keeps the last Value entries. For example, with 7
                    ' items and a limit of 4, RemoveRange(0, 3) drops indexes 0 to 2 and keeps the
                    ' former indexes 3 to 6. A limit of 0 empties the list.
                    xSettings.xRecentMenuItems.RemoveRange(0, xSettings.xRecentMenuItems.Count - Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored independently of RecentEntries: turning this flag off neither clears nor trims
        ''' RecentMenuItems.
        ''' </summary>
        Public Property EnableRecentMenuItems() As Boolean
            Get
                Return xSettings.xEnableRecentMenuItems
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableRecentMenuItems = Value
            End Set
        End Property

        ''' <summary>
        ''' This flag and DefaultCompletionFolder are separate fields, and neither setter looks at
        ''' the other, so a folder path stays stored while the flag is off.
        ''' </summary>
        Public Property EnableDefaultCompletionFolder() As Boolean
            Get
                Return xSettings.xEnableDefaultCompletionFolder
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableDefaultCompletionFolder = Value
            End Set
        End Property

        ''' <summary>
        ''' No check is made that the path exists or is well formed.
        ''' </summary>
        Public Property DefaultCompletionFolder() As String
            Get
                Return xSettings.xDefaultCompletionFolder
            End Get
            Set(ByVal Value As String)
                xSettings.xDefaultCompletionFolder = Value
            End Set
        End Property

        Public Property EnableAnimations() As Boolean
            Get
                Return xSettings.xEnableAnimations
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableAnimations = Value
            End Set
        End Property

        Public Property ReduceMemoryUsage() As Boolean
            Get
                Return xSettings.xReduceMemoryUsage
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xReduceMemoryUsage = Value
            End Set
        End Property

        Public Property EnableSummaryBar() As Boolean
            Get
                Return xSettings.xEnableSummaryBar
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableSummaryBar = Value
            End Set
        End Property

        Public Property SearchSubFolders() As Boolean
            Get
                Return xSettings.xSearchSubFolders
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xSearchSubFolders = Value
            End Set
        End Property

        ''' <summary>
        ''' Like every property here, a change lives only in memory until SaveSettings writes the
        ''' instance out. If that save is skipped or fails, the file keeps its earlier value.
        ''' </summary>
        Public Property FirstRun() As Boolean
            Get
                Return xSettings.xFirstRun
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xFirstRun = Value
            End Set
        End Property

        Public Property MinimizeOnCloseNotify() As Boolean
            Get
                Return xSettings.xMinimizeOnCloseNotify
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xMinimizeOnCloseNotify = Value
            End Set
        End Property

        Public Property EnableFavorites() As Boolean
            Get
                Return xSettings.xEnableFavorites
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableFavorites = Value
            End Set
        End Property

        Public Property EnableSendTo() As Boolean
            Get
                Return xSettings.xEnableSendTo
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableSendTo = Value
            End Set
        End Property

        Public Property EnableClientManager() As Boolean
            Get
                Return xSettings.xEnableClientManager
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableClientManager = Value
            End Set
        End Property

        Public Property EnableAutoLogOn() As Boolean
            Get
                Return xSettings.xEnableAutoLogOn
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableAutoLogOn = Value
            End Set
        End Property

#End Region

#Region " Temporary Variables "

        ''' <summary>
        ''' Although grouped as temporary, these values sit in the same settings instance as
        ''' everything else, so SaveSettings hands them to the serializer with the rest.
        ''' </summary>
        Public Property PasswordHistory() As ArrayList
            Get
                Return xSettings.xPasswordHistory
            End Get
            Set(ByVal Value As ArrayList)
                xSettings.xPasswordHistory = Value
            End Set
        End Property

        Public Property ProxySettings() As ProxySettings
            Get
                Return xSettings.xProxySettings
            End Get
            Set(ByVal Value As ProxySettings)
                xSettings.xProxySettings = Value
            End Set
        End Property

        Public Property EnableProxy() As Boolean
            Get
                Return xSettings.xEnableProxy
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableProxy = Value
            End Set
        End Property

        Public Property EnableSendToArchive() As Boolean
            Get
                Return xSettings.xEnableSendToArchive
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableSendToArchive = Value
            End Set
        End Property

        Public Property LastUserTypeAdded() As TheUserType
            Get
                Return xSettings.xLastUserTypeAdded
            End Get
            Set(ByVal Value As TheUserType)
                xSettings.xLastUserTypeAdded = Value
            End Set
        End Property

        ''' <summary>
        ''' Backed by the field xCurrentClientProperties, whose name adds "Current" to the property
        ''' name. Search for that field name when tracing where the value is stored.
        ''' </summary>
        Public Property ClientProperties() As ClientProperties
            Get
                Return xSettings.xCurrentClientProperties
            End Get
            Set(ByVal Value As ClientProperties)
                xSettings.xCurrentClientProperties = Value
            End Set
        End Property

        Public Property SendToItems() As ArrayList
            Get
                Return xSettings.xSendToItems
            End Get
            Set(ByVal Value As ArrayList)
                xSettings.xSendToItems = Value
            End Set
        End Property

#End Region

#Region " Profiles "

        ''' <summary>
        ''' The three profile properties map to fields with a lowercase xprofiles_ prefix and a
        ''' Profile suffix, so the backing field names do not match the property names directly.
        ''' </summary>
        Public Property Profiles_Administrator() As User
            Get
                Return xSettings.xprofiles_AdministratorProfile
            End Get
            Set(ByVal Value As User)
                xSettings.xprofiles_AdministratorProfile = Value
            End Set
        End Property

        Public Property Profiles_Requester() As User
            Get
                Return xSettings.xprofiles_RequesterProfile
            End Get
            Set(ByVal Value As User)
                xSettings.xprofiles_RequesterProfile = Value
            End Set
        End Property

        Public Property Profiles_Technician() As User
            Get
                Return xSettings.xprofiles_TechnicianProfile
            End Get
            Set(ByVal Value As User)
                xSettings.xprofiles_TechnicianProfile = Value
            End Set
        End Property

        Public Property LogOnHistory() As ArrayList
            Get
                Return xSettings.xLogOnHistory
            End Get
            Set(ByVal Value As ArrayList)
                xSettings.xLogOnHistory = Value
            End Set
        End Property

        Public Property Panel_QuickFilterMinimizationMode() As TheMinimizationMode
            Get
                Return xSettings.xPanel_QuickFilterMinimizationMode
            End Get
            Set(ByVal Value As TheMinimizationMode)
                xSettings.xPanel_QuickFilterMinimizationMode = Value
            End Set
        End Property

        Public Property Panel_SecurityMinimizationMode() As TheMinimizationMode
            Get
                Return xSettings.xPanel_SecurityMinimizationMode
            End Get
            Set(ByVal Value As TheMinimizationMode)
                xSettings.xPanel_SecurityMinimizationMode = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Encrypted the same way as DefaultPassword, with the same key string. Unlike
        ''' DefaultUserName, this user name is held in the settings instance only as Encrypt output.
        ''' </summary>
        Public Property AuthenticationUsername() As String
            Get
                Return Encryption.Decrypt(xSettings.xAuthenticationUserName, "<ENCRYPTION_KEY>")
            End Get
            Set(ByVal Value As String)
                xSettings.xAuthenticationUserName = Encryption.Encrypt(Value, "<ENCRYPTION_KEY>")
            End Set
        End Property

        ''' <summary>
        ''' Same encrypt-on-set, decrypt-on-get round trip as AuthenticationUsername, so the field
        ''' keeps only ciphertext.
        ''' </summary>
        Public Property AuthenticationPassword() As String
            Get
                Return Encryption.Decrypt(xSettings.xAuthenticationPassword, "<ENCRYPTION_KEY>")
            End Get
            Set(ByVal Value As String)
                xSettings.xAuthenticationPassword = Encryption.Encrypt(Value, "<ENCRYPTION_KEY>")
            End Set
        End Property

        ''' <summary>
        ''' Only records the choice. Nothing in this module clears AuthenticationUsername or
        ''' AuthenticationPassword when the value is False.
        ''' </summary>
        Public Property AuthenticationRemember() As Boolean
            Get
                Return xSettings.xAuthenticationRemember
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xAuthenticationRemember = Value
            End Set
        End Property

        Public Property SetupCompleted() As Boolean
            Get
                Return xSettings.xSetupCompleted
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xSetupCompleted = Value
            End Set
        End Property

        ''' <summary>
        ''' The registration fields, including Registration_Email, are stored as plain strings with
        ''' no format check.
        ''' </summary>
        Public Property Registration_FirstName() As String
            Get
                Return xSettings.xRegistration_FirstName
            End Get
            Set(ByVal Value As String)
                xSettings.xRegistration_FirstName = Value
            End Set
        End Property

        Public Property Registration_LastName() As String
            Get
                Return xSettings.xRegistration_LastName
            End Get
            Set(ByVal Value As String)
                xSettings.xRegistration_LastName = Value
            End Set
        End Property

        Public Property Registration_Email() As String
            Get
                Return xSettings.xRegistration_Email
            End Get
            Set(ByVal Value As String)
                xSettings.xRegistration_Email = Value
            End Set
        End Property

        Public Property Registration_Specials() As Boolean
            Get
                Return xSettings.xRegistration_Specials
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xRegistration_Specials = Value
            End Set
        End Property

        Public Property DepartmentHistory() As ArrayList
            Get
                Return xSettings.xDepartmentHistory
            End Get
            Set(ByVal Value As ArrayList)
                xSettings.xDepartmentHistory = Value
            End Set
        End Property

        Public Property LocationHistory() As ArrayList
            Get
                Return xSettings.xLocationHistory
            End Get
            Set(ByVal Value As ArrayList)
                xSettings.xLocationHistory = Value
            End Set
        End Property

        Public Property BrowseForTechniciansUserType() As TheUserType
            Get
                Return xSettings.xBrowseForTechniciansUserType
            End Get
            Set(ByVal Value As TheUserType)
                xSettings.xBrowseForTechniciansUserType = Value
            End Set
        End Property

        Public Property BrowseForRequestersUserType() As TheUserType
            Get
                Return xSettings.xBrowseForRequestersUserType
            End Get
            Set(ByVal Value As TheUserType)
                xSettings.xBrowseForRequestersUserType = Value
            End Set
        End Property

        Public Property ChangeWorkOrderStatusToCompleteDateCompleted() As Boolean
            Get
                Return xSettings.xChangeWorkOrderStatusToCompleteDateCompleted
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xChangeWorkOrderStatusToCompleteDateCompleted = Value
            End Set
        End Property

        ''' <summary>
        ''' EnableUserDateFilter, UserDateFilterType and UserDateFilter are independent fields. The
        ''' filter string is not parsed or checked against the chosen type here.
        ''' </summary>
        Public Property EnableUserDateFilter() As Boolean
            Get
                Return xSettings.xEnableUserDateFilter
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableUserDateFilter = Value
            End Set
        End Property

        Public Property UserDateFilterType() As TheDateSearchType
            Get
                Return xSettings.xUserDateFilterType
            End Get
            Set(ByVal Value As TheDateSearchType)
                xSettings.xUserDateFilterType = Value
            End Set
        End Property

        Public Property UserDateFilter() As String
            Get
                Return xSettings.xUserDateFilter
            End Get
            Set(ByVal Value As String)
                xSettings.xUserDateFilter = Value
            End Set
        End Property

        Public Property ShowHelpBalloon_TabularInformation() As Boolean
            Get
                Return xSettings.xShowHelpBalloon_TabularInformation
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xShowHelpBalloon_TabularInformation = Value
            End Set
        End Property

        Public Property SendToMoveAsDefault() As Boolean
            Get
                Return xSettings.xSendToMoveAsDefault
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xSendToMoveAsDefault = Value
            End Set
        End Property

        Public Property EnableTips() As Boolean
            Get
                Return xSettings.xEnableTips
            End Get
            Set(ByVal Value As Boolean)
                xSettings.xEnableTips = Value
            End Set
        End Property

        ''' <summary>
        ''' Any Integer is accepted. No bound is applied here.
        ''' </summary>
        Public Property TipID() As Integer
            Get
                Return xSettings.xTipID
            End Get
            Set(ByVal Value As Integer)
                xSettings.xTipID = Value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a plain string. It is not parsed as a URI or checked here.
        ''' </summary>
        Public Property CentralServiceURL() As String
            Get
                Return xSettings.xCentralServiceURL
            End Get
            Set(ByVal Value As String)
                xSettings.xCentralServiceURL = Value
            End Set
        End Property


#End Region

#End Region

#Region " Methods "

        ''' <summary>
        ''' Writes the whole settings instance to "Configuration Settings.xml" in the application's
        ''' startup folder, which is the same path LoadSettings reads.
        ''' </summary>
        Public Sub SaveSettings()
            Try
                ' XmlSerializer writes only public fields and properties of the instance's runtime
                ' type, so members that are not public are not saved to the file.
                Dim xWriter As New System.Xml.Serialization.XmlSerializer(xSettings.GetType)
                ' Opening XmlTextWriter on a path creates the file or truncates an existing one,
                ' and writes UTF-8. The Using block disposes the writer even if Serialize throws.
                Using xTextWriter As New System.Xml.XmlTextWriter(Application.StartupPath & "\Configuration Settings.xml", System.Text.Encoding.UTF8)

                    ' If serialization or file access fails, the exception is caught and
                    ' discarded, so callers get no sign that the save did not complete.
                    xWriter.Serialize(xTextWriter, xSettings)
                    xTextWriter.Close()
                End Using
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Replaces the shared instance with the settings read from the startup-folder file. Every
        ''' failure path ends in a default instance instead of an exception reaching the caller.
        ''' </summary>
        Public Sub LoadSettings()
            Try
                Dim reader As New System.Xml.Serialization.XmlSerializer(GetType(Components.Settings))
                ' A missing file is not treated as an error: it goes straight to a default
                ' instance without reaching the catch block.
                If System.IO.File.Exists(Application.StartupPath & "\Configuration Settings.xml") Then
                    Using textReader As New System.Xml.XmlTextReader(Application.StartupPath & "\Configuration Settings.xml")
                        ' With DTD processing prohibited, a file containing a DOCTYPE throws while
                        ' being read. That ends in the catch block, which also falls back to
                        ' defaults.
                        textReader.DtdProcessing = System.Xml.DtdProcessing.Prohibit
                        ' XmlSerializer builds a new Settings object and fills only the members
                        ' present in the file. Members missing from the file keep the defaults a
                        ' new instance gets.
                        xSettings = CType(reader.Deserialize(textReader), Components.Settings)
                        textReader.Close()
                    End Using
                Else
                    xSettings = New Components.Settings
                End If
            Catch ex As Exception
                ' Any read or parse failure discards the file's contents and uses defaults. The
                ' file itself stays in place until the next SaveSettings call overwrites it with
                ' these defaults.
                xSettings = New Components.Settings
            End Try
        End Sub
#End Region

    End Module
End Namespace
