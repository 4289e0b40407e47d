Imports System.Data.SqlClient
Imports System.Drawing

''' <summary>
''' The sales-report members that POSBuissnes's SalesReportMaker calls and the other files of this class
''' lack: payments of a multi-payment invoice, renumbering, costs, invoices not sent to the server,
''' card-integration rows, duplicate lines and the predicted monthly sales kept on the server.
''' </summary>
Partial Public Class SalesReportMakerDataAcces

    ''' <summary>The payments of one invoice paid in more than one way.</summary>
    Public Shared Function GetAllInformationAboutMulti(ByVal InvoiceID As Integer) As DataTable
        Return Fill("SELECT Inv_No, Payment_Type, Payment_Value FROM MixPayment WHERE Inv_No = @InvoiceID ORDER BY Payment_Type", "@InvoiceID", InvoiceID)
    End Function

    Public Shared Function UpdateInvoiceNo(ByVal Invoice_No As Integer, ByVal NewInvoice_No As Integer, ByVal BranchNo As Integer) As Boolean
        Return ExecCount("UPDATE MasterInvoice SET Invoice_No = @New WHERE Invoice_No = @Old AND Branch_No = @BranchNo; UPDATE SlaveInv SET Inv_No = @New WHERE Inv_No = @Old AND BranchNo = @BranchNo",
                         "@New", NewInvoice_No, "@Old", Invoice_No, "@BranchNo", BranchNo) >= 0
    End Function

    ''' <summary>UpdateCostByInv for every invoice sold between the two dates.</summary>
    Public Shared Function UpdateCost(ByVal Date1 As Object, ByVal Date2 As Object) As Boolean
        Return ExecCount("UPDATE S SET S.Item_Cost = t2.P_Cost * (1 + (S.Tax_Per)) FROM dbo.SlaveInv AS S INNER JOIN dbo.Products AS t2 ON S.Item_Barcode = t2.P_Barcode " &
                         "INNER JOIN dbo.MasterInvoice AS M ON M.Invoice_No = S.Inv_No WHERE M.Sell_Date >= @Date1 AND M.Sell_Date <= @Date2", "@Date1", Date1, "@Date2", Date2) >= 0
    End Function

    ''' <summary>The invoice numbers of the outlet not yet sent to the server (RowGaps).</summary>
    Public Shared Function Get_InvoiceNotTransToServer(ByVal OutLetID As Object) As DataTable
        Return Fill("SELECT Inv_No AS RowGaps FROM Tbl_InvNotTrans WHERE OutLet_ID = @OutLetID ORDER BY Inv_No", "@OutLetID", OutLetID)
    End Function

    ''' <summary>The days of those invoices (RowGaps).</summary>
    Public Shared Function Get_InvoiceDatesNotTransToServer(ByVal OutLetID As Object) As DataTable
        Return Fill("SELECT DISTINCT CAST(MasterInvoice.Sell_Date AS date) AS RowGaps FROM Tbl_InvNotTrans INNER JOIN MasterInvoice ON MasterInvoice.Invoice_No = Tbl_InvNotTrans.Inv_No " &
                    "WHERE Tbl_InvNotTrans.OutLet_ID = @OutLetID ORDER BY RowGaps", "@OutLetID", OutLetID)
    End Function

    ''' <summary>The returned lines of the returns made against this invoice.</summary>
    Public Shared Function PrintReturndIvoice(ByVal Inv_No As Object) As DataTable
        Return Fill("SELECT M.Master_No, M.Return_Date, M.Return_Time, S.* FROM MasterReturnsProduct AS M INNER JOIN SlaveReturnsProduct AS S ON S.Slave_No = M.Master_No " &
                    "WHERE M.ReferanceInvoiceNo = @Inv_No ORDER BY M.Master_No", "@Inv_No", Inv_No)
    End Function

    ''' <summary>Marks the invoices with more than one payment as paid in more than one way.</summary>
    Public Shared Function UpdatePaymentTypeIfMulti() As Boolean
        Return ExecCount("UPDATE MasterInvoice SET payment_type_No = @Multi WHERE (SELECT COUNT(*) FROM MixPayment WHERE MixPayment.Inv_No = MasterInvoice.Invoice_No) > 1",
                         "@Multi", CInt(QueryingAboutCarDataAccess.PaymentsTypes.MoreThanOneWay)) >= 0
    End Function

    ''' <summary>The card-terminal rows of an invoice; the image, when given, is added as PNG bytes in ImageIntegration.</summary>
    Public Shared Function Get_IntegrationReport(ByVal InvNo As Integer, Optional ByVal ReferenceId As String = "", Optional ByVal Inv_NoIntegration As String = "", Optional ByVal ImageIntegration As Image = Nothing) As DataTable
        Dim dt As DataTable = Fill("SELECT * FROM MasterInvoiceIntegration WHERE Invoice_No = @InvNo AND (@ReferenceId = '' OR Reference_Id = @ReferenceId) AND (@InvI = '' OR Inv_NoIntegration = @InvI)",
                                   "@InvNo", InvNo, "@ReferenceId", If(ReferenceId, ""), "@InvI", If(Inv_NoIntegration, ""))
        If ImageIntegration IsNot Nothing Then
            dt.Columns.Add("ImageIntegration", GetType(Byte()))
            Using ms As New IO.MemoryStream
                ImageIntegration.Save(ms, Imaging.ImageFormat.Png)
                For Each r As DataRow In dt.Rows
                    r("ImageIntegration") = ms.ToArray()
                Next
            End Using
        End If
        Return dt
    End Function

    ''' <summary>Removes repeated invoice lines (same invoice, row and item) sold in the period and returns what was repeated.</summary>
    Public Shared Function DeleteDuplicateRecords(ByVal date1 As Object, ByVal date2 As Object, ByVal StarTime As Object, ByVal EndTime As Object) As DataTable
        Dim dt As DataTable = Fill("SELECT S.Inv_No, S.IndexRow, S.Item_Barcode, COUNT(*) AS CountNo FROM SlaveInv AS S INNER JOIN MasterInvoice AS M ON M.Invoice_No = S.Inv_No " &
                                   "WHERE M.Sell_Date >= @Start AND M.Sell_Date <= @End GROUP BY S.Inv_No, S.IndexRow, S.Item_Barcode HAVING COUNT(*) > 1",
                                   "@Start", CDate(date1 & " " & StarTime), "@End", CDate(date2 & " " & EndTime))
        For Each r As DataRow In dt.Rows
            ExecCount("DELETE TOP (@n) FROM SlaveInv WHERE Inv_No = @Inv_No AND IndexRow = @IndexRow AND Item_Barcode = @Item_Barcode",
                      "@n", CInt(r("CountNo")) - 1, "@Inv_No", r("Inv_No"), "@IndexRow", r("IndexRow"), "@Item_Barcode", r("Item_Barcode"))
        Next
        Return dt
    End Function

    ''' <summary>The sale days that lie after today, i.e. invoices saved while the PC date was set forward.</summary>
    Public Shared Function Get_ChangeDatet() As DataTable
        Return Fill("SELECT DISTINCT Sell_Date FROM MasterInvoice WHERE Sell_Date > GETDATE() ORDER BY Sell_Date")
    End Function

#Region "Predicted sales"
    ''' <summary>Rows grouped by the year and month of dateColumnName: Year, Month, Rows.</summary>
    Public Shared Function GroupDataTableByMonthAndYear(ByVal MydataTable As DataTable, ByVal dateColumnName As String) As IEnumerable(Of Object)
        Return MydataTable.Rows.Cast(Of DataRow)().GroupBy(Function(r) New With {Key .Year = CDate(r(dateColumnName)).Year, Key .Month = CDate(r(dateColumnName)).Month}) _
            .Select(Function(g) CObj(New With {.Year = g.Key.Year, .Month = g.Key.Month, .Rows = g.ToList()})).ToList()
    End Function

    ''' <summary>Adds the rows of dt to SalesPredected on the server, one insert per row with dt's column names.</summary>
    Public Shared Function AddPredectedData_ToSever(ByVal _ConServer As String, ByVal dt As DataTable) As Boolean
        Try
            Dim cols As String() = dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray()
            Using con As New SqlConnection(_ConServer)
                con.Open()
                For Each r As DataRow In dt.Rows
                    Using cmd As New SqlCommand("INSERT INTO SalesPredected ([" & String.Join("], [", cols) & "]) VALUES (@p" & String.Join(", @p", Enumerable.Range(0, cols.Length)) & ")", con)
                        For i As Integer = 0 To cols.Length - 1
                            cmd.Parameters.AddWithValue("@p" & i, r(i))
                        Next
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Return True
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return False
        End Try
    End Function

    Private Shared Function FillOn(ByVal ConStr As String, ByVal Sql As String, ByVal ParamArray p() As Object) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(ConStr), cmd As New SqlCommand(Sql, con), da As New SqlDataAdapter(cmd)
            For i As Integer = 0 To p.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(p(i)), p(i + 1))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>The predicted total of the coming month.</summary>
    Public Shared Function MonthYearSales_Predected(ByVal _conStrServer As String) As DataTable
        Return FillOn(_conStrServer, "SELECT YearSale, MonthSale, SUM(TotalSale) AS TotalSale FROM SalesPredected WHERE YearSale = YEAR(DATEADD(month, 1, GETDATE())) AND MonthSale = MONTH(DATEADD(month, 1, GETDATE())) GROUP BY YearSale, MonthSale")
    End Function

    Public Shared Function DetailsMonthSales_Predected(ByVal _conStrServer As String, ByVal MonthSale As Integer, ByVal YearSale As Integer) As DataTable
        Return FillOn(_conStrServer, "SELECT * FROM SalesPredected WHERE MonthSale = @MonthSale AND YearSale = @YearSale", "@MonthSale", MonthSale, "@YearSale", YearSale)
    End Function

    Public Shared Function GetAllMonthYearSales_Predected(ByVal _conStrServer As String) As DataTable
        Return FillOn(_conStrServer, "SELECT YearSale, MonthSale, SUM(TotalSale) AS TotalSale FROM SalesPredected GROUP BY YearSale, MonthSale ORDER BY YearSale, MonthSale")
    End Function
#End Region
End Class
