Imports POSDataAccess

' The updater (007) first checks that it reaches the program's database through the connection
' file that the program wrote (CS.txt, with the program's own Encrypt).
<Collection("WizardDatabase")>
Public Class UpdaterTests

    Public Sub New(db As WizardDatabase)
    End Sub

    <Fact>
    Public Sub UpdaterReadsTheProgramsConnectionFileAndReachesTheDatabase()
        Assert.Equal(SharedModule.ConStr(False), WindowsApplication1.Module1.ConnectionString)
        Assert.True(WindowsApplication1.Module1.TestConnection())
    End Sub

End Class
