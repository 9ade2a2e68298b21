Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization

Namespace DataTrack.Settings
    ''' <summary>
    ''' The dialogs shared with the Desktop Client (frmUserProfiles, frmRestrictions) read the role
    ''' profiles here; on the Server they are the organization's own, sent to clients by
    ''' Server_GetServerProperties and saved with the collection.
    ''' </summary>
    Friend Module ModSettings
        Public Property Profiles_Administrator() As User
            Get
                Return modOrganization.Collection.Profiles_Administrator
            End Get
            Set(ByVal Value As User)
                modOrganization.Collection.Profiles_Administrator = Value : modOrganization.ChangeNotSaved()
            End Set
        End Property
        Public Property Profiles_Requester() As User
            Get
                Return modOrganization.Collection.Profiles_Requester
            End Get
            Set(ByVal Value As User)
                modOrganization.Collection.Profiles_Requester = Value : modOrganization.ChangeNotSaved()
            End Set
        End Property
        Public Property Profiles_Technician() As User
            Get
                Return modOrganization.Collection.Profiles_Technician
            End Get
            Set(ByVal Value As User)
                modOrganization.Collection.Profiles_Technician = Value : modOrganization.ChangeNotSaved()
            End Set
        End Property
    End Module
End Namespace

Namespace DataTrack.Management.CurrentSession
    ''' <summary>
    ''' The Server window is run by its operator, who has no restrictions: frmRestrictions' viewer for
    ''' the signed-in client user finds none here.
    ''' </summary>
    Friend Module modCurrentSession
        Friend CurrentUser As New User

        Sub New()
            CurrentUser.User_SecurityRestrictions = Nothing
        End Sub
    End Module
End Namespace
