Imports System.IO
Imports POSDataAccess

' Changes the working folder, so it runs apart from the other tests.
<CollectionDefinition("WorkingFolder", DisableParallelization:=True)>
Public Class WorkingFolderCollection
End Class

<Collection("WorkingFolder")>
Public Class POSDataAccessTests

    ' Every data call takes its connection string from the first line of CS.txt in the working
    ' folder, which the program writes with its own Encrypt.
    <Fact>
    Public Sub ConnectionStringIsReadBackFromTheConnectionFile()
        Dim cs = "Data Source=127.0.0.1,1433;Initial Catalog=POS;User Id=sa;Password=pos;"
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim before = Directory.GetCurrentDirectory()
        Try
            Directory.SetCurrentDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt(cs) & vbCrLf & "second line" & vbCrLf)
            Assert.Equal(cs, SharedModule.ConStr(False))
        Finally
            Directory.SetCurrentDirectory(before)
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' A sale is numbered from the highest invoice number: when that read fails, the error comes
    ' through instead of 0, from which numbering would start again at 1.
    <Fact>
    Public Sub FailedReadOfTheHighestInvoiceNumberIsNoZero()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim before = Directory.GetCurrentDirectory()
        Try
            Directory.SetCurrentDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "CS.txt"), SharedModule.Encrypt("Data Source=127.0.0.1,1;Initial Catalog=POS;User Id=sa;Password=pos;Connect Timeout=2;"))
            Assert.ThrowsAny(Of Exception)(Function() InvoiceDataAcces.GetMaxInvoice(1, 1))
        Finally
            Directory.SetCurrentDirectory(before)
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
