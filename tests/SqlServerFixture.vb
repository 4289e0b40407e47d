Imports System.IO
Imports POSDataAccess

' A database of its own on the SQL Server stand-in, made with the schema file, for the tests that run
' in its folder (POSBuissnesTests, PrintingTests).
Public Class SqlServerFixture
    Public ReadOnly Server As String = "127.0.0.1," & If(Environment.GetEnvironmentVariable("SQLSTANDIN_PORT"), "1433")
    Public ReadOnly DbName As String = "PosTest" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    Public ReadOnly Created As Integer

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Dim root = AppContext.BaseDirectory
        While Not File.Exists(Path.Combine(root, "POS.slnx"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Created = BranchsData.CreateDB(Server, "pos", DbName)
        InFolder(Sub() BranchsData.ExecuteQuery(Server, "pos", DbName, Path.Combine(root, "002_QuaneTec", "src", "Script Resturant.sql")))
        File.WriteAllText(Path.Combine(Folder, "CS.txt"), SharedModule.Encrypt("Data Source=" & Server & ";User Id=sa;Password=pos;Initial Catalog=" & DbName))
    End Sub

    ' 006 reads CS.txt from the working folder on every call.
    Public Sub InFolder(action As Action)
        Dim before = Directory.GetCurrentDirectory()
        Directory.SetCurrentDirectory(Folder)
        Try
            action()
        Finally
            Directory.SetCurrentDirectory(before)
        End Try
    End Sub
End Class
