' Folder kinds, given a SOAP type name and namespace by SoapType. Members are numbered 0 to 5 in
' declaration order, with Folder as 0 and Search as 5.
Imports System.Xml.Serialization


Namespace DataTrack.Components.Services.Server
    ''' <summary>
    ''' Represents the different FolderType values.
    ''' </summary>
    <SoapType("TheFolderType", "http://schemas.microsoft.com/clr/nsassem/FenraNor/DraderelComponents%2C%20Version%3D1.0.1430.29139%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull")> _
    Public Enum TheFolderType
        Folder
        WorkOrders
        RecycleBin
        Archives
        Users
        Search
    End Enum
End Namespace
