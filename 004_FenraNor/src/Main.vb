' Exposes one public constant string, AssemblyKey, to the whole program through the Main module.
Imports System.Security.Cryptography

Module Main
    Public Const AssemblyKey As String = "YOUR_ASSEMBLY_KEY"


End Module
