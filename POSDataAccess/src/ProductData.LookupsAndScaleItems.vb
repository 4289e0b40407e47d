' Reads product rows and company details from SQL Server and inserts new product rows, all through
' shared functions of the partial ProductData class. Each method builds its own SqlConnection from
' ConStr and a SqlCommand with named parameters. It then either fills a DataTable or DataSet
' through a SqlDataAdapter, which opens a closed connection and closes it again, or opens the
' connection itself for ExecuteScalar. Two methods instead run on a connection and transaction the
' caller already has open, so their reads take part in that work. dtGetScaleItem also reads the
' shared Cat_ID and SubCatID properties, so callers must set those before calling it.
Imports System.Data
Imports System.Data.SqlClient
Imports POSBuissnes

Partial Public Class ProductData
    ''' <summary>
    ''' Returns up to 100 products of one category and subcategory for a company and branch, ordered
    ''' by P_ADesc. The DataSet holds a single table, and it is empty when nothing matches.
    ''' </summary>
    Public Shared Function SelectTop1ProductInformations_ByDetailsID(ByVal CatNo As Integer, ByVal SubCat As Integer, ByVal CompId As Integer, ByVal BranchId As Integer) As DataSet
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        ' The @ names are joined in as literal text, so the four filter values travel as
        ' parameters and never become part of the SQL string.
        Comm.CommandText = "Select TOP (100) P_ID, P_Barcode, p_SrlNo, P_ADesc, P_Start_Qty, P_Unit_No, P_Cat_No,P_SubCat_No, P_Store_No,P_Tax, P_Price1, " & _
                        "P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty,P_Max_Qnty, P_Notes, P_Cost, P_Points,P_Services ,P_Discount ,P_EDesc ,P_IsActive ,P_IsVisible ,P_ImagePath ,Product_Quantity ,IsScale ,UpperDiscount ,firstCost ,lastcost ,LowerCost ,HeightCost" & _
                        " From Products Where  P_Cat_No = " & "@PCatNo" & " and P_SubCat_No = " & "@PSubCatNo" & "  and CompID=" & "@CompID" & " and BranchID=" & "@BranchID" & _
                        " order by P_ADesc"
        '----------------
        Comm.Parameters.AddWithValue("@PCatNo", CatNo)
        Comm.Parameters.AddWithValue("@PSubCatNo", SubCat)
        Comm.Parameters.AddWithValue("@CompID", CompId)
        Comm.Parameters.AddWithValue("@BranchID", BranchId)
        '-----------------------
        Da.SelectCommand = Comm
        ' Fill opens the closed Conn, runs the query and closes it again. Any SQL error reaches
        ' the caller, because this method has no Try.
        Da.Fill(Ds)
        Return Ds
    End Function
    ''' <summary>
    ''' The matching rules live in SP_SearchProductByName. This method only passes the name with the
    ''' company and branch, and returns whatever result sets the procedure produces.
    ''' </summary>
    Public Shared Function SearchProductByName(pName As String, CompID As Integer, BranchID As Integer) As DataSet
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        Comm.Connection = Conn
        Comm.CommandType = CommandType.StoredProcedure
        Comm.CommandText = "SP_SearchProductByName"
        Comm.Parameters.AddWithValue("@pName", pName)

        Comm.Parameters.AddWithValue("@CompID", CompID)
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        Da.SelectCommand = Comm
        Da.Fill(Ds)
        Return Ds
    End Function
    ''' <summary>
    ''' Every argument is an untyped Object. Any failure, including a date that cannot be converted,
    ''' shows a message box, and the function then falls off its end and returns Nothing to the
    ''' caller.
    ''' </summary>
    Public Shared Function GetJard(ByVal FDate, ByVal TDate, ByVal Store, ByVal ItemGroup, ByVal Barcode, ByVal IsDetails, ByVal CompID, ByVal BranchID) As DataSet
        Try


            Dim Conn As New SqlConnection(ConStr)
            Dim Comm As New SqlCommand
            Dim Ds As New DataSet
            Dim Da As New SqlDataAdapter
            Comm.Connection = Conn
            Comm.CommandType = CommandType.StoredProcedure
            Comm.CommandText = "SP_GetJard"
            ' IsDetails is converted to Boolean at run time, and it picks the report variant sent
            ' to SP_GetJard. For example, True sends "GetJardDetails" and False sends "GetJard".
            If IsDetails Then
                Comm.Parameters.AddWithValue("@ReportType", "GetJardDetails")
            Else
                Comm.Parameters.AddWithValue("@ReportType", "GetJard")
            End If
            ' The dates are converted here so that both parameters go to the procedure as DateTime
            ' values rather than as whatever type the caller passed.
            Comm.Parameters.AddWithValue("@FDate", Convert.ToDateTime(FDate))
            Comm.Parameters.AddWithValue("@TDate", Convert.ToDateTime(TDate))
            Comm.Parameters.AddWithValue("@Store", Store)
            Comm.Parameters.AddWithValue("@ItemGroup", ItemGroup)
            Comm.Parameters.AddWithValue("@Barcode", Barcode)
            Comm.Parameters.AddWithValue("@CompID", CompID)
            Comm.Parameters.AddWithValue("@BranchID", BranchID)
            Da.SelectCommand = Comm
            Da.Fill(Ds)
            Return Ds
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Returns every column of the product whose barcode matches exactly within the company and
    ''' branch. No match gives an empty table, while an error is only printed to debug output and
    ''' the function returns Nothing.
    ''' </summary>
    Public Shared Function Get_InformationProduct(ByVal Barcode As String, ByVal CompId As Integer, ByVal BranchId As Integer) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Dt As New DataTable
        Dim Da As New SqlDataAdapter
        Try
            Cmd.Connection = Conn
            ' CommandType is left at its default of Text.
            Cmd.CommandText = "SELECT * FROM Products WHERE P_Barcode =@barcode AND CompId = @CompId AND BranchId = @BranchId"
            Cmd.Parameters.AddWithValue("@barcode", Barcode)
            Cmd.Parameters.AddWithValue("@CompId", CompId)
            Cmd.Parameters.AddWithValue("@BranchId", BranchId)
            Da.SelectCommand = Cmd
            Da.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the barcode, P_EDesc and computed selling prices for one product ID. The INNER JOIN
    ''' drops a product whose P_Tax has no matching Tax row, so such a product comes back as an
    ''' empty table.
    ''' </summary>
    Public Shared Function dtGetProductBarcodeByID(ByVal P_ID, ByVal CompID, ByVal BranchID) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim comm As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        comm.Connection = conn
        ' Tax_Value is a percentage, while P_Discount and P_Services are fractions. For example,
        ' Price1 10, tax 15, discount 0.1 and services 0.05 give 10 × 1.15 = 11.5, then × 0.9 =
        ' 10.35, then × 1.05 = 10.8675. The P_Price3 column gets the same treatment but is NULL
        ' when the stored price is not above zero, because the CASE has no ELSE.
        comm.CommandText = "SELECT     Products.P_Barcode, Products.P_EDesc, ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) " & _
                           "AS TotalPrice, CASE WHEN Products.P_Price3 > 0 THEN ((Products.P_Price3 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) " & _
                           "END AS P_Price3 FROM         Products INNER JOIN     Tax ON Products.P_Tax = Tax.Tax_ID " & _
                           " WHERE     (Products.P_ID = @P_ID) and CompID=@CompID  and BranchID=@BranchID "

        comm.Parameters.AddWithValue("@P_ID", P_ID)
        comm.Parameters.AddWithValue("@CompID", CompID)
        comm.Parameters.AddWithValue("@BranchID", BranchID)

        da.SelectCommand = comm
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' The value passed as P_ID is matched against P_Barcode, not against P_ID. A found row always
    ''' carries numbers, because NULL EBT or RequestID comes back as 0.
    ''' </summary>
    Public Shared Function GetProductETBRequestId(ByVal P_ID As Object, ByVal CompID As Object, ByVal BranchID As Object) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim comm As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        comm.Connection = conn
        Try

            comm.CommandText = "SELECT isnull(EBT,0)as EBT, isnull(RequestID,0)as RequestID from Products WHERE  (Products.P_Barcode = @P_ID)  and CompID=@CompID and BranchID=@BranchID "
            comm.Parameters.AddWithValue("@P_ID", P_ID)
            comm.Parameters.AddWithValue("@CompID", CompID)
            comm.Parameters.AddWithValue("@BranchID", BranchID)


            da.SelectCommand = comm
            da.Fill(dt)
        Catch ex As Exception
            ' Throw with no argument rethrows the same exception with its original stack trace.
            Throw
        End Try

        ' Exceptions propagate to the caller, so an empty table means no match.
        Return dt
    End Function
    ''' <summary>
    ''' Reads Comp_AName from the Company_Informations row with the highest Comp_ID, without
    ''' filtering by company or branch. Any error while opening or querying returns "".
    ''' </summary>
    Public Shared Function selectCompnayName() As String
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Comm.Connection = Conn
        Comm.CommandText = "Select     Comp_AName FROM Company_Informations  WHERE     (Comp_ID = (Select     MAX(Comp_ID) As MaxComp_ID  FROM          Company_Informations As Company_MAX_ID))"
        Try
            Conn.Open()
            ' ExecuteScalar gives the first column of the first row. Its Object result is
            ' converted to String implicitly on return.
            Return Comm.ExecuteScalar()
        Catch ex As Exception
            Return ""
        Finally
            ' The close runs in Finally, so the connection is released on both the success path
            ' and the error path.
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Works the same way as selectCompnayName but returns Comp_Phone from the Company_Informations
    ''' row with the highest Comp_ID. Errors yield "".
    ''' </summary>
    Public Shared Function selectCompnayPhoneNo() As String
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Comm.Connection = Conn
        Comm.CommandText = "Select     Comp_Phone FROM Company_Informations  WHERE     (Comp_ID = (Select     MAX(Comp_ID) As MaxComp_ID  FROM          Company_Informations As Company_MAX_ID))"
        Try
            Conn.Open()
            Return Comm.ExecuteScalar()
        Catch ex As Exception
            Return ""
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the full product row plus TaxTypes.Tax_Value, renamed Tax. Because of the INNER
    ''' JOIN, a product whose P_Tax has no TaxTypes row yields an empty table.
    ''' </summary>
    Public Shared Function SelectProductInformationsAndTaxValue_ByID(ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim dt As New DataTable
        Dim DA As New SqlDataAdapter
        Comm.Connection = Conn
        Comm.CommandText = "Select     Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Start_Qty, Products.P_Unit_No, Products.P_Cat_No, Products.P_SubCat_No, " & _
                                 "                     Products.P_Store_No, Products.P_Price1, Products.P_Price2, Products.P_Price3, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, " & _
                                 "                    Products.P_Notes, Products.P_Cost, Products.P_Points, Products.P_Services, Products.P_Discount, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, " & _
                                 "                   Products.P_ImagePath, Products.Product_Quantity, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost,  " & _
                                 "                    Products.HeightCost, TaxTypes.Tax_Value As Tax " & _
                                 " FROM         Products INNER JOIN    TaxTypes On Products.P_Tax = TaxTypes.Tax_ID " & _
                                 " WHERE     (Products.P_ID = @PID)   and CompID=@CompID and BranchID=@BranchID "
        Comm.Parameters.AddWithValue("@PID", pID)
        Comm.Parameters.AddWithValue("@CompID", CompID)
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        '-----------------------
        DA.SelectCommand = Comm
        DA.Fill(dt)

        Return dt
    End Function
    ''' <summary>
    ''' The Using block disposes only the command. Conn is opened before Fill, so Fill leaves it
    ''' open and the Finally block closes it.
    ''' </summary>
    Public Shared Function Get_ProductInformationByBarcode(ByVal P_Barcode As String, ByVal compId As Integer, ByVal branchId As Integer) As DataTable
        Dim Conn As New SqlConnection(ConStr)
        Dim Da As New SqlDataAdapter
        Dim Dt As New DataTable
        Dim Strsql As String = ""
        Try
            Strsql = "SELECT * FROM Products WHERE P_Barcode = @P_Barcode AND compId = @compId AND BranchId = @branchId"
            ' Returning from inside Using still disposes the command and runs Finally before the
            ' caller receives Dt.
            Using Cmd = New SqlCommand(Strsql, Conn)
                Cmd.Parameters.AddWithValue("@P_Barcode", P_Barcode)
                Cmd.Parameters.AddWithValue("@compId", compId)
                Cmd.Parameters.AddWithValue("@branchId", branchId)
                Conn.Open()
                Da.SelectCommand = Cmd
                Da.Fill(Dt)
                Return Dt
            End Using
        Catch ex As Exception
            ' On error the message goes only to debug output, and the function returns Nothing.
            Debug.Print(ex.Message)
        Finally
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs on a connection and transaction the caller owns and has already opened. Fill leaves an
    ''' open connection open, and this method neither commits nor closes anything.
    ''' </summary>
    Public Shared Function SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(ByVal conn As SqlConnection, ByVal tra As SqlTransaction, ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim Comm As New SqlCommand
        Dim dt As New DataTable
        Dim DA As New SqlDataAdapter
        Comm.Connection = conn
        ' SqlClient requires a command on a connection with a pending local transaction to carry
        ' that transaction, otherwise execution fails.
        Comm.Transaction = tra
        ' Passing BranchID = -1 matches the product in every branch of the company. Tax comes back
        ' as 0 when the joined TaxTypes row has a NULL value.
        Comm.CommandText = "Select     Products.P_ID, Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Start_Qty, Products.P_Unit_No, Products.P_Cat_No, Products.P_SubCat_No, " & _
                                 "                     Products.P_Store_No, Products.P_Price1, Products.P_Price2, Products.P_Price3, Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, " & _
                                 "                    Products.P_Notes, Products.P_Cost, Products.P_Points, Products.P_Services, Products.P_Discount, Products.P_EDesc, Products.P_IsActive, Products.P_IsVisible, " & _
                                 "                   Products.P_ImagePath, Products.Product_Quantity, Products.IsScale, Products.UpperDiscount, Products.firstCost, Products.lastcost, Products.LowerCost,  " & _
                                 "                    Products.HeightCost, isnull(TaxTypes.Tax_Value,0) As Tax " & _
                                 " FROM         Products INNER JOIN    TaxTypes On Products.P_Tax = TaxTypes.Tax_ID " & _
                                 " WHERE     (Products.P_ID = @PID) and Products.CompID = @CompID and (Products.BranchID = @BranchID or @BranchID = -1)"
        Comm.Parameters.AddWithValue("@PID", pID)
        Comm.Parameters.AddWithValue("@CompID", CompID)
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        '-----------------------
        DA.SelectCommand = Comm
        DA.Fill(dt)

        Return dt
    End Function

    ''' <summary>
    ''' Reads ManufacturingQty for one product inside the caller's open connection and transaction.
    ''' Unlike the previous method, BranchID -1 has no special meaning here.
    ''' </summary>
    Public Shared Function SelectProductManufacturingQtyOnOpenConniction(ByVal conn As SqlConnection, ByVal tra As SqlTransaction, ByVal pID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim Comm As New SqlCommand
        Dim dt As New DataTable
        Dim DA As New SqlDataAdapter
        Comm.Connection = conn
        Comm.Transaction = tra
        Comm.CommandText = "Select ManufacturingQty FROM Products WHERE (Products.P_ID = @PID)
 and CompID = @CompID and BranchID = @BranchID "
        ' SqlClient binds text-command parameters by name, so adding them in a different order
        ' from the SQL text has no effect.
        Comm.Parameters.AddWithValue("@BranchID", BranchID)
        Comm.Parameters.AddWithValue("@CompID", CompID)
        Comm.Parameters.AddWithValue("@PID", pID)


        '-----------------------
        DA.SelectCommand = Comm
        DA.Fill(dt)

        Return dt
    End Function

    ''' <summary>
    ''' Returns P_EDesc of the first product with the given barcode in the company and branch.
    ''' </summary>
    Public Shared Function sGetProductEnglishDesc_ByBarcode(ByVal ItemBarcode As String, ByVal CompID As Integer, ByVal BranchID As Integer) As String
        Dim conn As New SqlConnection(ConStr)
        Dim Comm As New SqlCommand
        Dim r As String = ""
        Try

            Dim dt As New DataTable
            Comm.Connection = conn
            Comm.CommandText = " Select  TOP (1) P_EDesc FROM  Products WHERE(P_Barcode = @Barcode)    and CompID=@CompID and BranchID=@BranchID "
            Comm.Parameters.AddWithValue("@Barcode", ItemBarcode)
            Comm.Parameters.AddWithValue("@CompID", CompID)
            Comm.Parameters.AddWithValue("@BranchID", BranchID)
            conn.Open()
            ' When no row matches, ExecuteScalar returns Nothing, so r becomes Nothing rather than
            ' "".
            r = Comm.ExecuteScalar()
        Catch ex As Exception
        Finally
            ' Errors are swallowed by the empty Catch, and r keeps its initial "" in that case.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
        Return r

    End Function


    ''' <summary>
    ''' Inserts one product row from the few supplied values. Most other columns are filled with
    ''' zeros, empty strings or flags, and the function returns an empty DataTable. Any SQL error,
    ''' such as a duplicate key, propagates to the caller.
    ''' </summary>
    Public Shared Function AddItemsII(ByVal P_ID As String, ByVal P_BarCode As String, ByVal p_ADesc As String, ByVal P_UnitNo As Integer, _
                                         ByVal P_SubCatNo As Integer, ByVal P_CatNo As Integer, ByVal P_Tax As Double, ByVal P_Price1 As Double, _
                                         ByVal P_Current_Qnty As Double, ByVal P_Cost As Double, ByVal P_EDesc As String, ByVal isScaleItem As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable


        Dim conn As New SqlConnection(ConStr)
        Dim comm As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim SQLinsert As String
        '-------------------------------------------------------------------------------------------
        comm.Connection = conn

        SQLinsert = "Insert Into Products(P_ID, P_BarCode, P_srlNo, p_ADesc, P_Unit_No, P_Store_No, P_Cat_No,  " & _
                    " P_SubCat_No, P_Tax, P_Price1, P_Price2, P_Price3, P_Current_Qnty, P_Min_Qnty, " & _
                    " P_Max_Qnty, P_Notes, P_Start_Qty, P_Cost, P_Points, P_Services, P_Discount, P_EDesc, P_IsActive, P_IsVisible, P_ImagePath, Product_Quantity, " & _
                    "IsScale, UpperDiscount, firstCost, lastcost, LowerCost, " & _
                    "HeightCost,DisplayScreenImage,QtyLessThanZero,BranchID,CompID)  " & _
                    " Values(@PID, @PBarcode, @PSrl, @PADesc, @PUnitNo, @PStoreNo, @PCatNo, " & _
                    "	  @PSubCatNo, @PTax, @Price1, @Price2, @Price3, @PCurrentQnty, @PMinQnty," & _
                    "	  @PMaxQnty, @PNotes, @PStartQty, @PCost, @PPoints,@P_Services ,@P_Discount, @P_EDesc ,@P_IsActive ,@P_IsVisible ,@P_ImagePath ,@Product_Quantity ,@IsScale ,@UpperDiscount, @firstCost ,@lastcost ,@LowerCost ,@HeightCost,@DisplayScreenImagePath,@QtyLessThanZero ,@BranchID,@CompID)"


        '-------------------------------------------------------------------------------------------
        comm.Parameters.AddWithValue("@PID", P_ID)
        ' The parameter name differs from the DisplayScreenImage column, but binding follows the
        ' position of @DisplayScreenImagePath in the VALUES list, so that column receives "".
        comm.Parameters.AddWithValue("@DisplayScreenImagePath", "")
        comm.Parameters.AddWithValue("@PBarcode", P_BarCode)
        comm.Parameters.AddWithValue("@PSrl", 0)
        comm.Parameters.AddWithValue("@PADesc", p_ADesc)
        comm.Parameters.AddWithValue("@PStartQty", 0)
        comm.Parameters.AddWithValue("@PCost", P_Cost)
        comm.Parameters.AddWithValue("@PPoints", 0)
        comm.Parameters.AddWithValue("@PUnitNo", P_UnitNo)
        comm.Parameters.AddWithValue("@PCatNo", P_CatNo)
        comm.Parameters.AddWithValue("@PSubCatNo", P_SubCatNo)
        comm.Parameters.AddWithValue("@PStoreNo", 0)
        comm.Parameters.AddWithValue("@PTax", P_Tax)
        comm.Parameters.AddWithValue("@Price1", P_Price1)
        ' All three price levels start out equal to P_Price1.
        comm.Parameters.AddWithValue("@Price2", P_Price1)
        comm.Parameters.AddWithValue("@Price3", P_Price1)

        comm.Parameters.AddWithValue("@PCurrentQnty", P_Current_Qnty)
        comm.Parameters.AddWithValue("@PMinQnty", 0)
        comm.Parameters.AddWithValue("@PMaxQnty", 0)
        comm.Parameters.AddWithValue("@PNotes", "")

        comm.Parameters.AddWithValue("@P_Services", 0.0)
        comm.Parameters.AddWithValue("@P_Discount", 0.0)

        comm.Parameters.AddWithValue("@P_EDesc", P_EDesc)
        ' SQL Server converts the string 'True' to bit 1 for these flag columns.
        comm.Parameters.AddWithValue("@P_IsActive", "True")
        comm.Parameters.AddWithValue("@P_IsVisible", "True")
        comm.Parameters.AddWithValue("@P_ImagePath", "")
        comm.Parameters.AddWithValue("@Product_Quantity", 0)
        comm.Parameters.AddWithValue("@IsScale", isScaleItem)
        comm.Parameters.AddWithValue("@UpperDiscount", 0.0)
        comm.Parameters.AddWithValue("@firstCost", 0.0)
        comm.Parameters.AddWithValue("@lastcost", 0.0)
        comm.Parameters.AddWithValue("@LowerCost", 0.0)
        comm.Parameters.AddWithValue("@HeightCost", 0.0)
        comm.Parameters.AddWithValue("@QtyLessThanZero", 0)
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        comm.Parameters.AddWithValue("@CompID", CompID)


        '--------------------------------------------------------------
        comm.CommandText = SQLinsert
        ' The timeout is in seconds, so the insert may run for up to six minutes before SqlClient
        ' cancels it.
        comm.CommandTimeout = 360

        '-------------------------------------------------------------------------------------------

        da.SelectCommand = comm
        Dim dt As New DataTable
        ' Fill runs the INSERT because the adapter executes its SelectCommand. No result set comes
        ' back, so dt stays without rows or columns.
        da.Fill(dt)

        comm.Dispose()
        conn.Dispose()
        da.Dispose()
        Return dt


    End Function

    ''' <summary>
    ''' This is shared state for every caller of dtGetScaleItem. A nonzero value adds a filter on
    ''' SubCategories.Sub_Cat_ID, and 0 disables that filter.
    ''' </summary>
    Public Shared Property Cat_ID As Integer
    ''' <summary>
    ''' A nonzero value limits dtGetScaleItem to products with that P_SubCat_No, and 0 disables the
    ''' filter. The value persists between calls until someone resets it.
    ''' </summary>
    Public Shared Property SubCatID As Integer
    ''' <summary>
    ''' Lists scale items (IsScale = 1) for a company and branch with their unit, tax and
    ''' subcategory details. Each row gets a DirectKey numbered from 1 within its subcategory, and
    ''' the result is ordered by barcode.
    ''' </summary>
    Public Shared Function dtGetScaleItem(CompanyIncludeTax As Boolean, SalePriceType As Integer, ScaleClass As Integer, Optional CompID As Integer = 1, Optional BranchID As Integer = 1) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim comm As New SqlCommand
        Dim da As New SqlDataAdapter
        comm.Connection = conn

        Dim strSubCatID As String = ""
        Dim strSrlScanner As String = ""
        ' SubCatID is an Integer, so only digits are joined into the SQL text.
        If SubCatID <> 0 Then
            strSubCatID = "And Products.P_SubCat_No = " & SubCatID
        End If
        If ScaleClass <> 0 Then
            ' For example, ScaleClass 21 keeps only barcodes whose first two characters are 21. A
            ' ScaleClass of 0 skips the prefix check.
            strSrlScanner = " WHERE   Products.CompID = @CompID and Products.BranchID=@BranchID  and   (Products.IsScale = 1) And LEFT(Products.P_Barcode,2) = " & ScaleClass & strSubCatID
        Else
            strSrlScanner = " WHERE   Products.CompID = @CompID and Products.BranchID=@BranchID  and  (Products.IsScale = 1) " & strSubCatID
        End If
        ' This filter compares against the subcategory's own ID, which is the same key the join
        ' matches to P_SubCat_No.
        If Cat_ID <> 0 Then
            strSrlScanner += "And SubCategories.Sub_Cat_ID = " & Cat_ID & ""
        End If

        '------------------------------------Other-------------------------------
        If CompanyIncludeTax = False Then
            ' The CASE compares the literal 1 with 1, so SubCatDesc is always Sub_Cat_ADESC.
            ' P_Unit_No 2 maps Unit to 0 and every other unit maps to 1. Rows first go into #tbl
            ' with ROW_NUMBER per Sub_Cat_ID, then they are selected by barcode and #tbl is
            ' dropped, all in one batch.
            comm.CommandText = " Select Products.P_EDesc,Products.P_ADesc, ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount))  As SaleProduct,   Case Products.P_Unit_No When 2 Then 0 Else 1 End As Unit, Products.P_Barcode, Units.Unit_ID, Units.Unit_ADesc,
                                    Units.Unit_EDesc,ValidPeriod,Tax.Tax_Value As TaxValue  , Case When " & 1 & " = 1  Then SubCategories.Sub_Cat_ADESC " & _
                                    " Else SubCategories.Sub_Cat_EDESC End As SubCatDesc
                                    , SubCategories.Sub_Cat_ID As CatID ,ROW_NUMBER ()OVER 
                                    (PARTITION BY SubCategories.Sub_Cat_ID ORDER BY SubCategories.Sub_Cat_ID ) As DirectKey INTO #tbl 
                                    FROM Products 
                                    INNER JOIN Tax On Products.P_Tax = Tax.Tax_ID 
                                    INNER JOIN  Units On Products.P_Unit_No = Units.Unit_ID      
                                    INNER JOIN SubCategories On SubCategories.sub_cat_id = Products.p_subcat_no  
                                    and Products.CompID = SubCategories.CompID and Products.BranchID=SubCategories.BranchID    " & strSrlScanner & " ORDER BY " & _
                                    "SubCategories.Sub_Cat_ID " & _
                                    " Select * FROM #tbl  ORDER BY #tbl.P_Barcode DROP TABLE #tbl "
        Else

            ' SalePriceType 1 adds tax before the discount. For example, Price1 20, tax 10 and
            ' discount 0.05 give 20 × 1.1 × 0.95 = 20.9.
            If SalePriceType = 1 Then
                comm.CommandText = " Select     Products.P_EDesc,Products.P_ADesc, ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount))   As SaleProduct,   " & _
                                        "Case Products.P_Unit_No When 2 Then 0 Else 1 End As Unit, Products.P_Barcode, Units.Unit_ID, Units.Unit_ADesc, " & _
                                        "Units.Unit_EDesc,ValidPeriod,Tax.Tax_Value As TaxValue  , Case When " & 1 & " = 1  Then SubCategories.Sub_Cat_ADESC " & _
                                        " Else SubCategories.Sub_Cat_EDESC End As SubCatDesc  ,
                                            SubCategories.Sub_Cat_ID As CatID ,
                                            ROW_NUMBER ()OVER (PARTITION BY SubCategories.Sub_Cat_ID ORDER BY SubCategories.Sub_Cat_ID ) As DirectKey INTO #tbl 
                                            FROM         Products 
                                            INNER JOIN  Tax On Products.P_Tax = Tax.Tax_ID 
                                            INNER JOIN Units On Products.P_Unit_No = Units.Unit_ID
                                            INNER JOIN SubCategories On SubCategories.sub_cat_id = Products.p_subcat_no and Products.CompID = SubCategories.CompID and Products.BranchID=SubCategories.BranchID " & strSrlScanner & " ORDER BY SubCategories.Sub_Cat_ID " & _
                                            " Select * FROM #tbl  ORDER BY #tbl.P_Barcode DROP TABLE #tbl "
            Else
                ' Here only the discount applies, so the same product gives 20 × 0.95 = 19.
                ' TaxValue is still returned so the caller can see the tax rate.
                comm.CommandText = " Select     Products.P_EDesc,Products.P_ADesc, ((Products.P_Price1 ) * (1 - Products.P_Discount))   As SaleProduct,   " & _
                                        "Case Products.P_Unit_No When 2 Then 0 Else 1 End As Unit, Products.P_Barcode, Units.Unit_ID, 
                                        Units.Unit_ADesc, Units.Unit_EDesc,ValidPeriod,Tax.Tax_Value As TaxValue , Case When " & 1 & " = 1  Then SubCategories.Sub_Cat_ADESC " & _
                                       " Else SubCategories.Sub_Cat_EDESC End As SubCatDesc  , 
                                        SubCategories.Sub_Cat_ID As CatID ,ROW_NUMBER ()OVER (PARTITION BY SubCategories.Sub_Cat_ID ORDER BY SubCategories.Sub_Cat_ID ) As DirectKey INTO #tbl 
                                        FROM Products INNER JOIN Tax On Products.P_Tax = Tax.Tax_ID 
                                        INNER JOIN Units On Products.P_Unit_No = Units.Unit_ID 
                                        INNER JOIN SubCategories On SubCategories.sub_cat_id = Products.p_subcat_no and Products.CompID = SubCategories.CompID and Products.BranchID=SubCategories.BranchID " & strSrlScanner & " ORDER BY SubCategories.Sub_Cat_ID " & _
                                        "Select * FROM #tbl  ORDER BY #tbl.P_Barcode DROP TABLE #tbl "
            End If
        End If
        ' Only CompID and BranchID are real parameters. The ScaleClass, SubCatID and Cat_ID
        ' filters are inlined as numbers in the text.
        comm.Parameters.AddWithValue("@BranchID", BranchID)
        comm.Parameters.AddWithValue("@CompID", CompID)

        '------------------------------------------------------------------------
        comm.CommandTimeout = 120
        da.SelectCommand = comm
        Dim dt As New DataTable
        ' The SELECT INTO produces no result set, so Fill loads the rows of the final SELECT from
        ' #tbl. The temporary table lasts only for this batch on the connection.
        da.Fill(dt)
        comm.Dispose()
        conn.Dispose()
        da.Dispose()
        Return dt

    End Function

End Class
