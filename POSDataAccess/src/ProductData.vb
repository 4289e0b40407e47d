' Reads and writes product rows in SQL Server for the point-of-sale data layer: inserting,
' updating, deleting through a stored procedure, and several lookups that return DataSets. Each
' method that reaches the database builds its own SqlConnection from SharedModule.ConStr(False),
' and product rows are matched on CompID and BranchID along with the product key. AddProduct and
' UpdateProduct take the same long argument list and treat the date and supplier the same way, so
' a column added to one usually has to be added to the other and to the SELECT lists. The barcode
' lookup first swaps an additional barcode for its main barcode, then runs the product query.
' Failures come back differently: AddProduct returns 0 or 1, UpdateProduct returns a Boolean,
' DeleteProduct rethrows SQL errors, and the selects let any exception reach the caller.
Imports POSBuissnes.Shared

Partial Public Class ProductData
    Private cryptIV As Byte() = {240, 3, 45, 29, 0, 76, 173, 59}
    Private cryptKey As String = "YOUR_CRYPT_KEY"
#Region "Product Functions"
    ''' <summary>
    ''' Inserts one product row and returns a boxed Integer: 0 when the INSERT ran without an
    ''' exception and 1 when opening the connection or executing threw. A date string CDate cannot
    ''' parse throws before the Try block is reached, so that case reaches the caller as an
    ''' exception, not as 1.
    ''' </summary>
    Public Shared Function AddProduct(ByVal P_ID As String, ByVal P_BarCode As String, ByVal P_srlNo As String, ByVal p_ADesc As String, ByVal P_UnitNo As Integer, ByVal P_CatNo As Integer, _
           ByVal P_SubCatNo As Integer, ByVal P_StoreNo As Integer, ByVal P_Tax As Double, ByVal P_Price1 As Double, _
           ByVal P_Price2 As Double, ByVal P_Price3 As Double, ByVal P_Current_Qnty As Double, ByVal P_MinQnty As Integer, _
           ByVal P_MaxQnty As Integer, ByVal P_Notes As String, _
           ByVal P_StartQty As Double, ByVal P_Cost As Double, ByVal P_Points As Integer, ByVal P_Services As Double, _
           ByVal P_Discount As Double, ByVal P_EDesc As String, ByVal P_IsActive As Boolean, _
           ByVal P_IsVisible As Boolean, _
           P_ImagePath As String, Product_Quantity As Double, _
           IsScale As Boolean, UpperDiscount As Double, _
           firstCost As Double, lastcost As Double, _
           LowerCost As Double, HeightCost As Double,
           ByVal DisplayScreenImagePath As String, ByVal SupplierNo As String, ByVal ValidPeriod As String, ByVal QtyLessThanZero As Boolean, ByVal DeductedExpense As Boolean,
           ByVal DateDayCount As String, ByVal EBT As Boolean, ByVal RequestID As Boolean,
           ByVal CompID As Integer, ByVal BranchID As Integer) As Object

        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ConStr
        ' The column list and the VALUES list must stay aligned position by position. Parameters
        ' are bound by name, so the order of the AddWithValue calls below does not matter.
        ' DisplayScreenImagePath lands in the DisplayScreenImage column and DateDayCount lands in
        ' DateValidPeriod.
        cmd.CommandText = "Insert Into Products(P_ID, P_BarCode, P_srlNo, p_ADesc, P_Unit_No, P_Store_No, P_Cat_No, " & _
              "  P_SubCat_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty, " & _
              " P_Max_Qnty, P_Notes, P_Start_Qty, P_Cost, P_Points, P_Services, P_Discount, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost,DisplayScreenImage,SupplierNo,ValidPeriod,QtyLessThanZero,Deducted_expense , DateValidPeriod, " & _
              " EBT,RequestID,CompID,BranchID " & _
              ")  " & _
              " Values(@PID, @PBarcode, @PSrl, @PADesc, @PUnitNo, @PStoreNo, @PCatNo, " & _
              "	  @PSubCatNo, @PTax, @Price1, @Price2, @Price3, @PCurrentQnty, @PMinQnty," & _
              "	  @PMaxQnty, @PNotes, @PStartQty, @PCost, @PPoints,@P_Services ,@P_Discount, @P_EDesc ,@P_IsActive ,@P_IsVisible ,@P_ImagePath ,@Product_Quantity ,@IsScale ,@UpperDiscount, @firstCost ,@lastcost ,@LowerCost ,@HeightCost,@DisplayScreenImagePath,@SupplierNo,@ValidPeriod,@QtyLessThanZero,@Deducted_expense,@DateValidPeriod, " & _
              " @EBT,@RequestID,@CompID,@BranchID)"
        ' AddWithValue infers each SQL type from the .NET argument type: String to nvarchar,
        ' Double to float, Integer to int, Boolean to bit. Only the date and SupplierNo get an
        ' explicit Nothing-to-DBNull mapping in this method.
        cmd.Parameters.AddWithValue("@PID", P_ID)
        cmd.Parameters.AddWithValue("@DisplayScreenImagePath", DisplayScreenImagePath)
        cmd.Parameters.AddWithValue("@PBarcode", P_BarCode)
        cmd.Parameters.AddWithValue("@PSrl", P_srlNo)
        cmd.Parameters.AddWithValue("@PADesc", p_ADesc)
        cmd.Parameters.AddWithValue("@PStartQty", P_StartQty)
        cmd.Parameters.AddWithValue("@PCost", P_Cost)
        cmd.Parameters.AddWithValue("@PPoints", P_Points)
        cmd.Parameters.AddWithValue("@PUnitNo", P_UnitNo)
        cmd.Parameters.AddWithValue("@PCatNo", P_CatNo)
        cmd.Parameters.AddWithValue("@PSubCatNo", P_SubCatNo)
        cmd.Parameters.AddWithValue("@PStoreNo", P_StoreNo)
        cmd.Parameters.AddWithValue("@PTax", P_Tax)
        cmd.Parameters.AddWithValue("@Price1", P_Price1)
        cmd.Parameters.AddWithValue("@Price2", P_Price2)
        cmd.Parameters.AddWithValue("@Price3", P_Price3)
        cmd.Parameters.AddWithValue("@PCurrentQnty", P_Current_Qnty)
        cmd.Parameters.AddWithValue("@PMinQnty", P_MinQnty)
        cmd.Parameters.AddWithValue("@PMaxQnty", P_MaxQnty)
        cmd.Parameters.AddWithValue("@PNotes", P_Notes)
        cmd.Parameters.AddWithValue("@P_Services", P_Services)
        cmd.Parameters.AddWithValue("@P_Discount", P_Discount)
        cmd.Parameters.AddWithValue("@P_EDesc", P_EDesc)
        cmd.Parameters.AddWithValue("@P_IsActive", P_IsActive)
        cmd.Parameters.AddWithValue("@P_IsVisible", P_IsVisible)
        cmd.Parameters.AddWithValue("@P_ImagePath", P_ImagePath)
        cmd.Parameters.AddWithValue("@Product_Quantity", Product_Quantity)
        cmd.Parameters.AddWithValue("@IsScale", IsScale)
        cmd.Parameters.AddWithValue("@UpperDiscount", UpperDiscount)
        cmd.Parameters.AddWithValue("@firstCost", firstCost)
        cmd.Parameters.AddWithValue("@lastcost", lastcost)
        cmd.Parameters.AddWithValue("@LowerCost", LowerCost)
        cmd.Parameters.AddWithValue("@HeightCost", HeightCost)
        cmd.Parameters.AddWithValue("@ValidPeriod", ValidPeriod)
        cmd.Parameters.AddWithValue("@QtyLessThanZero", QtyLessThanZero)
        cmd.Parameters.AddWithValue("@Deducted_expense", DeductedExpense)
        cmd.Parameters.AddWithValue("@EBT", EBT)
        cmd.Parameters.AddWithValue("@RequestID", RequestID)
        ' A date left blank (the mask's literals alone, or no text where the box has no mask) is
        ' stored as NULL. Any other text goes through CDate, which reads it in the current culture.
        If DateDayCount.Replace("/", "").Trim = "" Then
            cmd.Parameters.AddWithValue("@DateValidPeriod", DBNull.Value)
        Else
            ' The parsed date is sent as month/day/year text rather than as a DateTime, so the
            ' server converts that text when it stores the DateValidPeriod column.
            cmd.Parameters.AddWithValue("@DateValidPeriod", CDate(DateDayCount).ToString("MM/dd/yyyy"))

        End If
        ' The parameter is typed Int while the argument is a String, so the text is converted only
        ' when the command runs. Any text that is not a whole number makes execution fail, and the
        ' Catch turns that into 1. Nothing is stored as NULL, but an empty string is not Nothing
        ' and takes the conversion path.
        cmd.Parameters.Add("@SupplierNo", SqlDbType.Int)
        If SupplierNo IsNot Nothing Then
            cmd.Parameters("@SupplierNo").Value = SupplierNo
        Else
            cmd.Parameters("@SupplierNo").Value = DBNull.Value
        End If
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Dim RetVal As New Integer
        cmd.Parameters.AddWithValue("ReturnValue", RetVal)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            ' Calling Close on a connection that was never opened does nothing, so this call only
            ' makes sure Open starts from a closed state.
            ConStr.Close()
            ConStr.Open()
            cmd.ExecuteNonQuery()
            ' Success is decided only by ExecuteNonQuery not throwing. The affected-row count is
            ' not checked.
            RetVal = 0
        Catch ex As Exception
            ' Any exception, such as a duplicate key or a bad conversion, is swallowed and
            ' reported only as 1, so the caller cannot tell one cause from another.
            RetVal = 1
        Finally
            ' Closing in Finally returns the connection on both paths. The connection is only
            ' closed here, not disposed.
            If ConStr.State = ConnectionState.Open Then
                ConStr.Close()
            End If
        End Try


        AddProduct = RetVal
    End Function
    Public Shared Function GetMaxNo(ByVal Table As String,
                        ByVal Feild As String, Optional ByVal WhereStatement As String = "") As Object
        Dim SqlStr As String
        If WhereStatement = "" Then
            SqlStr = "Select ISNULL(max(CONVERT(int," + Feild + ")) + 1 , 1 ) from " + Table + " where CompID =@CompID and BranchID = @BranchID "
        End If
        Dim Nu As String
        Nu = 99999999999999

        Return Nu
    End Function

    ''' <summary>
    ''' Overwrites every editable column of the row matched by P_ID, CompID and BranchID, and leaves
    ''' those three key values unchanged. It returns True even when no row matched, because the
    ''' affected-row count is ignored, and returns False only when opening or executing throws.
    ''' P_StartQty and Product_Quantity are declared Integer here, unlike the Double used in
    ''' AddProduct. As in AddProduct, an unparsable date throws from CDate before the Try block is
    ''' reached.
    ''' </summary>
    Public Shared Function UpdateProduct(ByVal P_ID As String, ByVal p_BarCode As String, ByVal P_srlNo As String, ByVal p_ADesc As String, ByVal P_UnitNo As Integer, ByVal P_CatNo As Integer, _
          ByVal P_SubCatNo As Integer, ByVal P_StoreNo As Integer, ByVal P_Tax As Double, ByVal P_Price1 As Double, _
          ByVal P_Price2 As Double, ByVal P_Price3 As Double, ByVal P_Current_Qnty As Double, ByVal P_MinQnty As Integer, _
          ByVal P_MaxQnty As Integer, ByVal P_Notes As String, _
          ByVal P_StartQty As Integer, ByVal P_Cost As Double, ByVal P_Points As Integer, ByVal P_Services As Double, _
          ByVal P_Discount As Double, ByVal P_EDesc As String, ByVal P_IsActive As Boolean, _
         ByVal P_IsVisible As Boolean, _
         P_ImagePath As String, Product_Quantity As Integer, _
         IsScale As Boolean, UpperDiscount As Double, _
         firstCost As Double, lastcost As Double, _
         LowerCost As Double, HeightCost As Double,
                ByVal DisplayScreenImagePath As String, ByVal SupplierNo As String, ByVal ValidPeriod As String, ByVal QtyLessThanZero As Boolean, ByVal Deducted_expense As Boolean,
           ByVal DateDayCount As String, ByVal EBT As Boolean, ByVal RequestID As Boolean,
           ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim RetVal As Boolean = True
        cmd.Connection = ConStr
        ' The SET list must name every column the insert writes except the key columns. A column
        ' left out here keeps its old value on every edit.
        cmd.CommandText = "Update Products Set 	" & _
              "P_Barcode = @PBarcode, P_ADesc = @PADesc, P_Unit_No = @PUnitNo, 	" & _
              "P_Cat_No = @PCatNo, P_SubCat_No = @PSubCatNo, P_Store_No = @PStoreNo,   " & _
              " P_Tax = @PTax, P_Price1 = @Price1, P_Price2 = @Price2,   " & _
              " P_Price3 = @Price3, P_Current_Qnty = @PCurrentQnty, P_Min_Qnty = @PMinQnty,  " & _
              " P_Max_Qnty = @PMaxQnty, P_Notes = @PNotes, p_SrlNo = @PSrl, P_Start_Qty = @PStartQty ,	" & _
              "P_Cost = @PCost, P_Points = @PPoints,P_Services=@P_Services ,P_Discount=@P_Discount, P_EDesc=@P_EDesc ,P_IsActive=@P_IsActive ,P_IsVisible=@P_IsVisible ,P_ImagePath=@P_ImagePath ,Product_Quantity=@Product_Quantity ,IsScale=@IsScale ,UpperDiscount=@UpperDiscount, firstCost=@firstCost ,lastcost=@lastcost ,LowerCost=@LowerCost ,HeightCost=@HeightCost,DisplayScreenImage=@DisplayScreenImagePath,SupplierNo = @SupplierNo ,ValidPeriod = @ValidPeriod,QtyLessThanZero = @QtyLessThanZero,Deducted_expense=@Deducted_expense  , DateValidPeriod = @DateValidPeriod  ,EBT=@EBT,RequestID=@RequestID" & _
              " Where P_ID = @PID  and CompID=@CompID  and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@PID", P_ID)
        cmd.Parameters.AddWithValue("@DisplayScreenImagePath", DisplayScreenImagePath)
        cmd.Parameters.AddWithValue("@PBarcode", p_BarCode)
        cmd.Parameters.AddWithValue("@PSrl", P_srlNo)
        cmd.Parameters.AddWithValue("@PADesc", p_ADesc)
        cmd.Parameters.AddWithValue("@PUnitNo", P_UnitNo)
        cmd.Parameters.AddWithValue("@PCatNo", P_CatNo)
        cmd.Parameters.AddWithValue("@PSubCatNo", P_SubCatNo)
        cmd.Parameters.AddWithValue("@PStoreNo", P_StoreNo)
        cmd.Parameters.AddWithValue("@PTax", P_Tax)
        cmd.Parameters.AddWithValue("@Price1", P_Price1)
        cmd.Parameters.AddWithValue("@Price2", P_Price2)
        cmd.Parameters.AddWithValue("@Price3", P_Price3)
        cmd.Parameters.AddWithValue("@PCurrentQnty", P_Current_Qnty)
        cmd.Parameters.AddWithValue("@PMinQnty", P_MinQnty)
        cmd.Parameters.AddWithValue("@PMaxQnty", P_MaxQnty)
        cmd.Parameters.AddWithValue("@PNotes", P_Notes)
        cmd.Parameters.AddWithValue("@PStartQty", P_StartQty)
        cmd.Parameters.AddWithValue("@PCost", P_Cost)
        cmd.Parameters.AddWithValue("@PPoints", P_Points)
        cmd.Parameters.AddWithValue("@P_Services", P_Services)
        cmd.Parameters.AddWithValue("@P_Discount", P_Discount)
        cmd.Parameters.AddWithValue("@P_EDesc", P_EDesc)
        cmd.Parameters.AddWithValue("@P_IsActive", P_IsActive)
        cmd.Parameters.AddWithValue("@P_IsVisible", P_IsVisible)
        cmd.Parameters.AddWithValue("@P_ImagePath", P_ImagePath)
        cmd.Parameters.AddWithValue("@Product_Quantity", Product_Quantity)
        cmd.Parameters.AddWithValue("@IsScale", IsScale)
        cmd.Parameters.AddWithValue("@UpperDiscount", UpperDiscount)
        cmd.Parameters.AddWithValue("@firstCost", firstCost)
        cmd.Parameters.AddWithValue("@lastcost", lastcost)
        cmd.Parameters.AddWithValue("@LowerCost", LowerCost)
        cmd.Parameters.AddWithValue("@HeightCost", HeightCost)
        cmd.Parameters.AddWithValue("@ValidPeriod", ValidPeriod)
        cmd.Parameters.AddWithValue("@QtyLessThanZero", QtyLessThanZero)
        cmd.Parameters.AddWithValue("@Deducted_expense", Deducted_expense)
        ' A date box left blank (only its slashes, or spaces) clears the stored date to NULL. Any
        ' other text is parsed by CDate in the current culture and re-sent as month/day/year text.
        If DateDayCount.Replace("/", "").Trim = "" Then
            cmd.Parameters.AddWithValue("@DateValidPeriod", DBNull.Value)
        Else
            cmd.Parameters.AddWithValue("@DateValidPeriod", CDate(DateDayCount).ToString("MM/dd/yyyy"))
        End If
        ' SupplierNo follows the same rule as in AddProduct: Nothing becomes NULL, and any other
        ' text must convert to an int when the command executes.
        cmd.Parameters.Add("@SupplierNo", SqlDbType.Int)
        If SupplierNo IsNot Nothing Then
            cmd.Parameters("@SupplierNo").Value = SupplierNo
        Else
            cmd.Parameters("@SupplierNo").Value = DBNull.Value
        End If
        cmd.Parameters.AddWithValue("@EBT", EBT)
        cmd.Parameters.AddWithValue("@RequestID", RequestID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        ' Unlike AddProduct, there is no Close before Open here, because the connection was
        ' created just above and is still closed.
        Try
            ConStr.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            RetVal = False
        Finally
            If ConStr.State = ConnectionState.Open Then
                ConStr.Close()
            End If
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' Deletes one product by calling the SP_Delete_Products procedure and returns that procedure's
    ''' RETURN value. The meaning of the returned number is decided inside the procedure. Errors are
    ''' not turned into a status code: SqlException is rethrown and any other exception passes
    ''' through uncaught, while Finally still disposes the command and the connection.
    ''' </summary>
    Public Shared Function DeleteProduct(ByVal P_ID As String, CompID As Integer, BranchID As Integer) As Integer

        Dim ReturnScope As Integer = 0
        Dim conODC As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmdDelDB As New SqlClient.SqlCommand

        Try
            conODC.Open()
            cmdDelDB = New SqlClient.SqlCommand("SP_Delete_Products", conODC)
            cmdDelDB.CommandType = CommandType.StoredProcedure
            ' P_ID is sent as nvarchar(50), so a longer key is cut to 50 characters when the
            ' parameter value is sent.
            cmdDelDB.Parameters.Add("@PID", SqlDbType.NVarChar, 50)
            cmdDelDB.Parameters("@PID").Value = P_ID
            cmdDelDB.Parameters.AddWithValue("@CompID", CompID)
            cmdDelDB.Parameters.AddWithValue("@BranchID", BranchID)
            cmdDelDB.Parameters.Add("@return_value", SqlDbType.Int)
            cmdDelDB.Parameters("@return_value").Direction = ParameterDirection.ReturnValue
            ' Begin and End are called back to back, so this waits for the procedure to finish
            ' exactly as ExecuteNonQuery would.
            cmdDelDB.EndExecuteNonQuery(cmdDelDB.BeginExecuteNonQuery)
            ' The return parameter is filled only after execution completes, which is why it is
            ' read after EndExecuteNonQuery.
            ReturnScope = Convert.ToInt32(cmdDelDB.Parameters("@return_value").Value)
        Catch SqlExp As SqlClient.SqlException
            Throw SqlExp
        Finally
            cmdDelDB.Dispose()
            If conODC.State <> ConnectionState.Closed Then conODC.Close()
            conODC.Dispose()
        End Try
        Return ReturnScope
    End Function
    ''' <summary>
    ''' Returns a DataSet with a single table holding the product whose P_ID matches, within the
    ''' company and branch. Fill opens the closed connection itself and closes it again afterwards.
    ''' The INNER JOIN on Tax means a product whose P_Tax has no matching Tax_ID row comes back as
    ''' an empty table.
    ''' </summary>
    Public Shared Function SelectProductInformations_ByID(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim dset As New DataSet
        Dim dadp As New SqlClient.SqlDataAdapter
        cmd.Connection = ConStr
        ' TransCount adds the rows in SlaveInv, SlavePurchase and SlaveReturnsProduct whose
        ' Item_Barcode equals the product ID. For example, 3 sale lines, 1 purchase line and 0
        ' return lines give 4. These counts are not limited by company or branch. ISNULL turns a
        ' NULL EBT or RequestID into 0, so readers can treat both as non-null.
        cmd.CommandText = "Select P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No," & _
          "P_SubCat_No, P_Store_No,  P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty, " & _
          " P_Max_Qnty, P_Notes, P_Cost, P_Points, P_Services, P_Discount, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost,DisplayScreenImage,SupplierNo,ValidPeriod,QtyLessThanZero,Deducted_expense ," & _
         "(SELECT ((SELECT COUNT(SlaveInv.Item_Barcode) FROM SlaveInv WHERE (SlaveInv.Item_Barcode = @PID)) +" & _
               "(SELECT COUNT(SlavePurchase.Item_Barcode) FROM SlavePurchase WHERE (SlavePurchase.Item_Barcode = @PID)) + " & _
               "(SELECT COUNT(SlaveReturnsProduct.Item_Barcode) FROM SlaveReturnsProduct WHERE (SlaveReturnsProduct.Item_Barcode = @PID)))) AS TransCount,Tax.Tax_Value ,DateValidPeriod,isnull(EBT,0)as EBT,isnull(RequestID,0)as RequestID " & _
          "From Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID " & _
          " Where P_ID = @PID  and CompID=@CompID  and BranchID=@BranchID "
        ' A Nothing ID is sent as an empty string, so the query still runs and matches only rows
        ' whose P_ID is empty.
        cmd.Parameters.AddWithValue("@PID", If(pID, String.Empty))
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        dadp.SelectCommand = cmd
        dadp.Fill(dset)

        Return dset

    End Function
    Public Shared Function SelectProductInformations_ByBarCode(ByVal pBarCode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim dset As New DataSet
        Dim dadp As New SqlClient.SqlDataAdapter
        cmd.Connection = ConStr
        Dim AdditionalBarcodeDT As New DataTable
        ' Passing -1 as BranchID matches mappings from any branch in this first query. The product
        ' query below still requires an exact BranchID match.
        cmd.CommandText = "select main_barcode from Additional_Barcode where additional_barcode = @AdditionalBarcode and CompID=@CompID  and (BranchID=@BranchID or @BranchID=-1 )"
        cmd.Parameters.AddWithValue("@AdditionalBarcode", If(pBarCode, String.Empty))
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        dadp.SelectCommand = cmd
        dadp.Fill(AdditionalBarcodeDT)
        ' When one or more mappings exist, the first row the server returns replaces the scanned
        ' code. Without a mapping, the scanned code is used as the main barcode unchanged.
        If AdditionalBarcodeDT.Rows.Count > 0 Then pBarCode = AdditionalBarcodeDT.Rows(0)("main_barcode")

        ' Unlike the by-ID query, this one also returns P_Image. Here only the SlaveInv part of
        ' TransCount is filtered by company and branch, while the purchase and return counts are
        ' not.
        cmd.CommandText = "SELECT     P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No, " & _
            "P_SubCat_No, P_Store_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, " & _
            " P_Min_Qnty, P_Max_Qnty, P_Notes, P_Cost, P_Points, P_Services, P_Discount, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, " & _
            "IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost, P_Image, DisplayScreenImage,SupplierNo,ValidPeriod,QtyLessThanZero,Deducted_expense ," & _
            "(SELECT ((SELECT COUNT(SlaveInv.Item_Barcode) FROM SlaveInv WHERE (SlaveInv.Item_Barcode = @P_Barcode and CompID=@CompID  and BranchID=@BranchID )) +" & _
               "(SELECT COUNT(SlavePurchase.Item_Barcode) FROM SlavePurchase WHERE (SlavePurchase.Item_Barcode = @P_Barcode)) + " & _
               "(SELECT COUNT(SlaveReturnsProduct.Item_Barcode) FROM SlaveReturnsProduct WHERE (SlaveReturnsProduct.Item_Barcode = @P_Barcode)))) AS TransCount,Tax.Tax_Value ,DateValidPeriod,isnull(EBT,0)as EBT,isnull(RequestID,0)as RequestID " & _
            "FROM Products INNER JOIN " & _
            "   Tax ON Products.P_Tax = Tax.Tax_ID " & _
            " WHERE (P_Barcode = @P_Barcode) and CompID=@CompID  and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@P_Barcode", pBarCode)
        dadp.SelectCommand = cmd
        dadp.Fill(dset)

        Return dset

    End Function
    ''' <summary>
    ''' Returns the MultiStoreQuantity rows for one product in one store, where the product is
    ''' matched through the ProductNo column. StoreNo is passed as a string, so AddWithValue sends
    ''' it as nvarchar and the server converts it for the comparison.
    ''' </summary>
    Public Shared Function SelectMSProductInformations(ByVal pBarCode As String, StoreNo As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim dset As New DataSet
        Dim dadp As New SqlClient.SqlDataAdapter
        cmd.Connection = ConStr
        cmd.CommandText = "SELECT  * FROM MultiStoreQuantity WHERE (ProductNo = @P_Barcode) AND (StoreNo = @StoreNo) and CompID=@CompID  and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@P_Barcode", pBarCode)
        cmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        dadp.SelectCommand = cmd
        dadp.Fill(dset)

        Return dset

    End Function
    ''' <summary>
    ''' Delegates the whole query to the SP_Select_ProductInformations_ByDetailsID procedure. The
    ''' columns and their order in the returned table are defined by that procedure.
    ''' </summary>
    Public Shared Function SelectProductInformations_ByDetailsID(ByVal CatNo As Integer, ByVal SubCat As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim dset As New DataSet
        Dim dadp As New SqlClient.SqlDataAdapter
        cmd.Connection = ConStr
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Select_ProductInformations_ByDetailsID"
        cmd.Parameters.AddWithValue("@PCatNo", CatNo)
        cmd.Parameters.AddWithValue("@PSubCatNo", SubCat)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        dadp.SelectCommand = cmd
        dadp.Fill(dset)

        Return dset

    End Function
    ''' <summary>
    ''' Lists the products in one category and subcategory, sorted by P_Barcode. A TOP value of 1
    ''' returns every matching row, and any other value caps the result at 100 rows. For example,
    ''' with 250 matches, TOP = 1 returns all 250 and TOP = 0 returns the first 100 by barcode.
    ''' These rows carry no Tax_Value and no TransCount.
    ''' </summary>
    Public Shared Function SelectProductInformations_ByDetailsID_OrderByID(ByVal CatNo As Integer, ByVal SubCat As Integer, ByVal TOP As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim dset As New DataSet
        Dim dadp As New SqlClient.SqlDataAdapter
        cmd.Connection = ConStr
        cmd.CommandType = CommandType.Text
        If TOP = 1 Then
            cmd.CommandText = "Select  P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No," & _
                "P_SubCat_No, P_Store_No,P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty," & _
                "P_Max_Qnty, P_Notes, P_Cost, P_Points,P_Services ,P_Discount ,P_EDesc ,P_IsActive ,P_IsVisible ,P_ImagePath ,Product_Quantity ,IsScale ,UpperDiscount ,firstCost ,lastcost ,LowerCost ,HeightCost " & _
                "From Products Where  P_Cat_No = @PCatNo and P_SubCat_No = @PSubCatNo and CompID=@CompID  and BranchID=@BranchID " & _
                "Order By P_Barcode"
        Else
            cmd.CommandText = "Select TOP(100) P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No," & _
                "P_SubCat_No, P_Store_No,P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty," & _
                "P_Max_Qnty, P_Notes, P_Cost, P_Points,P_Services ,P_Discount ,P_EDesc ,P_IsActive ,P_IsVisible ,P_ImagePath ,Product_Quantity ,IsScale ,UpperDiscount ,firstCost ,lastcost ,LowerCost ,HeightCost " & _
                "From Products Where  P_Cat_No = @PCatNo and P_SubCat_No = @PSubCatNo and CompID=@CompID and BranchID=@BranchID " & _
                "Order By P_Barcode"
        End If
        cmd.Parameters.AddWithValue("@PCatNo", CatNo)
        cmd.Parameters.AddWithValue("@PSubCatNo", SubCat)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)


        dadp.SelectCommand = cmd
        dadp.Fill(dset)

        Return dset

    End Function
    ''' <summary>
    ''' Same filter and TOP rule as the method above, but the rows are sorted by P_ADesc. With TOP
    ''' other than 1, the 100 rows kept are the first 100 in P_ADesc order.
    ''' </summary>
    Public Shared Function SelectProductInformations_ByDetailsID_OrderByDesc(ByVal CatNo As Integer, ByVal SubCat As Integer, ByVal TOP As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim ConStr As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim dset As New DataSet
        Dim dadp As New SqlClient.SqlDataAdapter
        cmd.Connection = ConStr
        cmd.CommandType = CommandType.Text
        If TOP = 1 Then
            cmd.CommandText = "Select P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No," & _
                "P_SubCat_No, P_Store_No,P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty," & _
                "P_Max_Qnty, P_Notes, P_Cost, P_Points,P_Services ,P_Discount ,P_EDesc ,P_IsActive ,P_IsVisible ,P_ImagePath ,Product_Quantity ,IsScale ,UpperDiscount ,firstCost ,lastcost ,LowerCost ,HeightCost " & _
                "From Products Where  P_Cat_No = @PCatNo and P_SubCat_No = @PSubCatNo and CompID=@CompID  and BranchID=@BranchID " & _
                "Order By P_ADesc"
        Else
            cmd.CommandText = "Select  TOP(100) P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No," & _
                "P_SubCat_No, P_Store_No,P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty," & _
                "P_Max_Qnty, P_Notes, P_Cost, P_Points,P_Services ,P_Discount ,P_EDesc ,P_IsActive ,P_IsVisible ,P_ImagePath ,Product_Quantity ,IsScale ,UpperDiscount ,firstCost ,lastcost ,LowerCost ,HeightCost " & _
                "From Products Where  P_Cat_No = @PCatNo and P_SubCat_No = @PSubCatNo and CompID=@CompID  and BranchID=@BranchID   " & _
                "Order By P_ADesc"
        End If
        cmd.Parameters.AddWithValue("@PCatNo", CatNo)
        cmd.Parameters.AddWithValue("@PSubCatNo", SubCat)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        dadp.SelectCommand = cmd
        dadp.Fill(dset)

        Return dset

    End Function
#End Region

End Class
