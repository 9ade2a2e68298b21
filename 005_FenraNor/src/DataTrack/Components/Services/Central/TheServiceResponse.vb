' Result codes that a central service reports; XmlType fixes the XML namespace used when they are
' serialized. True needs brackets because it is a Visual Basic keyword, and as the first member it
' has the value 0.
Imports System.Xml.Serialization

Namespace DataTrack.Components.Services.Central
    <XmlType([Namespace]:="http://tempuri.org/FenraNor_Central_Server/Test")> _
    Public Enum TheServiceResponse
        [True]
        Server_AccountNameAlreadyUsed
        Server_AccountNotFound
        Server_InvalidCredentials
        Server_InvalidAccountName
        Server_ProductNotFound
        Server_ActivationInadequateLicenses
        Server_DeActivationError
        Server_LicenseAlreadyActivated
        Unknown
    End Enum
End Namespace
