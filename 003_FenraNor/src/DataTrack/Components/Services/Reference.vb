' Declares three enumerations shared through the service layer: user roles, folder kinds and
' archive kinds. Each carries a SoapType attribute, so when the XmlSerializer writes SOAP-encoded
' messages it uses the given type name and namespace URI rather than the .NET name. Both ends of
' the service must agree on these names and values.
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DataTrack.Components.Services

    <System.Xml.Serialization.SoapTypeAttribute("TheUserType", "http://schemas.microsoft.com/clr/nsassem/FenraNor/DraderelComponents%2C%20Version%" & _
        "3D1.0.1780.3%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull")>  _
    Public Enum TheUserType

        ''' <summary>
        ''' Members get implicit values 0 to 3 in declaration order. SOAP encoding writes the member
        ''' name by default, so renaming or reordering members changes what is exchanged.
        ''' </summary>
        Staff

        Administrator

        Technician

        AllUsers
    End Enum

    <System.Xml.Serialization.SoapTypeAttribute("TheFolderType", "http://schemas.microsoft.com/clr/nsassem/FenraNor/DraderelComponents%2C%20Version%" & _
        "3D1.0.1780.3%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull")>  _
    Public Enum TheFolderType

        Folder

        WorkOrders

        RecycleBin

        Archives

        Users

        [Search]
    End Enum

    <System.Xml.Serialization.SoapTypeAttribute("TheArchiveType", "http://schemas.microsoft.com/clr/nsassem/FenraNor/DraderelComponents%2C%20Version%" & _
        "3D1.0.1780.3%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull")>  _
    Public Enum TheArchiveType

        Archive_WorkOrder

        Archive_Backup

        Archive_Users
    End Enum
End Namespace
