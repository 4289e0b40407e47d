' Reads and writes promotional offers in SQL Server: one Offer header row per offer, plus
' OffersDetails lines that hold item, quantity and price and are keyed by OfferNo. Header methods
' each open their own connection from the shared ConStr and close it in Finally, or let a
' SqlDataAdapter open and close it during Fill. Each detail write runs in one transaction per call
' and numbers its lines SrNo from 1. Offer_UpdateNew first removes the old lines through
' Offer_DeleteNew on the same connection and transaction. The active-offer queries join headers to
' their lines and filter on the offer's date range, using either the server clock or an invoice's
' sale time. Failures are reported in different ways: some methods return a flag and others
' rethrow.
Imports System.Data.SqlClient
Imports POSBuissnes
''' <summary>
''' Shared data access for offers and their detail rows. Every query is limited to one CompID and
''' BranchID, except CheckOfferChild.
''' </summary>
Public Class Offer

    ''' <summary>
    ''' The caller supplies Offer_Id, and nothing here generates it. GetMaxOfferNo reports the
    ''' highest number already used for the same company and branch.
    ''' </summary>
    Shared Function Offer_Insert(ByVal Offer_Id As Integer, ByVal Effective As Boolean, ByVal Show_Offer As Boolean, ByVal Offer_Name_A As String, ByVal Offer_Name_E As String, ByVal Offer_Period_M_Frome As Date, ByVal Offer_Period_M_To As Date, ByVal Offer_Period_H_Frome As Date, ByVal Offer_Period_H_To As Date, ByVal Offer_ImageURL As String, ByVal Offer_Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        dbcommand.Connection = dbconnection
        dbcommand.CommandText = " INSERT  INTO            Offer(Offer_Id, Effective, Show_Offer, Offer_Name_A, Offer_Name_E, Offer_Period_M_Frome, Offer_Period_M_To, Offer_Period_H_Frome, Offer_Period_H_To, Offer_ImageURL, Offer_Barcode,CompID ,BranchID  )  VALUES     (@Offer_Id,@Effective,@Show_Offer,@Offer_Name_A,@Offer_Name_E,@Offer_Period_M_Frome,@Offer_Period_M_To,@Offer_Period_H_Frome,  @Offer_Period_H_To,@Offer_ImageURL,@Offer_Barcode,@CompID ,@BranchID) "
        dbcommand.Parameters.AddWithValue("@Offer_Id", Offer_Id)
        dbcommand.Parameters.AddWithValue("@Effective", Effective)
        dbcommand.Parameters.AddWithValue("@Show_Offer", Show_Offer)
        dbcommand.Parameters.AddWithValue("@Offer_Name_A", Offer_Name_A)
        dbcommand.Parameters.AddWithValue("@Offer_Name_E", Offer_Name_E)
        dbcommand.Parameters.AddWithValue("@Offer_Period_M_Frome", Offer_Period_M_Frome)
        dbcommand.Parameters.AddWithValue("@Offer_Period_M_To", Offer_Period_M_To)
        dbcommand.Parameters.AddWithValue("@Offer_ImageURL", Offer_ImageURL)
        dbcommand.Parameters.AddWithValue("@Offer_Period_H_Frome", Offer_Period_H_Frome)
        dbcommand.Parameters.AddWithValue("@Offer_Period_H_To", Offer_Period_H_To)

        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)

        ' VB's string = treats Nothing and "" as equal, so either one stores a NULL barcode. Any
        ' other text, including spaces, is stored as given.
        If Offer_Barcode = vbNullString Then
            dbcommand.Parameters.AddWithValue("@Offer_Barcode", DBNull.Value)
        Else
            dbcommand.Parameters.AddWithValue("@Offer_Barcode", Offer_Barcode)
        End If
        Dim ReturnValue As Integer
        ' The local ReturnValue is still 0 here and only gives the parameter an Int type. The real
        ' value is read back after execution.
        dbcommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        dbcommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        ' Any exception returns 1, which the caller takes as a failed save.
        Try
            dbconnection.Open()
            dbcommand.ExecuteNonQuery()
            ReturnValue = dbcommand.Parameters("ReturnValue").Value
        Catch ex As Exception
            ReturnValue = 1
        Finally
            If dbconnection.State = ConnectionState.Open Then dbconnection.Close()
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Offer_Id, CompID and BranchID only select the row and are never changed. Every other column
    ''' is overwritten, and an empty barcode becomes NULL. If no row matches, nothing changes and no
    ''' error is raised. Unlike Offer_Insert, any exception is rethrown to the caller.
    ''' </summary>
    Shared Function Offer_Update(ByVal Offer_Id As Integer, ByVal Effective As Boolean, ByVal Show_Offer As Boolean, ByVal Offer_Name_A As String, ByVal Offer_Name_E As String, ByVal Offer_Period_M_Frome As Date, ByVal Offer_Period_M_To As Date, ByVal Offer_Period_H_Frome As Date, ByVal Offer_Period_H_To As Date, ByVal Offer_ImageURL As String, ByVal Offer_Barcode As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        dbcommand.Connection = dbconnection
        dbcommand.CommandText = " UPDATE    Offer SET          Effective = @Effective, Show_Offer = @Show_Offer, Offer_Name_A = @Offer_Name_A, Offer_Name_E = @Offer_Name_E,    Offer_Period_M_Frome = @Offer_Period_M_Frome, Offer_Period_M_To = @Offer_Period_M_To, Offer_Period_H_Frome = @Offer_Period_H_Frome,    Offer_Period_H_To = @Offer_Period_H_To, Offer_ImageURL = @Offer_ImageURL, Offer_Barcode = @Offer_Barcode  WHERE     (Offer_Id = @Offer_Id)  and  ( CompID  = @CompID  and BranchID  = @BranchID)  "

        dbcommand.Parameters.AddWithValue("@Offer_Id", Offer_Id)
        dbcommand.Parameters.AddWithValue("@Effective", Effective)
        dbcommand.Parameters.AddWithValue("@Show_Offer", Show_Offer)
        dbcommand.Parameters.AddWithValue("@Offer_Name_A", Offer_Name_A)
        dbcommand.Parameters.AddWithValue("@Offer_Name_E", Offer_Name_E)
        dbcommand.Parameters.AddWithValue("@Offer_Period_M_Frome", Offer_Period_M_Frome)
        dbcommand.Parameters.AddWithValue("@Offer_Period_M_To", Offer_Period_M_To)
        dbcommand.Parameters.AddWithValue("@Offer_ImageURL", Offer_ImageURL)
        dbcommand.Parameters.AddWithValue("@Offer_Period_H_Frome", Offer_Period_H_Frome)
        dbcommand.Parameters.AddWithValue("@Offer_Period_H_To", Offer_Period_H_To)
        If Offer_Barcode = vbNullString Then
            dbcommand.Parameters.AddWithValue("@Offer_Barcode", DBNull.Value)
        Else
            dbcommand.Parameters.AddWithValue("@Offer_Barcode", Offer_Barcode)
        End If
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)

        Dim ReturnValue As Integer
        dbcommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        dbcommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            dbconnection.Open()
            dbcommand.ExecuteNonQuery()
            ReturnValue = dbcommand.Parameters("ReturnValue").Value
        Catch ex As Exception
            Throw
        Finally
            If dbconnection.State = ConnectionState.Open Then dbconnection.Close()
        End Try

        Return ReturnValue
    End Function


    ''' <summary>
    ''' Returns the hour columns as raw datetime values under the names Start_Time and End_Time,
    ''' while selectOffer returns them as text. If no offer matches, the table comes back with its
    ''' columns but no rows.
    ''' </summary>
    Shared Function selectOffer_ByID(ByVal Offer_Id As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        Dim HasData As Boolean = False
        Dim dtsource As New DataTable
        Dim adp As New SqlDataAdapter
        dbcommand.Connection = dbconnection
        dbcommand.CommandText = "SELECT     Offer_Id, Effective, Show_Offer, Offer_Name_A, Offer_Name_E, Offer_Period_M_Frome, Offer_Period_H_Frome AS Start_Time,     Offer_Period_H_To AS End_Time, Offer_ImageURL, Offer_Barcode,  Offer_Period_M_To  FROM Offer WHERE     (Offer_Id = @Offer_Id) and (CompID  = @CompID ) and (BranchID  = @BranchID )"
        dbcommand.Parameters.AddWithValue("@Offer_Id", Offer_Id)
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = dbcommand
        adp.Fill(dtsource)
        Return dtsource
    End Function
    Shared Function selectOffer(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        Dim HasData As Boolean = False
        Dim dtsource As New DataTable
        Dim adp As New SqlDataAdapter
        dbcommand.Connection = dbconnection
        ' CONVERT style 8 renders the time part as hh:mi:ss text, for example 14:30:00. Start_Time
        ' and End_Time are therefore strings in this table, not dates.
        dbcommand.CommandText = "SELECT     Offer_Id,Offer_Name_A, Offer_Name_E, Effective, Show_Offer,  Offer_Period_M_Frome, CONVERT(nvarchar(15), Offer_Period_H_Frome, 8) AS Start_Time,   CONVERT(nvarchar(15), Offer_Period_H_To, 8) AS End_Time, Offer_ImageURL, Offer_Barcode,  Offer_Period_M_To  FROM Offer where (CompID  = @CompID ) and (BranchID  = @BranchID ) "
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = dbcommand
        adp.Fill(dtsource)
        Return (dtsource)

    End Function
    ''' <summary>
    ''' Only the header row is deleted. OffersDetails lines and Offer_Conditions rows that use the
    ''' same number are not touched by this call.
    ''' </summary>
    Shared Function Offer_Delete(ByVal Offer_Id As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        dbcommand.Connection = dbconnection
        dbcommand.CommandText = "  DELETE FROM Offer WHERE     (Offer_Id = @Offer_Id)  and (CompID  = @CompID ) and (BranchID  = @BranchID ) "
        dbcommand.Parameters.AddWithValue("@Offer_Id", Offer_Id)
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            dbconnection.Open()
            ' A failed delete is passed on to the caller as an exception.
            dbcommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If dbconnection.State = ConnectionState.Open Then dbconnection.Close()
        End Try

    End Function

    Shared Function GetMaxOfferNo(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        Dim Offer_ID As Integer
        dbcommand.Connection = dbconnection
        ' MAX returns the highest existing number, not the next one: offers 1, 2 and 5 give 5.
        ' With no offers MAX is NULL, and the function returns 0. Any other failure reaches the
        ' caller as an exception.
        dbcommand.CommandText = "Select @Offer_ID = Max(Offer_Id) From Offer where (CompID  = @CompID ) and (BranchID  = @BranchID ) "
        dbcommand.Parameters.AddWithValue("@Offer_ID", Offer_ID)
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        dbcommand.Parameters("@Offer_ID").Direction = ParameterDirection.Output

        Try
            dbconnection.Open()
            dbcommand.ExecuteScalar()
            ' ExecuteScalar's own result is ignored, and the value comes from the output
            ' parameter. When MAX yields NULL, Offer_ID keeps its initial 0.
            If Not IsDBNull(dbcommand.Parameters("@Offer_ID").Value) Then Offer_ID = dbcommand.Parameters("@Offer_ID").Value
            Return (Offer_ID)

        Catch ex As Exception
            Throw
        Finally
            If dbconnection.State = ConnectionState.Open Then dbconnection.Close()
        End Try
    End Function

    Shared Function CheckOfferUsed(ByVal Offer_Id As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        Dim lngLastSrl As Integer

        dbcommand.Connection = dbconnection
        ' Counts Offer_Conditions rows that refer to this offer, so 0 means no condition uses it.
        ' A failure reaches the caller as an exception.
        dbcommand.CommandText = "SELECT @LastSrl = COUNT(*) FROM Offer_Conditions WHERE Offer_No = @Offer_Id and (CompID  = @CompID ) and (BranchID  = @BranchID )   "
        dbcommand.Parameters.AddWithValue("@Offer_ID", Offer_Id)
        dbcommand.Parameters.AddWithValue("@LastSrl", lngLastSrl)

        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)

        dbcommand.Parameters("@LastSrl").Direction = ParameterDirection.Output

        Try
            dbconnection.Open()
            dbcommand.ExecuteScalar()
            ' COUNT(*) is never NULL, so this needs no DBNull check, unlike GetMaxOfferNo.
            lngLastSrl = dbcommand.Parameters("@LastSrl").Value
            Return (lngLastSrl)

        Catch ex As Exception
            Throw
        Finally
            If dbconnection.State = ConnectionState.Open Then dbconnection.Close()
        End Try
    End Function
    ''' <summary>
    ''' The result is the RETURN code of the stored procedure. Any exception, including a failure to
    ''' open the connection, also yields 1, so a caller cannot tell a failure from a procedure
    ''' result of 1.
    ''' </summary>
    Shared Function CheckOfferChild(ByVal OfferID As Integer) As Integer
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        Dim lngLastSrl As Integer
        dbcommand.Connection = dbconnection
        dbcommand.CommandType = CommandType.StoredProcedure
        dbcommand.CommandText = "SP_CheckOffersChild"
        dbcommand.Parameters.AddWithValue("@OfferID", OfferID)

        dbcommand.Parameters.AddWithValue("ReturnValue", lngLastSrl)
        dbcommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            dbconnection.Open()
            dbcommand.ExecuteNonQuery()
            lngLastSrl = dbcommand.Parameters("ReturnValue").Value
            Return (lngLastSrl)
        Catch ex As Exception
            lngLastSrl = 1
            Return (lngLastSrl)

        Finally
            If dbconnection.State = ConnectionState.Open Then dbconnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds detail lines without removing existing ones. Calling it twice for the same offer stores
    ''' a second set, again numbered from SrNo 1. Offer_UpdateNew replaces lines instead of adding
    ''' them.
    ''' </summary>
    Shared Function Offer_InsertNew(ByVal OfferNo As Integer, ByVal ActiveOfferPrice As Boolean, ByVal ChoseItems As Boolean, ByVal dtTableInformation As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim dbconnection As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = dbconnection
        cmd.CommandText = " INSERT INTO OffersDetails (OfferNo,SrNo, ActiveOfferPrice, ChoseItems, ItemNo, OfferQty, OfferPrice,CompID ,BranchID ) VALUES (@OfferNo,@SrNo, @ActiveOfferPrice, @ChoseItems, @ItemNo, @OfferQty, @OfferPrice, @CompID , @BranchID ) "

        cmd.Connection = dbconnection
        ' Opening the connection and starting the transaction happen before the Try. A failure
        ' here reaches the caller as an exception instead of a 0 result, and the Finally cleanup
        ' does not run.
        dbconnection.Open()
        Dim tra As SqlTransaction = dbconnection.BeginTransaction
        cmd.Transaction = tra

        Dim lngRecordNo As Integer = 0

        ' The parameters are created once with fixed SQL types, and each loop pass only changes
        ' their values before the next insert.
        cmd.Parameters.Add("@OfferNo", SqlDbType.Int)
        cmd.Parameters.Add("@SrNo", SqlDbType.Int)
        cmd.Parameters.Add("@ActiveOfferPrice", SqlDbType.Bit)
        cmd.Parameters.Add("@ChoseItems", SqlDbType.Bit)
        cmd.Parameters.Add("@ItemNo", SqlDbType.NVarChar, 50)
        cmd.Parameters.Add("@OfferQty", SqlDbType.Decimal)
        cmd.Parameters.Add("@OfferPrice", SqlDbType.Decimal)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            If dtTableInformation.Rows.Count > 0 Then
                For iRow As Integer = 0 To dtTableInformation.Rows.Count - 1

                    ' SrNo follows the row's position in the table, so the third row is stored
                    ' with SrNo 3.
                    cmd.Parameters("@SrNo").Value = iRow + 1
                    cmd.Parameters("@OfferNo").Value = OfferNo
                    cmd.Parameters("@ActiveOfferPrice").Value = ActiveOfferPrice
                    cmd.Parameters("@ChoseItems").Value = ChoseItems
                    ' The Barcod column of the source table becomes ItemNo. GetOfferNew later
                    ' matches ItemNo against Products.P_ID.
                    cmd.Parameters("@ItemNo").Value = dtTableInformation.Rows(iRow).Item("Barcod")
                    ' Val reads the leading number of the text. For example, "2.5" gives 2.5, "3
                    ' pcs" gives 3, and text with no leading digits gives 0.
                    cmd.Parameters("@OfferQty").Value = Val(dtTableInformation.Rows(iRow).Item("Qty"))
                    cmd.Parameters("@OfferPrice").Value = Val(dtTableInformation.Rows(iRow).Item("ProductPriceOffer"))

                    cmd.ExecuteNonQuery()

                Next
            Else
                ' An empty table still writes one line with SrNo 1, an empty ItemNo and zero
                ' quantity and price. This keeps the ActiveOfferPrice and ChoseItems flags for the
                ' offer.
                cmd.Parameters("@SrNo").Value = 1
                cmd.Parameters("@OfferNo").Value = OfferNo
                cmd.Parameters("@ActiveOfferPrice").Value = ActiveOfferPrice
                cmd.Parameters("@ChoseItems").Value = ChoseItems
                cmd.Parameters("@ItemNo").Value = ""
                cmd.Parameters("@OfferQty").Value = 0
                cmd.Parameters("@OfferPrice").Value = 0
                cmd.ExecuteNonQuery()
            End If
            ' The result becomes 1 only after every insert has succeeded. On error, assigning
            ' False stores 0, and the rollback discards any lines already inserted in this call.
            lngRecordNo = 1
            tra.Commit()
        Catch ex As Exception
            lngRecordNo = False
            tra.Rollback()
        Finally
            cmd.Dispose()

            If dbconnection.State <> 0 Then
                dbconnection.Close()
            End If
            dbconnection.Dispose()
            tra.Dispose()
        End Try
        Return lngRecordNo
    End Function

    ''' <summary>
    ''' Works the same way as Offer_InsertNew, including numbering, placeholder line and 1/0 result.
    ''' The only difference is that the connection string comes from CS instead of ConStr, so the
    ''' same lines can be written to whatever database CS names.
    ''' </summary>
    Public Shared Function Offer_InsertNewBranch(ByVal OfferNo As Integer, ByVal ActiveOfferPrice As Boolean, ByVal ChoseItems As Boolean, ByVal dtTableInformation As DataTable, ByVal CS As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim dbconnection As New SqlConnection(CS)
        Dim cmd As New SqlCommand
        cmd.Connection = dbconnection
        cmd.CommandText = " INSERT INTO OffersDetails (OfferNo,SrNo, ActiveOfferPrice, ChoseItems, ItemNo, OfferQty, OfferPrice,CompID ,BranchID ) VALUES (@OfferNo,@SrNo, @ActiveOfferPrice, @ChoseItems, @ItemNo, @OfferQty, @OfferPrice,@CompID ,@BranchID) "
        cmd.Connection = dbconnection
        dbconnection.Open()
        Dim tra As SqlTransaction = dbconnection.BeginTransaction
        cmd.Transaction = tra

        Dim lngRecordNo As Integer = 0

        cmd.Parameters.Add("@OfferNo", SqlDbType.Int)
        cmd.Parameters.Add("@SrNo", SqlDbType.Int)
        cmd.Parameters.Add("@ActiveOfferPrice", SqlDbType.Bit)
        cmd.Parameters.Add("@ChoseItems", SqlDbType.Bit)
        cmd.Parameters.Add("@ItemNo", SqlDbType.NVarChar, 50)
        cmd.Parameters.Add("@OfferQty", SqlDbType.Decimal)
        cmd.Parameters.Add("@OfferPrice", SqlDbType.Decimal)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            ' As in Offer_InsertNew, an empty table produces a single placeholder line, and rows
            ' are numbered SrNo 1, 2, 3 in table order.
            If dtTableInformation.Rows.Count > 0 Then
                For iRow As Integer = 0 To dtTableInformation.Rows.Count - 1

                    cmd.Parameters("@SrNo").Value = iRow + 1
                    cmd.Parameters("@OfferNo").Value = OfferNo
                    cmd.Parameters("@ActiveOfferPrice").Value = ActiveOfferPrice
                    cmd.Parameters("@ChoseItems").Value = ChoseItems
                    cmd.Parameters("@ItemNo").Value = dtTableInformation.Rows(iRow).Item("Barcod")
                    cmd.Parameters("@OfferQty").Value = Val(dtTableInformation.Rows(iRow).Item("Qty"))
                    cmd.Parameters("@OfferPrice").Value = Val(dtTableInformation.Rows(iRow).Item("ProductPriceOffer"))

                    cmd.ExecuteNonQuery()

                Next
            Else
                cmd.Parameters("@SrNo").Value = 1
                cmd.Parameters("@OfferNo").Value = OfferNo
                cmd.Parameters("@ActiveOfferPrice").Value = ActiveOfferPrice
                cmd.Parameters("@ChoseItems").Value = ChoseItems
                cmd.Parameters("@ItemNo").Value = ""
                cmd.Parameters("@OfferQty").Value = 0
                cmd.Parameters("@OfferPrice").Value = 0
                cmd.ExecuteNonQuery()
            End If
            lngRecordNo = 1
            tra.Commit()
        Catch ex As Exception
            lngRecordNo = False
            tra.Rollback()
        Finally
            cmd.Dispose()

            If dbconnection.State <> 0 Then
                dbconnection.Close()
            End If
            dbconnection.Dispose()
            tra.Dispose()
        End Try
        Return lngRecordNo
    End Function
    ''' <summary>
    ''' Returns the offer's lines joined to their products, with prices chosen by two switches. A
    ''' tax-excluding company, or a tax-including one with SalePriceType 1, gets price and cost
    ''' grossed up by the product's tax rate. Any other SalePriceType returns the stored prices
    ''' unchanged.
    ''' </summary>
    Shared Function GetOfferNew(ByVal OfferNo As Integer, ByVal CopmanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        Dim HasData As Boolean = False
        Dim dtsource As New DataTable
        Dim adp As New SqlDataAdapter
        dbcommand.Connection = dbconnection
        ' The gross-up multiplies by one plus the tax percentage. For example, a P_Price1 of 100
        ' with a Tax_Value of 15 becomes 100 * 1.15 = 115, and P_Cost is scaled the same way.
        If CopmanyIncludeTax = False Then
            ' The INNER JOIN to Tax follows the LEFT JOIN to Products. A line with no matching
            ' product, such as the placeholder with an empty ItemNo, has a NULL P_Tax and so drops
            ' out of the result.
            dbcommand.CommandText = "SELECT OffersDetails.OfferNo, OffersDetails.ActiveOfferPrice, OffersDetails.ChoseItems, OffersDetails.ItemNo, OffersDetails.OfferQty, OffersDetails.OfferPrice, " & vbCrLf &
                "Products.P_SubCat_No, Products.P_Price1 * (1+ Tax.Tax_Value / 100) AS P_Price1, Products.P_Cost * (1+ Tax.Tax_Value / 100) AS P_Cost, Products.P_ADesc FROM OffersDetails " & vbCrLf &
                "LEFT JOIN Products ON OffersDetails.ItemNo = Products.P_ID and OffersDetails.CompID =Products.CompID  and OffersDetails.BranchID =Products.BranchID " & vbCrLf &
                "INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID WHERE OffersDetails.OfferNo = @OfferNo  and  OffersDetails.CompID  = @CompID  and  OffersDetails.BranchID  = @BranchID  "

        Else
            If SalePriceType = 1 Then
                ' This text matches the tax-excluding query, so SalePriceType 1 gives the same
                ' grossed-up figures in both cases.
                dbcommand.CommandText = "SELECT OffersDetails.OfferNo, OffersDetails.ActiveOfferPrice, OffersDetails.ChoseItems, OffersDetails.ItemNo, OffersDetails.OfferQty, OffersDetails.OfferPrice, Products.P_SubCat_No, " & vbCrLf &
                    "Products.P_Price1 * (1+ Tax.Tax_Value / 100) AS P_Price1, Products.P_Cost * (1+ Tax.Tax_Value / 100) AS P_Cost, Products.P_ADesc FROM OffersDetails " & vbCrLf &
                    "LEFT JOIN Products ON OffersDetails.ItemNo = Products.P_ID and OffersDetails.CompID =Products.CompID  and OffersDetails.BranchID =Products.BranchID" & vbCrLf &
                    "INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID WHERE OffersDetails.OfferNo = @OfferNo  and  OffersDetails.CompID  = @CompID  and  OffersDetails.BranchID  = @BranchID"

            Else
                ' There is no Tax join here, so lines without a matching product stay in the
                ' result with NULL product columns.
                dbcommand.CommandText = "SELECT OffersDetails.OfferNo, OffersDetails.ActiveOfferPrice, OffersDetails.ChoseItems, OffersDetails.ItemNo, OffersDetails.OfferQty, OffersDetails.OfferPrice," & vbCrLf &
                    "Products.P_SubCat_No, Products.P_Price1, Products.P_Cost, Products.P_ADesc " & vbCrLf &
                    "FROM OffersDetails " & vbCrLf &
                    "LEFT JOIN Products ON OffersDetails.ItemNo = Products.P_ID and OffersDetails.CompID =Products.CompID  and OffersDetails.BranchID =Products.BranchID " & vbCrLf &
                    "WHERE OffersDetails.OfferNo = @OfferNo  and  OffersDetails.CompID  = @CompID  and  OffersDetails.BranchID  = @BranchID "
            End If
        End If
        dbcommand.Parameters.AddWithValue("@OfferNo", OfferNo)
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = dbcommand
        adp.Fill(dtsource)
        Return dtsource

    End Function
    ''' <summary>
    ''' Replaces all lines of an offer in one transaction by deleting the old lines and then
    ''' inserting the new ones. If any step fails, the rollback restores the old lines and the
    ''' function returns 0. The connection is opened before the Try, as in Offer_InsertNew.
    ''' </summary>
    Shared Function Offer_UpdateNew(ByVal OfferNo As Integer, ByVal ActiveOfferPrice As Boolean, ByVal ChoseItems As Boolean, ByVal dtTableInformation As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Con As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        dbcommand.Connection = Con
        dbcommand.Connection = Con
        Con.Open()
        Dim tra As SqlTransaction = Con.BeginTransaction
        dbcommand.Transaction = tra
        dbcommand.CommandText = " INSERT INTO OffersDetails (OfferNo,SrNo, ActiveOfferPrice, ChoseItems, ItemNo, OfferQty, OfferPrice,CompID,BranchID) VALUES (@OfferNo,@SrNo, @ActiveOfferPrice, @ChoseItems, @ItemNo, @OfferQty, @OfferPrice, @CompID, @BranchID) "

        Dim lngRecordNo As Integer = 0

        dbcommand.Parameters.Add("@OfferNo", SqlDbType.Int)
        dbcommand.Parameters.Add("@SrNo", SqlDbType.Int)
        dbcommand.Parameters.Add("@ActiveOfferPrice", SqlDbType.Bit)
        dbcommand.Parameters.Add("@ChoseItems", SqlDbType.Bit)
        dbcommand.Parameters.Add("@ItemNo", SqlDbType.NVarChar, 50)
        dbcommand.Parameters.Add("@OfferQty", SqlDbType.Decimal)
        dbcommand.Parameters.Add("@OfferPrice", SqlDbType.Decimal)
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            ' The delete must run on this same connection and transaction. ADO.NET rejects a
            ' command that runs on a connection with a pending local transaction unless it is
            ' enlisted in that transaction, and enlisting it here also lets the rollback undo the
            ' delete.
            Offer_DeleteNew(OfferNo, Con, tra, CompID, BranchID)
            If dtTableInformation.Rows.Count > 0 Then
                For iRow As Integer = 0 To dtTableInformation.Rows.Count - 1

                    dbcommand.Parameters("@SrNo").Value = iRow + 1
                    dbcommand.Parameters("@OfferNo").Value = OfferNo
                    dbcommand.Parameters("@ActiveOfferPrice").Value = ActiveOfferPrice
                    dbcommand.Parameters("@ChoseItems").Value = ChoseItems
                    dbcommand.Parameters("@ItemNo").Value = dtTableInformation.Rows(iRow).Item("Barcod")
                    dbcommand.Parameters("@OfferQty").Value = Val(dtTableInformation.Rows(iRow).Item("Qty"))
                    dbcommand.Parameters("@OfferPrice").Value = Val(dtTableInformation.Rows(iRow).Item("ProductPriceOffer"))

                    dbcommand.ExecuteNonQuery()

                Next
            Else
                dbcommand.Parameters("@SrNo").Value = 1
                dbcommand.Parameters("@OfferNo").Value = OfferNo
                dbcommand.Parameters("@ActiveOfferPrice").Value = ActiveOfferPrice
                dbcommand.Parameters("@ChoseItems").Value = ChoseItems
                dbcommand.Parameters("@ItemNo").Value = ""
                dbcommand.Parameters("@OfferQty").Value = 0
                dbcommand.Parameters("@OfferPrice").Value = 0
                dbcommand.ExecuteNonQuery()
            End If
            lngRecordNo = 1
            tra.Commit()
        Catch ex As Exception
            lngRecordNo = False
            tra.Rollback()
        Finally
            dbcommand.Dispose()

            If Con.State <> 0 Then
                Con.Close()
            End If
            Con.Dispose()
            tra.Dispose()
        End Try

        Return lngRecordNo
    End Function

    ''' <summary>
    ''' Runs on a connection and transaction owned by the caller, and never opens, commits or closes
    ''' them. Deleting zero lines is not an error and still returns 1. Any failure is raised as a
    ''' new exception whose only message is "Save Failed".
    ''' </summary>
    Shared Function Offer_DeleteNew(ByVal OfferID As Integer, ByVal Con As SqlConnection, ByVal tra As SqlTransaction, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim dbcommand As New SqlCommand
        Dim dbDeletecommand As New SqlCommand
        Dim lngRecordNo As Integer = 0
        dbcommand.Connection = Con
        dbcommand.CommandType = CommandType.Text
        dbcommand.CommandText = "DELETE OffersDetails WHERE OfferNo = @OfferNo and  OffersDetails.CompID  = @CompID  and  OffersDetails.BranchID  = @BranchID "
        dbcommand.Parameters.AddWithValue("@OfferNo", OfferID)
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            dbcommand.Transaction = tra
            dbcommand.ExecuteNonQuery()
            lngRecordNo = 1

        Catch ex As Exception
            Throw New Exception("Save Failed")
        Finally
            dbcommand.Dispose()

        End Try
        Return lngRecordNo
    End Function

    ''' <summary>
    ''' Returns one row per detail line, so an offer with three lines appears three times. Only
    ''' lines with ActiveOfferPrice set are included, from offers whose Effective flag is 0.
    ''' </summary>
    Shared Function SelectActiveSaleOffer(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim dbconnection As New SqlConnection(ConStr)
        Dim dbcommand As New SqlCommand
        Dim HasData As Boolean = False
        Dim dtsource As New DataTable
        Dim adp As New SqlDataAdapter
        dbcommand.Connection = dbconnection
        ' GetDate is the server's current date and time. BETWEEN includes both ends and compares
        ' full datetime values, not just dates. The hour columns are returned for the caller but
        ' not filtered here.
        dbcommand.CommandText = "SELECT Offer.Offer_Id, Offer.Offer_Name_A, Offer.Offer_Name_E, Offer.Offer_Period_M_Frome, Offer.Offer_Period_M_To, Offer.Offer_Period_H_Frome, Offer.Offer_Period_H_To, OffersDetails.ActiveOfferPrice, OffersDetails.ChoseItems FROM OffersDetails INNER JOIN Offer ON OffersDetails.OfferNo = Offer.Offer_Id   and OffersDetails.CompID = Offer.CompID and OffersDetails.BranchID = Offer.BranchID   " _
            & "WHERE GetDate() BETWEEN Offer.Offer_Period_M_Frome AND Offer.Offer_Period_M_To AND Offer.Effective = 0 AND OffersDetails .ActiveOfferPrice = 1  " _
             & " and OffersDetails.CompID=@CompID and  OffersDetails.BranchID =@BranchID "
        dbcommand.Parameters.AddWithValue("@CompID", CompID)
        dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = dbcommand
        adp.Fill(dtsource)
        Return (dtsource)

    End Function
    ''' <summary>
    ''' Applies the same filter as SelectActiveSaleOffer, but the reference time is the invoice's
    ''' Sell_Time, so the result depends on when the invoice was sold, not when it is printed. Any
    ''' exception is swallowed and the function then returns Nothing instead of a table. This
    ''' includes SQL Server's error when the subquery matches more than one invoice row.
    ''' </summary>
    Shared Function SelectActiveSaleOfferForPrinting(ByVal InvNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Try

            Dim dbconnection As New SqlConnection(ConStr)
            Dim dbcommand As New SqlCommand
            Dim HasData As Boolean = False
            Dim dtsource As New DataTable
            Dim adp As New SqlDataAdapter
            dbcommand.Connection = dbconnection
            ' The offers, their details and the invoice are the given company's and branch's, as in
            ' SelectActiveSaleOffer. If no invoice matches, Sell_Time is NULL, BETWEEN is never
            ' true, and the table comes back empty.
            dbcommand.CommandText = " SELECT Offer.Offer_Id, Offer.Offer_Name_A, Offer.Offer_Name_E, Offer.Offer_Period_M_Frome,   Offer.Offer_Period_M_To, Offer.Offer_Period_H_Frome, Offer.Offer_Period_H_To,  OffersDetails.ActiveOfferPrice, OffersDetails.ChoseItems FROM OffersDetails  INNER Join Offer ON OffersDetails.OfferNo = Offer.Offer_Id and OffersDetails.CompID = Offer.CompID and OffersDetails.BranchID = Offer.BranchID " _
          & " WHERE(select MasterInvoice.Sell_Time from MasterInvoice where MasterInvoice.Invoice_No=@InvNo and MasterInvoice.Company_No=@CompID and MasterInvoice.Branch_No=@BranchID)  BETWEEN Offer.Offer_Period_M_Frome And Offer.Offer_Period_M_To And Offer.Effective = 0 And OffersDetails.ActiveOfferPrice = 1" _
          & " and OffersDetails.CompID=@CompID and OffersDetails.BranchID=@BranchID "

            dbcommand.Parameters.AddWithValue("@InvNo", InvNo)
            dbcommand.Parameters.AddWithValue("@CompID", CompID)
            dbcommand.Parameters.AddWithValue("@BranchID", BranchID)
            adp.SelectCommand = dbcommand
            adp.Fill(dtsource)
            Return (dtsource)


        Catch ex As Exception

        End Try

    End Function

End Class
