' Moves stock quantities and cost figures between stores, looks up the first and last invoice
' numbers and tax IDs, sets product quantity and cost directly, copies a product together with its
' flavors, and keeps per-product figures in ActionUser rows keyed by an encrypted product ID.
' Every method builds its own SqlConnection from ConStr(False) with parameterized commands, and
' none of them keeps state between calls. The transfer method reads the current row through
' SelectProductInformations_ByBarCode or SelectMSProductInformations and derives the cost figures
' from it. It then runs a decrease on the source and an increase on the destination in one
' transaction. For each end of the transfer, CheckStoreNo decides whether the Products row or the
' MultiStoreQuantity row for that store is changed.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class ProductData


    ''' <summary>
    ''' Qty arrives as text: the comparisons read it with Val, while the SQL parameters receive the
    ''' string itself. The optional cost arguments are only fallbacks. They are written as given
    ''' when the lookup finds no row, and otherwise they are replaced by figures from the stored
    ''' row.
    ''' </summary>
    Public Shared Function UpdateQtyAndCostProduct(ByVal BarCode As String, ByVal Qty As String, ByVal FromStoreNo As Integer, ByVal ToStoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, Optional ByVal lastcost As Double = 0, Optional ByVal LowerCost As Double = 0, Optional ByVal HeightCost As Double = 0, Optional ByVal P_Cost As Double = 0)
        Dim DBcon As New SqlClient.SqlConnection(ConStr(False))
        Dim sqlComFrom As New SqlClient.SqlCommand
        Dim sqlComTo As New SqlClient.SqlCommand

        sqlComFrom.Connection = DBcon
        sqlComTo.Connection = DBcon
        ' When CheckStoreNo returns True for the source store, the Products row itself is
        ' decreased; otherwise the MultiStoreQuantity row for that product and store is decreased.
        If CheckStoreNo(FromStoreNo, CompID, BranchID) Then
            Try
                Dim dt As DataTable = SelectProductInformations_ByBarCode(BarCode, CompID, BranchID).Tables(0)
                If dt.Rows.Count > 0 Then
                    ' When the move takes the whole on-hand quantity, the running cost figures are
                    ' cleared and the row's entire P_Cost moves with it. Otherwise the figures are
                    ' kept and P_Cost is lastcost times the moved quantity. For example,
                    ' lastcost 2.5 with 2 moved gives 5.
                    If Val(dt.Rows(0)("P_Current_Qnty").ToString) = Val(Qty) Then
                        lastcost = 0
                        LowerCost = 0
                        HeightCost = 0
                        P_Cost = Val(dt.Rows(0)("P_Cost").ToString)
                    Else
                        lastcost = Val(dt.Rows(0)("lastcost").ToString)
                        LowerCost = Val(dt.Rows(0)("LowerCost").ToString)
                        HeightCost = Val(dt.Rows(0)("HeightCost").ToString)
                        P_Cost = Val(dt.Rows(0)("lastcost").ToString) * Val(Qty)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Quantity and P_Cost are reduced by the moved amounts, while lastcost, LowerCost and
            ' HeightCost are overwritten, so after a full move the source row holds zero for all
            ' three. Example: on-hand 10 with P_Cost 25, moving 4 at lastcost 2.5 leaves quantity
            ' 6 and P_Cost 15.
            sqlComFrom.CommandText = "UPDATE     Products SET P_Current_Qnty = P_Current_Qnty - @P_Current_Qnty ,lastcost = @lastcost,LowerCost = @LowerCost, HeightCost = @HeightCost, P_Cost = P_Cost - @P_Cost WHERE (P_ID = @P_ID)   and CompID=@CompID and BranchID=@BranchID "
            sqlComFrom.Parameters.AddWithValue("@P_ID", BarCode)
            sqlComFrom.Parameters.AddWithValue("@P_Current_Qnty", Qty)
            sqlComFrom.Parameters.AddWithValue("@lastcost", lastcost)
            sqlComFrom.Parameters.AddWithValue("@LowerCost", LowerCost)
            sqlComFrom.Parameters.AddWithValue("@HeightCost", HeightCost)
            sqlComFrom.Parameters.AddWithValue("@P_Cost", P_Cost)
            sqlComFrom.Parameters.AddWithValue("@CompID", CompID)
            sqlComFrom.Parameters.AddWithValue("@BranchID", BranchID)
        Else
            Try
                ' Uses the same derivation as above, but the row comes from the MultiStoreQuantity
                ' data for FromStoreNo.
                Dim dt As DataTable = SelectMSProductInformations(BarCode, FromStoreNo, CompID, BranchID).Tables(0)
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0)("P_Current_Qnty").ToString) = Val(Qty) Then
                        lastcost = 0
                        LowerCost = 0
                        HeightCost = 0
                        P_Cost = Val(dt.Rows(0)("P_Cost").ToString)
                    Else
                        lastcost = Val(dt.Rows(0)("lastcost").ToString)
                        LowerCost = Val(dt.Rows(0)("LowerCost").ToString)
                        HeightCost = Val(dt.Rows(0)("HeightCost").ToString)
                        P_Cost = Val(dt.Rows(0)("lastcost").ToString) * Val(Qty)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' This statement creates no row, so if the product has no row for the source store the
            ' update changes nothing.
            sqlComFrom.CommandText = "UPDATE    MultiStoreQuantity SET P_Current_Qnty = P_Current_Qnty - @NewQty ,lastcost = @lastcost,LowerCost = @LowerCost,  HeightCost = @HeightCost, P_Cost = P_Cost - @P_Cost  WHERE     (ProductNo = @ProductNo) AND (StoreNo = @StoreNo) and CompID=@CompID  and BranchID=@BranchID "
            sqlComFrom.Parameters.AddWithValue("@StoreNo", FromStoreNo)
            sqlComFrom.Parameters.AddWithValue("@NewQty", Qty)
            sqlComFrom.Parameters.AddWithValue("@lastcost", lastcost)
            sqlComFrom.Parameters.AddWithValue("@ProductNo", BarCode)
            sqlComFrom.Parameters.AddWithValue("@LowerCost", LowerCost)
            sqlComFrom.Parameters.AddWithValue("@HeightCost", HeightCost)
            sqlComFrom.Parameters.AddWithValue("@P_Cost", P_Cost)
            sqlComFrom.Parameters.AddWithValue("@CompID", CompID)
            sqlComFrom.Parameters.AddWithValue("@BranchID", BranchID)
        End If

        ' The destination is resolved the same way. Its figures are derived again from the
        ' destination's own row, and they replace the ones computed for the source before being
        ' added to sqlComTo.
        If CheckStoreNo(ToStoreNo, CompID, BranchID) Then
            Try
                Dim dt As DataTable = SelectProductInformations_ByBarCode(BarCode, CompID, BranchID).Tables(0)
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0)("P_Current_Qnty").ToString) = Val(Qty) Then
                        lastcost = 0
                        LowerCost = 0
                        HeightCost = 0
                        P_Cost = Val(dt.Rows(0)("P_Cost").ToString)
                    Else
                        lastcost = Val(dt.Rows(0)("lastcost").ToString)
                        LowerCost = Val(dt.Rows(0)("LowerCost").ToString)
                        HeightCost = Val(dt.Rows(0)("HeightCost").ToString)
                        P_Cost = Val(dt.Rows(0)("lastcost").ToString) * Val(Qty)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Adds the quantity and P_Cost and overwrites the three cost figures, mirroring the
            ' source update.
            sqlComTo.CommandText = "UPDATE     Products SET P_Current_Qnty = P_Current_Qnty + @P_Current_Qnty ,lastcost = @lastcost,LowerCost = @LowerCost, HeightCost = @HeightCost, P_Cost = P_Cost + @P_Cost   WHERE (P_ID = @P_ID) and CompID=@CompID  and BranchID=@BranchID "
            sqlComTo.Parameters.AddWithValue("@P_ID", BarCode)
            sqlComTo.Parameters.AddWithValue("@P_Current_Qnty", Qty)
            sqlComTo.Parameters.AddWithValue("@lastcost", lastcost)
            sqlComTo.Parameters.AddWithValue("@LowerCost", LowerCost)
            sqlComTo.Parameters.AddWithValue("@HeightCost", HeightCost)
            sqlComTo.Parameters.AddWithValue("@P_Cost", P_Cost)
            sqlComTo.Parameters.AddWithValue("@CompID", CompID)
            sqlComTo.Parameters.AddWithValue("@BranchID", BranchID)
        Else
            Try
                Dim dt As DataTable = SelectMSProductInformations(BarCode, ToStoreNo, CompID, BranchID).Tables(0)
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0)("P_Current_Qnty").ToString) = Val(Qty) Then
                        lastcost = 0
                        LowerCost = 0
                        HeightCost = 0
                        P_Cost = Val(dt.Rows(0)("P_Cost").ToString)
                    Else
                        lastcost = Val(dt.Rows(0)("lastcost").ToString)
                        LowerCost = Val(dt.Rows(0)("LowerCost").ToString)
                        HeightCost = Val(dt.Rows(0)("HeightCost").ToString)
                        P_Cost = Val(dt.Rows(0)("lastcost").ToString) * Val(Qty)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Works as an upsert in one batch: when the store already holds the product its row is
            ' increased, otherwise a new row starts with NewQty and the derived cost figures as
            ' its totals. Example: moving 4 to a store with no row inserts a row with
            ' P_Current_Qnty 4.
            sqlComTo.CommandText = "IF (SELECT COUNT(*) FROM MultiStoreQuantity WHERE StoreNo = @StoreNo AND ProductNo = @ProductNo and CompID=@CompID  and BranchID=@BranchID)> 0 BEGIN UPDATE    MultiStoreQuantity SET P_Current_Qnty = P_Current_Qnty + @NewQty ,lastcost = @lastcost,LowerCost = @LowerCost,  HeightCost = @HeightCost, P_Cost = P_Cost + @P_Cost WHERE     (ProductNo = @ProductNo) AND (StoreNo = @StoreNo)  and CompID=@CompID  and BranchID=@BranchID END ELSE BEGIN INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,BranchID,CompID) VALUES     (@ProductNo,@StoreNo,@NewQty,@lastcost,@LowerCost,@HeightCost,@P_Cost,@BranchID,@CompID) END "

            sqlComTo.Parameters.AddWithValue("@StoreNo", ToStoreNo)
            sqlComTo.Parameters.AddWithValue("@NewQty", Qty)
            sqlComTo.Parameters.AddWithValue("@lastcost", lastcost)
            sqlComTo.Parameters.AddWithValue("@ProductNo", BarCode)
            sqlComTo.Parameters.AddWithValue("@LowerCost", LowerCost)
            sqlComTo.Parameters.AddWithValue("@HeightCost", HeightCost)
            sqlComTo.Parameters.AddWithValue("@P_Cost", P_Cost)
            sqlComTo.Parameters.AddWithValue("@CompID", CompID)
            sqlComTo.Parameters.AddWithValue("@BranchID", BranchID)
        End If
        ' Both updates run on one connection, source first and then destination, in one
        ' transaction. An error in either update undoes both and is passed on to the caller;
        ' otherwise the function returns Nothing.
        Dim tr As SqlClient.SqlTransaction = Nothing
        Try
            DBcon.Open()
            tr = DBcon.BeginTransaction()
            sqlComFrom.Transaction = tr
            sqlComTo.Transaction = tr
            sqlComFrom.ExecuteNonQuery()
            sqlComTo.ExecuteNonQuery()
            tr.Commit()
        Catch ex As Exception
            If tr IsNot Nothing Then tr.Rollback()
            Throw
        Finally
            If DBcon.State = ConnectionState.Open Then DBcon.Close()
        End Try

    End Function

    ''' <summary>
    ''' MIN without GROUP BY yields exactly one row with column Min1, and Min1 is DBNull when no
    ''' invoice matches. Example: invoices 101, 102 and 105 on that day give 101. FromDate1 and
    ''' BranchNo are Object, so CDate runs on whatever is passed, and a value that is not a date
    ''' throws before the Try.
    ''' </summary>
    Public Shared Function GetMin(ByVal FromDate1, ByVal BranchNo) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim sCode As New SqlClient.SqlCommand
        Dim DPU As New SqlClient.SqlDataAdapter
        Dim DTT As New DataTable
        sCode.Connection = con
        sCode.CommandText = "SELECT  MIN(Invoice_No) AS Min1 FROM MasterInvoice WHERE  (Sell_Date = @FromDate1) and Branch_No =@Branch_No"
        ' Taking the Date part drops the time, so the equality on Sell_Date compares whole
        ' days.
        FromDate1 = CDate(FromDate1).Date
        sCode.Parameters.AddWithValue("@FromDate1", FromDate1)
        sCode.Parameters.AddWithValue("@Branch_No", BranchNo)


        ' Fill opens and closes the connection itself, so no Open call is needed here.
        Try
            DPU.SelectCommand = sCode
            DPU.Fill(DTT)
            sCode.Dispose()
            con.Dispose()
            DPU.Dispose()
            Return DTT
        Catch ex As Exception
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Because of the inner join, a product row is returned only when a Branchs row has the same
    ''' branch number and company. An empty table means the barcode was not found there. SELECT *
    ''' returns the columns of both tables.
    ''' </summary>
    Public Shared Function CheckBarcode(ByVal Bacode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim DBcon As New SqlClient.SqlConnection(ConStr(False))
        Dim sqlComCount As New SqlClient.SqlCommand
        Dim sqlDACount As New SqlClient.SqlDataAdapter
        Dim DBTCount As New DataTable
        sqlComCount.Connection = DBcon
        sqlComCount.CommandText = "SELECT * FROM Products " & vbCrLf & _
"inner join Branchs on Products.BranchID = Branchs.BranchNo and  Products.CompID = Branchs.CompID WHERE  P_Barcode= @P_Barcode and Products.CompID=@CompID and Products.BranchID =@BranchID  "
        sqlComCount.Parameters.AddWithValue("@P_Barcode", Bacode)
        sqlComCount.Parameters.AddWithValue("@CompID", CompID)
        sqlComCount.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            sqlDACount.SelectCommand = sqlComCount
            sqlDACount.Fill(DBTCount)
            sqlComCount.Dispose()
            DBcon.Dispose()
            sqlDACount.Dispose()
            Return DBTCount
        Catch ex As Exception
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Counterpart of GetMin. It returns one row with column Max, which is DBNull when the branch
    ''' has no invoices that day, and the method returns Nothing when the query throws. Example:
    ''' invoices 101, 102 and 105 give 105.
    ''' </summary>
    Public Shared Function GetMax(ByVal ToDate, ByVal BranchNo) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim sCode As New SqlClient.SqlCommand
        Dim DPU As New SqlClient.SqlDataAdapter
        Dim DTT As New DataTable
        sCode.Connection = con
        sCode.CommandText = "SELECT  max(Invoice_No) AS Max FROM MasterInvoice  WHERE  (Sell_Date = @ToDate) and Branch_No =@Branch_No"
        ToDate = CDate(ToDate).Date

        sCode.Parameters.AddWithValue("@ToDate", ToDate)

        sCode.Parameters.AddWithValue("@Branch_No", BranchNo)
        Try
            DPU.SelectCommand = sCode
            DPU.Fill(DTT)
            sCode.Dispose()
            con.Dispose()
            DPU.Dispose()
            Return DTT
        Catch ex As Exception
            Return Nothing
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Tax_Value is matched exactly against the decimal, so 15 and 15.0 find the same row but 14.99
    ''' finds none. An empty table means no tax has that value; Nothing means the query threw.
    ''' </summary>
    Public Shared Function ReturnTax(ByVal P_Tax As Decimal) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim sCode As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Dim DTT As New DataTable
        sCode.Connection = con
        sCode.CommandText = "select Tax_ID from Tax where Tax_Value=@P_Tax"
        sCode.Parameters.AddWithValue("@P_Tax", P_Tax)

        Try
            da.SelectCommand = sCode
            da.Fill(DTT)
            sCode.Dispose()
            con.Dispose()
            da.Dispose()
            Return DTT
        Catch ex As Exception
            Return Nothing
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Writes absolute values rather than adding to them: P_Current_Qnty and P_Cost become exactly
    ''' the arguments, so 12 and 30 replace whatever was stored. Rows are found by P_Barcode, not by
    ''' P_ID as in the transfer update. Any error is passed on to the caller after Finally closes
    ''' the connection.
    ''' </summary>
    Public Shared Function UpdateProductBYbarcodAltrativ(ByVal p_BarCode As String, ByVal P_Current_Qnty As Double, _
                                                         ByVal P_Cost As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim DBcon As New SqlClient.SqlConnection(ConStr(False))
        Dim sqlComUpdateProduct As New SqlClient.SqlCommand
        sqlComUpdateProduct.Connection = DBcon
        sqlComUpdateProduct.CommandText = " UPDATE    Products  SET              P_Current_Qnty = @P_Current_Qnty ,P_Cost = @P_Cost WHERE     (P_Barcode = @P_Barcode)    and CompID=@CompID and BranchID=@BranchID "
        sqlComUpdateProduct.Parameters.AddWithValue("@P_Barcode", p_BarCode)
        sqlComUpdateProduct.Parameters.AddWithValue("@P_Current_Qnty", P_Current_Qnty)
        sqlComUpdateProduct.Parameters.AddWithValue("@P_Cost", P_Cost)
        sqlComUpdateProduct.Parameters.AddWithValue("@CompID", CompID)
        sqlComUpdateProduct.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            DBcon.Open()
            sqlComUpdateProduct.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If DBcon.State = ConnectionState.Open Then DBcon.Close()
        End Try
    End Function
    ''' <summary>
    ''' Store-level counterpart that sets, rather than adjusts, the MultiStoreQuantity row for
    ''' StoreNo. There is no insert branch, so if the product has no row for that store nothing is
    ''' written.
    ''' </summary>
    Public Shared Function UpdateProductBYbarcodAltrativStore(ByVal p_BarCode As String, ByVal P_Current_Qnty As Double, _
                                                         ByVal P_Cost As Double, ByVal StoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim DBcon As New SqlClient.SqlConnection(ConStr(False))
        Dim sqlComUpdateProduct As New SqlClient.SqlCommand
        sqlComUpdateProduct.Connection = DBcon
        sqlComUpdateProduct.CommandText = " UPDATE    MultiStoreQuantity  SET              P_Current_Qnty = @P_Current_Qnty ,P_Cost = @P_Cost WHERE     (ProductNo = @P_Barcode)  AND StoreNo =@StoreNo   and CompID=@CompID and BranchID=@BranchID "
        sqlComUpdateProduct.Parameters.AddWithValue("@P_Barcode", p_BarCode)
        sqlComUpdateProduct.Parameters.AddWithValue("@P_Current_Qnty", P_Current_Qnty)
        sqlComUpdateProduct.Parameters.AddWithValue("@P_Cost", P_Cost)
        sqlComUpdateProduct.Parameters.AddWithValue("@StoreNo", StoreNo)
        sqlComUpdateProduct.Parameters.AddWithValue("@CompID", CompID)
        sqlComUpdateProduct.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            DBcon.Open()
            sqlComUpdateProduct.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If DBcon.State = ConnectionState.Open Then DBcon.Close()
        End Try
    End Function

#Region "ActionUser"

    ''' <summary>
    ''' Stores the encrypted product ID in IString and the three numbers in INumber, INumber2 and
    ''' INumber4 for the given company and branch. It returns 0 once the insert has run and 1 when
    ''' anything throws, so callers learn the outcome from the number rather than from an exception.
    ''' </summary>
    Public Shared Function AddEncryptProduct(ByVal P_ID As String, ByVal P_Price3 As Double, ByVal Qty2 As Double, ByVal Qty3 As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim ReturnValue As Integer
        Dim EncryptProductCon As New SqlClient.SqlConnection(ConStr(False))
        Dim AddEncryptProductCom As New SqlClient.SqlCommand
        AddEncryptProductCom.Connection = EncryptProductCon
        AddEncryptProductCom.CommandText = "INSERT INTO ActionUser (IString, INumber,INumber2,INumber4,CompID,BranchID) VALUES (@PID,@Price3,@Qty2,@Qty3,@CompID,@BranchID)"

        AddEncryptProductCom.Parameters.AddWithValue("@PID", Encrypt(P_ID))
        AddEncryptProductCom.Parameters.AddWithValue("@Price3", P_Price3)
        AddEncryptProductCom.Parameters.AddWithValue("@Qty2", Qty2)
        AddEncryptProductCom.Parameters.AddWithValue("@Qty3", Qty3)
        AddEncryptProductCom.Parameters.AddWithValue("ReturnValue", ReturnValue)
        AddEncryptProductCom.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        AddEncryptProductCom.Parameters.AddWithValue("@CompID", CompID)
        AddEncryptProductCom.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            ' Close does nothing on a connection that is not open, so calling Close before Open
            ' does not fail.
            EncryptProductCon.Close()
            EncryptProductCon.Open()
            AddEncryptProductCom.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If EncryptProductCon.State = ConnectionState.Open Then
                EncryptProductCon.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Copies the product whose P_Barcode is MainBarcodeNo under MaxBarcodeNo, which is used as
    ''' both P_ID and P_Barcode. P_ADesc and P_EDesc come from the arguments and every other column
    ''' is copied as is. Returns 0 when the batch runs and 1 on any exception. A barcode with no
    ''' match inserts nothing and still returns 0.
    ''' </summary>
    Public Shared Function InsertProductsWhithRelated(ByVal MainBarcodeNo, ByVal MaxBarcodeNo, ByVal P_ADesc, ByVal P_EDesc)
        Dim Con As New SqlClient.SqlConnection(ConStr(False))
        Dim Command As New SqlClient.SqlCommand
        Command.Connection = Con
        ' Neither INSERT has a column list, so each select list must match its table's columns in
        ' count and order, and a column added to Products or Flavors must be added here too. New
        ' F_IDs follow the current maximum: with max 40 and three source flavors they become 41,
        ' 42 and 43, or 1, 2 and 3 on an empty table. Flavors are matched by P_ID, the product by
        ' P_Barcode.
        Command.CommandText = "
    insert into Products
    select @MaxBarcodeNo as P_ID
      ,[P_SubCat_No]
      ,@MaxBarcodeNo as P_Barcode
      ,[p_SrlNo]
      ,@P_ADesc as P_ADesc
      ,[P_Unit_No]
      ,[P_Cat_No]
      ,[P_Store_No]
      ,[P_Tax]
      ,[P_Price1]
      ,[P_Price2]
      ,[P_Price3]
      ,[P_Services]
      ,[P_Discount]
      ,[P_Current_Qnty]
      ,[P_Min_Qnty]
      ,[P_Max_Qnty]
      ,[P_Notes]
      ,[P_Start_Qty]
      ,[P_Cost]
      ,[P_Points]
      ,[P_Image]
      ,@P_EDesc as P_EDesc
      ,[P_IsActive]
      ,[P_IsVisible]
      ,[P_ImagePath]
      ,[Product_Quantity]
      ,[IsScale]
      ,[UpperDiscount]
      ,[firstCost]
      ,[lastcost]
      ,[LowerCost]
      ,[HeightCost]
      ,[DisplayScreenImage]
      ,[SupplierNo]
      ,[ValidPeriod]
      ,[QtyLessThanZero]
      ,[ManufacturingQty]
      ,[Deducted_expense]
      ,[DateValidPeriod]
      ,[EBT]
      ,[RequestID]
      ,[BranchID]
      ,[CompID] 
      from Products where P_Barcode = @MainBarcodeNo
      
     INSERT INTO Flavors
      select 
       ISNULL((SELECT MAX([F_ID]) FROM Flavors ), 0) + Row_NUMBER()OVER (ORDER BY [F_ID]) as [F_ID]
      ,@MaxBarcodeNo as [P_ID]
      ,[F_Layer]
      ,[F_ADesc]
      ,[F_EDesc]
      ,[F_Cost]
      ,[F_IsActive]
      ,[F_IsVisible]
      ,[F_ImagePath]
      ,[F_Min_Qnty]
      ,[F_Max_Qnty]
      ,[F_Current_Qnty]
      ,[F_Points]
      ,[F_Price]
      ,[F_ISAnotherItem]
      ,[F_Barcode]
      ,[ShowInPurchases]
      ,[F_TaxPer]
      ,[CompID]
      ,[BranchID]
      ,[RequiredFlavor]
      ,[MaximumFlavor]
      ,[ExtraLevel] 
      from Flavors where P_ID= @MainBarcodeNo "

        Command.Parameters.AddWithValue("@MainBarcodeNo", MainBarcodeNo)
        Command.Parameters.AddWithValue("@MaxBarcodeNo", MaxBarcodeNo)
        Command.Parameters.AddWithValue("@P_ADesc", P_ADesc)
        Command.Parameters.AddWithValue("@P_EDesc", P_EDesc)
        Try
            Con.Close()
            Con.Open()
            Command.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' An upsert keyed on the encrypted ID, company and branch. The UPDATE runs only when exactly
    ''' one row matches; any other count, zero included, inserts a new row. It returns 0 or 1 in the
    ''' same way as AddEncryptProduct.
    ''' </summary>
    Public Shared Function UpdateEncryptProduct(ByVal P_ID As String, ByVal P_Price3 As Double, ByVal Qty2 As Double, ByVal Qty3 As Double, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim ReturnValue As Integer
        Dim EncryptProductCon As New SqlClient.SqlConnection(ConStr(False))
        Dim UpdateEncryptProductCom As New SqlClient.SqlCommand
        UpdateEncryptProductCom.Connection = EncryptProductCon
        UpdateEncryptProductCom.CommandText = "IF (SELECT COUNT(*) FROM ActionUser WHERE IString = @PID and CompID = @CompID and BranchID=@BranchID) = 1 " & vbCrLf & _
       "BEGIN UPDATE ActionUser SET INumber = @Price3,INumber2 = @Qty2, INumber4 = @Qty3 WHERE IString = @PID and CompID = @CompID and BranchID=@BranchID END ELSE " & vbCrLf & _
"BEGIN INSERT INTO ActionUser (IString, INumber,INumber2,INumber4,CompID,BranchID) VALUES (@PID,@Price3,@Qty2,@Qty3,@CompID,@BranchID) END "
        UpdateEncryptProductCom.Parameters.AddWithValue("@CompID", CompID)
        UpdateEncryptProductCom.Parameters.AddWithValue("@BranchID", BranchID)
        UpdateEncryptProductCom.Parameters.AddWithValue("@PID", Encrypt(P_ID))
        UpdateEncryptProductCom.Parameters.AddWithValue("@Price3", P_Price3)
        UpdateEncryptProductCom.Parameters.AddWithValue("@Qty2", Qty2)
        UpdateEncryptProductCom.Parameters.AddWithValue("@Qty3", Qty3)
        UpdateEncryptProductCom.Parameters.AddWithValue("ReturnValue", ReturnValue)
        UpdateEncryptProductCom.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            EncryptProductCon.Close()
            EncryptProductCon.Open()
            UpdateEncryptProductCom.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            If EncryptProductCon.State = ConnectionState.Open Then
                EncryptProductCon.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Reads the ActionUser rows for the encrypted ID. IString holds the Encrypt output, so this
    ''' lookup finds rows written by the two methods above only if Encrypt gives the same text for
    ''' the same input. There is no Try, so a query error reaches the caller. Fill opens and closes
    ''' the connection itself.
    ''' </summary>
    Public Shared Function GetEncryptProducts(ByVal P_ID, CompID, BranchID) As DataTable
        Dim EncryptProduct As New SqlClient.SqlConnection(ConStr(False))
        Dim EncryptProductCom As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim ADT As New SqlClient.SqlDataAdapter
        EncryptProductCom.Connection = EncryptProduct
        EncryptProductCom.CommandText = " SELECT  * FROM ActionUser  WHERE (IString = @PID) and CompID=@CompID and BranchID=@BranchID "
        EncryptProductCom.Parameters.AddWithValue("@CompID", CompID)
        EncryptProductCom.Parameters.AddWithValue("@BranchID", BranchID)
        EncryptProductCom.Parameters.AddWithValue("@PID", Encrypt(P_ID))
        ADT.SelectCommand = EncryptProductCom
        ADT.Fill(dt)
        Return dt
    End Function
#End Region

End Class
