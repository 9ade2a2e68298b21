' Holds module-wide references to a Communication object and a communication component service.
Namespace Communication
Module modMain
    Public ComComponent As Communication
    Public ComComponentService As Components.Communication.Reference.CommunicationComponentService


End Module
End Namespace
