' Archive kinds; SoapType gives the SOAP type name and namespace under which the values are
' exchanged. Members take 0 to 2 in declaration order.
Imports System.Xml.Serialization

Namespace DataTrack.Components.Services.Server
    ''' <summary>
    ''' Represents the different ArchiveType values.
    ''' </summary>
    <SoapType("TheArchiveType", "http://schemas.microsoft.com/clr/nsassem/FenraNor/DraderelComponents%2C%20Version%3D1.0.1430.29139%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull")> _
    Public Enum TheArchiveType
        Archive_WorkOrder
        Archive_Backup
        Archive_Users
    End Enum
End Namespace
