Imports System.IO
Imports System.Data.SqlClient
Imports POSDataAccess

' 006's own calls on the SQL Server stand-in (stubs/SqlServer), in the database that the first-run
' wizard's path makes (WizardDatabase in SchemaTests.vb), with the working folder on its CS.txt.
<Collection("WizardDatabase")>
Public Class SqlServerTests
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' Only the shared database is stored; the working folder stays where the fixture or another
    ''' class's constructor set it, and ConStr depends on that.
    ''' </summary>
    Public Sub New(database As WizardDatabase)
        db = database
    End Sub

    <Fact>
    Public Sub BankIsUpdatedThroughItsProcedure()
        BankData.AddBank(501, "بنك", "Bank")
        BankData.UpdateBank(501, "بنك", "Bank two")
        Assert.Equal("Bank two", BankData.SelectBankInformations_ByID(501).Tables(0).Rows(0)("Bank_EName"))
    End Sub

    <Fact>
    Public Sub ProcedureOutputParameterGivesTheLastNumber()
        BankData.AddBank(700, "سبعمائة", "Seven hundred")
        ' The expected number is computed rather than fixed at 700, because banks 501 and 900 from
        ' other tests share this database and may already exist.
        Assert.Equal(CInt(BankData.SelectAll_BankInformations().Tables(0).Compute("MAX(Bank_ID)", "")), BankData.SelectLastSrl_Bank())
    End Sub

    ''' <summary>
    ''' Barcod and ProductPriceOffer are String columns, and Qty is an Object column so a test can
    ''' store DBNull in it; each inner array becomes one row in column order.
    ''' </summary>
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
        ' Offer_InsertNew gives 1 when all lines commit, and 0 when the whole offer is rolled
        ' back.
        Assert.Equal(1, Offer.Offer_InsertNew(81, True, False, OfferRows({"A1", "2", "5.5"}, {"A2", "1", "3"}), 1, 1))
        Dim lines = Offer.GetOfferNew(81, True, 2, 1, 1)
        Assert.Equal(2, lines.Rows.Count)
        Assert.Equal(5.5D, CDec(lines.Select("ItemNo = 'A1'")(0)("OfferPrice")))
    End Sub

    <Fact>
    Public Sub OfferLinesRollBackWhenALineFails()
        ' The second line's quantity is DBNull, which Val cannot read, after the
        ' first line is already written inside the transaction.
        Assert.Equal(0, Offer.Offer_InsertNew(82, True, False, OfferRows({"B1", "2", "5"}, {"B2", DBNull.Value, "3"}), 1, 1))
        ' Even line B1, written before B2 failed, cannot be read back.
        Assert.Equal(0, Offer.GetOfferNew(82, True, 2, 1, 1).Rows.Count)
    End Sub

    <Fact>
    Public Sub BackupIsRestoredOverLaterChanges()
        Dim bak = Path.Combine(db.Folder, "pos.bak")
        BankData.AddBank(900, "قبل", "Before")
        ' The statements that frm_BackupRestore hands to the backup code.
        Assert.Equal(1, BackupDataBase.BackupDataBase("backup database [" & db.Name & "] to disk=N'" & bak & "'"))
        BankData.UpdateBank(900, "بعد", "After")
        ' The batch kills every other session on the database, then restores it WITH REPLACE from
        ' the file just written.
        Assert.Equal(1, BackupDataBase.BackupDataBase("declare @sql as varchar(20), @spid as int select @spid = min(spid) " &
            " from master..sysprocesses  where dbid = db_id('" & db.Name & "') and spid != @@spid" &
            " while (@spid is not null)begin set @sql = 'kill ' + cast(@spid as varchar)" &
            "exec (@sql) select @spid = min(spid) from master..sysprocesses where dbid = db_id('" & db.Name & "') and spid != @@spid end " &
            " RESTORE DATABASE [" & db.Name & "] FROM disk=N'" & bak & "' WITH  FILE = 1,  NOUNLOAD,  REPLACE,  STATS = 10"))
        ' The restore ended the pooled sessions, so the pools are emptied before the next read
        ' opens a connection.
        SqlConnection.ClearAllPools()
        Assert.Equal("Before", BankData.SelectBankInformations_ByID(900).Tables(0).Rows(0)("Bank_EName"))
    End Sub

    ' A sale of 3 from a stock of 5 that may not go below zero leaves 2.
    <Fact>
    Public Sub SaleFromAStockThatMayNotGoBelowZeroLeavesTheRest()
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_Current_Qnty, QtyLessThanZero, CompID, BranchID) VALUES (N'QZ1', N'QZ1', N'Oil', 5, 1, 1, 1)")
        Dim lines As New DataTable()
        lines.Columns.Add("IsReplP1P2", GetType(Boolean))
        lines.Columns.Add("P_ID")
        lines.Columns.Add("Quantity", GetType(Double))
        lines.Rows.Add(False, "QZ1", 3)
        Using cn As New SqlConnection(SharedModule.ConStr(False))
            cn.Open()
            ' The data access works inside the caller's connection and transaction, and the change
            ' stays only after Commit, since disposing an uncommitted connection rolls it back.
            Dim tra = cn.BeginTransaction()
            ChangeQuantityDataAcces.ReducingQuantityOfProductOnOpenConniction(cn, tra, lines, 1, 1, 1)
            tra.Commit()
        End Using
        Assert.Equal(2.0, CDbl(db.Scalar("SELECT P_Current_Qnty FROM Products WHERE P_ID = N'QZ1'")))
    End Sub

    ' A line that the cashier set to 0 leaves its held order.
    <Fact>
    Public Sub ZeroedLineIsDeletedFromItsHold()
        db.Scalar("INSERT INTO SlaveTable (Table_No, Item_Barcode, Qty, IndexRow) VALUES (77, N'HD1', 0, 1)")
        ' True means the zeroed line of hold 77 was removed.
        Assert.True(ChangeQuantityDataAcces.DeleteItemFromSlaveTableByHoldNumber("HD1", 77))
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM SlaveTable WHERE Table_No = 77")))
    End Sub
End Class
