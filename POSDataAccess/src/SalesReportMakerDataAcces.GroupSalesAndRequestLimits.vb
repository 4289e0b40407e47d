' Builds three report queries against the point-of-sale sales database and returns each result as
' a new DataTable. Every function follows the same path: create a connection, command and adapter,
' compose the SQL text, add parameters for the time window and optional filters, then let the
' adapter fill the table and dispose the three objects. The functions share no state beyond the
' connection string ConStr, and each call works on its own connection. Filters are switched off by
' sentinel values: -1 for store, sub-category, point and cashier, -1 for branch in the group
' report only, and 0 for supplier.
Imports System.Data.SqlClient

Imports POSDataAccess.SharedModule
Imports POSBuissnes
Imports sqlH
Imports System.Net.Http
Imports System.Net.Http.Headers

Partial Public Class SalesReportMakerDataAcces

    ''' <summary>
    ''' Returns net quantity and price totals per item for a time window. It runs as one SQL batch:
    ''' sales lines go into temp table #tbl, returned quantities per barcode go into #ReturnT, and a
    ''' final select left-joins the two. The filter, grouping and cleanup text is appended after
    ''' this If block.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfGropSales(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object,
                          ByVal SubCate As Object, ByVal StoreNo As Object, ByVal BranchNo As Object) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim sqlstring As String
        Comm.Connection = Conn

        ' The two branches below differ only in that the Else text rounds the net Qty to 3 places.
        ' Either text is discarded when StoreNo is -1.
        If CheckStoreNo(StoreNo) = False Then
            ' In #tbl the column named Sell_Price carries the product's current quantity and
            ' Unit_Price carries the line's selling price. Returns in #ReturnT are summed over the
            ' whole Slavereturnsproduct table, with no date filter. In TotalPrice, tax is divided
            ' out and then multiplied back in. With OfferQty 0, a net qty of 5, unit price 2, tax
            ' 0.1, service 0 and discount 0.2, the steps are 10 / 1.1 * 0.8 * 1.1, which gives
            ' 8.000.
            sqlstring = "SELECT SUM (SlaveInv.Qty)AS Qty,SlaveInv.Item_Barcode,SlaveInv.OfferQty,SlaveInv.OfferPrice,SlaveInv.Sub_Cat_ID,MasterInvoice.Store_No,SlaveInv.Ptoducts_Desc, SubCategories.Sub_Cat_ADesc,SlaveInv.Item_Cost,SlaveInv.Tax_Per,SlaveInv.Service_Per,SlaveInv.Discount_Per, " &
     "SlaveInv.Sell_Price * (1 - SlaveInv.Discount_Per) AS Sell_PriceAfterDiscount ,ISNULL(pro.P_current_Qnty,0) as Sell_Price ,SlaveInv.Sell_Price AS Unit_Price " &
" into #tbl  " &
" FROM  SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID INNER JOIN  MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo  " &
"INNER JOIN Products Pro ON Pro .P_SubCat_No =  SubCategories.Sub_Cat_ID AND SlaveInv.Item_Barcode = Pro.P_Barcode  " &
"left join MultiStoreQuantity Multi on Multi .ProductNo = SlaveInv .Item_Barcode  " &
" WHERE     (MasterInvoice.Sell_Time >=@Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) AND (MasterInvoice.Branch_No =@BranchNo or @BranchNo = -1)  " &
"GROUP BY SlaveInv.Item_Barcode,Pro.P_Current_Qnty,Pro.P_EDesc,Pro.P_ADesc,Pro.P_ID,Cashier_No,SlaveInv.Ptoducts_Desc,SubCategories.Sub_Cat_ID,SubCategories.Sub_Cat_ADesc,MasterInvoice.waterID,SlaveInv.Qty,SlaveInv.Item_Cost,SlaveInv.OfferQty,SlaveInv.Sell_Price,SlaveInv.OfferPrice,SlaveInv.Tax_Per,SlaveInv.Service_Per,SlaveInv.Discount_Per,Multi.P_current_Qnty,SlaveInv.Sub_Cat_ID,MasterInvoice.Store_No  " &
  " SELECT SUM( Qty )AS slavQty,Item_Barcode INTO #ReturnT FROM  Slavereturnsproduct GROUP BY Item_Barcode  select sum(#tbl.qty) - sum(isnull( #ReturnT.slavQty ,0)) as Qty , #tbl.Ptoducts_Desc, #tbl.Sub_Cat_ADesc,round(#tbl.Item_Cost,3)'Item_Cost', " &
" round((((((sum(#tbl.Qty)-(sum(isnull( #ReturnT.slavQty ,0)))- ISNULL(#tbl.OfferQty, 0) * CONVERT(INT, (sum(#tbl .Qty) -(sum(isnull(#ReturnT.slavQty ,0))))   / CASE ISNULL(#tbl.OfferQty, 0) WHEN 0 THEN 1 ELSE #tbl.OfferQty END)) * max(#tbl.Unit_Price) + ((CASE ISNULL(#tbl.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (sum(#tbl.Qty)   -(sum(isnull( #ReturnT.slavQty ,0)))) / CASE ISNULL(#tbl.OfferQty, 0) WHEN 0 THEN 1 ELSE #tbl.OfferQty END) END) * ISNULL(#tbl.OfferPrice, 0)) / (#tbl.Tax_Per + 1)) * (1 + #tbl.Service_Per)) * (1 - #tbl.Discount_Per)) * (1 + #tbl.Tax_Per)) ,3)AS TotalPrice, " &
" round(#tbl.Sell_PriceAfterDiscount,3) 'Sell_PriceAfterDiscount' , #tbl. Sell_Price " &
"FROM #tbl left join  #ReturnT on #tbl.Item_Barcode=#ReturnT.Item_Barcode  "
        Else
            sqlstring = "SELECT SUM (SlaveInv.Qty)AS Qty,SlaveInv.Item_Barcode,SlaveInv.OfferQty,SlaveInv.OfferPrice,SlaveInv.Sub_Cat_ID,MasterInvoice.Store_No,SlaveInv.Ptoducts_Desc, SubCategories.Sub_Cat_ADesc,SlaveInv.Item_Cost,SlaveInv.Tax_Per,SlaveInv.Service_Per,SlaveInv.Discount_Per, " &
     "SlaveInv.Sell_Price * (1 - SlaveInv.Discount_Per) AS Sell_PriceAfterDiscount ,ISNULL(pro.P_current_Qnty,0) as Sell_Price ,SlaveInv.Sell_Price AS Unit_Price " &
" into #tbl  " &
" FROM  SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID INNER JOIN  MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo  " &
"INNER JOIN Products Pro ON Pro .P_SubCat_No =  SubCategories.Sub_Cat_ID AND SlaveInv.Item_Barcode = Pro.P_Barcode  " &
"left join MultiStoreQuantity Multi on Multi .ProductNo = SlaveInv .Item_Barcode  " &
" WHERE     (MasterInvoice.Sell_Time >=@Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) AND (MasterInvoice.Branch_No =@BranchNo or @BranchNo = -1)  " &
" GROUP BY SlaveInv.Item_Barcode,Pro.P_Current_Qnty,Pro.P_EDesc,Pro.P_ADesc,Pro.P_ID,Cashier_No,SlaveInv.Ptoducts_Desc,SubCategories.Sub_Cat_ID,SubCategories.Sub_Cat_ADesc,MasterInvoice.waterID,SlaveInv.Qty,SlaveInv.Item_Cost,SlaveInv.OfferQty,SlaveInv.Sell_Price,SlaveInv.OfferPrice,SlaveInv.Tax_Per,SlaveInv.Service_Per,SlaveInv.Discount_Per,Multi.P_current_Qnty,SlaveInv.Sub_Cat_ID,MasterInvoice.Store_No  " &
  " SELECT SUM( Qty )AS slavQty,Item_Barcode INTO #ReturnT FROM  Slavereturnsproduct GROUP BY Item_Barcode  select round(sum(#tbl.qty) - sum(isnull( #ReturnT.slavQty ,0)),3) as Qty , #tbl.Ptoducts_Desc, #tbl.Sub_Cat_ADesc,round(#tbl.Item_Cost,3)'Item_Cost', " &
" round((((((sum(#tbl.Qty)-(sum(isnull( #ReturnT.slavQty ,0)))- ISNULL(#tbl.OfferQty, 0) * CONVERT(INT, (sum(#tbl .Qty) -(sum(isnull(#ReturnT.slavQty ,0))))   / CASE ISNULL(#tbl.OfferQty, 0) WHEN 0 THEN 1 ELSE #tbl.OfferQty END)) * max(#tbl.Unit_Price) + ((CASE ISNULL(#tbl.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (sum(#tbl.Qty)   -(sum(isnull( #ReturnT.slavQty ,0)))) / CASE ISNULL(#tbl.OfferQty, 0) WHEN 0 THEN 1 ELSE #tbl.OfferQty END) END) * ISNULL(#tbl.OfferPrice, 0)) / (#tbl.Tax_Per + 1)) * (1 + #tbl.Service_Per)) * (1 - #tbl.Discount_Per)) * (1 + #tbl.Tax_Per)),3) AS TotalPrice, " &
" round(#tbl.Sell_PriceAfterDiscount ,3) 'Sell_PriceAfterDiscount', #tbl. Sell_Price " &
"FROM #tbl left join  #ReturnT on #tbl.Item_Barcode=#ReturnT.Item_Barcode  "
        End If


        ' For all stores the earlier text is replaced. Sell_Price becomes the product quantity
        ' plus the MultiStoreQuantity quantity, with nulls counted as 0. Returns are counted only
        ' when their invoice's Sell_Time falls in the same window. TotalPrice becomes the gross
        ' sold quantity times the discounted price, with no return, offer, tax or service
        ' adjustment.
        If StoreNo = -1 Then
            sqlstring = ""
            sqlstring = " SELECT SUM (SlaveInv.Qty)AS Qty,SlaveInv.Item_Barcode,SlaveInv.OfferQty,SlaveInv.OfferPrice," &
 "SlaveInv.Sub_Cat_ID,MasterInvoice.Store_No,SlaveInv.Ptoducts_Desc, SubCategories.Sub_Cat_ADesc,SlaveInv.Item_Cost,SlaveInv.Tax_Per,SlaveInv.Service_Per,SlaveInv.Discount_Per, " &
 "SlaveInv.Sell_Price * (1 - SlaveInv.Discount_Per) AS Sell_PriceAfterDiscount,isnull(pro.P_current_Qnty,0) + isnull(Multi.P_current_Qnty,0)as Sell_Price  " &
 "INTO  #tbl FROM SlaveInv  " &
 "INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID" &
 " INNER JOIN MasterInvoice ON SlaveInv.Inv_No = MasterInvoice.Invoice_No AND MasterInvoice.point_No = SlaveInv.POSNo" &
 " INNER JOIN Products Pro ON Pro .P_SubCat_No =  SubCategories.Sub_Cat_ID AND SlaveInv.Item_Barcode = Pro.P_Barcode  " &
 "LEFT JOIN  MultiStoreQuantity Multi on Multi .ProductNo = SlaveInv .Item_Barcode WHERE (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) AND (MasterInvoice.Branch_No =@BranchNo or @BranchNo = -1)  " &
" GROUP BY SlaveInv.Item_Barcode,Pro.P_Current_Qnty,Pro.P_EDesc,Pro.P_ADesc,Pro.P_ID,Cashier_No,SlaveInv.Ptoducts_Desc,SubCategories.Sub_Cat_ID,SubCategories.Sub_Cat_ADesc,MasterInvoice.waterID,SlaveInv.Qty,SlaveInv.Item_Cost," &
  "SlaveInv.OfferQty,SlaveInv.Sell_Price,SlaveInv.OfferPrice,SlaveInv.Tax_Per,SlaveInv.Service_Per,SlaveInv.Discount_Per,Multi.P_current_Qnty,SlaveInv.Sub_Cat_ID,MasterInvoice.Store_No  " &
  " SELECT SUM( Qty )AS slavQty,Item_Barcode INTO #ReturnT FROM  Slavereturnsproduct INNER JOIN  MasterInvoice M ON Slavereturnsproduct.Slave_No =M.Invoice_No  " &
  " WHERE (M.Sell_Time >= @Start_Sell_Time) AND  (M.Sell_Time <= @End_Sell_Time) GROUP BY Item_Barcode " &
  "select sum(#tbl.qty) - sum(isnull( #ReturnT.slavQty ,0)) as Qty , #tbl.Ptoducts_Desc, #tbl.Sub_Cat_ADesc,round(#tbl.Item_Cost,3)'Item_Cost', " &
  " sum (#tbl.Qty) * Sell_PriceAfterDiscount AS TotalPrice ,round(#tbl.Sell_PriceAfterDiscount ,3) 'Sell_PriceAfterDiscount' ,#tbl. Sell_Price " &
  "FROM #tbl left join  #ReturnT on #tbl.Item_Barcode=#ReturnT.Item_Barcode  "

        End If

        ' Convert.ToDateTime parses the joined date and time text with the current culture and
        ' throws if it cannot be parsed. A time that is only a colon makes the start fall back to
        ' midnight.
        If StarTime.ToString.Trim <> ":" Then
            Comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime((StartDate & " ") & StarTime))
        Else
            Comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            Comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime((EndDate & " ") & EndTime))
        Else
            ' With no end time, the window closes at 23:59:59 on EndDate, so the whole end day is
            ' included.
            Comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If
        ' The appended text follows "FROM #tbl left join #ReturnT ...". Its conditions therefore
        ' filter the joined rows before the final GROUP BY.
        sqlstring = sqlstring & " WHERE 1 = 1"
        If SubCate <> -1 Then
            ' The filters are appended after the WHERE of the final select.
            ' Each must begin with AND.
            sqlstring = sqlstring & " AND #tbl.Sub_Cat_ID = @SubCate"
            Comm.Parameters.AddWithValue("@SubCate", SubCate)
        End If

        ' When StoreNo is -1, neither this filter nor its parameter is added, so every store's
        ' rows stay in.
        If StoreNo <> -1 Then
            sqlstring = sqlstring & " AND #tbl.Store_No =  @StoreNo"
            Comm.Parameters.AddWithValue("@StoreNo", StoreNo)
        End If

        ' BranchNo is added unconditionally because the #tbl insert always references it. The SQL
        ' "or @BranchNo = -1" makes -1 match every branch.
        Comm.Parameters.AddWithValue("@BranchNo", BranchNo)
        ' Grouping includes #tbl.Qty, so rows with different line quantities stay separate. HAVING
        ' drops items whose sales net of returns come to zero. The batch drops both temp tables
        ' itself after the ordered select.
        sqlstring = sqlstring & "  GROUP BY #tbl.Item_Barcode,#tbl.Sub_Cat_ADesc,#tbl.Ptoducts_Desc,#tbl.Item_Cost,#tbl.OfferQty,#tbl.Sell_Price,#tbl.OfferPrice,#tbl.Tax_Per,#tbl.Service_Per,#tbl.Discount_Per,#tbl.Sell_PriceAfterDiscount ,#tbl.Qty  HAVING sum(#tbl.Qty) - sum(isnull(#ReturnT.slavQty,0)) <> 0 order by #tbl.Ptoducts_Desc drop table #tbl  drop table #ReturnT"
        Comm.CommandText = sqlstring
        ' The timeout is in seconds.
        Comm.CommandTimeout = 360
        '---------------- Fill Table --------------------------
        da.SelectCommand = Comm
        Dim Dt As New DataTable
        ' Fill opens the closed connection for the query and closes it again afterwards.
        da.Fill(Dt)
        Comm.Dispose()
        Conn.Dispose()
        da.Dispose()

        Return Dt


    End Function

    ''' <summary>
    ''' Lists every alternative-product line sold on invoices of one company and branch within the
    ''' time window. Each line comes with its cashier name, sub-category, product description and
    ''' company logo. Unlike the group report, CompID and BranchID are always applied.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfBarcodAltrativ(ByVal StartDate As Object, ByVal EndDate As Object, ByVal CasherID As Object, ByVal Point_Number As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Sup_ID As Object, CompID As Object, BranchID As Object) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim da As New SqlDataAdapter

        Dim sqlstring As String
        Comm.Connection = Conn
        ' Every join also matches company and branch, except the Company_Informations join, which
        ' matches the company only. An invoice line without a matching user, sub-category or
        ' product row is dropped by the inner joins.
        sqlstring = " SELECT MasterInvoice.Sell_Date, MasterInvoice.Invoice_No, SlaveAltrativProduct.Item_Cost, SlaveAltrativProduct.Tax_Per, SlaveAltrativProduct.Sell_Price, " &
      "      SlaveAltrativProduct.Sub_Cat_ID, SlaveAltrativProduct.Service_Per, SlaveAltrativProduct.Products_Desc, SlaveAltrativProduct.serial, SlaveAltrativProduct.Qty, " &
"       SlaveAltrativProduct.Unit_Price, SlaveAltrativProduct.Item_Barcode, Company_Informations.Comp_Logo, Users.User_Full_Name, SubCategories.Sub_Cat_ADesc, " &
"       SlaveAltrativProduct.Barcod, Products.P_ADesc  " &
"FROM         MasterInvoice " & vbCrLf &
"INNER JOIN  SlaveAltrativProduct ON SlaveAltrativProduct.Inv_No = MasterInvoice.Invoice_No and MasterInvoice.Company_No =SlaveAltrativProduct.CompID  and MasterInvoice.Branch_No = SlaveAltrativProduct.BranchID" & vbCrLf &
"INNER JOIN Company_Informations ON MasterInvoice.Company_No = Company_Informations.Comp_ID " & vbCrLf &
"INNER JOIN  Users ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No =Users.CompID  and MasterInvoice.Branch_No = Users.BranchID" & vbCrLf &
"INNER JOIN  SubCategories ON SlaveAltrativProduct.Sub_Cat_ID = SubCategories.Sub_Cat_ID and MasterInvoice.Company_No =SubCategories.CompID  and MasterInvoice.Branch_No = SubCategories.BranchID" & vbCrLf &
"INNER JOIN  Products ON SlaveAltrativProduct.Barcod = Products.P_ID and MasterInvoice.Company_No =Products.CompID  and MasterInvoice.Branch_No = Products.BranchID" & vbCrLf &
"WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) and MasterInvoice.Company_No = @CompID  and MasterInvoice.Branch_No = @BranchID "
        Comm.Parameters.AddWithValue("@CompID", CompID)
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        ' The time handling matches the group report: a time of only a colon falls back to 00:00
        ' for the start and 23:59:59 for the end.
        If StarTime.ToString.Trim <> ":" Then
            Comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime((StartDate & " ") & StarTime))

        Else
            Comm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            Comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime((EndDate & " ") & EndTime))

        Else
            Comm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' A value of -1 leaves out the point filter; any other value restricts rows to that point
        ' number.
        If (Point_Number <> -1) Then
            sqlstring &= " AND (MasterInvoice.point_No = @point_No)   "
            Comm.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' Users_ID equals MasterInvoice.Cashier_No through the join, so this restricts rows to one
        ' cashier.
        If (CasherID <> -1) Then
            sqlstring &= " AND (Users.Users_ID = @Users_ID)"
            Comm.Parameters.AddWithValue("@Users_ID", CasherID)
        End If

        ' A supplier of 0 means all suppliers.
        If Sup_ID <> 0 Then
            sqlstring &= " And Products.SupplierNo = @SupplierNo"
            Comm.Parameters.AddWithValue("@SupplierNo", Sup_ID)
        End If
        Comm.CommandText = sqlstring
        Comm.CommandTimeout = 360
        '---------------- Fill Table --------------------------
        da.SelectCommand = Comm
        Dim Dt As New DataTable
        da.Fill(Dt)
        Comm.Dispose()
        Conn.Dispose()
        da.Dispose()

        Return Dt


    End Function

    ''' <summary>
    ''' Returns the products of one company and branch whose current quantity is at or below their
    ''' minimum quantity, optionally limited to one supplier.
    ''' </summary>
    Public Shared Function getLessLimitOfRequestOfProduct(Sup_ID As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim Dt As New DataTable
        Comm.Connection = Conn
        ' Category texts are joined as "main / sub". Tax_Value is scaled by 0.01, so a stored 14
        ' is returned as 0.14. The left join keeps products with no supplier row, giving a null
        ' Sup_Name. The Tax and Suppliers joins do not match on company or branch.
        Comm.CommandText = " SELECT      " & vbCrLf &
"MainCategories.Cat_ADesc +' / '+ SubCategories.Sub_Cat_ADesc as Sub_Cat_ADesc , " & vbCrLf &
"MainCategories.Cat_EDesc +' / ' +  SubCategories.Sub_Cat_EDesc as Sub_Cat_EDesc, Products.P_ADesc, Products.P_EDesc ,Products.P_Barcode , " & vbCrLf &
"Products.P_Price1, Products.P_Price2,   Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Cost, " & vbCrLf &
"Products.Product_Quantity,  Tax.Tax_Value * 0.01 AS Tax ,Suppliers.Sup_Name  " & vbCrLf &
"FROM SubCategories " & vbCrLf &
"INNER JOIN Products ON SubCategories.Sub_Cat_ID = Products.P_SubCat_No AND SubCategories.CompID = Products.CompID And SubCategories.BranchID = Products.BranchID" & vbCrLf &
"INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID " & vbCrLf &
"INNER JOIN MainCategories ON MainCategories.Cat_ID = SubCategories.Cat_No AND SubCategories.CompID = MainCategories.CompID And SubCategories.BranchID = MainCategories.BranchID" & vbCrLf &
"LEFT OUTER JOIN Suppliers ON Products.SupplierNo = Suppliers.Sup_ID " & vbCrLf &
"WHERE (Products.P_Current_Qnty <= Products.P_Min_Qnty) " & vbCrLf &
"AND SubCategories.CompID = @CompID And SubCategories.BranchID = @BranchID  "

        Comm.Parameters.AddWithValue("@CompID", CompID)
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        ' Sup_ID is an Integer, so only its digits are appended to the SQL text.
        If Sup_ID <> 0 Then
            Comm.CommandText &= " And Products.SupplierNo = " & Sup_ID
        End If

        ' The order clause must come last, after any supplier condition has been added.
        Comm.CommandText &= " order by MainCategories.Cat_EDesc"
        da.SelectCommand = Comm
        da.Fill(Dt)
        Comm.Dispose()
        Conn.Dispose()
        da.Dispose()

        Return Dt
    End Function
End Class
