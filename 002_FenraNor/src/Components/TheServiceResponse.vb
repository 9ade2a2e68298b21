Namespace Components

    ''' <summary>
    ''' The XmlType attribute sets the XML namespace used when this enum is serialized. Each value
    ''' is fixed explicitly, with [True] as 0 and Unknown as 9.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/FenraNor_Central_Server/Test")> Public Enum TheServiceResponse
        [True] = 0
        Server_AccountNameAlreadyUsed = 1
        Server_AccountNotFound = 2
        Server_InvalidCredentials = 3
        Server_InvalidAccountName = 4
        Server_ProductNotFound = 5
        Server_ActivationInadequateLicenses = 6
        Server_DeActivationError = 7
        Server_LicenseAlreadyActivated = 8
        Unknown = 9
    End Enum
End Namespace
