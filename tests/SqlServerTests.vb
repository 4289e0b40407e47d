Imports System.IO
Imports System.Data.SqlClient
Imports POSDataAccess

' A new database made by 006's CreateDB and filled by the first-run wizard's script runner with
' Script Resturant.sql, on the SQL Server stand-in that .ci/run starts (stubs/SqlServer; port from
' SQLSTANDIN_PORT, 1433 when unset). CS.txt in a folder of its own points 006 at that database.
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

<Collection("WorkingFolder")>
Public Class SqlServerTests
    Implements IClassFixture(Of SqlServerFixture)
    Private ReadOnly fx As SqlServerFixture

    Public Sub New(fixture As SqlServerFixture)
        fx = fixture
    End Sub

    <Fact>
    Public Sub CreateDBMakesTheDatabaseOnceAndGivesMinusOneForAnExistingName()
        Assert.Equal(1, fx.Created)
        Assert.Equal(-1, BranchsData.CreateDB(fx.Server, "pos", fx.DbName))
    End Sub

    <Fact>
    Public Sub TheWizardsScriptRunnerBuildsTheSchemaAndItsRows()
        fx.InFolder(Sub()
                        Dim units = UnitData.SelectUnitInformations_IDUnit(1)
                        Assert.Equal("Piece", units.Rows(0)("Unit_EDesc"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub BankIsInsertedReadAndUpdated()
        fx.InFolder(Sub()
                        BankData.AddBank(501, "بنك", "Bank")
                        Assert.Equal("Bank", BankData.SelectBankInformations_ByID(501).Tables(0).Rows(0)("Bank_EName"))
                        BankData.UpdateBank(501, "بنك", "Bank two")
                        Assert.Equal("Bank two", BankData.SelectBankInformations_ByID(501).Tables(0).Rows(0)("Bank_EName"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ProcedureReturnValueTellsADuplicateName()
        fx.InFolder(Sub()
                        Assert.Equal(0, BankData.AddBank(601, "مكرر", "Twice"))
                        Assert.Equal(-1, BankData.AddBank(602, "مكرر", "Twice"))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ProcedureOutputParameterGivesTheNextNumber()
        fx.InFolder(Sub()
                        BankData.AddBank(700, "سبعمائة", "Seven hundred")
                        Assert.Equal(CInt(BankData.SelectAll_BankInformations().Tables(0).Compute("MAX(Bank_ID)", "")) + 1, BankData.SelectLastSrl_Bank())
                    End Sub)
    End Sub

    Private Shared Function OfferRows(ParamArray rows As Object()()) As DataTable
        Dim t As New DataTable()
        t.Columns.Add("Barcod")
        t.Columns.Add("Qty", GetType(Object))
        t.Columns.Add("ProductPriceOffer")
        For Each r In rows
            t.Rows.Add(r)
        Next
        Return t
    End Function

    <Fact>
    Public Sub OfferLinesCommitTogether()
        fx.InFolder(Sub()
                        Assert.Equal(1, Offer.Offer_InsertNew(81, True, False, OfferRows({"A1", "2", "5.5"}, {"A2", "1", "3"}), 1, 1))
                        Dim lines = Offer.GetOfferNew(81, True, 2, 1, 1)
                        Assert.Equal(2, lines.Rows.Count)
                        Assert.Equal(5.5D, CDec(lines.Select("ItemNo = 'A1'")(0)("OfferPrice")))
                    End Sub)
    End Sub

    <Fact>
    Public Sub OfferLinesRollBackWhenALineFails()
        fx.InFolder(Sub()
                        ' The second line's quantity is DBNull, which Val cannot read, after the
                        ' first line is already written inside the transaction.
                        Assert.Equal(0, Offer.Offer_InsertNew(82, True, False, OfferRows({"B1", "2", "5"}, {"B2", DBNull.Value, "3"}), 1, 1))
                        Assert.Equal(0, Offer.GetOfferNew(82, True, 2, 1, 1).Rows.Count)
                    End Sub)
    End Sub

    <Fact>
    Public Sub BackupIsRestoredOverLaterChanges()
        fx.InFolder(Sub()
                        Dim bak = Path.Combine(fx.Folder, "pos.bak")
                        BankData.AddBank(900, "قبل", "Before")
                        ' The statements that frm_BackupRestore hands to the backup code.
                        Assert.Equal(1, BackupDataBase.BackupDataBase("backup database [" & fx.DbName & "] to disk=N'" & bak & "'"))
                        BankData.UpdateBank(900, "بعد", "After")
                        Assert.Equal(1, BackupDataBase.BackupDataBase("declare @sql as varchar(20), @spid as int select @spid = min(spid) " &
                            " from master..sysprocesses  where dbid = db_id('" & fx.DbName & "') and spid != @@spid" &
                            " while (@spid is not null)begin set @sql = 'kill ' + cast(@spid as varchar)" &
                            "exec (@sql) select @spid = min(spid) from master..sysprocesses where dbid = db_id('" & fx.DbName & "') and spid != @@spid end " &
                            " RESTORE DATABASE [" & fx.DbName & "] FROM disk=N'" & bak & "' WITH  FILE = 1,  NOUNLOAD,  REPLACE,  STATS = 10"))
                        SqlConnection.ClearAllPools()
                        Assert.Equal("Before", BankData.SelectBankInformations_ByID(900).Tables(0).Rows(0)("Bank_EName"))
                    End Sub)
    End Sub
End Class
