' Holds program-wide state: a module-private integer and a public Boolean flag that starts True.
Imports System.IO.Ports
Imports System.Management


Public Module DeclarePublic
    Dim TransferMessage As Integer
    Public TransferComplete As Boolean = True

End Module
