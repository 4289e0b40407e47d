Imports System.Data.SqlClient
Imports POSBuissnes
Imports System.IO
Imports System.Net
Imports System.Configuration
''' <summary>
''' Reads and writes the local point-of-sale database through ConStr and, for the server methods,
''' ConStrServer. The instance methods share one dtReturnData table: each call clears and refills
''' it, so a table returned earlier changes on the next call to the same instance. For the same
''' reason, one instance must not be used by two callers at once.
''' </summary>
Public Class RestDataAcces
    Private oSqlConnection As SqlConnection
    ''' <summary>
    ''' Each instance method assigns a new SqlCommand to this field before building its query, so
    ''' the field only ever holds the command of the most recent call. Two callers sharing one
    ''' instance would replace each other's command in the middle of a call, which is one more
    ''' reason an instance must serve one caller at a time.
    ''' </summary>
    Private oSqlCommand As SqlCommand
    ''' <summary>
    ''' Replaced in the same way as oSqlCommand at the start of each instance method, and then given
    ''' that call's command as its SelectCommand before Fill runs.
    ''' </summary>
    Private oSqlDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Result table shared by the instance methods. Most of them call Clear and refill it. Clear
    ''' removes rows but keeps columns, so columns made by one query stay in the table, empty, when
    ''' a different query fills it next.
    ''' </summary>
    Private dtReturnData As DataTable
    Private oSqlConnectionServer As SqlConnection

    ''' <summary>
    ''' Only the connections and the table are created here. No database is contacted until a method
    ''' runs.
    ''' </summary>
    Public Sub New()
        oSqlConnection = New SqlConnection(ConStr)
        oSqlConnectionServer = New SqlConnection(ConStrServer)
        ' Created here so the first instance method finds a table to clear. dtGetItemsOfGroup
        ' calls Clear on it without checking for Nothing, so this line has to stay in the
        ' constructor.
        dtReturnData = New DataTable
    End Sub

    ''' <summary>
    ''' Highest invoice number for the company and branch, or 0 when there is none. The value is
    ''' read after the Finally block, so a failed query leaves the table empty and Rows(0) throws.
    ''' </summary>
    Public Shared Function GetMaxInvoiceNo(ByVal CompID As Integer, BranchID As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand()
        Dim oSqlDataAdapter As New SqlDataAdapter()
        oSqlCommand.Connection = oSqlConnection
        ' ISNULL around MAX makes the query return exactly one row even when the company and
        ' branch have no invoices. On success Rows(0) therefore exists and holds either 0 or the
        ' highest number. Example: invoices 1 to 57 for branch 2 give 57, and none give 0.
        oSqlCommand.CommandText = "SELECT ISNULL(Max(Masterinvoice.Invoice_No),0) FROM masterinvoice Where  CompID=@CompID " & _
            " and Branch_No=@BranchID "
        oSqlCommand.Connection = oSqlConnection
        Dim dtSelectData As New DataTable
        Try
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill opens the closed connection for the query and closes it again, so no explicit
            ' Open is needed here.
            oSqlDataAdapter.Fill(dtSelectData)
        Catch ex As Exception
        Finally
            ' These disposals run on both paths. Disposing the DataTable does not remove its rows,
            ' so the Return after the Finally block can still read them.
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            dtSelectData.Dispose()
        End Try
        ' The cell is turned into text and then converted implicitly to the Integer return type,
        ' so 57 travels as "57" and comes back as 57.
        Return dtSelectData.Rows(0).Item(0).ToString
    End Function
    ''' <summary>
    ''' Store_Id of the first store flagged as a sales store, across all branches. With no such
    ''' store, Rows(0) throws.
    ''' </summary>
    Public Shared Function GetSalesStore() As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand()
        Dim oSqlDataAdapter As New SqlDataAdapter()
        oSqlCommand.Connection = oSqlConnection
        ' There is no branch or company filter and no ORDER BY. When several stores are flagged,
        ' the first row the server happens to return decides the result.
        oSqlCommand.CommandText = "SELECT * FROM Stores WHERE (SalesStore = 1) "
        oSqlCommand.Connection = oSqlConnection
        Dim dtSelectData As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            dtSelectData.Dispose()
        End Try
        ' Store_Id is converted implicitly to Integer, so a DBNull in that column would also throw
        ' at this point.
        Return dtSelectData.Rows(0).Item("Store_Id")
    End Function
    ''' <summary>
    ''' SalesStore value of the branch with that number. With no such branch, Rows(0) throws.
    ''' </summary>
    Public Shared Function GetSalesStoreBranch(ByVal BranchNo As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand()
        Dim oSqlDataAdapter As New SqlDataAdapter()
        oSqlCommand.Connection = oSqlConnection
        ' The filter is on branch number only, not company. When several rows share that number,
        ' the first returned row is used.
        oSqlCommand.CommandText = "SELECT * FROM Branchs WHERE (BranchNo = @BranchNo) "
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
        oSqlCommand.Connection = oSqlConnection
        Dim dtSelectData As New DataTable
        Try
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
        Catch ex As Exception
        Finally
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
            oSqlDataAdapter.Dispose()
            dtSelectData.Dispose()
        End Try
        ' This is read after the Finally block, so a swallowed query error shows up here as an
        ' exception from Rows(0) on the empty table.
        Return dtSelectData.Rows(0).Item("SalesStore")
    End Function
    'عرض جميع المجموعات
    Public Shared Function GetGroupOfItems(ByVal BranchNo As Integer, CompID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Lists the groups marked visible for one company and branch, ordered by Sub_Cat_ID.
            ' FromTime and ToTime come back raw, so any time window has to be applied by the
            ' caller.
            oSqlCommand.CommandText = "SELECT Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, IsCombo  " & _
                                       ",FromTime , ToTime" & Environment.NewLine & _
                                        "FROM SubCategories  " & Environment.NewLine & _
                                        "WHERE     " & Environment.NewLine & _
                                            "(IsVisible = 1)  " & Environment.NewLine & _
                                            "and CompID=@CompID " & Environment.NewLine & _
                                            "and BranchID=@BranchID " & Environment.NewLine & _
"" & Environment.NewLine & _
"ORDER BY Sub_Cat_ID"
            ' The adapter gets the command before the parameters are added. That order works
            ' because the parameters are only read when Fill runs.
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchNo)
            ' BranchNo is bound to @BranchID and compared with the BranchID column of
            ' SubCategories.
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        ' Errors are swallowed, so an empty table means either that there are no visible groups or
        ' that the query failed. The caller cannot tell the two apart.
        Return dtSelectData
    End Function
    ''' <summary>
    ''' All columns of one group in a company and branch. The result is empty when the group does
    ''' not exist.
    ''' </summary>
    Public Shared Function IsVisibleInPurchases(ByVal ButtonGroupID As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            oSqlCommand.CommandText = "SELECT *  " & _
                                        "FROM    SubCategories  " & _
                                        "WHERE     " & _
                                            "(Sub_Cat_ID = @Sub_Cat_ID) and CompID=@CompID " & _
                              "  and BranchID=@BranchID  " & _
" ORDER BY Sub_Cat_ID"
            ' The group ID, company and branch are all bound as parameters, so nothing from the
            ' caller is concatenated into the text.
            oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", ButtonGroupID)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        ' A failed query is swallowed and returns the same empty table as a group that does not
        ' exist.
        Return dtSelectData
    End Function
    'عرض جميع المجموعات
    Public Shared Function GetGroupOfPurchasesItems(ByVal CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Selects on IsVisibleInPurchases rather than IsVisible, so a group can appear here
            ' and not in GetGroupOfItems, or the other way round. There is no ORDER BY, so row
            ' order is left to the server.
            oSqlCommand.CommandText = "SELECT Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, IsCombo" & _
                                        " FROM         SubCategories  " & _
                                        "WHERE     (IsVisibleInPurchases = 1) and CompID=@CompID " & _
                                        "and BranchID=@BranchID "
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        Return dtSelectData
    End Function
    'عرض جميع المجموعات
    Public Shared Function GetTopTenGroupOfItems(ByVal TopValue As Integer, CurrentValue As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Pages over the visible groups. The NOT IN subquery takes the first CurrentValue
            ' visible groups, and the outer TOP returns up to TopValue of the rest. Example:
            ' TopValue 10 and CurrentValue 20 return at most 10 groups outside those 20.
            ' CurrentValue 0 gives an empty subquery, so the first page is simply the top
            ' TopValue. Both numbers are Integers, so only digits are concatenated into the text.
            oSqlCommand.CommandText = "SELECT Top(" & TopValue & ") Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, IsCombo" & _
                                        " FROM         SubCategories  " & _
                                        "WHERE   CompID=@CompID " & _
                                        "  and BranchID=@BranchID and   (IsVisible = 1)  AND" & _
                                        " Sub_Cat_ID NOT IN (SELECT TOP " & CurrentValue & " Sub_Cat_ID From SubCategories WHERE     (IsVisible = 1) " & _
                                        "and CompID=@CompID " & Environment.NewLine & _
                                        " and BranchID=@BranchID  ) ORDER BY IsCombo"
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' A negative TopValue or CurrentValue makes TOP invalid. The resulting error is
            ' swallowed and the table comes back empty.
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        ' Rows come back ordered by IsCombo, so groups with the same IsCombo value are listed
        ' together.
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Barcode reader lookup. An additional barcode is tried first through TestAdditionalCode, and
    ''' the main barcode is read only when that returns no rows. Any error returns whatever the
    ''' table holds so far, possibly empty.
    ''' </summary>
    Public Shared Function dtGetItemByBarcodeForReader(ByVal Barcode As String, _
                                            ByVal bIsItemPerHour As Boolean,
                                            CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dt As New DataTable
        Try
            ' The same bIsItemPerHour goes to TestAdditionalCode, so the active-item rule also
            ' holds on the additional-barcode path.
            dt = TestAdditionalCode(Barcode, bIsItemPerHour, CompID, BranchID)
            ' Zero rows covers two cases: a barcode with no additional mapping, and a mapped
            ' product that the filters left out. In either case the barcode is then tried as a
            ' main barcode.
            If dt.Rows.Count = 0 Then
                Dim oSqlCommand As New SqlCommand()
                Dim oSqlDataAdapter As New SqlDataAdapter()
                oSqlCommand.Connection = oSqlConnection
                ' SaleProduct treats Tax_Value as a percentage and P_Discount and P_Services as
                ' fractions. Example: price 100, tax 15, discount 0.1 and services 0.05 give 100 *
                ' 1.15 * 0.9 * 1.05 = 108.675. P_Discount and P_Services are selected twice, so
                ' the table names the second copies P_Discount1 and P_Services1. EBT and RequestID
                ' come back as 0 when NULL.
                oSqlCommand.CommandText = "SELECT     " & _
                                            " Products.P_ID, " & _
                                            "Products.P_SubCat_No, " & _
                                            "Products.P_Barcode, " & _
                                            "Products.p_SrlNo, " & _
                                            "Products.P_ADesc, " & _
                                            "Products.P_Unit_No, " & _
                                            "Products.P_Cat_No, " & _
                                            "Products.P_Store_No, " & _
                                            "Products.P_Price1, " & _
                                            "Products.P_Price2, " & _
                                            "Products.P_Price3, " & _
                                            "Products.P_Services, " & _
                                            "Products.P_Discount, " & _
                                            "Products.P_Current_Qnty," & _
                                            "Products.P_Min_Qnty, " & _
                                            "Products.P_Max_Qnty, " & _
                                            "Products.P_Start_Qty, " & _
                                            "Products.P_Notes, " & _
                                            "Products.P_Cost, " & _
                                            "Products.P_Points, " & _
                                            "Products.P_Image, " & _
                                            "Products.P_EDesc, " & _
                                            "((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct" & _
                                            ",Products.P_IsActive, " & Environment.NewLine & _
                                            "Products.P_IsVisible, " & Environment.NewLine & _
                                            "Products.P_ImagePath, " & Environment.NewLine & _
                                            "Products.Product_Quantity, " & Environment.NewLine & _
                                            "Tax.Tax_Value*0.01 as P_Tax ,Products.lastcost" & _
                                            " , Products.IsScale," & Environment.NewLine & _
                                             "Tax.Tax_Value,Products.P_Discount,Products.P_Services  , isnull(EBT,0) as EBT,isnull(RequestID,0) as RequestID " & _
                                            " FROM Products INNER JOIN " & Environment.NewLine & _
                                            "Tax ON Products.P_Tax = Tax.Tax_ID" & _
                                            " WHERE     (Products.P_Barcode = @P_Barcode) and CompID=@CompID " & Environment.NewLine & _
                                          "  and BranchID=@BranchID "
                ' Items priced per hour are found even when inactive. All other items must be
                ' active.
                If Not bIsItemPerHour Then
                    oSqlCommand.CommandText = oSqlCommand.CommandText & " AND (Products.P_IsActive = 1) "
                End If
                oSqlCommand.Parameters.AddWithValue("@P_Barcode", Barcode)
                oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
                oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
                oSqlDataAdapter.SelectCommand = oSqlCommand
                ' When TestAdditionalCode found a mapping but no product, dt already has that
                ' query's columns. Fill appends the rows and adds the EBT and RequestID columns,
                ' which that query lacks.
                oSqlDataAdapter.Fill(dt)
                oSqlDataAdapter.Dispose()
                oSqlCommand.Dispose()
                ' The connection is disposed only on this path. When the additional barcode
                ' already produced rows, this method never used it.
                oSqlConnection.Dispose()
            End If
        Catch
        End Try
        ' An exception from either lookup is swallowed, and the table is returned as it stood at
        ' that point.
        Return dt
    End Function
    ''' <summary>
    ''' Looks up one product by its main barcode in the given company and branch. Inactive items are
    ''' included, and there is no additional-barcode lookup. SaleProduct, SaleProduct2 and
    ''' SaleProduct3 are prices 1 to 3 with tax, discount and service.
    ''' </summary>
    Public Shared Function dtGetItemByBarcode(ByVal Barcode As String, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' TotalPriceInCombo scales price 1 by P_Price2 / P_Price1. That leaves P_Price2 with
            ' tax and service but without the discount. Example: P_Price1 20, P_Price2 15, tax 10
            ' and services 0 give 20 * 1.1 * (1 - 5/20) = 16.5, the same as 15 * 1.1. The CASE
            ' returns 0 when P_Price1 is 0, which avoids a division by zero.
            oSqlCommand.CommandText = "SELECT     " & _
                                        " Products.P_ID, " & _
                                        "Products.P_SubCat_No, " & _
                                        "Products.P_Barcode, " & _
                                        "Products.p_SrlNo, " & _
                                        "Products.P_ADesc, " & _
                                        "Products.P_Unit_No, " & _
                                        "Products.P_Cat_No, " & _
                                        " Products.P_Store_No, " & _
                                        "Products.P_Price1, " & _
                                        "Products.P_Price2, " & _
                                        "Products.P_Price3, " & _
                                        "Products.P_Services, " & _
                                        "Products.P_Discount, " & _
                                        "Products.P_Current_Qnty," & _
                                        "Products.P_Min_Qnty, " & _
                                        "Products.P_Max_Qnty, " & _
                                        "Products.P_Start_Qty, " & _
                                        "Products.P_Notes, " & _
                                        "Products.P_Cost, " & _
                                        "Products.P_Points, " & _
                                        "Products.P_Image, " & _
                                        "Products.P_EDesc, " & _
                                        "((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct," & _
                                        "((Products.P_Price2 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct2," & _
                                        "((Products.P_Price3 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct3," & _
                                        "Products.P_IsActive, " & _
                                        "Products.P_IsVisible, " & _
                                        "Products.P_ImagePath, " & _
                                        "Products.Product_Quantity, " & _
                                        "Tax.Tax_Value*0.01 as P_Tax," & _
                                        "CASE " & _
                                        "WHEN Products.P_Price1 = 0 THEN 0 " & _
                                        "ELSE ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - (Products.P_Price1 - Products.P_Price2) / Products.P_Price1)) * (1 + Products.P_Services) " & _
                                        "END AS TotalPriceInCombo, " & _
                                        "Products.lastcost  " & _
                                       " ,isnull(Products.EBT,0) as EBT ,isnull(Products.RequestID,0) as RequestID " & _
                                        " FROM Products INNER JOIN " & _
                                       " Tax ON Products.P_Tax = Tax.Tax_ID" & _
                                       " WHERE     (Products.P_Barcode = @P_Barcode) " & _
                                               " and  CompID = @CompID " & _
                                               " and  BranchID = @BranchID  "
            oSqlCommand.Parameters.AddWithValue("@P_Barcode", Barcode)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' There is no ORDER BY and no row limit, so a barcode shared by several products in
            ' the branch returns all of them, in server order.
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        ' Errors are swallowed, so an empty table stands for both a missing barcode and a failed
        ' query.
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Looks up a product by barcode together with its group's IsVisibleInPurchases flag. P_Tax is
    ''' the raw tax ID here, not a rate.
    ''' </summary>
    Public Shared Function GetCustomerByID(ByVal P_Barcode As String, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' The join matches the product's group ID against SubCategories without company or
            ' branch. A product therefore appears once for each SubCategories row carrying that
            ' ID, and not at all when no row does.
            oSqlCommand.CommandText = "SELECT SubCategories.isVisibleInPurchases ,products .P_ADesc AS ArName ,products .P_EDesc as EnName ,products .P_Price1,products .P_Tax from dbo.SubCategories  INNER JOIN products on SubCategories.sub_cat_id =products.P_subcat_no " _
                             & "WHERE     (Products.P_Barcode = @P_Barcode) and products.CompID=@CompID " & Environment.NewLine & _
                                          "  and products.BranchID=@BranchID "
            oSqlCommand.Parameters.AddWithValue("@P_Barcode", P_Barcode)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch ex As Exception
        End Try
        ' Failures are swallowed and return the empty table.
        Return dtSelectData
    End Function
    'عضر اصناف المجموعة
    Public Function dtGetItemsOfGroup(ByVal SubCat_No As Integer, ByVal IsVisibleInPurchases As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        ' Clear empties the shared table in place, so a table that an earlier call returned to a
        ' caller is emptied as well.
        dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' SaleProduct here is price 1 with tax and discount, but without the service factor
            ' that the barcode lookups apply. Example: price 100, tax 15 and discount 0.1 give
            ' 103.5. TOP(100) together with the ORDER BY keeps the first 100 products by barcode.
            Dim sSerchCommand As String = "SELECT top(100)  Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No,  " & _
              " ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) AS SaleProduct, Products.P_Price2, Products.P_Price3, " & _
              " Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, " & _
              " Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " & _
              " Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price1, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, " & _
              " Products.HeightCost, Products.DisplayScreenImage " & _
              " FROM Products INNER JOIN                    " & _
              " Tax ON Products.P_Tax = Tax.Tax_ID  " & _
              " WHERE  (P_SubCat_No = @P_SubCat_No) and CompID=@CompID " & Environment.NewLine & _
                                          "  and BranchID=@BranchID " & Environment.NewLine
            ' With IsVisibleInPurchases set, only products with at least one unit in stock are
            ' listed. The base text ends with a newline, which keeps this AND apart from the
            ' BranchID test.
            If IsVisibleInPurchases Then sSerchCommand = sSerchCommand & "AND (P_Current_Qnty >= 1)"
            ' When the stock filter was added, ORDER BY directly follows its closing parenthesis,
            ' and SQL accepts that.
            sSerchCommand = sSerchCommand & "ORDER BY Products.P_Barcode ASC" & Environment.NewLine
            oSqlCommand.CommandText = sSerchCommand
            oSqlCommand.Parameters.AddWithValue("@P_SubCat_No ", SubCat_No)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill adds rows to the cleared table and creates any column it does not have yet.
            oSqlDataAdapter.Fill(dtReturnData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        ' Returns the shared table itself, not a copy.
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Same as dtGetItemsOfGroup, but SaleProduct is based on P_Price2. P_Price2 is selected twice,
    ''' and the adapter names the second copy P_Price21.
    ''' </summary>
    Public Function dtGetItemsOfGroupprice2(ByVal SubCat_No As Integer, ByVal IsVisibleInPurchases As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Price 2 variant. Example: P_Price2 80, tax 15 and discount 0 give SaleProduct 92.
            ' The stock filter and ORDER BY are appended in the same order as in
            ' dtGetItemsOfGroup.
            Dim sSerchCommand As String = "SELECT Top(100)    Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No,  " & _
               " ((Products.P_Price2 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount))  AS SaleProduct, Products.P_Price2, Products.P_Price3, " & _
               " Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, " & _
               " Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " & _
               " Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price2, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, " & _
                " Products.HeightCost, Products.DisplayScreenImage " & _
                 " FROM Products INNER JOIN  " & _
                 " Tax ON Products.P_Tax = Tax.Tax_ID  " & _
              " WHERE (P_SubCat_No = @P_SubCat_No) and CompID=@CompID " & Environment.NewLine & _
                                          "  and BranchID=@BranchID "
            If IsVisibleInPurchases Then sSerchCommand = sSerchCommand & "AND (P_Current_Qnty >= 1)"
            ' The leading space keeps ORDER BY apart from the text before it, whether or not the
            ' stock filter was added.
            sSerchCommand = sSerchCommand & " ORDER BY Products.p_Barcode" & Environment.NewLine
            oSqlCommand.CommandText = sSerchCommand
            oSqlCommand.Parameters.AddWithValue("@P_SubCat_No", SubCat_No)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' As in the other instance methods, the table filled and returned is dtReturnData
            ' itself.
            oSqlDataAdapter.Fill(dtReturnData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' One product by barcode with P_Price1 with tax and discount as SaleProduct, in the same
    ''' column set as the group lists.
    ''' </summary>
    Public Function GetProductByBarcoddeCust(ByVal Barcode As String, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' There is no TOP and no ORDER BY, so every product with that barcode in the company
            ' and branch comes back, in server order. Inactive products are not filtered out.
            Dim sSerchCommand As String = "SELECT  Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No, " & _
              " ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) AS SaleProduct, Products.P_Price2, Products.P_Price3, " & _
              " Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, " & _
              " Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " & _
              " Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price1, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, " & _
               " Products.HeightCost, Products.DisplayScreenImage " & _
                 " FROM Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID " & _
                 " WHERE (P_Barcode= @Barcode) and CompID=@CompID " & Environment.NewLine & _
                                          "  and BranchID=@BranchID "
            oSqlCommand.CommandText = sSerchCommand
            oSqlCommand.Parameters.AddWithValue("@Barcode ", Barcode)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed, leaving the cleared shared table.
            oSqlDataAdapter.Fill(dtReturnData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Same as dtGetItemsOfGroup, but SaleProduct is based on P_Price3. Raw Tax_Value, P_Discount
    ''' and P_Services are also returned for recalculation.
    ''' </summary>
    Public Function dtGetItemsOfGroupprice3(ByVal SubCat_No As String, IsReblaceSale As Boolean, ByVal IsVisibleInPurchases As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' P_Price3, P_Discount and P_Services each appear twice in the select list, so the
            ' table names the second copies P_Price31, P_Discount1 and P_Services1. Example:
            ' P_Price3 50, tax 10 and discount 0.2 give SaleProduct 50 * 1.1 * 0.8 = 44.
            Dim sSerchCommand As String = "SELECT Top(100)    Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No,  " & _
                " ((Products.P_Price3 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount))  AS SaleProduct, Products.P_Price2, Products.P_Price3, " & _
                " Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, " & _
                " Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " & _
                " Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price3, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, " & _
                " Products.HeightCost, Products.DisplayScreenImage,Tax.Tax_Value,Products.P_Discount,Products.P_Services " & _
                " FROM         Products INNER JOIN                    " & _
                " Tax ON Products.P_Tax = Tax.Tax_ID  " & _
                           " WHERE (P_SubCat_No = @P_SubCat_No) " & _
                                         " and CompID=@CompID " & Environment.NewLine & _
                                         "  and BranchID=@BranchID "
            ' Same stock rule as the other group lists: with the flag set, only products with at
            ' least one unit are kept.
            If IsVisibleInPurchases Then sSerchCommand = sSerchCommand & "AND (P_Current_Qnty >= 1)"
            sSerchCommand = sSerchCommand & " ORDER BY Products.p_Barcode" & Environment.NewLine
            oSqlCommand.CommandText = sSerchCommand
            ' SubCat_No is a String and goes to the server as text. Any conversion needed for the
            ' comparison happens there, and an error from it is swallowed, which leaves the table
            ' empty.
            oSqlCommand.Parameters.AddWithValue("@P_SubCat_No", SubCat_No)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtReturnData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        Return dtReturnData
    End Function
    'عضر اصناف المجموعة
    Public Function dtGetItemsOfGroupprice4(ByVal SubCat_No, ByVal Gifts_Valus, ByVal IsVisibleInPurchases, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Only products whose stored P_Price1 is at most Gifts_Valus are listed. The test uses
            ' the raw price, not SaleProduct. Example: Gifts_Valus 50 keeps a product priced 45
            ' even though its SaleProduct with 15 percent tax is 51.75. P_Price2 is selected
            ' twice, so its second copy is named P_Price21.
            Dim sSerchCommand As String = "SELECT Top(100)    Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No,  " & _
                " ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount))  AS SaleProduct, Products.P_Price2, Products.P_Price3, " & _
                " Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, " & _
                " Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " & _
                " Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price2, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, " & _
                " Products.HeightCost, Products.DisplayScreenImage  FROM         Products INNER JOIN                    " & _
                " Tax ON Products.P_Tax = Tax.Tax_ID  " & _
                " WHERE (Products.P_Price1 <= @Gifts_Valus)" & _
                           " AND (P_SubCat_No = @P_SubCat_No) and Products.CompID=@CompID " & _
                                         "  and Products.BranchID=@BranchID "
            ' The stock filter is appended only when IsVisibleInPurchases compares equal to True.
            If IsVisibleInPurchases = True Then sSerchCommand = sSerchCommand & "AND (P_Current_Qnty >= 1)"
            sSerchCommand = sSerchCommand & " ORDER BY Products.p_Barcode"
            oSqlCommand.CommandText = sSerchCommand
            ' These arguments are untyped, so AddWithValue infers each SQL type from whatever
            ' value the caller passes.
            oSqlCommand.Parameters.AddWithValue("@Gifts_Valus", Gifts_Valus)
            oSqlCommand.Parameters.AddWithValue("@P_SubCat_No", SubCat_No)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtReturnData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Product by P_ID. SaleProduct is always 0.0 here. Tax_Value, P_Discount and P_Services are
    ''' returned raw so the price can be calculated from them.
    ''' </summary>
    Public Function dtGetItemsInformation(ByVal nGroupID, ByVal nItemID, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' P_Discount and P_Services are listed twice, so their second copies become
            ' P_Discount1 and P_Services1. EBT and RequestID default to 0 when NULL. P_Tax is the
            ' rate as a fraction, and the raw Tax_Value comes back next to it.
            oSqlCommand.CommandText = "SELECT    " & _
                                        "Products.P_ID, " & _
                                        "Products.P_SubCat_No, " & _
                                        "Products.P_Barcode, " & _
                                        "Products.p_SrlNo, " & _
                                        "Products.P_ADesc, " & _
                                        "Products.P_Unit_No, " & _
                                        "Products.P_Cat_No, " & _
                                        " Products.P_Store_No, " & _
                                        "Products.P_Price1, " & _
                                        "Products.P_Price2, " & _
                                        "Products.P_Price3, " & _
                                        "Products.P_Services, " & _
                                         "Products.P_Discount, " & _
                                        "Products.P_Current_Qnty," & _
                                        "Products.P_Min_Qnty, " & _
                                        "Products.P_Max_Qnty, " & _
                                        "Products.P_Start_Qty, " & _
                                        "Products.P_Notes, " & _
                                        "Products.P_Cost, " & _
                                        "Products.P_Points, " & _
                                        "Products.P_Image, " & _
                                        "Products.P_EDesc, " & _
                                        "Products.P_IsActive, " & _
                                        "Products.P_IsVisible, " & _
                                        "Products.P_ImagePath, " & _
                                        "Products.Product_Quantity, Tax.Tax_Value*.01 AS P_Tax, Products.lastcost ,Tax.Tax_Value,Products.P_Discount,Products.P_Services,0.0 AS SaleProduct " & _
                                        "  , isnull(EBT,0)as EBT, isnull(RequestID,0)as RequestID  " & _
                                        " FROM         Products INNER JOIN" & Environment.NewLine & _
                                        "Tax ON Products.P_Tax = Tax.Tax_ID " & Environment.NewLine & _
                                        "WHERE     (Products.P_ID = @P_ID) and CompID=@CompID " & Environment.NewLine & _
                                         "  and BranchID=@BranchID  "
            oSqlCommand.Parameters.AddWithValue("@P_ID", nItemID)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill opens the closed connection for this query and closes it again afterwards.
            oSqlDataAdapter.Fill(dtReturnData)
        Catch
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Combos attached to a group. The argument is matched against Sub_Cat_ID, and rows with
    ''' Effective set come first.
    ''' </summary>
    Public Function dtGetItemsOfCombo(ByVal P_ID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' The period columns come back raw. The query applies no date or time window and no
            ' company or branch filter, so every combo of the group is returned.
            oSqlCommand.CommandText = "SELECT     " & _
                                        " Combo_Id, " & _
                                        "Effective, " & _
                                        "Show_Combo, " & _
                                        "Combo_Name_A, " & _
                                        "Combo_Name_E, " & _
                                        " Combo_Period_M_Frome, " & _
                                        "Combo_Period_M_To, " & _
                                        "Combo_Period_H_Frome, " & _
                                        " Combo_Period_H_To, " & _
                                        " Combo_ImageURL," & _
                                        " Sub_Cat_ID, " & _
                                        "Combo_Item_ID" & _
                                        " FROM         Combo" & _
                                        " WHERE     (Sub_Cat_ID = @Sub_Cat_ID)" & _
                                        " ORDER BY Effective DESC"
            ' The argument is bound to @Sub_Cat_ID whatever its name suggests, so callers pass a
            ' group ID.
            oSqlCommand.Parameters.AddWithValue("@Sub_Cat_ID", P_ID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtReturnData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' One row per distinct grouping of the item's flavors. NumberOfLayer is the highest F_Layer in
    ''' that grouping. The filters sit in HAVING, so they are applied after grouping, on the grouped
    ''' columns. Errors are printed to the debug output, and the table is returned as far as it was
    ''' filled.
    ''' </summary>
    Public Function nFlavorsLayer(ByVal nItemID, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Dim i As Integer = 0
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' The grouping includes the flavor's RequiredFlavor, MaximumFlavor, F_ISAnotherItem,
            ' ShowInPurchases, CompID and BranchID, so flavors that differ in any of these split
            ' into separate rows. Example: flavors in layers 1 and 2 with F_ISAnotherItem 0 and
            ' one in layer 3 with F_ISAnotherItem 1 give two rows, with NumberOfLayer 2 and 3.
            ' TotalPrice, TotalPrice2 and TotalPrice3 use the same tax, discount and service
            ' formula as SaleProduct in the barcode lookups.
            oSqlCommand.CommandText = "SELECT 
                                        MAX(Flavor.F_Layer) AS NumberOfLayer,
                                        ISNULL(Flavor.RequiredFlavor, 0) AS RequiredFlavor,
                                        ISNULL(Flavor.MaximumFlavor, 0) AS MaximumFlavor,
                                        Products.P_ID,
                                        Products.P_SubCat_No,
                                        Products.P_Barcode,
                                        Products.p_SrlNo,
                                        Products.P_ADesc,
                                        Products.P_Unit_No,
                                        Products.P_Cat_No,
                                        Products.P_Store_No,
                                        Products.P_Price1,
                                        Products.P_Price2,
                                        Products.P_Price3,
                                        Products.P_Services,
                                        Products.P_Discount,
                                        Products.P_Current_Qnty,
                                        Products.P_Min_Qnty,
                                        Products.P_Max_Qnty,
                                        Products.P_Notes,
                                        Products.P_Start_Qty,
                                        Products.P_Cost,
                                        Products.P_Points,
                                        Products.P_EDesc,
                                        Products.P_IsActive,
                                        Products.P_IsVisible,
                                        Products.P_ImagePath,
                                        Products.Product_Quantity,
                                        Tax.Tax_Value * 0.01 AS P_Tax,

                                        -- Price Calculations
                                        ((Products.P_Price1 * (1 + Tax.Tax_Value * 0.01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS TotalPrice,
                                        ((Products.P_Price2 * (1 + Tax.Tax_Value * 0.01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS TotalPrice2,
                                        ((Products.P_Price3 * (1 + Tax.Tax_Value * 0.01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS TotalPrice3,

                                        -- Combo Price
                                        CASE 
                                            WHEN Products.P_Price1 = 0 THEN 0
                                            ELSE ((Products.P_Price1 * (1 + Tax.Tax_Value * 0.01)) * 
                                                  (1 - (Products.P_Price1 - Products.P_Price2) / Products.P_Price1)) * 
                                                  (1 + Products.P_Services)
                                        END AS TotalPriceInCombo,

                                        Products.lastcost,
                                        Flavor.ShowInPurchases,
                                        Flavor.CompID,
                                        Flavor.BranchID

                                    FROM 
                                        Flavors AS Flavor
                                    INNER JOIN 
                                        Products ON Flavor.P_ID = Products.P_ID
                                    INNER JOIN 
                                        Tax ON Products.P_Tax = Tax.Tax_ID

                                    GROUP BY 
                                        Products.P_ID,
                                        Products.P_SubCat_No,
                                        Products.P_Barcode,
                                        Products.p_SrlNo,
                                        Products.P_ADesc,
                                        Products.P_Unit_No,
                                        Products.P_Cat_No,
                                        Products.P_Store_No,
                                        Products.P_Tax,
                                        Products.P_Price1,
                                        Products.P_Price2,
                                        Products.P_Price3,
                                        Products.P_Services,
                                        Products.P_Discount,
                                        Products.P_Current_Qnty,
                                        Products.P_Min_Qnty,
                                        Products.P_Max_Qnty,
                                        Products.P_Notes,
                                        Products.P_Start_Qty,
                                        Products.P_Cost,
                                        Products.P_Points,
                                        Products.P_EDesc,
                                        Products.P_ImagePath,
                                        Products.Product_Quantity,
                                        Products.P_IsVisible,
                                        Products.P_IsActive,
                                        Flavor.P_ID,
                                        Flavor.RequiredFlavor,
                                        Flavor.MaximumFlavor,
                                        Tax.Tax_Value,
                                        Flavor.F_ISAnotherItem,
                                        Products.lastcost,
                                        Flavor.ShowInPurchases,
                                        Flavor.CompID,
                                        Flavor.BranchID

                                    HAVING 
                                        Flavor.P_ID = @P_ID 
                                        AND Flavor.CompID = @CompID  
                                        AND Flavor.BranchID = @BranchID"
            oSqlCommand.Parameters.AddWithValue("P_ID", nItemID)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill opens and closes the connection around the query.
            oSqlDataAdapter.Fill(dtReturnData)
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            ' These calls run after both a success and a printed error. Close on a connection that
            ' Fill has already closed does nothing.
            oSqlConnection.Close()
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Returns the flavors of one item, filtered by layer and by the previous layer's chosen
    ''' flavor. Unlike the other instance methods, it replaces dtReturnData with a new table instead
    ''' of clearing it, so a table returned by an earlier call keeps its rows.
    ''' </summary>
    Public Function dtGetFlavorsInformation(ByVal nItemID As String, CompID As Integer, BranchID As Integer, Optional nLayer As Integer = -1, Optional Levelno As Integer = -1, Optional layerID As Integer = -1) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        oSqlCommand = New SqlCommand()
        oSqlDataAdapter = New SqlDataAdapter()
        ' Because each call gets a new table, this method's result is not emptied by later calls.
        ' From then on, the other instance methods clear and refill this new table instead.
        dtReturnData = New DataTable
        Try
            oSqlCommand.Connection = oSqlConnection
            ' The first SELECT reads the comma list in ExtraLevel of flavor @F_ID in layer
            ' @F_Layer - 1. When that list is found, only flavors whose F_ID appears in it, as
            ' split by dbo.Split, are returned. When no such row exists, @ExtraValues stays NULL
            ' and every flavor of the layer is returned. Example: Levelno 2 and layerID 5, where
            ' flavor 5 in layer 1 has ExtraLevel "3,7", returns only F_IDs 3 and 7 of layer 2.
            oSqlCommand.CommandText =
"DECLARE @ExtraValues NVARCHAR(MAX);

SELECT TOP 1 @ExtraValues = ExtraLevel
FROM Flavors
WHERE P_ID = @P_ID
  AND F_Layer = @F_Layer - 1
  AND ExtraLevel IS NOT NULL
  AND ExtraLevel <> '' 
	AND F_ID =@F_ID  
-- استعلام رئيسي
SELECT F_ID,
       Flavors.P_ID,
       F_Layer,
       F_ADesc,
       F_EDesc,
       F_Cost,
       F_IsActive,
       F_IsVisible,
       F_ImagePath,
       F_Min_Qnty,
       F_Max_Qnty,
       F_Current_Qnty,
       F_Points,
       F_Price,
       F_ISAnotherItem,
       F_Barcode,
       Products.P_Price2,
       Products.P_Price3,
       Flavors.RequiredFlavor,
       ExtraLevel
FROM Flavors
INNER JOIN Products
        ON Products.P_ID = Flavors.P_ID
       AND Products.CompID = Flavors.CompID
       AND Products.BranchID = Flavors.BranchID
WHERE Flavors.P_ID = @P_ID
  AND Products.CompID = @CompID
  AND Products.BranchID = @BranchID
  AND (Flavors.F_Layer = @F_Layer OR @F_Layer = -1)
  AND (
        -- إذا هناك قيم في ExtraLevel نفلتر حسبها
        (@ExtraValues IS NOT NULL AND F_ID IN (SELECT * FROM dbo.Split(@ExtraValues, ',')))
        -- وإلا نرجع كل البيانات
        OR @ExtraValues IS NULL
      )
ORDER BY F_ID;
"

            ' Company and branch filter the Products side of the join, and the join itself matches
            ' Flavors on P_ID, company and branch together.
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlCommand.Parameters.AddWithValue("@P_ID", nItemID)
            ' @F_Layer is fed from Levelno, not nLayer. The default -1 matches every layer through
            ' "@F_Layer = -1", and the ExtraLevel lookup then searches layer -2.
            oSqlCommand.Parameters.AddWithValue("@F_Layer", Levelno)
            ' layerID picks which flavor of the previous layer supplies ExtraLevel. The default -1
            ' matches no F_ID unless such an ID exists, which leaves the result unfiltered.
            oSqlCommand.Parameters.AddWithValue("@F_ID", layerID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill runs the whole batch. The DECLARE and the assigning SELECT return no result
            ' set, so the table receives only the main query's rows, ordered by F_ID.
            oSqlDataAdapter.Fill(dtReturnData)
        Catch ex As Exception
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        ' Errors are swallowed, so a failure returns the new, empty table.
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Items of a combo, with their quantity and the combo's family flag. Items with a NULL
    ''' P_Price2 are left out. Order is Combo_Items.RowIndex, descending.
    ''' </summary>
    Public Function dtGetItemsInformationOfCombo(ByVal nComboID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' The inner joins drop any combo line whose product, tax or combo row is missing. Qty
            ' is that product's quantity within the combo, and isFamilyCombo is repeated on every
            ' row from the combo header. No company or branch filter is applied.
            oSqlCommand.CommandText = "Select     Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, " & _
                                      "Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Price1, Products.P_Price2, " & _
                                      "  Products.P_Price3, Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, " & _
                                      " Products.P_Notes, Products.P_Cost,  " & _
                                        " Products.P_Points, Products.P_EDesc, Tax.Tax_Value * .01 As P_Tax, Combo_Items.Qty, Combo.isFamilyCombo  " & _
                                         " FROM         Combo_Items INNER JOIN " & _
                                          "                    Products On Products.P_ID = Combo_Items.Combo_Item_ID INNER JOIN " & _
                                         "                    Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                                         "                   Combo On Combo_Items.Combo_ID = Combo.Combo_Id " & _
                                           " WHERE     (Combo_Items.Combo_ID = @Combo_ID) " & _
                                         " And (Not (Products.P_Price2 Is NULL)) " & _
                                           " ORDER BY Combo_Items.RowIndex DESC"
            oSqlCommand.Parameters.AddWithValue("@Combo_ID", nComboID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill opens and closes the connection, and Finally disposes the objects whether or
            ' not it succeeded.
            oSqlDataAdapter.Fill(dtReturnData)
        Catch
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Products of a group that can be offered as combo alternatives, meaning those with a P_Price2
    ''' that is neither NULL nor 0.
    ''' </summary>
    Public Function dtGetAlternativesChoicesForSelectedCombo(ByVal nG_ID, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            Dim sSelectCmd = String.Empty
            ' There is no ORDER BY, so alternatives come back in server order. P_Tax is the tax
            ' rate as a fraction, as in the group lists.
            sSelectCmd = "Select     Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, " & Environment.NewLine & _
                          "Tax.Tax_Value*0.01 As P_Tax, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, " & Environment.NewLine & _
                           " Products.P_Cat_No, Products.P_Store_No, Products.P_Price1, Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount, " & Environment.NewLine & _
                          " Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, Products.P_Cost, Products.P_Points, " & Environment.NewLine & _
                          " Products.P_Image, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity FROM " & Environment.NewLine & _
                        "        Products INNER JOIN" & Environment.NewLine & _
                            " Tax On Products.P_Tax = Tax.Tax_ID WHERE     (Products.P_SubCat_No = @P_SubCat_No) And (Not (Products.P_Price2 Is NULL)) And (Not (Products.P_Price2 = 0)) " & _
                            " And CompID=@CompID " & _
                            " And BranchID=@BranchID "
            oSqlCommand.CommandText = sSelectCmd
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlCommand.Parameters.AddWithValue("@P_SubCat_No ", nG_ID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtReturnData)
        Catch
        Finally
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        End Try
        ' On failure the cleared shared table is returned, still carrying the columns from earlier
        ' calls.
        Return dtReturnData
    End Function
    'حساب عدد الاصناف الاضافية لبند معين ضمن الاصناف المباعة ل فاتورة معينة
    Public Shared Function Get_CountOfFlavorsItem(ByVal Barcode, ByVal bShowingFlavorsAutomatic, FromSalse, CompID, BranchID) As DataTable
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        ' With FromSalse True, every flavor of the item counts, both in the outer count and in the
        ' subquery. Otherwise the subquery counts only flavors marked F_ISAnotherItem, and the
        ' outer count and cost sum keep only ShowInPurchases = 1. Example: 5 flavors, with 2
        ' marked as another item and 3 shown in purchases, give Count_Item 5 and
        ' CountOfAnotherItem 5 from sales, or 3 and 2 otherwise.
        If FromSalse = True Then
            ' An aggregate with no GROUP BY always returns one row. With no flavors, Count_Item is
            ' 0 and SumOfTotalItemCost is NULL.
            scm.CommandText = "Select  COUNT(F_ID) As Count_Item, SUM(F_Cost) As SumOfTotalItemCost, " & Environment.NewLine & _
                            " (Select     COUNT(*) As Expr1 " & Environment.NewLine & _
                            "   FROM         Flavors As Flavors_1" & Environment.NewLine & _
                            "      WHERE  (P_ID = @P_ID) And CompID=@CompID " & Environment.NewLine & _
                                         "  And BranchID=@BranchID " & Environment.NewLine & _
                            " ) As CountOfAnotherItem     " & Environment.NewLine & _
                    " From Flavors As Flavors Where (P_ID = @P_ID)" & _
                     " And CompID=@CompID " & Environment.NewLine & _
                      " And BranchID=@BranchID "
        Else
            scm.CommandText = "Select  COUNT(F_ID) As Count_Item, " & Environment.NewLine & _
                "  SUM(F_Cost) As SumOfTotalItemCost, " & Environment.NewLine & _
                "   (Select     COUNT(*) As Expr1" & Environment.NewLine & _
                "  FROM  Flavors As Flavors_1" & Environment.NewLine & _
                "   WHERE(F_ISAnotherItem = 1) And (P_ID = @P_ID) " & Environment.NewLine & _
                   "   And CompID=@CompID " & Environment.NewLine & _
                      " And BranchID=@BranchID " & Environment.NewLine & _
                "   ) As CountOfAnotherItem    From Flavors As Flavors Where " & _
                 " CompID =@CompID " & Environment.NewLine & _
                      " And BranchID=@BranchID   And (P_ID = @P_ID) And (ShowInPurchases = 1) "
        End If
        If bShowingFlavorsAutomatic Then scm.CommandText += "  "
        scm.Parameters.AddWithValue("@CompID", CompID)
        scm.Parameters.AddWithValue("@BranchID", BranchID)
        scm.Connection = oSqlConnection
        ' Barcode is bound to @P_ID and compared with Flavors.P_ID, so callers pass the product ID
        ' here despite the parameter name.
        scm.Parameters.AddWithValue("@P_ID", Barcode)
        Dim dsCountOfFlavors As New DataTable
        oSqlDataAdapter.SelectCommand = scm
        ' There is no Try, so a database error reaches the caller. Fill opens and closes the
        ' connection itself.
        oSqlDataAdapter.Fill(dsCountOfFlavors)
        Return dsCountOfFlavors
    End Function
    ''' <summary>
    ''' Searches name or barcode across every company and branch. A normal search skips items whose
    ''' current quantity is exactly zero.
    ''' </summary>
    Public Shared Function SearchAboutItemsByPartOfName(ByVal sItemName As String, ByVal bTypeOfSearchIsFullSearch As Boolean) As DataTable
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        ' Prices come back with tax, discount and service applied but keep the P_Price names.
        ' P_Tax here is the raw Tax_Value, not the fraction the product lookups return. P_ADesc is
        ' the product name joined to its group name with " / ".
        Dim bSearchCommand As String = "   Select     Products.P_Barcode, Products.p_SrlNo,Products.P_ADesc + ' / ' + SubCategories.Sub_Cat_ADesc As P_ADesc, Products.P_Unit_No, " & Environment.NewLine & _
                                        "Products.P_Cat_No, Products.P_Store_No, ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) " & Environment.NewLine & _
                                        "As P_Price1,((Products.P_Price2 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) As P_Price2, " & _
                                         " ((Products.P_Price3 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) As " & _
                                         " P_Price3, Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, " & _
                                         " Products.P_Start_Qty, Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.Product_Quantity, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, " & _
                                        " Products.HeightCost, Tax.Tax_Value AS P_Tax, " & _
                                         " SubCategories.Sub_Cat_ADesc As Categories FROM Products INNER JOIN " & _
                                         " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN" & _
                                         " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " & Environment.NewLine
        If bTypeOfSearchIsFullSearch Then
            ' AND binds tighter than OR, so the active test applies only to the barcode match. A
            ' name match is returned whether the product is active or not.
            bSearchCommand = bSearchCommand & " WHERE     (Products.P_ADesc LIKE N'%' + @ItemName + N'%') OR " & _
                                              " (Products.P_Barcode LIKE N'%' + @ItemName + N'%') AND (Products.P_IsActive = 1) Order by Sub_Cat_ADesc "
        Else
            ' The same precedence applies here. The name match carries its own stock test, and the
            ' barcode match carries both the stock test and the active test.
            bSearchCommand = bSearchCommand & " WHERE     ((Products.P_ADesc LIKE N'%' + @ItemName + N'%') AND (Products.P_Current_Qnty > 0 OR Products.P_Current_Qnty < 0)) OR " & _
                                              " ((Products.P_Barcode LIKE N'%' + @ItemName + N'%') AND " & _
                                              " (Products.P_Current_Qnty > 0 OR Products.P_Current_Qnty < 0)) AND (Products.P_IsActive = 1) Order by Sub_Cat_ADesc "
        End If
        scm.CommandText = bSearchCommand
        ' A Nothing name is sent as "". LIKE with only the two % signs then matches every non-NULL
        ' name.
        scm.Parameters.AddWithValue("@ItemName", If(sItemName, ""))
        scm.Connection = oSqlConnection
        oSqlDataAdapter.SelectCommand = scm
        Dim dsAboutItem As New DataTable
        ' There is no Try, so errors reach the caller.
        oSqlDataAdapter.Fill(dsAboutItem)
        Return dsAboutItem
    End Function
    ''' <summary>
    ''' Item search used by the item lists. It returns at most 500 rows ordered by group name.
    ''' ShowCost adds P_Cost with tax, and ShowProduct adds the per-store quantity columns.
    ''' </summary>
    Public Shared Function SearchAboutItemsByPartOfNo(ByVal sItemName As String,
                                                      ByVal bTypeOfSearchIsFullSearch As Boolean,
                                                      ByVal WithTax As Boolean,
                                                      ByVal SalePriceType As Integer,
                                                      BranchNo As Integer, ByVal CategoriesChk As Boolean,
                                                 ByVal ComCategories As Integer,
                                                      Note As String, CompID As Integer, Optional ShowProduct As Boolean = True, Optional ShowCost As Boolean = True) As DataTable

        Dim ShowProductByBranch As String
        If ShowProduct = True Then
            ShowProductByBranch = ","
            Dim MainStore As String
            ' The branch's store rows decide the extra columns. The row flagged as the sales store
            ' is skipped, and every other row adds one column.
            Dim dt As DataTable = StoreData.SelectAllBranchStore(BranchNo)
            If dt.Rows.Count > 0 Then
                For I As Integer = 0 To dt.Rows.Count - 1
                    ' SalesStore is tested as text, and "True" is what a Boolean True gives
                    ' through ToString.
                    If dt.Rows(I).Item("SalesStore").ToString = "True" Then
                        MainStore = dt.Rows(I).Item("Store_AName").ToString
                    Else
                        ' Adds one stock column per non-sales store of the branch, with 0 when the
                        ' store has no row for the product. The store name becomes the column
                        ' alias with single quotes doubled so it stays inside the quoted alias.
                        ' Store_ID is concatenated as text from the store table.
                        ShowProductByBranch = ShowProductByBranch & " ISNULL((SELECT P_Current_Qnty FROM MultiStoreQuantity AS MultiStoreQuantity_1 WHERE (StoreNo = " & dt.Rows(I).Item("Store_ID").ToString & ") AND (ProductNo = Products.P_Barcode)  and Products.CompID =MultiStoreQuantity_1.CompID and Products.BranchID =MultiStoreQuantity_1.BranchID ), 0) AS '" & dt.Rows(I).Item("Store_AName").ToString.Replace("'", "''") & "',"
                    End If
                Next I
            End If
            ' The leading "," joins these columns to the main select list, and this cuts the
            ' trailing comma. Example: two stores give ", ISNULL(...) AS 'A', ISNULL(...) AS 'B'".
            ' With no extra stores, "," becomes "".
            ShowProductByBranch = ShowProductByBranch.Substring(0, ShowProductByBranch.Length - 1)
        Else
            ' With ShowProduct False, nothing is concatenated, and no per-store columns are
            ' returned.
            ShowProductByBranch = Nothing
        End If
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim bSearchCommand As String
        ' WithTax False and WithTax True with SalePriceType 1 build the same select list. The
        ' remaining case differs only in returning P_Price1 as stored. P_Price3 always has tax
        ' added through Tax_Value / 100, and so does P_Cost when ShowCost is set.
        If WithTax = False Then
            If ShowCost = True Then
                ' The joins to SubCategories and MainCategories also match company and branch, so
                ' each product takes its group and category names from its own company and branch.
                bSearchCommand = "SELECT top(500) Tax.TaxARDesc,  Products.P_Barcode,Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc,  Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, " & _
                                   "Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories , Products.P_Notes, Products.P_Current_Qnty,Products.P_Cost * (1 +  Tax.Tax_Value / 100) AS P_Cost  " & ShowProductByBranch & " ,Tax.Tax_Value  as Tax  " +
                             " FROM Products INNER JOIN " & _
                            " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                            " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                             " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID  " & _
                            " INNER JOIN " & _
                            " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID  " +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID  "
            Else
                bSearchCommand = "SELECT top(500) Tax.TaxARDesc,  Products.P_Barcode,Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                       " As P_ADesc,  Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, " & _
                                  "Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories , Products.P_Notes, Products.P_Current_Qnty  " & ShowProductByBranch & " ,Tax.Tax_Value  as Tax " +
                            " FROM Products INNER JOIN " & _
                           " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                           " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                             " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID  " & _
                           " INNER JOIN " & _
                           " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID" +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID "
            End If
        Else
            ' With SalePriceType 1, P_Price1 is returned with tax added. With any other value, it
            ' is returned as stored.
            If SalePriceType = 1 Then
                If ShowCost = True Then
                    bSearchCommand = "SELECT top(500) Tax.TaxARDesc,  Products.P_Barcode, Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc,  Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, " & _
                                   "Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories, Products.P_Notes, Products.P_Current_Qnty,Products.P_Cost * (1 +  Tax.Tax_Value / 100) AS P_Cost   " & ShowProductByBranch & " ,Tax.Tax_Value  as Tax   " +
                              " FROM Products INNER JOIN " & _
                             " Tax ON Products.P_Tax = Tax.Tax_ID  INNER JOIN " & _
                             " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                             " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID INNER JOIN " & _
                             " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID" +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID "
                Else
                    bSearchCommand = "SELECT top(500) Tax.TaxARDesc,  Products.P_Barcode, Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc,  Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, " & _
                                   "Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories, Products.P_Notes, Products.P_Current_Qnty   " & ShowProductByBranch & ",Tax.Tax_Value  as Tax   " +
                              " FROM Products INNER JOIN " & _
                             " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                             " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                             " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID INNER JOIN " & _
                             " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID" +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID "
                End If
            Else
                If ShowCost = True Then
                    bSearchCommand = "SELECT top(500)  Tax.TaxARDesc,  Products.P_Barcode,Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc, Products.P_Price1, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories , Products.P_Notes, Products.P_Current_Qnty,Products.P_Cost * (1 +  Tax.Tax_Value / 100) AS P_Cost  " & ShowProductByBranch & " ,Tax.Tax_Value  as Tax  " & _
                           " FROM Products INNER JOIN " & _
                            " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                            " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                          " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID INNER JOIN " & _
                            " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID " +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID "
                Else
                    bSearchCommand = "SELECT top(500)  Tax.TaxARDesc,  Products.P_Barcode,Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc, Products.P_Price1, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories , Products.P_Notes, Products.P_Current_Qnty " & ShowProductByBranch & " ,Tax.Tax_Value  as Tax  " & _
                           " FROM Products INNER JOIN " & _
                            " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                            " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                          " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID INNER JOIN " & _
                            " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID " +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID "
                End If
            End If
        End If
        Dim aName() As String
        Dim PCommand As String
        If sItemName <> "" Then
            ' Each space-separated word must appear in P_ADesc, in any order. Example: "red cup"
            ' matches "cup red large". Two spaces in a row produce an empty word, and LIKE '%%'
            ' matches every name.
            aName = Split(sItemName, " ")
            ' Each word gets its own parameter. Example: "red cup" gives @ItemWord0 "red" and
            ' @ItemWord1 "cup".
            If aName.Length > 1 Then
                ' The opening "((" leaves one parenthesis open. The barcode test added below
                ' closes it, so the name words and the barcode form a single group.
                PCommand = "  WHERE ((Products.P_ADesc LIKE N'%' + @ItemWord0 + N'%')"
                scm.Parameters.AddWithValue("@ItemWord0", aName(0))
                For i As Integer = 1 To aName.Length - 1
                    PCommand += " And (Products.P_ADesc LIKE N'%' + @ItemWord" & i & " + N'%')"
                    scm.Parameters.AddWithValue("@ItemWord" & i, aName(i))
                Next i

            Else
                ' One open parenthesis for the single-word case, closed by the same barcode test
                ' as above.
                PCommand = "  WHERE (Products.P_ADesc LIKE N'%' + @ItemName + N'%' "
            End If
            ' @ItemName always holds the whole search text. It is used for the barcode match and,
            ' for a single word, for the name match as well.
            scm.Parameters.AddWithValue("@ItemName", sItemName)

        End If
        If sItemName <> "" Then
            If aName.Length < 1 Then

                ' The barcode match is ORed inside the same parentheses as the name match, so a
                ' barcode hit is returned even when the words do not match the name.
                PCommand = PCommand & "  or Products.P_Barcode LIKE N'%' + @ItemName + N'%') "
            Else
                PCommand = PCommand & "  or Products.P_Barcode LIKE N'%' + @ItemName + N'%') "
            End If

        End If

        ' ComCategories is an Integer, so only digits enter the text. The test applies to the
        ' whole name-or-barcode group, because that group is already closed in parentheses before
        ' this AND.
        If CategoriesChk Then
            PCommand = PCommand & " AND (Products.P_SubCat_No  = " & ComCategories & ") "
        End If
        If bTypeOfSearchIsFullSearch Then
            ' With an empty search text, neither the active test nor the stock test is added, so
            ' inactive and out-of-stock items are listed too.
            If sItemName <> "" Then
                PCommand = PCommand & "  AND (Products.P_IsActive = 1)"
            End If
        Else
            If sItemName <> "" Then
                ' A normal search shows only active items with stock above zero. A full search
                ' drops the stock test but keeps the active test.
                PCommand = PCommand & " AND (Products.P_Current_Qnty >0 AND Products.P_IsActive = 1 ) "
            End If
        End If
        ' A BranchNo of -1 searches every branch of the company.
        PCommand = PCommand & "  and Products.CompID=@CompID " & _
              " and (Products.BranchID=@BranchID or @BranchID =-1) order by Sub_Cat_ADesc ASC"
        ' With an empty search text, PCommand has no WHERE. The group, company and branch tests
        ' then start with AND and become part of the ON clause of the last INNER JOIN, which
        ' filters the rows the same way.
        bSearchCommand = bSearchCommand + PCommand
        scm.CommandText = bSearchCommand
        scm.Connection = oSqlConnection
        scm.Parameters.AddWithValue("@CompID", CompID)
        ' BranchNo is bound as @BranchID. A value of -1 switches off the branch test through the
        ' OR in the text.
        scm.Parameters.AddWithValue("@BranchID", BranchNo)
        oSqlDataAdapter.SelectCommand = scm
        Dim dsAboutItem As New DataTable
        ' There is no Try, so errors reach the caller.
        oSqlDataAdapter.Fill(dsAboutItem)
        Return dsAboutItem
    End Function
    ''' <summary>
    ''' Search shaped for export. It has the same word matching as SearchAboutItemsByPartOfNo, but
    ''' returns only the name, the tax-inclusive P_Price3 and the category, with no row limit.
    ''' </summary>
    Public Shared Function SearchAboutItemsByPartOfNoExl2(ByVal sItemName As String,
                                                      ByVal bTypeOfSearchIsFullSearch As Boolean,
                                                      ByVal WithTax As Boolean,
                                                      ByVal SalePriceType As Integer,
                                                      BranchNo As Integer, ByVal CategoriesChk As Boolean, _
                                                 ByVal ComCategories As Integer, CompID As Integer) As DataTable
        Dim MainStore As String
        Dim ShowProductByBranch As String = ","
        ' The store columns built here are not concatenated into the query text below.
        Dim dt As DataTable = StoreData.SelectAllBranchStore(BranchNo)
        If dt.Rows.Count > 0 Then
            For I As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(I).Item("SalesStore").ToString = "True" Then
                    MainStore = dt.Rows(I).Item("Store_AName").ToString
                Else
                    ShowProductByBranch = ShowProductByBranch & " ISNULL((SELECT P_Current_Qnty FROM MultiStoreQuantity AS MultiStoreQuantity_1 WHERE (StoreNo = " & dt.Rows(I).Item("Store_ID").ToString & ") AND (ProductNo = Products.P_Barcode)), 0) AS '" & dt.Rows(I).Item("Store_AName").ToString.Replace("'", "''") & "',"
                End If
            Next I
        End If
        ShowProductByBranch = ShowProductByBranch.Substring(0, ShowProductByBranch.Length - 1)
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim bSearchCommand As String
        If WithTax = False Then
            ' All three select lists here are identical, so WithTax and SalePriceType do not
            ' change the columns of this export.
            bSearchCommand = "SELECT Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                    " As P_ADesc, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories  " & _
                           " FROM Products INNER JOIN " & _
                            " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                            " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                             " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID  " & _
                            " INNER JOIN " & _
                            " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID" +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID "
        Else
            If SalePriceType = 1 Then
                bSearchCommand = "SELECT  Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories" & _
                               " FROM Products INNER JOIN " & _
                              " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                              " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                             " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID  " & _
                              " INNER JOIN " & _
                              " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID" +
                             " and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID"
            Else
                bSearchCommand = "SELECT Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories " & _
                                " FROM Products INNER JOIN " & _
                                " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                                " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " +
                             " and Products.CompID = SubCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = SubCategories.BranchID  " & _
                                " INNER JOIN " & _
                                " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID" +
                             "  and Products.CompID = MainCategories.CompID " & Environment.NewLine & _
                                        " and Products.BranchID = MainCategories.BranchID "
            End If
        End If
        Dim aName() As String
        Dim PCommand As String
        If sItemName <> "" Then
            aName = Split(sItemName, " ")
            If aName.Length > 1 Then
                ' The words are ANDed on the name as in SearchAboutItemsByPartOfNo, but here the
                ' parenthesis closes at once. A barcode test is added later, and only by the
                ' search-type branches.
                PCommand = "  WHERE (Products.P_ADesc LIKE N'%' + @ItemWord0 + N'%')"
                scm.Parameters.AddWithValue("@ItemWord0", aName(0))
                For i As Integer = 1 To aName.Length - 1
                    PCommand += " And (Products.P_ADesc LIKE N'%' + @ItemWord" & i & " + N'%')"
                    scm.Parameters.AddWithValue("@ItemWord" & i, aName(i))
                Next
            Else
                PCommand = "  WHERE (Products.P_ADesc LIKE N'%' + @ItemName + N'%')"
            End If
            scm.Parameters.AddWithValue("@ItemName", sItemName)

        End If
        If CategoriesChk Then
            ' ComCategories is an Integer, so only digits enter the text.
            PCommand = PCommand & " AND (Products.P_SubCat_No  = " & ComCategories & ") "
        End If
        If bTypeOfSearchIsFullSearch Then
            If sItemName <> "" Then
                ' AND binds tighter than OR, so this appends a second alternative: active products
                ' whose barcode contains the search text. The name words and the group test
                ' written before the OR stay with the name side.
                PCommand = PCommand & " OR  (Products.P_Barcode LIKE N'%' + @ItemName + N'%') AND (Products.P_IsActive = 1)"
            Else
                ' With an empty search text PCommand has no WHERE, so this AND and the ones after
                ' it become part of the ON clause of the last INNER JOIN.
                PCommand = PCommand & "  AND (Products.P_IsActive = 1)"
            End If
        Else
            If sItemName <> "" Then
                PCommand = PCommand & " AND ((Products.P_Current_Qnty > 0) OR ( Products.P_Current_Qnty < 0)) OR " & _
                                            " (Products.P_Barcode LIKE N'%' + @ItemName + N'%') AND " & _
                                            " ((Products.P_Current_Qnty > 0) OR (Products.P_Current_Qnty < 0)) AND (Products.P_IsActive = 1)  "
            Else
                ' The stock test keeps quantities above or below zero, so an item with exactly 0
                ' in stock is left out, and so is an inactive one.
                PCommand = PCommand & " AND ((Products.P_Current_Qnty > 0) OR ( Products.P_Current_Qnty < 0)) " + _
                                      " AND " & _
                                            " ((Products.P_Current_Qnty > 0) OR (Products.P_Current_Qnty < 0)) AND (Products.P_IsActive = 1)  "
            End If

        End If
        ' Unlike SearchAboutItemsByPartOfNo, BranchNo -1 has no special meaning here, and it must
        ' match Products.BranchID.
        PCommand = PCommand + " and Products.CompID=@CompID " & _
              " and Products.BranchID=@BranchID Order by SubCategories.Sub_Cat_ADesc"
        bSearchCommand = bSearchCommand + PCommand
        scm.CommandText = bSearchCommand
        scm.Parameters.AddWithValue("@CompID", CompID)
        scm.Parameters.AddWithValue("@BranchID", BranchNo)
        scm.Connection = oSqlConnection
        oSqlDataAdapter.SelectCommand = scm
        Dim dsAboutItem As New DataTable
        ' There is no Try and no row limit, so errors reach the caller and every matching row is
        ' returned.
        oSqlDataAdapter.Fill(dsAboutItem)
        Return dsAboutItem

    End Function
    ''' <summary>
    ''' Export search for every company and branch. Its columns are the name, prices, the sales
    ''' store's quantity under the sales store's name, and one quantity column per other store.
    ''' </summary>
    Public Shared Function SearchAboutItemsByPartOfNoExl(ByVal sItemName As String,
                                                      ByVal bTypeOfSearchIsFullSearch As Boolean,
                                                      ByVal WithTax As Boolean,
                                                      ByVal SalePriceType As Integer,
                                                     BranchNo As Integer, ByVal CategoriesChk As Boolean, _
                                                 ByVal ComCategories As Integer) As DataTable
        Dim MainStore As String
        Dim ShowProductByBranch As String = ","
        Dim dt As DataTable = StoreData.SelectAllBranchStore(BranchNo)
        If dt.Rows.Count > 0 Then
            For I As Integer = 0 To dt.Rows.Count - 1
                ' With several sales stores, the last one's name wins, because each match
                ' overwrites MainStore.
                If dt.Rows(I).Item("SalesStore").ToString = "True" Then
                    MainStore = dt.Rows(I).Item("Store_AName").ToString
                Else
                    ' These stock subqueries match on store and barcode only, without the company
                    ' and branch tests used in SearchAboutItemsByPartOfNo.
                    ShowProductByBranch = ShowProductByBranch & " ISNULL((SELECT P_Current_Qnty FROM MultiStoreQuantity AS MultiStoreQuantity_1 WHERE (StoreNo = " & dt.Rows(I).Item("Store_ID").ToString & ") AND (ProductNo = Products.P_Barcode)), 0) AS '" & dt.Rows(I).Item("Store_AName").ToString.Replace("'", "''") & "',"
                End If
            Next I
        End If
        ' Cuts the trailing comma. With no non-sales store the "," becomes "", and no stock column
        ' is added.
        ShowProductByBranch = ShowProductByBranch.Substring(0, ShowProductByBranch.Length - 1)
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim bSearchCommand As String
        If WithTax = False Then
            ' The main store's quantity is labelled with the store's name, with single quotes
            ' doubled so the name stays inside the quoted alias. The per-store columns follow
            ' right after it.
            bSearchCommand = "SELECT Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                    " As P_ADesc, Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories , Products.P_Current_Qnty AS '" & Replace(MainStore, "'", "''") & "'" & _
                                    ShowProductByBranch & " FROM Products INNER JOIN " & _
                            " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                            " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID INNER JOIN " & _
                            " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID "

        Else
            ' SalePriceType 1 returns P_Price1 with tax, as WithTax False does. Any other value
            ' returns it as stored.
            If SalePriceType = 1 Then
                bSearchCommand = "SELECT  Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc, Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories, Products.P_Current_Qnty AS '" & Replace(MainStore, "'", "''") & "'" & ShowProductByBranch & " FROM Products INNER JOIN " & _
                              " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                              " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID " & _
                              " INNER JOIN " & _
                              " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID"
            Else
                bSearchCommand = "SELECT Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc " & _
                                        " As P_ADesc, Products.P_Price1, Products.P_Price3 * (1 +  Tax.Tax_Value / 100) AS P_Price3,MainCategories.Cat_ADesc As Categories , Products.P_Current_Qnty AS '" & Replace(MainStore, "'", "''") & "'" & ShowProductByBranch & " FROM Products INNER JOIN " & _
                                " Tax ON Products.P_Tax = Tax.Tax_ID INNER JOIN " & _
                                " SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID INNER JOIN " & _
                               " MainCategories ON Products.P_Cat_No  = MainCategories.Cat_ID"
            End If
        End If
        Dim aName() As String
        Dim PCommand As String
        If sItemName <> "" Then
            aName = Split(sItemName, " ")
            If aName.Length > 1 Then
                PCommand = "  WHERE (Products.P_ADesc LIKE N'%' + @ItemWord0 + N'%')"
                scm.Parameters.AddWithValue("@ItemWord0", aName(0))
                For i As Integer = 1 To aName.Length - 1
                    PCommand += " And (Products.P_ADesc LIKE N'%' + @ItemWord" & i & " + N'%')"
                    scm.Parameters.AddWithValue("@ItemWord" & i, aName(i))
                Next
            Else
                PCommand = "  WHERE (Products.P_ADesc LIKE N'%' + @ItemName + N'%')"
            End If
            scm.Parameters.AddWithValue("@ItemName", sItemName)

        End If
        If CategoriesChk Then
            PCommand = PCommand & " AND (Products.P_SubCat_No  = " & ComCategories & ") "
        End If
        If bTypeOfSearchIsFullSearch Then
            If sItemName <> "" Then
                PCommand = PCommand & " OR  (Products.P_Barcode LIKE N'%' + @ItemName + N'%') AND (Products.P_IsActive = 1)"
            Else
                PCommand = PCommand & "  AND (Products.P_IsActive = 1)"
            End If
        Else
            If sItemName <> "" Then
                PCommand = PCommand & " AND ((Products.P_Current_Qnty > 0) OR ( Products.P_Current_Qnty < 0)) OR " & _
                                            " (Products.P_Barcode LIKE N'%' + @ItemName + N'%') AND " & _
                                            " ((Products.P_Current_Qnty > 0) OR (Products.P_Current_Qnty < 0)) AND (Products.P_IsActive = 1)  "
            Else
                PCommand = PCommand & " AND ((Products.P_Current_Qnty > 0) OR ( Products.P_Current_Qnty < 0)) " + _
                                      " AND " & _
                                            " ((Products.P_Current_Qnty > 0) OR (Products.P_Current_Qnty < 0)) AND (Products.P_IsActive = 1)  "
            End If
        End If
        ' No company or branch test and no ORDER BY are added, so rows come from every company and
        ' branch, in server order.
        bSearchCommand = bSearchCommand + PCommand
        scm.CommandText = bSearchCommand
        scm.Connection = oSqlConnection
        oSqlDataAdapter.SelectCommand = scm
        Dim dsAboutItem As New DataTable
        ' There is no Try, so errors reach the caller.
        oSqlDataAdapter.Fill(dsAboutItem)
        Return dsAboutItem
    End Function
    ''' <summary>
    ''' Searches name, barcode or notes and labels the quantity column with the branch's sales store
    ''' name. No company or branch filter is applied.
    ''' </summary>
    Public Shared Function SearchAboutItemsByPartOfNoForMainStore(ByVal sItemName As String,
                                                      ByVal bTypeOfSearchIsFullSearch As Boolean,
                                                      ByVal WithTax As Boolean,
                                                      ByVal SalePriceType As Integer,
                                                      BranchNo As Integer, Note As String) As DataTable
        Dim MainStore As String
        Dim dt As DataTable = StoreData.SelectAllBranchStore(BranchNo)
        If dt.Rows.Count > 0 Then
            For I As Integer = 0 To dt.Rows.Count - 1
                ' Only the sales store's name is taken from the store list, and the last one wins
                ' when several are flagged.
                If dt.Rows(I).Item("SalesStore").ToString = "True" Then
                    MainStore = dt.Rows(I).Item("Store_AName").ToString
                Else
                End If
            Next I
        End If
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim bSearchCommand As String
        If WithTax = False Then
            ' Only barcode, name, price 1 and quantity come back, and the quantity column is
            ' labelled with the sales store's name.
            bSearchCommand = "SELECT Products.P_Barcode, Products.P_ADesc, Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, Products.P_Current_Qnty AS '" & Replace(MainStore, "'", "''") & "'" & _
                                    " FROM Products INNER JOIN " & _
                            " Tax ON Products.P_Tax = Tax.Tax_ID"
        Else
            If SalePriceType = 1 Then
                bSearchCommand = "SELECT Products.P_Barcode, Products.P_ADesc, Products.P_Price1 * (1 +  Tax.Tax_Value / 100) AS P_Price1, Products.P_Current_Qnty AS '" & Replace(MainStore, "'", "''") & "'" & _
                               " FROM Products INNER JOIN " & _
                              " Tax ON Products.P_Tax = Tax.Tax_ID"
            Else
                bSearchCommand = "SELECT Products.P_Barcode, Products.P_ADesc, Products.P_Price1 , Products.P_Current_Qnty AS '" & Replace(MainStore, "'", "''") & "'" & _
                                " FROM Products INNER JOIN " & _
                                 " Tax ON Products.P_Tax = Tax.Tax_ID"
            End If
        End If
        If bTypeOfSearchIsFullSearch Then
            ' Notes are matched through @Note, separately from @ItemName. With Note "", the notes
            ' test matches every product whose notes are not NULL, so a full search then returns
            ' nearly every active product that has notes.
            bSearchCommand = bSearchCommand & " WHERE     (Products.P_ADesc LIKE N'%' + @ItemName + N'%') OR " & _
                                              " (Products.P_Barcode LIKE N'%' + @ItemName + N'%') OR " & _
                                              " (Products.P_Notes LIKE N'%' + @Note + N'%') AND (Products.P_IsActive = 1)"
        Else
            ' The inner parentheses group barcode and notes. Inside them AND binds tighter than
            ' OR, so the notes match needs stock and the barcode match does not, and the whole
            ' group needs the product to be active. The name alternative needs stock but not the
            ' active flag.
            bSearchCommand = bSearchCommand & " WHERE     ((Products.P_ADesc LIKE N'%' + @ItemName + N'%') AND (Products.P_Current_Qnty > 0 OR Products.P_Current_Qnty < 0)) OR " & _
                                              " ((Products.P_Barcode LIKE N'%' + @ItemName + N'%') " & _
                                              " OR  (Products.P_Notes LIKE N'%' + @Note + N'%') AND " & _
                                              " (Products.P_Current_Qnty > 0 OR Products.P_Current_Qnty < 0)) AND (Products.P_IsActive = 1)  "
        End If
        scm.CommandText = bSearchCommand
        ' A Nothing text or note is sent as "", and LIKE with only the two % signs then matches
        ' any non-NULL value.
        scm.Parameters.AddWithValue("@ItemName", If(sItemName, ""))
        scm.Parameters.AddWithValue("@Note", If(Note, ""))
        scm.Connection = oSqlConnection
        oSqlDataAdapter.SelectCommand = scm
        Dim dsAboutItem As New DataTable
        ' There is no Try, so errors reach the caller.
        oSqlDataAdapter.Fill(dsAboutItem)
        Return dsAboutItem
    End Function
    ''' <summary>
    ''' With ActiveOfferPrice, Price_ID 1 is left out of the price types.
    ''' </summary>
    Public Shared Function GetPriceType(ByVal ActiveOfferPrice As Boolean) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            If ActiveOfferPrice = False Then
                oSqlCommand.CommandText = " SELECT     Price_ID, PriceDecAr, PriceDecEn " & _
                                    " FROM         PriceType  "
            Else
                oSqlCommand.CommandText = " SELECT     Price_ID, PriceDecAr, PriceDecEn " & _
                                    " FROM         PriceType WHERE Price_ID > 1  "
            End If
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Errors are swallowed and leave the table empty.
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Non-sales stores of a branch, ordered by Store_ID.
    ''' </summary>
    Public Shared Function SelectAllStores(ByVal BranchNo As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Only the two names are returned, without Store_ID, although the rows are ordered by
            ' it.
            oSqlCommand.CommandText = " Select Store_AName,Store_EName FROM Stores WHERE SalesStore = 0 And BranchNo = @BranchNo ORDER By Store_ID "
            oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        Return dtSelectData
    End Function

    Public Shared Function GetBranches() As DataTable
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dtSelectData As New DataTable
        Try
            scm = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            scm.Connection = oSqlConnection
            ' Every column of every BranchesCS row. Errors are swallowed and return an empty
            ' table.
            scm.CommandText = "Select * FROM BranchesCS"
            oSqlDataAdapter.SelectCommand = scm
            oSqlDataAdapter.Fill(dtSelectData)

        Catch
        Finally
            oSqlDataAdapter.Dispose()
            scm.Dispose()
            oSqlConnection.Dispose()

        End Try
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Point_ID of the first Points_Informations row for the company and branch. A query error
    ''' returns 0, after the Finally block has run. An empty result throws at Rows(0).
    ''' </summary>
    Public Shared Function GetPosNo(ByVal CompID As Integer, BranchID As Integer) As Integer
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dtSelectData As New DataTable
        Try
            scm = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            scm.Connection = oSqlConnection
            ' There is no ORDER BY, so with several points for the company and branch, the server
            ' decides which row comes first.
            scm.CommandText = "Select * FROM Points_Informations  Where CompID=@CompID " & _
                " and BranchID=@BranchID "
            scm.Parameters.AddWithValue("@CompID", CompID)
            scm.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = scm
            oSqlDataAdapter.Fill(dtSelectData)
        Catch
            Return 0
        Finally
            oSqlDataAdapter.Dispose()
            scm.Dispose()
            oSqlConnection.Dispose()
        End Try
        ' Point_ID goes through ToString and is converted back to the Integer return type.
        Return dtSelectData.Rows(0).Item("Point_ID").ToString

    End Function

    ''' <summary>
    ''' Sets ScreenStatus to 1 for the screen and returns 1, or 0 on any error. ScreenNo is an
    ''' Integer, so only digits are concatenated.
    ''' </summary>
    Public Shared Function UpdateScreenTransaction(ScreenNo As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.Text
        oSqlCommand.CommandText = "UPDATE ScreensTransactions Set ScreenStatus = 1" + " WHERE ScreenNo = " & ScreenNo
        Try
            oSqlConnection.Open()
            ' The row count from ExecuteNonQuery is ignored, so 1 comes back even when no row has
            ' that ScreenNo.
            oSqlCommand.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            ' The connection is closed on both the success return and the error return.
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Sets ScreenStatus back to 0. Returns 1 on success and 0 on error.
    ''' </summary>
    Public Shared Function ChangeScreenTransaction(ScreenNo As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.Text
        oSqlCommand.CommandText = "UPDATE ScreensTransactions Set ScreenStatus = 0" + " WHERE ScreenNo = " & ScreenNo
        Try
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
            ' As in UpdateScreenTransaction, 1 only means the statement ran, not that a row
            ' matched.
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If oSqlConnection.State = ConnectionState.Open Then
                oSqlConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' TransactionType of the first row for the screen, or 0 on error. An empty result throws at
    ''' Rows(0).
    ''' </summary>
    Public Shared Function GetScreenTransactions(ScreenNo As Integer) As Integer
        Dim scm As New SqlCommand
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dtSelectData As New DataTable
        Try
            scm = New SqlCommand
            oSqlDataAdapter = New SqlDataAdapter
            scm.Connection = oSqlConnection
            ' ScreenNo is an Integer, so only digits are concatenated into the text.
            scm.CommandText = "Select * FROM ScreensTransactions WHERE ScreenNo = " & ScreenNo
            oSqlDataAdapter.SelectCommand = scm
            oSqlDataAdapter.Fill(dtSelectData)
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return 0
        Finally
            oSqlDataAdapter.Dispose()
            scm.Dispose()
            oSqlConnection.Dispose()
        End Try
        ' With several rows for the screen, the first returned row decides. The ToString text is
        ' converted to Integer, so a non-numeric TransactionType throws here.
        Return dtSelectData.Rows(0).Item("TransactionType").ToString
    End Function
    ''' <summary>
    ''' Server connection details of the branch's admin point for its sales store. One row per sales
    ''' store, ordered by Store_ID.
    ''' </summary>
    Public Shared Function SelectAllBranchsStores(ByVal BranchNo As Integer, CompID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Points_Informations is joined on the branch's AdmainPoint, so only the admin point's
            ' instance name, database name and password come back. @BranchNo is compared with
            ' Points_Informations.BranchID, while the join itself uses BranchNo.
            oSqlCommand.CommandText = "Select  dbo.Branchs.BranchNameAr, dbo.Branchs.BranchNameEn, dbo.Points_Informations.InstanceName, dbo.Points_Informations.DataBaseName, " & _
                "   dbo.Points_Informations.Password, dbo.Points_Informations.CompID, dbo.Points_Informations.BranchID " & _
                                        " From dbo.Stores INNER Join " & _
                                        "   dbo.Branchs On dbo.Stores.BranchNo = dbo.Branchs.BranchNo And dbo.Branchs.CompID = dbo.Stores.CompID INNER Join " & _
                                        "      dbo.Points_Informations On dbo.Branchs.BranchNo = dbo.Points_Informations.BranchNo And dbo.Branchs.CompID = dbo.Points_Informations.CompID And " & _
                                        "       dbo.Branchs.AdmainPoint = dbo.Points_Informations.Point_ID " & _
                                           " WHERE(dbo.Stores.SalesStore = 1) And (dbo.Points_Informations.CompID = @CompID) " & _
                                            " And (dbo.Points_Informations.BranchID =@BranchNo)   " & _
                                            " ORDER BY dbo.Stores.Store_ID "
            oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        ' Errors are swallowed and return the table as filled so far.
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Turns saved invoice lines back into the column set of a sale line. Here Tax_Per and
    ''' Discount_Per are fractions. Example: sell price 10, tax 0.15 and discount 0.1 give a
    ''' UnitPriceWithTDS of 10 * 1.15 * 0.9 = 10.35, and 3 units give a TotalPrice of 31.05. Service
    ''' is reported as ServicesV but not added to the totals. The hold, print, combo and offer
    ''' columns are constants.
    ''' </summary>
    Public Shared Function GetSlaveDataByInvNo(InvoiceNo, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim scm As New SqlCommand
            Dim oSqlDataAdapter As New SqlDataAdapter
            scm.Connection = oSqlConnection
            ' The join to Products is on barcode, company and branch, so a line whose barcode no
            ' longer exists there is dropped. IndexRow is returned but the query has no ORDER BY,
            ' so callers that need line order must sort by it. EBT comes back as 0 when NULL.
            scm.CommandText = "SELECT   'False' as IsReplP1P2,OfferQty,OfferPrice,'' as P2 ,0 as isFamilyCombo " & _
                " , 0  as ComboQty ," & _
                " Sub_Cat_ID AS G_ID ," & _
                " service_per * sell_price as ServicesV ,    Service_Per as Services ," & _
                "item_barcode  as P_ID ,   " & _
                " Discount_Per as Discount , 1 as Price_Type, item_cost as P_Cost , " & _
                "   Unit_Price as Unit_No ,  " & _
                "0 as NumberOfPrint ,0 as OldHoldNumber  , 0 as QtyInHold , ptoducts_desc  as ItemName,  " & _
                "  sell_price as SalePrice  ,  sell_price  * (1 + tax_per ) * (1 - discount_per) as UnitPriceWithTDS ,    " & _
                " Qty as Quantity ,( Qty *   sell_price  * (1 + tax_per ) * (1 - discount_per) )  as TotalPrice  , " & _
                "IndexRow , Tax_Per as TaxV , Tax_Per  as Tax , Discount_Per * sell_price as DiscountV   ," & _
                "item_barcode as Barcode ,isnull(Products.EBT,0)as EBT , Products.P_Current_Qnty   FROM SlaveInv inner join Products on SlaveInv.Item_Barcode= Products.P_Barcode   " & _
                " and SlaveInv.CompID = Products.CompID and SlaveInv.BranchNo = Products.BranchID   " & _
                " WHERE(SlaveInv.Inv_No = @InvoiceNo)   " & _
                " and SlaveInv.CompID=@CompID " & _
                     "  and SlaveInv.BranchNo=@BranchID "
            scm.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            scm.Parameters.AddWithValue("@CompID", CompID)
            scm.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = scm
            oSqlDataAdapter.Fill(dtSelectData)
            scm.Dispose()
            oSqlDataAdapter.Dispose()
        Catch ex As Exception
        End Try
        ' Errors are swallowed and give an empty table.
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Invoice header row for a number, company and branch. Empty on error or when not found.
    ''' </summary>
    Public Shared Function GetInvoiceDataByInvNo(ByVal InvoiceNo As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim scm As New SqlCommand
            Dim oSqlDataAdapter As New SqlDataAdapter
            scm.Connection = oSqlConnection
            ' The branch argument is compared with the Branch_No column of MasterInvoice.
            scm.CommandText = "SELECT * FROM MasterInvoice   " & _
                " WHERE(Invoice_No = @InvoiceNo)" + _
                " and CompID=@CompID " + _
                     " and Branch_No=@BranchID  "
            scm.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            scm.Parameters.AddWithValue("@CompID", CompID)
            scm.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = scm
            oSqlDataAdapter.Fill(dtSelectData)
            scm.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Alternatives of a barcode are the products whose P_ID is listed as BarcodAlter for that
    ''' barcode in ProdactAlter, in the same company and branch. At most 100 are returned.
    ''' </summary>
    Public Function dtGetItemsOfAlter(Barcod, CompID, BranchID) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        If dtReturnData IsNot Nothing Then dtReturnData.Clear()
        Try
            oSqlCommand = New SqlCommand()
            oSqlDataAdapter = New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            ' Same price rule and column set as dtGetItemsOfGroup: SaleProduct is price 1 with tax
            ' and discount, without service. The subquery and the outer query both filter by
            ' company and branch.
            Dim sSerchCommand As String = "SELECT Top(100)    Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No,  " & _
         " ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) AS SaleProduct, Products.P_Price2, Products.P_Price3, " & _
         " Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Notes, Products.P_Start_Qty, " & _
         " Products.P_Cost, Products.P_Points, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " & _
         " Tax.Tax_Value*0.01 AS P_Tax ,Products.P_Price1, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost, " & _
           " Products.HeightCost, Products.DisplayScreenImage  FROM         Products INNER JOIN                    " & _
                " Tax ON Products.P_Tax = Tax.Tax_ID   WHERE" & _
                " (Products.P_ID in (select BarcodAlter from ProdactAlter where P_Barcode = @Barcod and CompID=@CompID " & Environment.NewLine & _
                                          " and BranchID=@BranchID " & Environment.NewLine & _
                                          " ) ) " & _
                                          " and CompID=@CompID " & Environment.NewLine & _
                                         "  and BranchID=@BranchID "

            ' Active alternatives come first. RIGHT('0000' + P_Notes, 4) left-pads the notes so
            ' numbers up to four digits sort numerically: '7' becomes '0007' and sorts before
            ' '12', which becomes '0012'. Longer notes are compared on their last four characters
            ' only.
            sSerchCommand = sSerchCommand & " ORDER BY Products.P_IsActive DESC, RIGHT ('0000' + Products.P_Notes , 4)"
            oSqlCommand.CommandText = sSerchCommand
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlCommand.Parameters.AddWithValue("@Barcod ", Barcod)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill adds rows to the cleared shared table.
            oSqlDataAdapter.Fill(dtReturnData)
            oSqlDataAdapter.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Dispose()
        Catch
        End Try
        Return dtReturnData
    End Function
    ''' <summary>
    ''' Maps an additional barcode to its main barcode and returns that product. Only the first
    ''' mapping is used when several exist. With no mapping it returns an empty table, which is the
    ''' caller's signal to look up the barcode itself.
    ''' </summary>
    Public Shared Function TestAdditionalCode(ByVal Barcode As String,
                                                      ByVal bIsItemPerHour As Boolean, CompID As Integer, BranchID As Integer) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dt As New DataTable
        Dim dt2 As New DataTable
        Try
            Dim scm As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            scm.Connection = oSqlConnection
            ' Only main_barcode is read here. The product details come from the second query.
            scm.CommandText = "select main_barcode from Additional_Barcode where additional_barcode = @additional_barcode" & _
                                           " and CompID=@CompID " &
                                          " and BranchID=@BranchID "
            scm.Parameters.AddWithValue("@CompID", CompID)
            scm.Parameters.AddWithValue("@BranchID", BranchID)
            ' A Nothing barcode is sent as "", because AddWithValue with Nothing leaves the
            ' parameter without a value.
            scm.Parameters.AddWithValue("@additional_barcode", If(Barcode, ""))
            oSqlDataAdapter.SelectCommand = scm
            ' Fill opens and closes the connection, and the second Fill below opens it again.
            oSqlDataAdapter.Fill(dt2)
            oSqlDataAdapter.Dispose()
            scm.Dispose()
            If dt2.Rows.Count > 0 Then
                ' The barcode is rebound to the first mapping's main barcode. ToString turns a
                ' DBNull main_barcode into "", which then matches only products with an empty
                ' barcode.
                Barcode = dt2.Rows(0).Item(0).ToString
                Dim oSqlCommand As New SqlCommand()
                Dim oSqlDataAdapter2 As New SqlDataAdapter()
                oSqlCommand.Connection = oSqlConnection
                ' Same columns as the main query in dtGetItemByBarcodeForReader except EBT and
                ' RequestID. A column added there must be added here too if both paths are to
                ' return the same shape.
                oSqlCommand.CommandText = "SELECT     " & _
                                            " Products.P_ID, " & _
                                            "Products.P_SubCat_No, " & _
                                            "Products.P_Barcode, " & _
                                            "Products.p_SrlNo, " & _
                                            "Products.P_ADesc, " & _
                                            "Products.P_Unit_No, " & _
                                            "Products.P_Cat_No, " & _
                                            "Products.P_Store_No, " & _
                                            "Products.P_Price1, " & _
                                            "Products.P_Price2, " & _
                                            "Products.P_Price3, " & _
                                            "Products.P_Services, " & _
                                            "Products.P_Discount, " & _
                                            "Products.P_Current_Qnty," & _
                                            "Products.P_Min_Qnty, " & _
                                            "Products.P_Max_Qnty, " & _
                                            "Products.P_Start_Qty, " & _
                                            "Products.P_Notes, " & _
                                            "Products.P_Cost, " & _
                                            "Products.P_Points, " & _
                                            "Products.P_Image, " & _
                                            "Products.P_EDesc, " & _
                                            "((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct" & _
                                            ",Products.P_IsActive, " & Environment.NewLine & _
                                            "Products.P_IsVisible, " & Environment.NewLine & _
                                            "Products.P_ImagePath, " & Environment.NewLine & _
                                            "Products.Product_Quantity, " & Environment.NewLine & _
                                            "Tax.Tax_Value*0.01 as P_Tax ,Products.lastcost" & _
                                            " , Products.IsScale," & Environment.NewLine & _
                                            "Tax.Tax_Value,Products.P_Discount,Products.P_Services " & _
                                            " FROM Products INNER JOIN " & Environment.NewLine & _
                                            "Tax ON Products.P_Tax = Tax.Tax_ID" & _
                                            " WHERE     (Products.P_Barcode = @P_Barcode) and Products.CompID=@CompID " & Environment.NewLine & _
                                          "  and Products.BranchID=@BranchID "
                ' Same active rule as the reader lookup: only items priced per hour skip the
                ' active test.
                If Not bIsItemPerHour Then
                    oSqlCommand.CommandText = oSqlCommand.CommandText & " AND (Products.P_IsActive = 1) "
                End If
                oSqlCommand.Parameters.AddWithValue("@P_Barcode", Barcode)
                oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
                oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
                oSqlDataAdapter2.SelectCommand = oSqlCommand
                oSqlDataAdapter2.Fill(dt)
                oSqlDataAdapter2.Dispose()
                oSqlCommand.Dispose()
            End If

        Catch
        End Try
        ' Disposed after the Try, so this runs on every path, including a swallowed error.
        oSqlConnection.Dispose()


        ' Empty on no mapping, on a mapping whose product the filters left out, and on any error.
        ' Callers cannot tell these cases apart.
        Return dt
    End Function
    ''' <summary>
    ''' Sends local sales and held orders that are newer than the server's last transfer for this
    ''' outlet and branch. It returns 2 when the server connection cannot be opened and 0 when
    ''' reading or sending fails. It returns 1 otherwise, including when an error escapes to the
    ''' outer Catch.
    ''' </summary>
    Public Shared Function TransInvoiceToServer(ByVal outletID As String, ByVal BranchID As String, ByVal _ConstrServer As String, ByVal CompID As Short, LocalBranchID As Short)

        Dim InFileName = Directory.GetCurrentDirectory & "\LastInv.txt"
        Dim oSqlConnection As New SqlConnection(ConStr)
        ' The server connection uses the connection string passed in, not the shared ConStrServer.
        Dim oSqlConnectionServer As New SqlConnection(_ConstrServer)
        Dim oSqlConnectionLocal As New SqlConnection()
        Dim dt As New DataTable

        Try
            Dim oSqlDataAdapter As New SqlDataAdapter()
            Dim oSqlCommand As New SqlCommand()
            ' Stays 0 when the server has no history. In that case the held-order part of the
            ' query is never built, so no shift is applied.
            Dim MaxSalesID As Integer
            Try
                If oSqlConnectionServer.State = ConnectionState.Closed Then
                    ' Opening the server first lets an unreachable server return 2 before any
                    ' local work is done.
                    oSqlConnectionServer.Open()
                End If
            Catch ex As Exception
                Return 2
            End Try
            If oSqlConnection.State = ConnectionState.Closed Then
                ' The local connection is opened explicitly because ExecuteScalar below needs an
                ' open connection, unlike Fill.
                oSqlConnection.Open()
            End If

            oSqlCommand.Connection = oSqlConnectionServer
            ' Finds the newest trans_date/trans_time already on the server for this outlet and
            ' branch. TOP 1 with ORDER BY trans_date + trans_time DESC takes the latest pair, and
            ' that pair becomes the cutoff for the local query.
            oSqlCommand.CommandText = " Select   top 1  max(cast(Replace(trans_time,':','' )as int)) as a1,
                    max(trans_time) As MaxTransTime, trans_date As MaxTransDate
                    From Test_SalesView
                    Where Outlet_ID =@Outlet_ID and branch_id=@BranchNote
                    group by trans_date , trans_time
                    ORDER BY trans_date + trans_time   DESC   "
            ' The cutoff query filters by outletID and BranchID, so each outlet and branch pair
            ' has its own cutoff on the server.
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", outletID)
            oSqlCommand.Parameters.AddWithValue("@BranchNote", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' Fill on the already open server connection leaves it open, so AddNew_Test_SalesView
            ' can use it later in this call.
            oSqlDataAdapter.Fill(dt)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
            Dim CheackLastTrans As String = Nothing
            ' TOP 1 leaves at most one row. No row means the server holds nothing yet for this
            ' outlet and branch.
            If dt.Rows.Count > 0 Then
                ' Both halves of the UNION cast their columns to the same types so the combined
                ' table has one type per column. The table is later passed to SP_TransFromMass as
                ' a table-valued parameter, which matches columns by position, so the column order
                ' here must stay as it is.
                CheackLastTrans = " SELECT * FROM ( SELECT   CAST(id AS bigint) AS id,
        Outlet_ID   AS Outlet_ID,
         branch_id   AS branch_id,
        trans_date,
        trans_time,
        CAST(receipt_number AS int) AS receipt_number,
        CAST(item_code AS NVARCHAR(50)) AS item_code,
        CAST(Barcode AS NVARCHAR(50)) AS Barcode,
        item_description,
        CAST(quantity AS float) AS quantity,
        CAST(unit_price AS float) AS unit_price,
        CAST(Total_Amount AS float) AS Total_Amount,
        CAST(Tax AS float) AS Tax,
        CAST(beneficiary_id AS NVARCHAR(50)) AS beneficiary_id,
        CAST(payment_method AS NVARCHAR(50)) AS payment_method,
        Packaging,
        Discount from Test_Sales_View where CONVERT(DATETIME, (trans_date + ' ' + trans_time),102)> CONVERT(DATETIME, (@MaxTransDate + ' ' + @MaxTransTime),102)
  "
                ' MaxSalesID is the highest sales id after the cutoff, or 0 when there is none. It
                ' runs on the local connection because Test_Sales_View is local.
                Using cmd As New SqlCommand("SELECT ISNULL(MAX(ID), 0) FROM Test_Sales_View WHERE CONVERT(DATETIME, (trans_date + ' ' + trans_time),102)> CONVERT(DATETIME, (@MaxTransDate + ' ' + @MaxTransTime),102) ", oSqlConnection)
                    ' The cutoff date and time go back exactly as the server returned them, so the
                    ' local CONVERT with style 102 must be able to parse them.
                    cmd.Parameters.AddWithValue("@MaxTransDate", dt.Rows(0).Item("MaxTransDate"))
                    cmd.Parameters.AddWithValue("@MaxTransTime", dt.Rows(0).Item("MaxTransTime"))
                    ' ExecuteScalar returns the single ISNULL value, so the conversion never sees
                    ' DBNull.
                    MaxSalesID = Convert.ToInt32(cmd.ExecuteScalar())
                End Using

                ' Held-order ids are shifted up by MaxSalesID so they do not repeat the sales ids
                ' in the same batch. Example: MaxSalesID 120 turns hold id 5 into 125. Style 102
                ' in CONVERT is the ANSI yyyy.mm.dd format, so the stored dates must be in that
                ' form.
                CheackLastTrans = CheackLastTrans + " Union ALL  
                           SELECT  
(id +  @MaxSalesID ) AS id,
        Outlet_ID  AS Outlet_ID,
         branch_id   AS branch_id,
        trans_date,
        trans_time,
        CAST(receipt_number AS NVARCHAR(50)) AS receipt_number,
        CAST(item_code AS NVARCHAR(50)) AS item_code,
        CAST(Barcode AS NVARCHAR(50)) AS Barcode,
        item_description,
        CAST(quantity AS float) AS quantity,
        CAST(unit_price AS float) AS unit_price,
        CAST(Total_Amount AS float) AS Total_Amount,
        CAST(Tax AS float) AS Tax,
        CAST(beneficiary_id AS NVARCHAR(50)) AS beneficiary_id,
        CAST(payment_method AS NVARCHAR(50)) AS payment_method,
        Packaging,
        Discount from Test_Hold_View where  CONVERT(DATETIME, (trans_date + ' ' + trans_time),102)>  CONVERT(DATETIME, (@MaxTransDate + ' ' + @MaxTransTime),102) ) tt ORDER BY trans_date,trans_time  "
            Else
                ' With no history on the server, the whole local view from the last four months is
                ' sent instead of an incremental batch.
                CheackLastTrans = "select  * FROM Test_Sales_View  WHERE " & _
                "   convert(date,trans_date ,102) > DATEADD(month, -4,convert(date, getdate(),102))  ORDER BY trans_date,trans_time  "
            End If

            Dim dt1 As New DataTable

            Try
                Dim scm As New SqlCommand()
                Dim oSqlDataAdapter2 As New SqlDataAdapter()
                ' The command created for the server query is reused here on the local connection.
                ' It still carries @Outlet_ID and @BranchNote, and this text does not reference
                ' them.
                oSqlCommand.Connection = oSqlConnection
                oSqlCommand.CommandText = CheackLastTrans
                If dt.Rows.Count > 0 Then
                    ' Only the incremental query uses these three parameters. The four-month query
                    ' needs none of them.
                    oSqlCommand.Parameters.AddWithValue("@MaxSalesID", MaxSalesID)
                    oSqlCommand.Parameters.AddWithValue("@MaxTransDate", dt.Rows(0).Item("MaxTransDate"))
                    oSqlCommand.Parameters.AddWithValue("@MaxTransTime", dt.Rows(0).Item("MaxTransTime"))
                End If

                oSqlDataAdapter.SelectCommand = oSqlCommand
                ' CommandTimeout is in seconds. 3000000 seconds is roughly 34 days, so in practice
                ' the fill waits for the query to finish.
                oSqlCommand.CommandTimeout = 3000000
                ' This Fill uses the open local connection and leaves it open, and the Finally
                ' block disposes it.
                oSqlDataAdapter.Fill(dt1)
                oSqlCommand.Dispose()
                oSqlDataAdapter.Dispose()
                ' A non-empty batch goes out in one stored-procedure call through
                ' AddNew_Test_SalesView, as a table-valued parameter.
                If dt1.Rows.Count > 0 Then

                    Dim oSqlCommand1 As New SqlCommand()
                    Dim oSqlDataAdapter1 As New SqlDataAdapter()
                    ' The outlet and branch sent with the batch come from the first row of the
                    ' data, not from the outletID and BranchID arguments.
                    If AddNew_Test_SalesView(oSqlConnectionServer, dt1.Rows(0).Item("Outlet_ID"), dt1.Rows(0).Item("branch_id").ToString, dt1) = True Then
                        ' After a successful send, the last row's trans_date, which is the latest
                        ' because of the ORDER BY, is recorded as the transfer mark for this
                        ' company and branch.
                        Dim Result As Boolean = POSDataAccess.PointOfSalesData.UpdatePoints_SearchItems(1, dt1.Rows(dt1.Rows.Count - 1).Item("trans_date"), CompID, LocalBranchID, 3)
                    End If
                Else

                    ' When there is nothing new to send, the current time is recorded as the
                    ' transfer mark.
                    Dim Result As Boolean = POSDataAccess.PointOfSalesData.UpdatePoints_SearchItems(1, DateTime.Now.ToString, CompID, LocalBranchID, 3)
                End If

            Catch ex As Exception

                ' A failure while reading or sending returns 0, and the outer Finally still
                ' disposes both connections.
                Return 0
            End Try

        Catch ex As Exception
        Finally
            ' Both connections are disposed on every return path, including the early return of 2.
            oSqlConnection.Dispose()
            oSqlConnectionServer.Dispose()
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Same flow as TransInvoiceToServer, but only held orders are selected and no id shift is
    ''' applied. The cutoff is still read from the server's sales view.
    ''' </summary>
    Public Shared Function TransHoldToServer(ByVal outletID As String, ByVal BranchID As String, ByVal _ConstrServer As String, ByVal CompID As Short, LocalBranchID As Short)

        Dim InFileName = Directory.GetCurrentDirectory & "\LastInv.txt"
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlConnectionServer As New SqlConnection(_ConstrServer)
        Dim oSqlConnectionLocal As New SqlConnection()
        Dim dt As New DataTable

        Try
            Dim oSqlDataAdapter As New SqlDataAdapter()
            Dim oSqlCommand As New SqlCommand()

            Try
                If oSqlConnectionServer.State = ConnectionState.Closed Then
                    oSqlConnectionServer.Open()
                End If
            Catch ex As Exception
                Return 2
            End Try
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If

            ' The cutoff is read from the server's sales view, not from any held-order table, so
            ' held orders older than the latest transferred sale are not selected.
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.CommandText = " Select   top 1  max(cast(Replace(trans_time,':','' )as int)) as a1,
                    max(trans_time) As MaxTransTime, trans_date As MaxTransDate
                    From Test_SalesView
                    Where Outlet_ID =@Outlet_ID and branch_id=@BranchNote
                    group by trans_date , trans_time
                    ORDER BY trans_date + trans_time   DESC   "
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", outletID)
            oSqlCommand.Parameters.AddWithValue("@BranchNote", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dt)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
            Dim CheackLastTrans As String = Nothing
            If dt.Rows.Count > 0 Then
                ' Held orders after the server's latest sales timestamp. The style 102 date format
                ' rule from the sales transfer applies here too.
                CheackLastTrans = " SELECT  * from Test_Hold_View where  CONVERT(DATETIME, (trans_date + ' ' + trans_time),102)>  CONVERT(DATETIME, (@MaxTransDate + ' ' + @MaxTransTime),102) ORDER BY trans_date,trans_time  "
            Else
                CheackLastTrans = "select  * FROM Test_Hold_View  WHERE " & _
                "   convert(date,trans_date ,102) > DATEADD(month, -4,convert(date, getdate(),102))  ORDER BY trans_date,trans_time  "

            End If
            Dim dt1 As New DataTable
            Try
                Dim scm As New SqlCommand()
                Dim oSqlDataAdapter2 As New SqlDataAdapter()
                oSqlCommand.Connection = oSqlConnection
                oSqlCommand.CommandText = CheackLastTrans
                If dt.Rows.Count > 0 Then
                    oSqlCommand.Parameters.AddWithValue("@MaxTransDate", dt.Rows(0).Item("MaxTransDate"))
                    oSqlCommand.Parameters.AddWithValue("@MaxTransTime", dt.Rows(0).Item("MaxTransTime"))
                End If

                oSqlDataAdapter.SelectCommand = oSqlCommand
                oSqlCommand.CommandTimeout = 3000000
                oSqlDataAdapter.Fill(dt1)
                oSqlCommand.Dispose()
                oSqlDataAdapter.Dispose()
                If dt1.Rows.Count > 0 Then

                    Dim oSqlCommand1 As New SqlCommand()
                    Dim oSqlDataAdapter1 As New SqlDataAdapter()
                    If AddNew_Test_SalesView(oSqlConnectionServer, dt1.Rows(0).Item("Outlet_ID"), dt1.Rows(0).Item("branch_id").ToString, dt1) = True Then
                        Dim Result As Boolean = POSDataAccess.PointOfSalesData.UpdatePoints_SearchItems(1, dt1.Rows(dt1.Rows.Count - 1).Item("trans_date"), CompID, LocalBranchID, 3)
                    End If
                Else

                    Dim Result As Boolean = POSDataAccess.PointOfSalesData.UpdatePoints_SearchItems(1, DateTime.Now.ToString, CompID, LocalBranchID, 3)
                End If

            Catch ex As Exception
                Return 0
            End Try

        Catch ex As Exception
        Finally
            oSqlConnection.Dispose()
            oSqlConnectionServer.Dispose()
        End Try
        Return 1
    End Function
    ''' <summary>
    ''' Builds a five-field, semicolon-separated result. Field 0 is replaced with the encrypted
    ''' server name from CSS.txt. Field 4 is rebuilt as an encrypted FTP URL from that server and
    ''' the port in field 1. The result is returned only if a TCP connection to that host and port
    ''' succeeds.
    ''' </summary>
    Public Shared Function MyInfo() As String
        ' Fields 1, 2 and 3 of this literal pass through to the result unchanged. Fields 0 and 4
        ' are rebuilt from CSS.txt below.
        Dim result As String = "pyVrP8PGMrm+kQ0EpmUAXA ==" & ";" & "8Pzp85ul2KI=" & ";" & "02ZLGxOCsFI=" & ";" & "l57skXDp0VPhfBPhiKpuhw==" & ";" & "Oou9guQ9pU3Rc2VYPy3MZ+E/Js8+e/lKf5Ey4sr615U="
        Dim arrayValues As String()
        ' The socket serves only as a reachability test. Nothing is sent over it, and Finally
        ' closes it on every path.
        Dim tcp As New Net.Sockets.TcpClient
        Try

            arrayValues = result.Split(";")

            ' A missing CSS.txt throws here, which sends control to the fallback that uses
            ' CSS2.txt.
            Dim sr As New StreamReader(Directory.GetCurrentDirectory() & "\CSS.txt")
            Dim css As String = sr.ReadLine()

            sr.Close()
            Dim arrStrCss As String()
            ' The first line of CSS.txt is decrypted before it is split, so the file holds that
            ' text in encrypted form.
            arrStrCss = Decrypt(css).Split(";")
            ' Only the first ;-separated entry of the decrypted CSS.txt line is used. Its "Data
            ' Source=" prefix is removed, leaving just the server part.
            arrStrCss(0) = arrStrCss(0).Replace("Data Source=", "")
            arrayValues(0) = Encrypt(arrStrCss(0))
            arrayValues(4) = Encrypt("ftp://" & arrStrCss(0) & ":" & Decrypt(arrayValues(1)) & "/")

            ' Decrypt(field 1) must parse as an integer port, or CInt throws and the fallback
            ' below runs.
            tcp.Connect(Decrypt(arrayValues(0)), CInt(Decrypt(arrayValues(1))))
            ' The fields are joined back together only after the connection has succeeded.
            result = arrayValues(0) & ";" & arrayValues(1) & ";" & arrayValues(2) & ";" & arrayValues(3) & ";" & arrayValues(4)
        Catch ex As Exception
            ' The fallback repeats the same steps with CSS2.txt and another literal field 0. If
            ' that connection also fails, the result is "".
            result = "aWUxl8SBGWskrCbJWcZc3w ==" & ";" & "8Pzp85ul2KI=" & ";" & "02ZLGxOCsFI=" & ";" & "l57skXDp0VPhfBPhiKpuhw==" & ";" & "Oou9guQ9pU3Rc2VYPy3MZ+E/Js8+e/lKf5Ey4sr615U="
            ' Fields 1 to 4 of the fallback literal equal those of the first literal. Only field 0
            ' differs, and it is rebuilt from CSS2.txt.
            arrayValues = result.Split(";")

            ' If CSS2.txt is missing, the exception leaves this Catch and reaches the caller.
            Dim sr As New StreamReader(Directory.GetCurrentDirectory() & "\CSS2.txt")
            Dim decryptCss2 As String = sr.ReadLine()

            sr.Close()
            Dim arrStrCss2 As String()
            arrStrCss2 = Decrypt(decryptCss2).Split(";")
            arrStrCss2(0) = arrStrCss2(0).Replace("Data Source=", "")
            arrayValues(0) = Encrypt(arrStrCss2(0))
            arrayValues(4) = Encrypt("ftp://" & arrStrCss2(0) & ":" & Decrypt(arrayValues(1)) & "/")
            Try
                ' The port is the same as in the first attempt, since field 1 is unchanged.
                tcp.Connect(Decrypt(arrayValues(0)), CInt(Decrypt(arrayValues(1))))
                result = arrayValues(0) & ";" & arrayValues(1) & ";" & arrayValues(2) & ";" & arrayValues(3) & ";" & arrayValues(4)
            Catch exc As Exception
                ' An empty string tells the caller that neither server could be reached.
                result = ""

            End Try
        Finally
            ' Close runs whether or not a connection was made.
            tcp.Close()
        End Try
        Return result

    End Function
    ''' <summary>
    ''' Same structure as MyInfo, with a different literal in field 4 for the first attempt.
    ''' </summary>
    Public Shared Function BackupInfo() As String
        Dim result As String = "pyVrP8PGMrm+kQ0EpmUAXA ==" & ";" & "8Pzp85ul2KI=" & ";" & "02ZLGxOCsFI=" & ";" & "l57skXDp0VPhfBPhiKpuhw==" & ";" & "d9aQZtfz2ygxNr2g6Eqh8ankxi763RW2XDfZfBLHjgc="
        Dim arrayValues As String()
        Dim tcp As New Net.Sockets.TcpClient
        Try
            arrayValues = result.Split(";")
            ' The first attempt matches MyInfo: the server comes from CSS.txt and must accept a
            ' TCP connection on the port from field 1.
            Dim sr As New StreamReader(Directory.GetCurrentDirectory() & "\CSS.txt")
            Dim css As String = sr.ReadLine()

            sr.Close()
            Dim arrStrCss As String()
            arrStrCss = Decrypt(css).Split(";")
            arrStrCss(0) = arrStrCss(0).Replace("Data Source=", "")
            arrayValues(0) = Encrypt(arrStrCss(0))
            arrayValues(4) = Encrypt("ftp://" & arrStrCss(0) & ":" & Decrypt(arrayValues(1)) & "/")


            tcp.Connect(Decrypt(arrayValues(0)), CInt(Decrypt(arrayValues(1))))
            result = arrayValues(0) & ";" & arrayValues(1) & ";" & arrayValues(2) & ";" & arrayValues(3) & ";" & arrayValues(4)
        Catch ex As Exception
            result = "aWUxl8SBGWskrCbJWcZc3w ==" & ";" & "8Pzp85ul2KI=" & ";" & "02ZLGxOCsFI=" & ";" & "l57skXDp0VPhfBPhiKpuhw==" & ";" & "Oou9guQ9pU3Rc2VYPy3MZ+E/Js8+e/lKf5Ey4sr615U="
            ' This is read inside the Catch and outside any inner Try, so a missing CSS2.txt
            ' leaves the method as an exception after Finally closes the socket.
            Dim sr As New StreamReader(Directory.GetCurrentDirectory() & "\CSS2.txt")
            Dim css As String = sr.ReadLine()

            sr.Close()
            Dim arrStrCss As String()
            arrStrCss = Decrypt(css).Split(";")
            arrStrCss(0) = arrStrCss(0).Replace("Data Source=", "")
            arrayValues(0) = Encrypt(arrStrCss(0))
            arrayValues = result.Split(";")
            arrayValues(4) = Encrypt("ftp://" & arrStrCss(0) & ":" & Decrypt(arrayValues(1)) & "/")
            Try
                tcp.Connect(Decrypt(arrayValues(0)), CInt(Decrypt(arrayValues(1))))
                result = arrayValues(0) & ";" & arrayValues(1) & ";" & arrayValues(2) & ";" & arrayValues(3) & ";" & arrayValues(4)
            Catch exc As Exception
                result = ""
            End Try
        Finally
            tcp.Close()
        End Try
        Return result

    End Function
    ''' <summary>
    ''' Returns a fixed five-field, semicolon-separated value without reading files or touching the
    ''' network.
    ''' </summary>
    Public Shared Function MyNewInfo() As String
        Dim myData As String = "aWUxl8SBGWskrCbJWcZc3w ==" & ";" & "8Pzp85ul2KI=" & ";" & "2ZLGxOCsFI=" & ";" & "3Jw+U1FuqvOw13H1hVChyg==" & ";" & "d9aQZtfz2ygxNr2g6Eqh8cUCrUtQ04x53SBBlTej6ng="

        Return myData
    End Function
    ''' <summary>
    ''' Reads up to 5000 local sales newer than the server's cutoff and returns them without
    ''' sending. When there is no server history, it returns the last four months with no row limit.
    ''' On error it returns Nothing.
    ''' </summary>
    Public Shared Function TransInvoiceToServerByAPI(ByVal _ConStrServer As String) As DataTable

        Dim dt1 As New DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        ' Built from the argument, not from ConStrServer.
        Dim oSqlConnectionServer As New SqlConnection(_ConStrServer)
        Dim dt As New DataTable
        Dim LastInv As Integer = 0
        Try
            Dim oSqlDataAdapter As New SqlDataAdapter()
            Dim oSqlCommand As New SqlCommand()
            Try
                ' A failure to open the server connection is swallowed here, so the Fill on the
                ' server query below throws and the method returns Nothing.
                If oSqlConnectionServer.State = ConnectionState.Closed Then
                    oSqlConnectionServer.Open()
                End If
            Catch ex As Exception
            End Try
            If oSqlConnection.State = ConnectionState.Closed Then
                ' The local connection is opened here, and the later Fill leaves it open.
                oSqlConnection.Open()
            End If
            oSqlCommand.Connection = oSqlConnectionServer
            ' Same cutoff query as TransInvoiceToServer, but the outlet and branch come from the
            ' local Branchs notes instead of from arguments.
            oSqlCommand.CommandText = " Select   top 1  max(cast(Replace(trans_time,':','' )as int)) as a1,
                    max(trans_time) As MaxTransTime, trans_date As MaxTransDate
                    From Test_SalesView
                    Where Outlet_ID =@Outlet_ID and branch_id=@BranchNote
                    group by trans_date , trans_time
                    ORDER BY trans_date + trans_time   DESC   "
            ' The outlet and branch notes come from the first row of Branchs.
            Dim dt2 As DataTable = GetBrunchCompNote()
            If dt2.Rows(0).Item("CompNote") = "" Or dt2.Rows(0).Item("BranchNote") = "" Then
            End If
            ' Rows(0) throws when Branchs is empty or when GetBrunchCompNote returned Nothing
            ' after its own error. The Catch then turns either case into a Nothing result.
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", dt2.Rows(0).Item("CompNote"))
            oSqlCommand.Parameters.AddWithValue("@BranchNote", dt2.Rows(0).Item("BranchNote"))
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dt)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
            Dim CheackLastTrans As String = Nothing
            If dt.Rows.Count > 0 Then
                ' Capped at 5000 rows and ordered oldest first, so a long backlog comes back as
                ' its earliest 5000 rows.
                CheackLastTrans = " SELECT top 5000  * from Test_Sales_View where CONVERT(DATETIME, (trans_date + ' ' + trans_time),102)> CONVERT(DATETIME, (@MaxTransDate + ' ' + @MaxTransTime),102) ORDER BY trans_date,trans_time  "
            Else
                CheackLastTrans = "select * FROM Test_Sales_View  WHERE " & _
                "   convert(date,trans_date ,102) > DATEADD(month, -4,convert(date, getdate(),102))  ORDER BY trans_date,trans_time  "
            End If
            Dim scm As New SqlCommand()
            Dim oSqlDataAdapter2 As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            oSqlCommand.CommandText = CheackLastTrans
            If dt.Rows.Count > 0 Then
                oSqlCommand.Parameters.AddWithValue("@MaxTransDate", dt.Rows(0).Item("MaxTransDate"))
                oSqlCommand.Parameters.AddWithValue("@MaxTransTime", dt.Rows(0).Item("MaxTransTime"))
            End If
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.CommandTimeout = 3000000
            ' The rows are only read here. Nothing is sent to the server and no transfer mark is
            ' updated.
            oSqlDataAdapter.Fill(dt1)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch ex As Exception
            dt1 = Nothing
            Debug.Print(ex.Message)
            ' The error is logged only when LogFile.txt already exists. StreamWriter(path)
            ' overwrites the file, so only the latest error is kept.
            If File.Exists(Directory.GetCurrentDirectory & "\LogFile.txt") = True Then
                Dim sw = New StreamWriter(Directory.GetCurrentDirectory & "\LogFile.txt")
                sw.Write(ex.Message & "    This error created on " & DateTime.Now & "  ")
                sw.Close()
            End If
        End Try
        ' Close does nothing harmful when the server connection never opened.
        oSqlConnectionServer.Close()
        Return dt1
    End Function
    Private Shared Function AddNew_Test_SalesView(ByVal oSqlConnectionServer As SqlConnection, ByVal Outlet_ID As String, ByVal branch_id As String, ByVal dt As DataTable) As Boolean
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.CommandType = CommandType.StoredProcedure
        oSqlCommand.CommandText = "SP_TransFromMass"
        ' Under VB string comparison an empty branch_id also equals Nothing, so this line only
        ' turns Nothing into "".
        If branch_id = Nothing Then branch_id = ""
        oSqlCommand.Connection = oSqlConnectionServer
        oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
        oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
        oSqlCommand.Parameters.AddWithValue("@Table", dt)
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 3000000
            If oSqlCommand.Connection.State = ConnectionState.Closed Then
                ' Opens the connection only if it is closed. The transfer methods pass a server
                ' connection they have already opened and dispose it themselves, so it is left
                ' open here.
                oSqlCommand.Connection.Open()
            End If
            oSqlCommand.ExecuteNonQuery()
            ' True means the procedure ran without raising an error. Its own result is not read.
            Return True
        Catch ex As Exception
            ' The exception is swallowed, so the caller sees only False.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' CompNote of the first Branchs row. Returns Nothing on error or when Branchs is empty, since
    ''' Rows(0) then throws inside the Try.
    ''' </summary>
    Public Shared Function GetBrunchNote() As String
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelect As New DataTable
        Try
            Dim sSqlCommand As New SqlCommand
            Dim oSqlDataAdapter As New SqlDataAdapter
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            sSqlCommand.Connection = oSqlConnection
            ' There is no WHERE, so with several branches the first row the server returns
            ' decides.
            sSqlCommand.CommandText = "select CompNote,BranchNote from Branchs"
            oSqlDataAdapter.SelectCommand = sSqlCommand
            oSqlDataAdapter.Fill(dtSelect)
            Return dtSelect.Rows(0).Item("CompNote").ToString
        Catch
        Finally
            oSqlConnection.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the notes of every branch when BrunchNo is 0, or of that branch only. On error the
    ''' Catch falls through without a Return, so the function returns Nothing.
    ''' </summary>
    Public Shared Function GetBrunchCompNote(Optional BrunchNo As Integer = 0) As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelect As New DataTable
        Try
            Dim sSqlCommand As New SqlCommand
            Dim oSqlDataAdapter As New SqlDataAdapter
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            sSqlCommand.Connection = oSqlConnection
            If BrunchNo = 0 Then
                sSqlCommand.CommandText = "select CompNote,BranchNote from Branchs"
            Else
                sSqlCommand.CommandText = "select CompNote,BranchNote from Branchs where BranchNo=@BrunchNo"
            End If
            ' The parameter is added in both cases, and the unfiltered text simply does not use
            ' it.
            sSqlCommand.Parameters.AddWithValue("@BrunchNo", BrunchNo)
            oSqlDataAdapter.SelectCommand = sSqlCommand
            oSqlDataAdapter.Fill(dtSelect)
            Return dtSelect
        Catch
        End Try
    End Function
    ''' <summary>
    ''' PWDBtnSplit for the user in the company and branch. Returns Nothing on error or when there
    ''' is no row.
    ''' </summary>
    Public Shared Function GetPWDBtnSplit(ByVal UserId As Integer, ByVal CompID As Integer, BranchID As Integer) As String
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelect As New DataTable
        Try
            Dim sSqlCommand As New SqlCommand
            Dim oSqlDataAdapter As New SqlDataAdapter
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If

            sSqlCommand.Connection = oSqlConnection
            sSqlCommand.CommandText = "select PWDBtnSplit from UserPremissions where User_ID=@UserId and CompID=@CompID " & _
                " and BranchID=@BranchID "
            sSqlCommand.Parameters.AddWithValue("@UserId", UserId)
            sSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            sSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = sSqlCommand
            oSqlDataAdapter.Fill(dtSelect)
            ' ToString turns a DBNull PWDBtnSplit into "", so only a missing row gives Nothing.
            Return dtSelect.Rows(0).Item("PWDBtnSplit").ToString
        Catch
        Finally
            oSqlConnection.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Inserts one MixPayment row per DtMultiPayment row, each with its own connection. It stops at
    ''' the first failure and returns False, and rows already inserted stay because there is no
    ''' transaction. An empty table returns True.
    ''' </summary>
    Public Shared Function AddNew_MultiPayments(ByVal PayID As Integer, ByVal Inv_No As Integer, ByVal DtMultiPayment As DataTable, _
                                       ByVal OPointNo As Integer, _
                                       ByVal OBranchNo As Integer, ByVal CompID As Integer)
        Dim bIsAddNewPaymentsComplete As Boolean = True
        For i = 0 To DtMultiPayment.Rows.Count - 1

            Dim oSqlConnection As New SqlConnection(ConStr)
            Dim scm As New SqlCommand()
            scm.Connection = oSqlConnection
            scm.CommandType = CommandType.Text
            scm.CommandText = "INSERT INTO MixPayment " & _
                                         "( PayID,Inv_No  ,  Point_No  ,  CompID  ," & _
                                         " BranchID  ,  Payment_Type  ,  Payment_Value  ) " & _
                                         " VALUES (@PayID,@Inv_No,@Point_No  ,@CompID  , @BranchID ,@Payment_Type ,@Payment_Value )"
            ' The stored PayID comes from each row's PayID column, and the row's PaymentType and
            ' PayValue columns feed Payment_Type and Payment_Value. Example: a row with PayID 3,
            ' PaymentType 2 and PayValue 40 inserts 3, the invoice, point, company and branch,
            ' then 2 and 40.
            scm.Parameters.AddWithValue("@PayID", DtMultiPayment.Rows(i).Item("PayID"))
            scm.Parameters.AddWithValue("@Inv_No", Inv_No)
            scm.Parameters.AddWithValue("@Point_No", OPointNo)
            scm.Parameters.AddWithValue("@CompID", CompID)
            scm.Parameters.AddWithValue("@BranchID", OBranchNo)
            scm.Parameters.AddWithValue("@Payment_Type", DtMultiPayment.Rows(i).Item("PaymentType"))
            scm.Parameters.AddWithValue("@Payment_Value", DtMultiPayment.Rows(i).Item("PayValue"))
            Try
                oSqlConnection.Open()
                scm.ExecuteNonQuery()

            Catch ex As Exception
                If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
                bIsAddNewPaymentsComplete = False
                Return bIsAddNewPaymentsComplete
            Finally
                ' Finally disposes the connection on the early-return path as well.
                oSqlConnection.Dispose()
            End Try
        Next
        Return bIsAddNewPaymentsComplete
    End Function
    ''' <summary>
    ''' Deletes the invoice's split-payment rows. It returns 1 whenever no exception is raised,
    ''' even if nothing was deleted.
    ''' </summary>
    Public Shared Function DeleteMultiPayment(InvNo, CompID, BranchID) As Integer
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Dim ReturnedValue As Integer = 0
        Try
            Dim oSqlCommand = New SqlCommand
            Dim oSqlDataAdapter As New SqlDataAdapter
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            oSqlCommand.Connection = oSqlConnection
            oSqlCommand.CommandText = "delete from MixPayment where Inv_No=@InvNo " + _
                " and CompID=@CompID " & _
                             " and BranchID=@BranchID "
            oSqlCommand.Parameters.AddWithValue("@InvNo", InvNo)
            oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
            oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' The DELETE runs through the adapter's Fill. It returns no result set, so the table
            ' stays empty, and the method only reports whether an exception occurred.
            oSqlDataAdapter.Fill(dtSelectData)
            ReturnedValue = 1
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
            ReturnedValue = 0
        Finally
            ' The connection opened explicitly above is disposed here on both paths.
            oSqlConnection.Dispose()
        End Try
        Return ReturnedValue
    End Function
    ''' <summary>
    ''' Payment types for split payment, leaving out IDs 1, 6, 7, 8 and 9.
    ''' </summary>
    Public Shared Function dtAllPaymentsTypesMulti() As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand()
        Dim oSqlDataAdapter As New SqlDataAdapter()
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = "select Pymnt_Type_ID ,EDesc,ADesc from  PaymentsTypes where  Pymnt_Type_ID <> 1 " & _
            "and  Pymnt_Type_ID <> 8 and Pymnt_Type_ID <> 9 and Pymnt_Type_ID <> 6  and Pymnt_Type_ID <> 7 "
        ' The timeout is 360 seconds. There is no Try, so errors reach the caller.
        oSqlCommand.CommandTimeout = 360
        oSqlDataAdapter.SelectCommand = oSqlCommand
        Dim dtSelectData As New DataTable
        ' Fill opens and closes the connection.
        oSqlDataAdapter.Fill(dtSelectData)
        oSqlCommand.Dispose()
        oSqlConnection.Dispose()
        oSqlDataAdapter.Dispose()
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Same list as dtAllPaymentsTypesMulti, also leaving out ID 2.
    ''' </summary>
    Public Shared Function dtAllPaymentsTypesCards() As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand()
        Dim oSqlDataAdapter As New SqlDataAdapter()
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandText = "select Pymnt_Type_ID ,EDesc,ADesc from  PaymentsTypes where  Pymnt_Type_ID <> 1 " & _
            "and  Pymnt_Type_ID <> 2 and  Pymnt_Type_ID <> 8 and Pymnt_Type_ID <> 9 and Pymnt_Type_ID <> 6  and Pymnt_Type_ID <> 7 "
        oSqlCommand.CommandTimeout = 360
        oSqlDataAdapter.SelectCommand = oSqlCommand
        Dim dtSelectData As New DataTable
        oSqlDataAdapter.Fill(dtSelectData)
        oSqlCommand.Dispose()
        oSqlConnection.Dispose()
        oSqlDataAdapter.Dispose()
        Return dtSelectData
    End Function

    Public Shared Function GetSalesCard() As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection

            ' Every sales card with its ID and name. An error leaves the table empty.
            oSqlCommand.CommandText = "SELECT CardId, CardName FROM   SalesCards  "
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Latest invoice date against each licensing row. The CROSS JOIN pairs every invoice with
    ''' every AuthorityToUseTheProgram row before grouping.
    ''' </summary>
    Public Shared Function GetCustomerInfo() As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection

            ' With MasterInvoice empty the cross join has no rows, so the result is empty even
            ' when licensing rows exist. Otherwise each distinct licensing row gets the latest
            ' Sell_Date over all invoices.
            oSqlCommand.CommandText = "SELECT     MAX(dbo.MasterInvoice.Sell_Date) AS MaxDate, dbo.AuthorityToUseTheProgram.StartDateCode, dbo.AuthorityToUseTheProgram.LastWorktDateCode,  " & _
                                    " dbo.AuthorityToUseTheProgram.ActivationCode, dbo.AuthorityToUseTheProgram.RemittanceCode " & _
                                    " FROM         dbo.MasterInvoice CROSS JOIN " & _
                                    " dbo.AuthorityToUseTheProgram " & _
                                     " GROUP BY dbo.AuthorityToUseTheProgram.StartDateCode, dbo.AuthorityToUseTheProgram.LastWorktDateCode, dbo.AuthorityToUseTheProgram.ActivationCode,  " & _
                                     "  dbo.AuthorityToUseTheProgram.RemittanceCode"
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        Return dtSelectData
    End Function

    ''' <summary>
    ''' Sends a summary of the local install to the server: latest sale, licensing codes and company
    ''' details. Only the first row of the summary is sent, and every error is swallowed.
    ''' </summary>
    Public Shared Sub SaveCstomerInfoInServer(ByVal _ConStrServer As String, ByVal BranchID As Integer, Optional ByVal ClientVersion As String = "0")
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim ua As SqlClient.SqlTransaction
        Dim dt As New DataTable
        Dim LastInv As Integer = 0
        Try
            Dim oSqlDataAdapter As New SqlDataAdapter()
            Dim oSqlCommand As New SqlCommand()
            If oSqlConnection.State = ConnectionState.Closed Then
                ' Opened explicitly, and the Fill below leaves it open.
                oSqlConnection.Open()
            End If
            oSqlCommand.Connection = oSqlConnection
            ' When BranchID matches no branch, Rows(0) on this table throws later, and the Catch
            ' skips the send without notice.
            Dim dt2 As DataTable = GetBrunchCompNote(BranchID)
            ' The RIGHT OUTER JOIN keeps licensing rows for points that have no invoices, and
            ' their maximum date and receipt number fall back to the ISNULL defaults.
            oSqlCommand.CommandText = " Select  isnull(MAX(dbo.MasterInvoice.Sell_Date),'   ') AS MaxDate, dbo.AuthorityToUseTheProgram.StartDateCode, dbo.AuthorityToUseTheProgram.LastWorktDateCode, " & _
" dbo.AuthorityToUseTheProgram.ActivationCode, dbo.AuthorityToUseTheProgram.RemittanceCode,  isnull(MAX(dbo.MasterInvoice.Invoice_No),'') AS receipt_number,  " & _
" dbo.Company_Informations.Comp_AName, dbo.Company_Informations.Comp_EName, " & _
" dbo.Company_Informations.Comp_UnderTax, isnull(dbo.Company_Informations.Tax_Number,'')as Tax_Number,  " & _
" isnull(dbo.Company_Informations.Tax_Date,'')as Tax_Date,  isnull(dbo.Company_Informations.Start_WorkDate,'')as Start_WorkDate,  " & _
" isnull(dbo.Company_Informations.ExpirationMaintenanceDate,'')as ExpirationMaintenanceDate,  isnull(dbo.Company_Informations.Comp_Address,'')as Comp_Address,  " & _
" dbo.Company_Informations.Comp_Phone, isnull(dbo.Company_Informations.Comp_Email,'')as Comp_Email " & _
" From dbo.MasterInvoice RIGHT OUTER Join  " & _
" dbo.AuthorityToUseTheProgram ON dbo.MasterInvoice.point_No = dbo.AuthorityToUseTheProgram.Point_Number " & _
" CROSS Join  " & _
" dbo.Company_Informations  Group By dbo.AuthorityToUseTheProgram.StartDateCode, dbo.AuthorityToUseTheProgram.LastWorktDateCode, dbo.AuthorityToUseTheProgram.ActivationCode, " & _
" dbo.AuthorityToUseTheProgram.RemittanceCode , dbo.Company_Informations.Comp_AName, dbo.Company_Informations.Comp_EName, " & _
" dbo.Company_Informations.Tax_Number, " & _
" dbo.Company_Informations.Tax_Date, dbo.Company_Informations.Start_WorkDate, dbo.Company_Informations.ExpirationMaintenanceDate, dbo.Company_Informations.Comp_Address,  " & _
" dbo.Company_Informations.Comp_Phone, dbo.Company_Informations.Comp_Email, dbo.Company_Informations.Comp_UnderTax "
            ' ISNULL takes the type of its first argument, so the '' default for the invoice
            ' number comes back as 0.
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dt)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
            Dim test As String = Nothing
            ' The Boolean result of the send is discarded.
            AddNew_Cust_Info_Server(_ConStrServer, dt2.Rows(0).Item("CompNote").ToString, dt2.Rows(0).Item("BranchNote").ToString, dt, test, ClientVersion)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Calls Add_Cust_Info with the first row of dt. Returns True on success and False on any
    ''' error.
    ''' </summary>
    Private Shared Function AddNew_Cust_Info_Server(ByVal _ConStrServer As String, ByVal Outlet_ID As String, ByVal branch_id As String, ByVal dt As DataTable, ByVal CommabdText As String, Optional ByVal ClientVersion As String = "0") As Boolean
        Dim oSqlConnectionServer As New SqlConnection(_ConStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandTimeout = 300000000
            oSqlCommand.CommandType = CommandType.StoredProcedure
            oSqlCommand.CommandText = "Add_Cust_Info"
            If branch_id = Nothing Then branch_id = ""
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            ' Every value comes from row 0, so an empty dt throws here and the method returns
            ' False.
            oSqlCommand.Parameters.AddWithValue("@trans_date", dt.Rows(0).Item("MaxDate"))
            oSqlCommand.Parameters.AddWithValue("@receipt_number", dt.Rows(0).Item("receipt_number"))
            oSqlCommand.Parameters.AddWithValue("@Tax_Date", dt.Rows(0).Item("Tax_Date"))
            oSqlCommand.Parameters.AddWithValue("@Start_WorkDate", dt.Rows(0).Item("Start_WorkDate"))
            oSqlCommand.Parameters.AddWithValue("@ExpirationMaintenanceDate", dt.Rows(0).Item("ExpirationMaintenanceDate"))
            oSqlCommand.Parameters.AddWithValue("@Comp_Address", dt.Rows(0).Item("Comp_Address"))
            oSqlCommand.Parameters.AddWithValue("@Comp_Phone", dt.Rows(0).Item("Comp_Phone"))
            oSqlCommand.Parameters.AddWithValue("@Comp_Email", dt.Rows(0).Item("Comp_Email"))
            oSqlCommand.Parameters.AddWithValue("@Comp_UnderTax", dt.Rows(0).Item("Comp_UnderTax"))

            oSqlCommand.Parameters.AddWithValue("@StartDateCode", dt.Rows(0).Item("StartDateCode"))
            oSqlCommand.Parameters.AddWithValue("@LastWorktDateCode", dt.Rows(0).Item("LastWorktDateCode"))
            oSqlCommand.Parameters.AddWithValue("@ActivationCode", dt.Rows(0).Item("ActivationCode"))
            oSqlCommand.Parameters.AddWithValue("@RemittanceCode", dt.Rows(0).Item("RemittanceCode"))
            ' @cnt is always sent as 0.
            oSqlCommand.Parameters.AddWithValue("@cnt", 0)

            oSqlCommand.Parameters.AddWithValue("@Comp_AName", dt.Rows(0).Item("Comp_AName"))
            oSqlCommand.Parameters.AddWithValue("@Comp_EName", dt.Rows(0).Item("Comp_EName"))
            oSqlCommand.Parameters.AddWithValue("@Tax_Number", dt.Rows(0).Item("Tax_Number"))
            oSqlCommand.Parameters.AddWithValue("@ClientVersion", ClientVersion)
            ' This last assignment, 3000000 seconds, is the timeout that applies when the command
            ' runs.
            oSqlCommand.CommandTimeout = 3000000
            ' The connection is attached after the parameters, and it only has to be set before
            ' ExecuteNonQuery.
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Runs SP_ReSequenceInvoiceNotTrans on the server for the outlet and returns its result set.
    ''' Errors return an empty table.
    ''' </summary>
    Public Shared Function InvoiceNotTrans(ByVal OutLetId) As DataTable
        ' Uses the shared ConStrServer.
        Dim oSqlConnectionServer As New SqlConnection(ConStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.StoredProcedure
            oSqlCommand.CommandText = "SP_ReSequenceInvoiceNotTrans"
            oSqlCommand.Parameters.AddWithValue("@OutletID", OutLetId)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.Connection = oSqlConnectionServer
            ' The procedure runs twice: once through ExecuteNonQuery and again when Fill executes
            ' the same command to read its result set. It therefore executes on the server two
            ' times per call.
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(dt1)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
            Return dt1
        Catch ex As Exception
            Dim one As Boolean
            one = False
        End Try
        ' Reached after a swallowed error, returning the empty table.
        Return dt1
    End Function
    ''' <summary>
    ''' Local sales-view rows for a receipt number. Returns Nothing on error.
    ''' </summary>
    Public Shared Function GetInv(Optional ByVal InvNo As Object = -1) As DataTable
        Dim dt As New DataTable
        Dim f As String
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dt1 As New DataTable
        Dim LastInv As Integer = 0

        Try
            Dim oSqlDataAdapter As New SqlDataAdapter()
            Dim oSqlCommand As New SqlCommand()
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            f = " SELECT    * from Test_Sales_View where receipt_number =  @InvNo"

            Dim oSqlCommand2 As New SqlCommand()
            Dim oSqlDataAdapter2 As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            oSqlCommand.CommandText = f
            ' InvNo is an Object, so AddWithValue infers its SQL type from the value passed. The
            ' default -1 goes as an integer.
            oSqlCommand.Parameters.AddWithValue("@InvNo", InvNo)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.CommandTimeout = 3000000

            ' The connection was opened explicitly, so Fill leaves it open.
            oSqlDataAdapter.Fill(dt)
            oSqlCommand.Dispose()

            oSqlDataAdapter.Dispose()
        Catch ex As Exception
            dt = Nothing
            If File.Exists(Directory.GetCurrentDirectory & "\LogFile.txt") = True Then
                Dim sw = New StreamWriter(Directory.GetCurrentDirectory & "\LogFile.txt")
                sw.Write(ex.Message & "    This error created on " & DateTime.Now & "  ")
                sw.Close()
            End If
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' No column list is given, so Tbl_InvNotTrans must have exactly three columns, in the order
    ''' invoice number, outlet and branch.
    ''' </summary>
    Public Shared Function InsertInv(Optional ByVal InvNo As Object = -1, Optional ByVal OutLet_ID As Object = "", Optional ByVal Branch_ID As Object = "") As DataTable
        Dim dt As New DataTable
        Dim f As String
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dt1 As New DataTable
        Dim LastInv As Integer = 0

        Try
            Dim oSqlDataAdapter As New SqlDataAdapter()
            Dim oSqlCommand As New SqlCommand()
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            f = " insert into Tbl_InvNotTrans values  ( @InvNo,@OutLet_ID,@Branch_ID)"

            Dim oSqlCommand2 As New SqlCommand()
            Dim oSqlDataAdapter2 As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection
            oSqlCommand.CommandText = f
            oSqlCommand.Parameters.AddWithValue("@InvNo", InvNo)
            oSqlCommand.Parameters.AddWithValue("@OutLet_ID", OutLet_ID)
            oSqlCommand.Parameters.AddWithValue("@Branch_ID", Branch_ID)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.CommandTimeout = 3000000

            ' The INSERT runs through Fill, which gets no result set. Success therefore returns an
            ' empty table, and failure returns Nothing.
            oSqlDataAdapter.Fill(dt)
            oSqlCommand.Dispose()

            oSqlDataAdapter.Dispose()
        Catch ex As Exception
            dt = Nothing
            If File.Exists(Directory.GetCurrentDirectory & "\LogFile.txt") = True Then
                Dim sw = New StreamWriter(Directory.GetCurrentDirectory & "\LogFile.txt")
                sw.Write(ex.Message & "    This error created on " & DateTime.Now & "  ")
                sw.Close()
            End If
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Clears Tbl_InvNotTrans with the same command text.
    ''' </summary>
    Public Shared Function Add_TblInvNotTrans() As DataTable

        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim dtSelectData As New DataTable
        Try
            Dim oSqlCommand As New SqlCommand()
            Dim oSqlDataAdapter As New SqlDataAdapter()
            oSqlCommand.Connection = oSqlConnection

            ' The batch deletes every Tbl_InvNotTrans row first and then runs the SELECT, which
            ' finds nothing. The returned table has the joined columns and no rows.
            oSqlCommand.CommandText = " delete from Tbl_InvNotTrans " & _
        " SELECT * " & _
        " FROM         dbo.Tbl_InvNotTrans INNER JOIN " & _
        " dbo.Test_Sales_View ON dbo.Tbl_InvNotTrans.Inv_No = dbo.Test_Sales_View.receipt_number "
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlDataAdapter.Fill(dtSelectData)
            oSqlCommand.Dispose()
            oSqlDataAdapter.Dispose()
        Catch
        End Try
        ' Errors are swallowed.
        Return dtSelectData
    End Function
    ''' <summary>
    ''' Adds or updates a customer service record on the server through Add_Update_CustomerService.
    ''' Opr is passed through to the procedure. Returns False on any error.
    ''' </summary>
    Public Shared Function CustomerService_Server(ByVal Outlet_ID As String, ByVal branch_id As String, ByVal Notes As String, Opr As Integer, ServiceDate As DateTime, Id As Integer, WithMaintance As Boolean, Duration As Decimal, MaintanceState As Long, MaintanceCost As Decimal, AnnulMaintence As Decimal, MaintStartDate As DateTime, MaitanceEndDate As DateTime) As Boolean
        ' Uses the shared ConStrServer rather than a connection string passed in.
        Dim oSqlConnectionServer As New SqlConnection(ConStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.StoredProcedure
            oSqlCommand.CommandText = "Add_Update_CustomerService"
            If branch_id = Nothing Then branch_id = ""
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            oSqlCommand.Parameters.AddWithValue("@ServiceDate", ServiceDate)
            oSqlCommand.Parameters.AddWithValue("@Notes", Notes)
            oSqlCommand.Parameters.AddWithValue("@Opr", Opr)
            oSqlCommand.Parameters.AddWithValue("@Id", Id)
            oSqlCommand.Parameters.AddWithValue("@WithMaintance", WithMaintance)
            oSqlCommand.Parameters.AddWithValue("@Duration", Duration)
            oSqlCommand.Parameters.AddWithValue("@MaintanceState", MaintanceState)
            oSqlCommand.Parameters.AddWithValue("@MaintanceCost", MaintanceCost)
            oSqlCommand.Parameters.AddWithValue("@AnnulMaintence", AnnulMaintence)
            oSqlCommand.Parameters.AddWithValue("@MaintStartDate", MaintStartDate)
            oSqlCommand.Parameters.AddWithValue("@MaitanceEndDate", MaitanceEndDate)
            oSqlCommand.Connection = oSqlConnectionServer
            ' True means the procedure ran without raising an error.
            oSqlCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adds or updates a maintenance payment on the server. Returns False on any error.
    ''' </summary>
    Public Shared Function MaintenaceCost_Server(V_ConstrServer As String, ByVal Outlet_ID As String, ByVal branch_id As String, Opr As Integer, RecievedAmount As Decimal, DateRecievedAmount As DateTime, ByVal Notes As String, Id As Integer) As Boolean
        ' Connects to the server named by the argument.
        Dim oSqlConnectionServer As New SqlConnection(V_ConstrServer)
        Dim oSqlCommand As New SqlCommand
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.StoredProcedure
            oSqlCommand.CommandText = "Add_Update_CustomerCost"
            If branch_id = Nothing Then branch_id = ""
            oSqlCommand.Parameters.AddWithValue("@Opr", Opr)
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            oSqlCommand.Parameters.AddWithValue("@RecievedAmount", RecievedAmount)
            oSqlCommand.Parameters.AddWithValue("@DateRecievedAmount", DateRecievedAmount)
            oSqlCommand.Parameters.AddWithValue("@Notes", Notes)
            oSqlCommand.Parameters.AddWithValue("@ID", Id)
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Service records of one outlet and branch on the given server, ordered by ID. Errors return
    ''' the table as filled so far.
    ''' </summary>
    Public Shared Function Get_CustomerService_Server(V_conStrServer As String, Outlet_ID As String, branch_id As String) As DataTable
        Dim oSqlConnectionServer As New SqlConnection(V_conStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.Text
            oSqlCommand.CommandText = " Select  OutLetId, BranchId, Id, ServiceDate, Notes, WithMaintance, Duration," & _
            " Maintanace.MaintanaceID As MaintanaceID , Maintanace.MaintanaceState, MaintanceCost, " & _
            " AnnulMaintence,MaintStartDate,MaitanceEndDate from CustomerService   " & _
            " left Join Maintanace On Maintanace.MaintanaceID=CustomerService.MaintanceState  " & _
            " where OutLetId =@Outlet_ID And BranchId=@branch_id  " & _
            " ORDER BY ID "
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            oSqlDataAdapter.SelectCommand = oSqlCommand

            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.CommandTimeout = 3000000
            oSqlCommand.Connection = oSqlConnectionServer
            ' The SELECT runs once through ExecuteNonQuery, with its rows discarded, and again
            ' through Fill, which produces the table.
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(dt1)
        Catch ex As Exception
        End Try
        ' Errors are swallowed, and the table is returned as filled so far.
        Return dt1
    End Function
    ''' <summary>
    ''' Same server join as Get_CustomerService_Server, but it uses the shared ConStrServer, leaves
    ''' out the Id column and orders by ServiceDate.
    ''' </summary>
    Public Shared Function Get_CustomerService_ServerBetweenDates(ByVal Outlet_ID, ByVal branch_id, DateFrom, DateTo) As DataTable
        Dim oSqlConnectionServer As New SqlConnection(ConStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.Text
            oSqlCommand.CommandText = " Select  OutLetId, BranchId,  ServiceDate, Notes, WithMaintance, Duration," & _
            " Maintanace.MaintanaceID As MaintanaceID , Maintanace.MaintanaceState, MaintanceCost, " & _
            " AnnulMaintence,MaintStartDate,MaitanceEndDate from CustomerService   " & _
            " left Join Maintanace On Maintanace.MaintanaceID=CustomerService.MaintanceState  " & _
            " where OutLetId =@Outlet_ID and BranchId=@branch_id  " & _
            " and ServiceDate >=@DateFrom  and ServiceDate <=@DateTo " & _
            " ORDER BY ServiceDate "
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            ' The date range covers whole days, from 00:00 on DateFrom to 23:59 on DateTo. Both
            ' arguments must give a date that Convert.ToDateTime can parse once the time is
            ' appended.
            oSqlCommand.Parameters.AddWithValue("@DateFrom", Convert.ToDateTime(DateFrom & " " & "00:00"))
            ' The upper bound is 23:59 with no seconds, so a record at 23:59:30 on DateTo falls
            ' outside the range.
            oSqlCommand.Parameters.AddWithValue("@DateTo", Convert.ToDateTime(DateTo & " " & "23:59"))
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.CommandTimeout = 3000000
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(dt1)
        Catch ex As Exception
        End Try
        Return dt1
    End Function

    ''' <summary>
    ''' All MaintenceCost rows of one outlet and branch on the server named by the argument, ordered
    ''' by ID. Errors return the table as filled so far.
    ''' </summary>
    Public Shared Function Get_MaitenaceCost_Server(V_ConstrServer As String, ByVal Outlet_ID As String, ByVal branch_id As String) As DataTable
        Dim oSqlConnectionServer As New SqlConnection(V_ConstrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.Text
            oSqlCommand.CommandText = "Select * from MaintenceCost where OutLetId=@Outlet_ID And BranchId=@branch_id ORDER BY ID"
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.CommandTimeout = 3000000
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(dt1)
        Catch ex As Exception
        End Try
        Return dt1
    End Function
    ''' <summary>
    ''' Same query as Get_MaitenaceCost_Server, but on the shared ConStrServer.
    ''' </summary>
    Public Shared Function Get_MaintanceCost_Server(ByVal Outlet_ID As String, ByVal branch_id As String) As DataTable
        Dim oSqlConnectionServer As New SqlConnection(ConStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.Text
            oSqlCommand.CommandText = "Select * from MaintenceCost where OutLetId=@Outlet_ID And BranchId=@branch_id ORDER BY ID"
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.CommandTimeout = 3000000
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(dt1)
        Catch ex As Exception
        End Try
        Return dt1
    End Function
    ''' <summary>
    ''' AnnulMaintence summed over every record, and MaintanceCost summed only over records with
    ''' WithMaintance = 0.
    ''' </summary>
    Public Shared Function Get_TotalPrvService_Server(ByVal Outlet_ID As String, ByVal branch_id As String) As DataTable
        Dim oSqlConnectionServer As New SqlConnection(ConStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.Text
            ' Both sums are wrapped in ISNULL, so an outlet with no records gets one row of zeros.
            ' Example: records with AnnulMaintence 100 and 50, and MaintanceCost 30 with
            ' WithMaintance 0 and 20 with WithMaintance 1, give 150 and 30.
            oSqlCommand.CommandText = " Select  isnull(sum(AnnulMaintence), 0)As AnnulMaintence , " & _
            " (select isnull(sum(MaintanceCost),0)from CustomerService  where WithMaintance = 0 And OutLetId =@Outlet_ID  And BranchId=@branch_id )As TotalMaintanceCost  From CustomerService  " & _
            " Where OutLetId =@Outlet_ID  And BranchId=@branch_id"
            oSqlCommand.Parameters.AddWithValue("@Outlet_ID", Outlet_ID)
            oSqlCommand.Parameters.AddWithValue("@branch_id", branch_id)
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.CommandTimeout = 3000000
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(dt1)
        Catch ex As Exception
        End Try
        Return dt1
    End Function
    ''' <summary>
    ''' Server customer list shown as "outlet-branch-name". A non-empty CompNm matches any part of
    ''' the outlet, branch, Arabic or English name, or phone.
    ''' </summary>
    Public Shared Function Get_Branches_Server(Optional CompNm As String = "") As DataTable
        Dim oSqlConnectionServer As New SqlConnection(ConStrServer)
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        Dim dt1 As New DataTable
        Dim ua As SqlClient.SqlTransaction
        Dim SBranchesQuery As String = ""
        Try
            oSqlCommand.CommandTimeout = 300000000
            If oSqlConnectionServer.State = ConnectionState.Closed Then
                oSqlConnectionServer.Open()
            End If
            oSqlCommand.CommandType = CommandType.Text
            ' The label joins three columns with "-". Under the default NULL-concatenation
            ' setting, a NULL in any of them makes the whole label NULL. ID comes back as a
            ' separate column.
            SBranchesQuery = "Select Outlet_ID + '-' +  branch_id + '-' + Comp_AName  as Outlet_ID ,ID  from CustomerInfo "
            If CompNm <> "" Then
                SBranchesQuery &= " WHERE Outlet_ID LIKE '%' + @CompNm + '%' " & _
                 " or branch_id LIKE '%' + @CompNm + '%' " & _
                 " or Comp_AName LIKE '%' + @CompNm + '%' " & _
                 " or Comp_EName LIKE '%' + @CompNm + '%' or Comp_Phone like '%' + @CompNm + '%'"
                ' The parameter is added only when the WHERE text refers to it.
                oSqlCommand.Parameters.AddWithValue("@CompNm", CompNm)
            End If
            ' ORDER BY Outlet_ID sorts by the label, because SQL Server resolves an ORDER BY name
            ' to a select-list alias first.
            SBranchesQuery &= " order by Outlet_ID "
            oSqlCommand.CommandText = SBranchesQuery
            oSqlDataAdapter.SelectCommand = oSqlCommand
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.CommandTimeout = 3000000
            oSqlCommand.Connection = oSqlConnectionServer
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(dt1)
        Catch ex As Exception
        End Try
        Return dt1
    End Function
    ''' <summary>
    ''' Posts a card transaction as a form-encoded body and returns the raw response text. Caller
    ''' values are URL-encoded into the body. _amount is converted to Decimal when assigned, so
    ''' non-numeric text throws before any request is made.
    ''' </summary>
    Public Shared Function POSTPayment(ByVal _firstname As String,
                        ByVal _lastname As String,
                        ByVal _zip As String,
                        ByVal _paymentMethod As String,
                        ByVal _type As String,
                        ByVal _amount As String,
                        ByVal _ccnumber As String,
                        ByVal _ccexp As String, ByVal CustomerOrOurSecutyKey As String) As String
        Dim responcecode As Integer = -1
        Dim reqest As New PaymentRest
        ' The security key is passed through from the caller and URL-encoded into the body.
        reqest.security_key = CustomerOrOurSecutyKey
        reqest.firstname = _firstname
        reqest.lastname = _lastname
        ' address1, city and state are fixed literals rather than caller values, and they go into
        ' the body without URL-encoding.
        reqest.address1 = "1234 Main St."
        reqest.city = "Chicago"
        reqest.state = "IL"
        reqest.zip = _zip
        reqest.payment = _paymentMethod
        reqest.type = _type
        reqest.amount = _amount
        reqest.ccnumber = _ccnumber
        reqest.ccexp = _ccexp

        Dim result As String = ""
        Dim myObj = reqest

        ' amount is a Decimal, so concatenation writes it in the current culture. In a culture
        ' with a comma separator, 12.5 becomes "12,5". The caller's other fields are URL-encoded,
        ' so an "&" or "=" in them cannot split the body.
        Dim bytes = "security_key=" & WebUtility.UrlEncode(myObj.security_key) & "&firstname=" & WebUtility.UrlEncode(myObj.firstname) & "&lastname=" & WebUtility.UrlEncode(myObj.lastname) & "&address1=" & myObj.address1 & "&city=" & myObj.city & "&state=" & myObj.state &
            "&zip=" & WebUtility.UrlEncode(myObj.zip) & "&payment=" & WebUtility.UrlEncode(myObj.payment) & "&type=" & WebUtility.UrlEncode(myObj.type) & "&amount=" & myObj.amount & "&ccnumber=" & WebUtility.UrlEncode(myObj.ccnumber) & "&ccexp=" & WebUtility.UrlEncode(myObj.ccexp)
        myObj = Nothing

        ' The request goes to the payment gateway's transaction endpoint over HTTPS.
        Dim req As Net.HttpWebRequest = System.Net.WebRequest.Create("https://secure.networkmerchants.com/api/transact.php")
        req.Method = "POST"
        ' ContentLength is the UTF-8 byte count of the body, the encoding the writer uses.
        req.ContentLength = System.Text.Encoding.UTF8.GetByteCount(bytes)
        req.ContentType = "application/x-www-form-urlencoded"

        Dim wr As StreamWriter
        Try

            ' StreamWriter writes UTF-8 without a byte order mark, so the bytes sent match the
            ' ContentLength count.
            wr = New StreamWriter(req.GetRequestStream)
            wr.Write(bytes)
        Catch ex As Exception

            ' A failed write is logged through WriteOnLogFile and the method carries on.
            WriteOnLogFile(ex.Message)
        Finally
            If wr IsNot Nothing Then wr.Close()
            ' The response is read in Finally, so it is read even after a failed write. An HTTP
            ' error there is not caught.
            Dim response As Net.HttpWebResponse = req.GetResponse
            Using reader As New StreamReader(response.GetResponseStream)
                result = reader.ReadToEnd
                reader.Close()
            End Using
        End Try

        ' The raw response text is returned unparsed. This method does not interpret it.
        Return result
    End Function
    ''' <summary>
    ''' Text for the gateway's numeric response code. The groups are 100 approved, 2xx declined, 300
    ''' rejected by the gateway and 4xx processor or setup errors. Any code not listed returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetResponceCode(ResponceCode As Integer) As String
        ' Stays Nothing unless one of the Cases below assigns it.
        Dim result As String
        ' Example: 223 returns "Expired card", while 299 matches no Case and returns Nothing.
        Select Case ResponceCode
            Case 100
                result = "Transaction was approved"
            Case 200
                result = "Transaction was declined by processor"
            Case 201
                result = "Do Not honor"
            Case 202
                result = "Insufficient funds"
            Case 203
                result = "Over limit"
            Case 204
                result = "Transaction Not allowed"
            Case 220
                result = "Incorrect payment information"
            Case 221
                result = "No such card issuer"
            Case 222
                result = "No card number On file With issuer"
            Case 223
                result = "Expired card"
            Case 224
                result = "Invalid expiration Date"
            Case 225
                result = "Invalid card security code"
            Case 226
                result = "Invalid PIN"
            Case 240
                result = "Call issuer For further information"
            Case 250
                result = "Pick up card"
            Case 251
                result = "Lost card"
            Case 252
                result = "Stolen card"
            Case 253
                result = "Fraudulent card"
            Case 260
                result = "Declined With further instructions available"
            Case 261
                result = "Declined-Stop all recurring payments"
            Case 262
                result = "Declined-Stop this recurring program"
            Case 263
                result = "Declined-Update cardholder data available"
            Case 264
                result = "Declined-Retry In a few days"
            Case 300
                result = "Transaction was rejected by gateway"
            Case 400
                result = "Transaction Error returned by processor"
            Case 410
                result = "Invalid merchant configuration"
            Case 411
                result = "Merchant account Is inactive"
            Case 420
                result = "Communication Error"
            Case 421
                result = "Communication Error With issuer"
            Case 430
                result = "Duplicate transaction at processor"
            Case 440
                result = "Processor format Error"
            Case 441
                result = "Invalid transaction information"
            Case 460
                result = "Processor feature Not available"
            Case 461
                result = "Unsupported card type"
        End Select
        Return result
    End Function
    ''' <summary>
    ''' Holder for the form fields posted by POSTPayment. state has no declared type.
    ''' </summary>
    Public Class PaymentRest
        Public security_key As String
        Public firstname As String
        Public lastname As String
        Public address1 As String
        Public city As String
        Public state
        Public zip As String
        Public payment As String
        Public type As String
        Public amount As Decimal
        Public ccnumber As String
        Public ccexp As String
    End Class
    ''' <summary>
    ''' Appends to LogFile.txt in the current directory, creating the file first if it is missing.
    ''' </summary>
    Public Shared Sub WriteOnLogFile(ByVal myData As String)
        Dim filepath As String = (Directory.GetCurrentDirectory & "\LogFile.txt")
        If (Not File.Exists(filepath)) Then
            ' File.Create returns an open stream. Disposing it at once releases the file so
            ' AppendAllText can open it.
            File.Create(Directory.GetCurrentDirectory & "\LogFile.txt").Dispose()
        End If
        ' Entries are wrapped in "**" and written one after another with no line break.
        File.AppendAllText(filepath, "**" & myData & "    This error created on PaymentCard DPF" & DateTime.Now() & "**")
    End Sub
    Private Shared Sub WriteOnCardTransctionFile(ByVal myData As String)
    End Sub
    ''' <summary>
    ''' Sends the bytes with the given method and content type and returns the response body. Any
    ''' error, including an HTTP error status, returns Nothing.
    ''' </summary>
    Public Shared Function SendRequest(ByVal uri As Uri, ByVal jsonDataBytes As Byte(), ByVal contentType As String, ByVal method As String) As String
        Try

            Dim responseText As String
            Dim request As WebRequest = WebRequest.Create(uri)
            ' ContentLength is the full array length, matching the single Write below.
            request.ContentLength = jsonDataBytes.Length
            request.ContentType = contentType
            request.Method = method
            Using requeststream As Stream = request.GetRequestStream()
                requeststream.Write(jsonDataBytes, 0, jsonDataBytes.Length)
                requeststream.Close()
                ' The response is requested only after the whole body has been written.
                Using responseStream As Stream = request.GetResponse().GetResponseStream()
                    Using responseReader As StreamReader = New StreamReader(responseStream)
                        responseText = responseReader.ReadToEnd()
                    End Using
                End Using
            End Using
            Return responseText
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Rule by day of the month. Before the 20th the result is always 1. On the 20th, a last
    ''' transfer before the 19th gives 0. From the 20th on, a last transfer before the 20th or in
    ''' another month gives -1, and anything else gives 1.
    ''' </summary>
    Public Shared Function CheckTransferData(LastInv As Date) As Short
        Dim Check As Short = 1
        ' Examples: today the 20th with the last transfer on the 18th gives 0. Today the 20th with
        ' the last transfer on the 19th gives -1, because 19 is not below 19 but is below 20.
        ' Today the 25th with the last transfer on the 22nd of the same month gives 1.
        If DateTime.Now.Day >= 20 Then
            ' The two day tests together hold only on the 20th.
            If DateTime.Now.Day >= 20 And DateTime.Now.Day <= 20 And LastInv.Day < 19 Then
                Check = 0
            Else
                ' Only the month number is compared, not the year.
                If LastInv.Day < 20 Or Not DateTime.Now.Month = LastInv.Month Then
                    Check = -1
                    Return Check
                End If
            End If
        End If
        Return Check
    End Function
    ''' <summary>
    ''' Probes the network only from the 23rd of the month onward. Before that it returns True
    ''' without any network access. Any error while opening the stream returns False.
    ''' </summary>
    Public Shared Function CheckForInternetConnection() As Boolean
        Dim a As Boolean = True
        Try
            If DateTime.Now.Day >= 23 Then
                Using client = New Net.WebClient()
                    ' OpenRead makes the request. Reaching the host is enough, and the body is
                    ' never read.
                    Using stream = client.OpenRead("http://www.google.com")
                        Return True
                    End Using
                End Using
            End If
        Catch
            Return False
        End Try
        ' Reached only before the 23rd, when no probe runs.
        Return a
    End Function

    ''' <summary>
    ''' Pings a public host. Any status other than Success, or any exception such as no name
    ''' resolution, returns False.
    ''' </summary>
    Public Shared Function CheckForInternetConnectionOnLogin() As Boolean

        Try
            Dim myPing As New Net.NetworkInformation.Ping
            ' Send with a host name uses the default timeout of five seconds.
            Dim myReply As Net.NetworkInformation.PingReply = myPing.Send("www.google.com")

            If myReply.Status = Net.NetworkInformation.IPStatus.Success Then
                'الاتصال يعمل
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Stores one card transaction through sp_AddCardTransaction, with one parameter per argument.
    ''' Returns True when the procedure runs. On any error it shows the message in a message box and
    ''' returns False.
    ''' </summary>
    Public Shared Function Add_CardTransaction(ID As Integer, response As Integer, responsetext As String, authcode As Integer, transactionid As Long, avsresponse As String, cvvresponse As String, orderid As Integer, type As String, response_code As Integer, Register As Integer, MerchantID As String, TerminalID As String, Account As String, CardType As Integer, TranDatSource As String, CardHolder As String, ApprovalCode As Integer, AppLabel As String, EntryMethod As String, TotalAmount As Decimal, AuthMode As String, AID As String, TVR As String, IAD As String, TSI As Integer, ARC As Integer, Signatur As String, Zip As Integer, cvv As Integer, BillingAdress As String) As Boolean
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand()
        Dim Status As Boolean = False
        Dim oDtLanguageName As New DataTable
        Dim oSqlDataAdapter As New SqlDataAdapter

        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.StoredProcedure
        oSqlCommand.CommandText = "sp_AddCardTransaction"
        Try
            If oSqlConnection.State = ConnectionState.Closed Then
                ' Opened explicitly and disposed after the Try on both paths.
                oSqlConnection.Open()
            End If
            oSqlCommand.Parameters.AddWithValue("@ID", ID)
            oSqlCommand.Parameters.AddWithValue("@response", response)
            oSqlCommand.Parameters.AddWithValue("@responsetext", responsetext)
            oSqlCommand.Parameters.AddWithValue("@authcode", authcode)
            oSqlCommand.Parameters.AddWithValue("@transactionid", transactionid)
            oSqlCommand.Parameters.AddWithValue("@avsresponse", avsresponse)
            oSqlCommand.Parameters.AddWithValue("@cvvresponse", cvvresponse)
            oSqlCommand.Parameters.AddWithValue("@orderid", orderid)
            oSqlCommand.Parameters.AddWithValue("@type", type)
            oSqlCommand.Parameters.AddWithValue("@response_code", response_code)
            oSqlCommand.Parameters.AddWithValue("@Register", Register)
            oSqlCommand.Parameters.AddWithValue("@MerchantID", MerchantID)
            oSqlCommand.Parameters.AddWithValue("@TerminalID", TerminalID)
            oSqlCommand.Parameters.AddWithValue("@Account", Account)
            oSqlCommand.Parameters.AddWithValue("@CardType", CardType)
            oSqlCommand.Parameters.AddWithValue("@TranDatSource", TranDatSource)
            oSqlCommand.Parameters.AddWithValue("@CardHolder", CardHolder)
            oSqlCommand.Parameters.AddWithValue("@ApprovalCode", ApprovalCode)
            oSqlCommand.Parameters.AddWithValue("@AppLabel", AppLabel)
            oSqlCommand.Parameters.AddWithValue("@EntryMethod", EntryMethod)
            oSqlCommand.Parameters.AddWithValue("@TotalAmount", TotalAmount)
            oSqlCommand.Parameters.AddWithValue("@AuthMode", AuthMode)
            oSqlCommand.Parameters.AddWithValue("@AID", AID)
            oSqlCommand.Parameters.AddWithValue("@TVR", TVR)
            oSqlCommand.Parameters.AddWithValue("@IAD", IAD)
            oSqlCommand.Parameters.AddWithValue("@TSI", TSI)
            oSqlCommand.Parameters.AddWithValue("@ARC", ARC)
            ' The Signatur argument goes to the @Signature parameter.
            oSqlCommand.Parameters.AddWithValue("@Signature", Signatur)
            oSqlCommand.Parameters.AddWithValue("@Zip", Zip)
            oSqlCommand.Parameters.AddWithValue("@cvv", cvv)
            oSqlCommand.Parameters.AddWithValue("@BillingAdress", BillingAdress)
            oSqlCommand.ExecuteNonQuery()
            Status = True
        Catch ex As Exception
            ' A message box shown from the data layer blocks until the user closes it.
            MsgBox(ex.Message)
        End Try
        oSqlCommand.Dispose()
        oSqlConnection.Dispose()

        Return Status
    End Function
    ''' <summary>
    ''' One row whose ID is the highest CardsTransaction ID, or 0 when the table is empty. On error
    ''' the table is returned empty.
    ''' </summary>
    Public Shared Function Get_CardTransaction() As DataTable
        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand()
        Dim Status As Boolean = False
        Dim oDtLanguageName As New DataTable
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.Text
        oSqlCommand.CommandText = "select isnull(MAX(ID),0) as ID from CardsTransaction"
        Try
            If oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Open()
            End If
            oSqlDataAdapter.SelectCommand = oSqlCommand
            ' The SELECT runs once through ExecuteNonQuery, with its row discarded, and again
            ' through Fill, which builds the table.
            oSqlCommand.ExecuteNonQuery()
            oSqlDataAdapter.Fill(oDtLanguageName)
        Catch ex As Exception
        End Try
        oSqlCommand.Dispose()
        Return oDtLanguageName
    End Function
    ''' <summary>
    ''' Reads the date of the last submission from the first line of filePath. It returns True when
    ''' the file is missing or the day is before the 20th. CDate throws if that line is not a date.
    ''' </summary>
    Public Shared Function CheckTransferDataOnReast(ByVal filePath As String) As Boolean
        Dim Check As Boolean = True
        If DateTime.Now.Day >= 20 Then
            If File.Exists(filePath) Then

                Dim lastsubmission As String = ""
                ' Only the first line is read, and the reader is closed straight after.
                Dim Reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(filePath)
                lastsubmission = Reader.ReadLine()
                Reader.Close()
                ' CDate parses with the current culture, so the file's date format must match it.
                Dim LastInv As Date = CDate(lastsubmission)
                ' Days 20 and 21 are a grace window: a last submission before the 19th still
                ' passes. Example: today the 20th with the last submission on the 10th gives True.
                If DateTime.Now.Day >= 20 And DateTime.Now.Day <= 21 And LastInv.Day < 19 Then

                Else
                    ' Otherwise, from the 20th on, the last submission must be on or after the
                    ' 20th of the current month. Example: today the 25th with the last submission
                    ' on the 28th of the previous month gives False.
                    If LastInv.Day < 20 Or Not DateTime.Now.Month = LastInv.Month Then
                        ' As in CheckTransferData, only the month number is compared, not the
                        ' year.
                        Check = False
                    End If
                End If
            End If
        End If
        Return Check
    End Function

End Class
