' Provides shared SQL Server data-access routines for products, their additional barcodes,
' per-store quantities, tax and the service percent, plus an FTP image upload. Each database
' routine builds its own connection from ConStr and binds values with AddWithValue. All but the
' service-percent read filter rows by CompID and BranchID, so no state is shared between calls and
' they can run in any order. Reads go through a SqlDataAdapter, which opens and closes the
' connection itself; writes open the connection explicitly and close it in Finally. Most routines
' catch exceptions and return an empty table, zero, False or Nothing instead of rethrowing.
Imports System.Data.SqlClient
Imports System.Net
Imports System.IO
Imports sqlH.sql

Partial Public Class ProductData

    ''' <summary>
    ''' Reads the product whose P_Barcode matches P_ID in the given company and branch, giving zero
    ''' or more rows. Besides stored columns it adds ActualQuantity, differenceQuantity,
    ''' DifferenceCost and CostBalance as float columns fixed at 0.0, so the table already carries
    ''' numeric columns under those names. P_SubCat_No comes back renamed as Categories.
    ''' </summary>
    Public Shared Function dtGetProductJard(ByVal P_ID, CompID, BranchID) As DataTable

        Dim _Conn As New SqlConnection(ConStr)

        'Put connection string into Connection object
        Dim _cmd As New SqlCommand
        Dim _dtrE As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter

        'Set command properties
        _cmd.Connection = _Conn
        ' CONVERT to Decimal(18, 4) fixes the quantity's type and scale in the result, e.g. a
        ' stored 7 arrives as 7.0000 in a decimal column.
        _cmd.CommandText = "Select P_Barcode, P_ADesc, P_Cost,  CONVERT(Decimal(18, 4), P_Current_Qnty) As P_Current_Qnty , CONVERT(float, 0.0 )As ActualQuantity ," _
                        & "CONVERT(float, 0.0 ) As differenceQuantity , CONVERT(float, 0.0 ) As DifferenceCost  ,  P_SubCat_No As Categories , P_Start_Qty ,CONVERT(float, 0.0 ) As CostBalance  " & vbCrLf _
                         & "from Products where P_Barcode = @P_Barcode And CompID=@CompID And BranchID=@BranchID "

        _cmd.Parameters.AddWithValue("@P_Barcode", P_ID)
        _cmd.Parameters.AddWithValue("@CompID", CompID)
        _cmd.Parameters.AddWithValue("@BranchID", BranchID)

        da.SelectCommand = _cmd
        ' The connection is never opened here; Fill finds it closed, opens it, runs the query and
        ' closes it again. Exceptions are not caught and reach the caller.
        da.Fill(_dtrE)

        Return _dtrE

    End Function

    ''' <summary>
    ''' Returns P_Start_Qty for the product whose P_ID equals the Barcode argument, so callers must
    ''' pass the product ID, not a P_Barcode value. An unknown ID gives an empty table, and
    ''' exceptions propagate.
    ''' </summary>
    Public Shared Function GetStartQtyy(ByVal Barcode, CompID, BranchID) As DataTable
        Dim _Conn As New SqlConnection(ConStr)
        'Put connection string into Connection object
        Dim _cmd As New SqlCommand
        Dim _dtrE As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter

        'Set command properties
        _cmd.Connection = _Conn
        _cmd.CommandText = "Select  P_Start_Qty  FROM Products  WHERE (Products.P_ID = @P_ID) And CompID=@CompID And BranchID=@BranchID "

        _cmd.Parameters.AddWithValue("@P_ID", Barcode)
        _cmd.Parameters.AddWithValue("@CompID", CompID)
        _cmd.Parameters.AddWithValue("@BranchID", BranchID)

        da.SelectCommand = _cmd
        da.Fill(_dtrE)

        Return _dtrE
    End Function

    ''' <summary>
    ''' Returns the full MultiStoreQuantity row(s) for one product in one store, matching ProductNo
    ''' against the barcode. An empty table means that store has no quantity row for the product;
    ''' exceptions propagate.
    ''' </summary>
    Public Shared Function GetMultiStoreByBarcodeAndStore(ByVal Barcode, StoreNo, CompID, BranchID) As DataTable
        Dim _Conn As New SqlConnection(ConStr)
        'Put connection string into Connection object
        Dim _cmd As New SqlCommand
        Dim _dtrE As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter

        'Set command properties
        _cmd.Connection = _Conn
        _cmd.CommandText = "Select  *  from MultiStoreQuantity where ProductNo = @P_Barcode And StoreNo=@StoreNo And CompID=@CompID And BranchID=@BranchID "

        _cmd.Parameters.AddWithValue("@P_Barcode", Barcode)
        _cmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        _cmd.Parameters.AddWithValue("@CompID", CompID)
        _cmd.Parameters.AddWithValue("@BranchID", BranchID)

        da.SelectCommand = _cmd
        da.Fill(_dtrE)

        Return _dtrE
    End Function

    ''' <summary>
    ''' Subtracts NewQty from P_Current_Qnty for the source store in MultiStoreQuantity, the
    ''' counterpart of UpdateTransMultQTyBlus. Each call uses its own connection and commits on its
    ''' own, so a transfer of 5 units is two separate updates. If no row matches the WHERE clause,
    ''' nothing changes and no error is raised.
    ''' </summary>
    Public Shared Function UpdateTransMultQTyMinus(ByVal Barcode As String, ByVal FromStore As Integer, ByVal NewQty As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim sqlConn As New SqlConnection(ConStr)

        Dim _dtr As DataTable
        'Put connection string into Connection object
        Dim sqlCmd As New SqlCommand
        Dim _dtrF As New DataSet
        Dim sqlAdapt As New SqlDataAdapter

        sqlCmd.Connection = sqlConn
        ' The subtraction runs in SQL against the stored value, so each caller applies its own
        ' delta. No lower bound is checked, e.g. 3 on hand minus 5 leaves -2.
        sqlCmd.CommandText = "UPDATE MultiStoreQuantity  Set  P_Current_Qnty = P_Current_Qnty - @NewQty WHERE  (ProductNo = @Barcode) And (StoreNo = @Store_No)  And CompID=@CompID And BranchID=@BranchID "
        sqlCmd.Parameters.AddWithValue("@Barcode", Barcode)
        sqlCmd.Parameters.AddWithValue("@Store_No", FromStore)
        sqlCmd.Parameters.AddWithValue("@NewQty", NewQty)
        sqlCmd.Parameters.AddWithValue("@CompID", CompID)
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            sqlConn.Open()
            ' Any failure here is swallowed, so callers cannot tell whether the quantity changed.
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            sqlConn.Close()
        End Try

        Return _dtr

    End Function
    ''' <summary>
    ''' Adds NewQty to P_Current_Qnty for the target store, mirroring UpdateTransMultQTyMinus. As
    ''' there, a missing store row means the units are added nowhere and no error is raised.
    ''' </summary>
    Public Shared Function UpdateTransMultQTyBlus(ByVal Barcode As String, ByVal ToStore As Integer, ByVal NewQty As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim sqlConn As New SqlConnection(ConStr)

        Dim _dtr As DataTable
        'Put connection string into Connection object
        Dim sqlCmd As New SqlCommand
        Dim _dtrF As New DataSet
        Dim sqlAdapt As New SqlDataAdapter

        sqlCmd.Connection = sqlConn
        sqlCmd.CommandText = "UPDATE MultiStoreQuantity  Set  P_Current_Qnty = P_Current_Qnty + @NewQty WHERE  (ProductNo = @Barcode) And (StoreNo = @Store_No) And CompID=@CompID And BranchID=@BranchID"
        sqlCmd.Parameters.AddWithValue("@Barcode", Barcode)
        sqlCmd.Parameters.AddWithValue("@Store_No", ToStore)
        sqlCmd.Parameters.AddWithValue("@NewQty", NewQty)
        sqlCmd.Parameters.AddWithValue("@CompID", CompID)
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            sqlConn.Open()
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            sqlConn.Close()
        End Try

        Return _dtr
    End Function

    ''' <summary>
    ''' Lists every additional barcode registered under a main barcode for the company and branch.
    ''' On a database error the empty table created above is returned, so an empty result means
    ''' either none exist or the read failed.
    ''' </summary>
    Public Shared Function GetListOfAdditionalBarcode(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim _Conn As New SqlConnection(ConStr)

        'Put connection string into Connection object
        Dim _cmd As New SqlCommand
        Dim _dtrE As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter

        'Set command properties
        _cmd.Connection = _Conn
        _cmd.CommandText = "Select additional_barcode from Additional_Barcode where main_barcode = @main_barcode And CompID=@CompID And BranchID=@BranchID"
        _cmd.Parameters.AddWithValue("@main_barcode", pID)
        _cmd.Parameters.AddWithValue("@CompID", CompID)
        _cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            da.SelectCommand = _cmd
            da.Fill(_dtrE)
        Catch ex As Exception
        End Try

        Return _dtrE
    End Function

    ''' <summary>
    ''' Inserts a new mapping row from a main barcode to one additional barcode rather than changing
    ''' an existing one. No check for an existing identical pair is made here, and insert failures
    ''' are silently ignored.
    ''' </summary>
    Public Shared Sub UpdateAdditionalBarcode(ByVal pID As String, ByVal AddtinoalBarcode As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim _Conn As New SqlConnection(ConStr)

        'Put connection string into Connection object
        Dim _cmd As New SqlCommand

        'Set command properties
        _cmd.Connection = _Conn
        _cmd.CommandText = "INSERT INTO Additional_Barcode(main_barcode,additional_barcode,CompID,BranchID ) VALUES (@main_barcode,@Additinal,@CompID,@BranchID)"
        _cmd.Parameters.AddWithValue("@main_barcode", pID)
        _cmd.Parameters.AddWithValue("@Additinal", AddtinoalBarcode)
        _cmd.Parameters.AddWithValue("@CompID", CompID)
        _cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            _Conn.Open()
            _cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If _Conn.State = ConnectionState.Open Then _Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reverse lookup: given a scanned code, returns the main_barcode rows it belongs to as an
    ''' additional barcode. An empty table means the code is not registered as an additional barcode
    ''' here, or the query failed.
    ''' </summary>
    Public Shared Function TestAdditionalCode(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim _Conn As New SqlConnection(ConStr)
        Dim _dtrF As DataTable = New DataTable
        Dim _dtrE As DataTable = New DataTable

        Try
            Dim _cmd As New SqlCommand
            Dim da As SqlDataAdapter = New SqlDataAdapter
            'Set command properties
            _cmd.Connection = _Conn
            _cmd.CommandText = "Select main_barcode from Additional_Barcode where additional_barcode = @Barcode  and CompID=@CompID and BranchID=@BranchID "
            ' If(Barcode, "") replaces a Nothing argument, because a parameter added with a
            ' Nothing value is treated as not supplied and the query would fail.
            _cmd.Parameters.AddWithValue("@Barcode", If(Barcode, ""))
            _cmd.Parameters.AddWithValue("@CompID", CompID)
            _cmd.Parameters.AddWithValue("@BranchID", BranchID)
            da.SelectCommand = _cmd
            da.Fill(_dtrE)

            da.Dispose()
            _cmd.Dispose()

        Catch ex As Exception
        End Try
        ' The connection is disposed outside the Try, so this runs on both the success and the
        ' error path. The adapter and command are disposed only on success.
        _Conn.Dispose()

        Return _dtrE
    End Function

    ''' <summary>
    ''' Deletes the additional-barcode row(s) equal to pID in this company and branch. Result
    ''' becomes 1 only after ExecuteNonQuery returns, and the Integer converts to the Boolean
    ''' return, so 1 gives True and 0 gives False. True also comes back when no row matched, because
    ''' the affected-row count is not checked.
    ''' </summary>
    Public Shared Function DeleteAdditionalBarcode(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim Result As Integer = 0

        Dim sqlConn As New SqlConnection(ConStr)
        'Put connection string into Connection object
        Dim sqlCmd As New SqlCommand

        sqlCmd.Connection = sqlConn
        sqlCmd.CommandText = " Delete from Additional_Barcode Where additional_barcode = @additional_barcode and CompID=@CompID and BranchID=@BranchID "
        sqlCmd.Parameters.AddWithValue("@additional_barcode", pID)
        sqlCmd.Parameters.AddWithValue("@CompID", CompID)
        sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try

            sqlConn.Open()
            sqlCmd.ExecuteNonQuery()
            Result = 1
        Catch ex As Exception

        Finally
            If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Returns the Tax_Value linked to the product through Products.P_Tax = Tax.Tax_ID, converted
    ''' to Integer. With no matching product, Rows(0) throws, the exception is caught and the
    ''' function ends without Return, so the caller gets the Integer default 0.
    ''' </summary>
    Public Shared Function dtGetProductTaxByID(ByVal P_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim _Conn As New SqlConnection(ConStr)
        Dim _cmd As New SqlCommand
        Dim _dtrF As DataTable = New DataTable
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Try
            'Set command properties
            _cmd.Connection = _Conn
            _cmd.CommandText = "SELECT dbo.Tax.Tax_Value FROM         dbo.Products " & vbCrLf _
                             & "                          INNER JOIN  Tax ON dbo.Products.P_Tax = dbo.Tax.Tax_ID WHERE     (Products.P_ID =@P_ID)  and Products.CompID = @CompID and Products.BranchID = @BranchID  "
            _cmd.Parameters.AddWithValue("@P_ID", P_ID)
            _cmd.Parameters.AddWithValue("@CompID", CompID)
            _cmd.Parameters.AddWithValue("@BranchID", BranchID)
            da.SelectCommand = _cmd
            da.Fill(_dtrF)
            ' The implicit conversion to Integer rounds ties to the even integer, e.g. a Tax_Value
            ' of 15 returns 15 and 2.5 returns 2, so fractional rates lose their fraction.
            Return _dtrF.Rows(0).Item(0)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns one row per additional barcode attached when Barcode already appears as a main
    ''' barcode in Additional_Barcode. An empty table means it has none or the query failed.
    ''' Together with TestAdditionalCode, this lets a caller check both sides of the mapping before
    ''' inserting.
    ''' </summary>
    Public Shared Function TestMainBarcode(ByVal Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim _Conn As New SqlConnection(ConStr)
        Dim _dtrF As DataTable = New DataTable
        Dim _dtrE As DataTable = New DataTable

        Try
            Dim _cmd As New SqlCommand
            Dim da As SqlDataAdapter = New SqlDataAdapter

            _cmd.Connection = _Conn
            _cmd.CommandText = "select main_barcode from Additional_Barcode where main_barcode = @Barcode  and CompID=@CompID and BranchID=@BranchID"
            _cmd.Parameters.AddWithValue("@Barcode", If(Barcode, ""))
            _cmd.Parameters.AddWithValue("@CompID", CompID)
            _cmd.Parameters.AddWithValue("@BranchID", BranchID)
            da.SelectCommand = _cmd
            da.Fill(_dtrE)

            da.Dispose()
            _cmd.Dispose()

        Catch ex As Exception

        End Try
        _Conn.Dispose()

        Return _dtrE
    End Function

    ''' <summary>
    ''' Reads Service_Percent from Company_Informations with no company or branch filter, taking the
    ''' first column of the first row that ExecuteScalar returns.
    ''' </summary>
    Public Shared Function selectCompnayService() As Double

        Dim Sc As Double

        Dim sqlConnMulti As New SqlConnection(ConStr)
        Dim sqlCmdMulti As New SqlCommand
        sqlCmdMulti.Connection = sqlConnMulti
        sqlCmdMulti.CommandText = "SELECT     Service_Percent FROM Company_Informations "

        Try


            sqlConnMulti.Open()
            ' ExecuteScalar gives Nothing when the table has no rows, which converts to 0 as a
            ' Double. A DBNull value fails the conversion and lands in the Catch, which also
            ' yields 0.
            Sc = sqlCmdMulti.ExecuteScalar
            Return Sc
        Catch ex As Exception
            Sc = 0
            Return Sc
        Finally
            ' The Finally still runs after either Return, so the connection is closed on both
            ' paths.
            If sqlConnMulti.State = ConnectionState.Open Then sqlConnMulti.Close()

        End Try

    End Function
    ''' <summary>
    ''' Inserts one product row with all the given fields, but only if no product with the same
    ''' P_Barcode exists in this company and branch; an existing row is left untouched, not updated.
    ''' Returns 0 whenever the batch ran without an exception, whether or not a row was inserted,
    ''' and -1 when execution failed.
    ''' </summary>
    Public Shared Function AddUpdateProduct_FromExcel(ByVal P_ID As String, ByVal P_BarCode As String, ByVal P_srlNo As String,
                                       ByVal p_ADesc As String, ByVal P_UnitNo As Integer,
                                       ByVal P_CatNo As Integer, ByVal P_SubCatNo As Integer,
                                        ByVal P_StoreNo As Integer, ByVal P_Tax As Double,
                                       ByVal P_Price1 As Double, ByVal P_Price2 As Double, ByVal P_Price3 As Double,
                                       ByVal P_Current_Qnty As Double, ByVal P_MinQnty As Integer,
                                       ByVal P_MaxQnty As Integer, ByVal P_Notes As String,
                                       ByVal P_StartQty As Double, ByVal P_Cost As Double, ByVal P_Points As Integer, ByVal P_Services As Double,
                                       ByVal P_Discount As Double, ByVal P_EDesc As String, ByVal P_IsActive As Boolean, ByVal P_IsVisible As Boolean,
                                       ByVal P_ImagePath As String, ByVal Product_Quantity As Double,
                                         ByVal IsScale As Boolean, ByVal UpperDiscount As Double, ByVal firstCost As Double,
                                       ByVal lastcost As Double, ByVal LowerCost As Double, ByVal HeightCost As Double, ByVal DisplayScreenImagePath As String, ByVal SupplierNo As String, ValidPeriod As String, ByVal QtyLessThanZero As Boolean, ByVal DeductedExpense As Boolean, DateDayCount As String, EBT As Boolean, RequestID As Boolean, CompID As Integer, BranchID As Integer) As Integer


        Dim _Conn As New SqlConnection(ConStr)
        Dim _cmd As New SqlCommand

        _cmd.Connection = _Conn
        ' The IF NOT EXISTS test and the INSERT run as one batch on the server, so no separate
        ' round trip is needed for the check. Every parameter named in the batch must be added
        ' before ExecuteNonQuery.
        _cmd.CommandText = " If Not EXISTS(SELECT * FROM Products where P_Barcode=@PBarcode  and CompID=@CompID and BranchID=@BranchID) " &
                        "Insert Into Products(P_ID, P_BarCode, P_srlNo, p_ADesc, P_Unit_No, P_Store_No, P_Cat_No,   " &
                        "P_SubCat_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty,  P_Max_Qnty, " &
                        "P_Notes, P_Start_Qty, P_Cost, P_Points, P_Services, P_Discount, P_EDesc, P_IsActive, P_IsVisible, " &
                        "P_ImagePath, Product_Quantity, IsScale, UpperDiscount, firstCost, lastcost, LowerCost, HeightCost,DisplayScreenImage,SupplierNo,ValidPeriod,QtyLessThanZero,Deducted_expense , DateValidPeriod,  EBT,RequestID,CompID,BranchID)  " &
                        " Values(@PID, @PBarcode, @PSrl, @PADesc, @PUnitNo, @PStoreNo, @PCatNo, " & vbTab & "  @PSubCatNo, @PTax, @Price1, " &
                        "@Price2, @Price3, @PCurrentQnty, @PMinQnty," & vbTab & "  @PMaxQnty, @PNotes, @PStartQty, @PCost, @PPoints,@P_Services ,@P_Discount, " &
                        "@P_EDesc ,@P_IsActive ,@P_IsVisible ,@P_ImagePath ,@Product_Quantity ,@IsScale ,@UpperDiscount, @firstCost ,@lastcost ,@LowerCost ,@HeightCost,@DisplayScreenImagePath,@SupplierNo,@ValidPeriod,@QtyLessThanZero,@Deducted_expense,@DateValidPeriod,  @EBT,@RequestID,@CompID,@BranchID)"

        _cmd.Parameters.AddWithValue("@PID", P_ID)
        _cmd.Parameters.AddWithValue("@DisplayScreenImagePath", DisplayScreenImagePath)
        _cmd.Parameters.AddWithValue("@PBarcode", P_BarCode)
        _cmd.Parameters.AddWithValue("@PSrl", P_srlNo)
        _cmd.Parameters.AddWithValue("@PADesc", p_ADesc)
        _cmd.Parameters.AddWithValue("@PStartQty", P_StartQty)
        _cmd.Parameters.AddWithValue("@PCost", P_Cost)
        _cmd.Parameters.AddWithValue("@PPoints", P_Points)
        _cmd.Parameters.AddWithValue("@PUnitNo", P_UnitNo)
        _cmd.Parameters.AddWithValue("@PCatNo", P_CatNo)
        _cmd.Parameters.AddWithValue("@PSubCatNo", P_SubCatNo)
        _cmd.Parameters.AddWithValue("@PStoreNo", P_StoreNo)
        _cmd.Parameters.AddWithValue("@PTax", P_Tax)
        _cmd.Parameters.AddWithValue("@Price1", P_Price1)
        _cmd.Parameters.AddWithValue("@Price2", P_Price2)
        _cmd.Parameters.AddWithValue("@Price3", P_Price3)
        _cmd.Parameters.AddWithValue("@PCurrentQnty", P_Current_Qnty)
        _cmd.Parameters.AddWithValue("@PMinQnty", P_MinQnty)
        _cmd.Parameters.AddWithValue("@PMaxQnty", P_MaxQnty)
        _cmd.Parameters.AddWithValue("@PNotes", P_Notes)
        _cmd.Parameters.AddWithValue("@P_Services", P_Services)
        _cmd.Parameters.AddWithValue("@P_Discount", P_Discount)
        _cmd.Parameters.AddWithValue("@P_EDesc", P_EDesc)
        _cmd.Parameters.AddWithValue("@P_IsActive", P_IsActive)
        _cmd.Parameters.AddWithValue("@P_IsVisible", P_IsVisible)
        _cmd.Parameters.AddWithValue("@P_ImagePath", P_ImagePath)
        _cmd.Parameters.AddWithValue("@Product_Quantity", Product_Quantity)
        _cmd.Parameters.AddWithValue("@IsScale", IsScale)
        _cmd.Parameters.AddWithValue("@UpperDiscount", UpperDiscount)
        _cmd.Parameters.AddWithValue("@firstCost", firstCost)
        _cmd.Parameters.AddWithValue("@lastcost", lastcost)
        _cmd.Parameters.AddWithValue("@LowerCost", LowerCost)
        _cmd.Parameters.AddWithValue("@HeightCost", HeightCost)
        _cmd.Parameters.AddWithValue("@ValidPeriod", ValidPeriod)
        _cmd.Parameters.AddWithValue("@QtyLessThanZero", QtyLessThanZero)
        _cmd.Parameters.AddWithValue("@Deducted_expense", DeductedExpense)
        _cmd.Parameters.AddWithValue("@EBT", EBT)
        _cmd.Parameters.AddWithValue("@RequestID", RequestID)

        ' A date argument equal to that exact pattern of spaces and slashes is stored as NULL. Any
        ' other value goes through CDate and is sent as MM/dd/yyyy text, so a string CDate cannot
        ' parse throws here, outside the Try, and reaches the caller.
        If DateDayCount = "   /   /" Then
            _cmd.Parameters.AddWithValue("@DateValidPeriod", DBNull.Value)
        Else
            _cmd.Parameters.AddWithValue("@DateValidPeriod", CDate(DateDayCount).ToString("MM/dd/yyyy"))
        End If
        ' SupplierNo is a string but the parameter is typed Int, so the text is converted when the
        ' command executes. A non-numeric value makes ExecuteNonQuery fail, and the function
        ' returns -1.
        _cmd.Parameters.Add("@SupplierNo", SqlDbType.Int)

        If SupplierNo IsNot Nothing Then
            _cmd.Parameters("@SupplierNo").Value = SupplierNo
        Else
            _cmd.Parameters("@SupplierNo").Value = DBNull.Value
        End If


        ' isNew starts at -1 and becomes 0 only after ExecuteNonQuery returns without throwing.
        Dim isNew As Integer = -1
        _cmd.Parameters.AddWithValue("ReturnValue", isNew)
        _cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        _cmd.Parameters.AddWithValue("@CompID", CompID)
        _cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            _Conn.Close()
            _Conn.Open()
            _cmd.ExecuteNonQuery()

            isNew = 0

        Catch ex As Exception
            isNew = -1
        Finally
            If _Conn.State = ConnectionState.Open Then _Conn.Close()
        End Try
        Return isNew
    End Function
    ''' <summary>
    ''' Deletes every Products row for the given company and branch in one statement with no further
    ''' filter. Errors are ignored, so callers cannot tell whether rows were removed.
    ''' </summary>
    Public Shared Sub DeleteOldProducts(ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim sqlConn As New SqlConnection(ConStr)

        Dim sqlCmd As New SqlCommand
        Dim sqlAdapt As New SqlDataAdapter

        Try
            sqlConn.Open()

            sqlCmd.Connection = sqlConn
            sqlCmd.CommandText = "delete from Products  where CompID=@CompID and BranchID=@BranchID "
            sqlCmd.Parameters.AddWithValue("@CompID", CompID)
            sqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
            sqlAdapt.SelectCommand = sqlCmd

            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Applies a quantity change to the product whose P_ID equals p_BarCode. The sign of Diff picks
    ''' the statement, and Math.Abs(Diff) is sent. For example, Diff 5 runs P_Current_Qnty + 5, and
    ''' Diff -3 runs P_Current_Qnty - 3. Diff 0 takes the minus branch with 0, leaving the quantity
    ''' unchanged. It always returns Nothing.
    ''' </summary>
    Public Shared Function UpdateProductQty(ByVal p_BarCode As String, ByVal Diff As Double, ByVal CompID As Integer, ByVal BranchID As Integer)

        Dim _Conn As New SqlConnection(ConStr)

        'Put connection string into Connection object
        Dim _cmd As New SqlCommand

        'Set command properties
        _cmd.Connection = _Conn
        If Diff > 0 Then
            _cmd.CommandText = "Update Products Set " & vbTab & "P_Current_Qnty =P_Current_Qnty  + @Diff Where P_ID = @p_BarCode and CompID=@CompID and BranchID=@BranchID "
        Else
            _cmd.CommandText = "Update Products Set " & vbTab & "P_Current_Qnty =P_Current_Qnty  - @Diff Where P_ID = @p_BarCode and CompID=@CompID and BranchID=@BranchID "
        End If
        _cmd.Parameters.AddWithValue("@p_BarCode", p_BarCode)
        _cmd.Parameters.AddWithValue("@Diff", Math.Abs(Diff))
        _cmd.Parameters.AddWithValue("@CompID", CompID)
        _cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            _Conn.Open()

            _cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If _Conn.State = ConnectionState.Open Then _Conn.Close()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Uploads a local image by FTP into MainFolder/SubFolder. It first tries to create both
    ''' folders, parent before child, ignoring errors such as an existing folder; it then asks the
    ''' server for the target file's size, and finally uploads. Returns True with nothing sent when
    ''' ImgNam is empty or the local file does not exist, and False when any later step throws.
    ''' </summary>
    Public Shared Function TransferImageToServer(ByVal ImagePath As String, ByVal SubFolder As String, ByVal MainFolder As String, ByVal ImgNam As String, ByVal FtpUserName As String, ByVal FtpURL As String, ByVal FtpPwd As String, ByVal PathTransfer As String) As Boolean
        TransferImageToServer = True

        Dim PNo As Integer = 4771
        If Not String.IsNullOrEmpty(ImgNam) Then
            If File.Exists(ImagePath) Then
                Try

                    Dim Request As FtpWebRequest
                    Request = WebRequest.Create(FtpURL & "/databases/Images/" & MainFolder)
                    Request.Credentials = New NetworkCredential(FtpUserName, FtpPwd)
                    Request.Method = WebRequestMethods.Ftp.MakeDirectory
                    Try
                        Using resp As FtpWebResponse = Request.GetResponse()
                        End Using
                    Catch ex As Exception

                    End Try

                    Dim Request1 As FtpWebRequest
                    Request1 = WebRequest.Create(FtpURL & "/databases/Images/" & MainFolder & "/" & SubFolder)
                    Request1.Credentials = New NetworkCredential(FtpUserName, FtpPwd)
                    Request1.Method = WebRequestMethods.Ftp.MakeDirectory
                    Try
                        Using resp As FtpWebResponse = Request1.GetResponse()
                        End Using
                    Catch ex As Exception

                    End Try

                    ' The size request only probes for the file. ActionNotTakenFileUnavailable
                    ' means the file is absent and the upload proceeds; a successful response also
                    ' lets the upload proceed. Any other FTP error is rethrown and becomes False.
                    Dim request2 As FtpWebRequest = DirectCast(FtpWebRequest.Create(FtpURL & "/databases/Images/" & MainFolder & "/" & SubFolder & "/" & ImgNam), FtpWebRequest)
                    request2.Credentials = New NetworkCredential(FtpUserName, FtpPwd)
                    request2.Method = WebRequestMethods.Ftp.GetFileSize
                    Try
                        Using resp = CType(request2.GetResponse(), FtpWebResponse)
                        End Using
                    Catch ex As WebException
                        ' If the WebException carries no FTP response, response is Nothing and
                        ' reading StatusCode throws, which the outer Catch also turns into False.
                        Dim response = CType(ex.Response, FtpWebResponse)
                        If response.StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable Then
                        Else
                            Throw
                        End If
                    End Try
                    PNo = 4815
                    ' The folders and the probe use FtpURL plus "/databases/Images/", but the
                    ' upload path uses PathTransfer instead, so PathTransfer must lead to that
                    ' same folder for the file to land in the created directories. The call shows
                    ' no UI and allows a connection timeout of 1000000 milliseconds.
                    My.Computer.Network.UploadFile(ImagePath,
                                           FtpURL & PathTransfer & MainFolder & "/" & SubFolder & "/" & ImgNam,
                                           FtpUserName, FtpPwd, False, 1000000, FileIO.UICancelOption.DoNothing)

                Catch ex As Exception
                    TransferImageToServer = False
                End Try
            End If

        End If

        Return TransferImageToServer
    End Function

End Class
