' User roles, given a SOAP type name and namespace by SoapType and numbered 0 to 3. Settings uses
' Staff and Technician as its defaults.
Imports System.Xml.Serialization


Namespace DataTrack.Components.Services.Server
    ''' <summary>
    ''' Represents the different UserType values.
    ''' </summary>
    <SoapType("TheUserType", "http://schemas.microsoft.com/clr/nsassem/FenraNor/DraderelComponents%2C%20Version%3D1.0.1430.29139%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull")> _
    Public Enum TheUserType
        Staff
        Administrator
        Technician
        AllUsers
    End Enum
End Namespace
