Imports System.xml
Imports System.reflection
Imports System.Security.cryptography

Namespace DataTrack.Components
  ''' <summary>
  ''' Every permission is a public Boolean field defaulting to True. Both methods below find these
  ''' fields by reflection, so a new public field is picked up automatically with no other change.
  ''' </summary>
  <Serializable()> _
  Public Class UserSecurityRestrictions
    Public Allow_addWorkOrders As Boolean = True
    Public Allow_editWorkOrders As Boolean = True

    Public Allow_editRequester As Boolean = True
    Public Allow_editDepartment As Boolean = True
    Public Allow_editLocation As Boolean = True
    Public Allow_editTechnician As Boolean = True
    Public Allow_editSummary As Boolean = True
    Public Allow_editProblemDescription As Boolean = True
    Public Allow_editProblemResolution As Boolean = True
    Public Allow_editDateAssigned As Boolean = True
    Public Allow_editDateCompleted As Boolean = True
    Public Allow_editHours As Boolean = True
    Public Allow_editCharge As Boolean = True
    Public Allow_editStatus As Boolean = True
    Public Allow_editPriority As Boolean = True

    Public Allow_deleteWorkOrders As Boolean = True
    Public Allow_webInterface As Boolean = True
    Public Allow_modifyDirectories As Boolean = True
    Public Allow_approveWorkOrder As Boolean = True
    Public Allow_clientInterface As Boolean = True
    Public Allow_accessUserManager As Boolean = True
    Public Allow_accessClientSettings As Boolean = True
    Public Allow_manageArchives As Boolean = True

    Public Allow_usersListUsersContents As Boolean = True
    Public Allow_usersAccessOtherAccounts As Boolean = True
    Public Allow_usersAdd As Boolean = True
    Public Allow_usersModify As Boolean = True
    Public Allow_usersDelete As Boolean = True
    Public Allow_usersModifySelfAccount As Boolean = True
    ''' <summary>
    ''' Returns True as soon as any field holds False, meaning at least one permission is withheld.
    ''' An all-True object returns False.
    ''' </summary>
    Public Function AreRestrictionsEnabled() As Boolean
      Dim Fields() As FieldInfo = GetType(UserSecurityRestrictions).GetFields
      For Each Item As FieldInfo In Fields
        Dim value As Object = Item.GetValue(Me)
        If value <> True AndAlso value = False Then
          Return True
        End If
      Next
      Return False
    End Function
    ''' <summary>
    ''' Copies each public field value from Restrictions onto this instance one by one, so later
    ''' changes to Restrictions do not affect it. Passing Nothing leaves the current values
    ''' unchanged.
    ''' </summary>
    Public Sub SetSecurityRestrictions(ByVal Restrictions As UserSecurityRestrictions)
      If Not Restrictions Is Nothing Then
        Dim Fields() As FieldInfo = GetType(UserSecurityRestrictions).GetFields
        For Each Item As FieldInfo In Fields
          Item.SetValue(Me, Item.GetValue(Restrictions))
        Next
      End If
    End Sub
  End Class
  ''' <summary>
  ''' Store information about a user in the system 
  ''' </summary>
  <Serializable()> _
  Public Class User
    Public User_ID As Integer
    Public User_Name As String
    ''' <summary>
    ''' Holds the encrypted form, which is what gets serialized. Read and write the plain value
    ''' through User_Password.
    ''' </summary>
    Public User_Pass As String
    Public User_Phone As String = ""
    ''' <summary>
    ''' Defaults to an all-allowed restrictions object.
    ''' </summary>
    Public User_SecurityRestrictions As New UserSecurityRestrictions
    Public User_DefaultFolder As String = "\Work Orders"
    Public User_Type As TheUserType = TheUserType.Staff
    Public User_LastName As String = ""
    Public User_FirstName As String = ""
    Public User_Email As String = ""
    Public User_Department As String = ""
    Public User_Location As String = ""
    Public User_Comments As String = ""
    Public User_Notes As New ArrayList
    ''' <summary>
    ''' XmlIgnore keeps this field out of XML, so a user loaded from XML always gets the default
    ''' True.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public User_UseDefaultSecurityProfile As Boolean = True
    Public User_Bugs As New ArrayList
#Region "Constructors"
    Sub New()

    End Sub
    ''' <summary>
    ''' The password goes through User_Password so it is stored encrypted. The restrictions object
    ''' is kept by reference, not copied, and passing Nothing replaces the default.
    ''' </summary>
    Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Password As String, ByVal SecurityRestrictions As UserSecurityRestrictions)
      Me.User_ID = ID
      Me.User_Name = Name
      Me.User_Password = Password
      Me.User_SecurityRestrictions = SecurityRestrictions
    End Sub
#End Region
#Region "Properties"
    ''' <summary>
    ''' Encrypt inserts random letters, so setting the same password twice produces different
    ''' User_Pass text; compare passwords through this getter, not the stored field. Any decryption
    ''' failure yields an empty string.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property User_Password() As String
      Get
        Try
          Return Encryption.Decrypt(User_Pass, "ENCRYPTION_KEY_PLACEHOLDER")
        Catch ex As Exception
          Return ""
        End Try
      End Get
      Set(ByVal Value As String)
        User_Pass = Encryption.Encrypt(Value, "ENCRYPTION_KEY_PLACEHOLDER")
      End Set
    End Property
    <Xml.Serialization.XmlIgnore()> _
    Public Property User_PhoneNumber() As String
      Get
        Return User_Phone
      End Get
      Set(ByVal value As String)
        User_Phone = dtFunctions.FormatPhone(value)
      End Set
    End Property
#End Region


#Region "Functions"
    ''' <summary>
    ''' Builds a seven-item row: the tag "User", name, ID, formatted full name, location, department
    ''' and user type name. Any exception returns Nothing instead.
    ''' </summary>
    Public Function GenerateCollectionData() As Object()
      Try
        Return New Object() {"User", User_Name, User_ID, dtFunctions.FormatFullName(Me), User_Location, User_Department, CType(User_Type, TheUserType).ToString}
      Catch ex As Exception
        Return Nothing
      End Try
    End Function

    ''' <summary>
    ''' Return criteria to search in the search engine.
    ''' </summary>
    Public Function GenerateCriteriaString() As String
      ' Joins the searchable fields with spaces, including the note text. Parts that are Nothing
      ' concatenate as empty strings.
      Return Me.User_Name & " " & Me.User_Comments & " " & Me.User_Department & " " & Me.User_Email & " " & Me.User_FirstName & " " & User_ID & " " & Me.User_LastName & " " & Me.User_Location & " " & Me.User_PhoneNumber & " " & GenerateNoteCriteriaString()
    End Function

    ''' <summary>
    ''' Splits each non-empty note on "|" and appends every piece after a space, so "a|b" gives " a
    ''' b". With no non-empty notes the result is Nothing. A non-string item in User_Notes makes the
    ''' loop throw, and the method returns an empty string.
    ''' </summary>
    Public Function GenerateNoteCriteriaString() As String
      Dim Value As String
      Try
        For Each StrVal As String In User_Notes
          If StrVal.Length > 0 Then
            Try
              Dim tmp2 As String() = StrVal.Split("|")
              If Not tmp2 Is Nothing Then
                For Each Str As String In tmp2
                  Value &= " " & Str
                Next
              End If
            Catch ex As Exception

            End Try
          End If
        Next
        Return Value
      Catch ex As Exception
        Return ""
      End Try
    End Function
#End Region
  End Class


End Namespace
