' Saves and reads product returns in SQL Server, split into a master row per return in
' MasterReturnsProduct and item rows in SlaveReturnsProduct. Master_No is the caller's number, and
' item rows point back to it through Slave_No. GetMaxMaster_ReturnsProductID reports the highest
' stored Master_No. The other calls read back both tables by that number, read the payment type of
' the sale invoice, clear the visitor number on a sale invoice, and fetch the invoice the latest
' return refers to. Each method opens its own connection from ConStr(False) and closes it before
' returning.
Imports POSBuissnes
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class ReturnsProductDataAcces




    ''' <summary>
    ''' Inserts the header row of a return and returns True only if the insert ran. Any database
    ''' error is swallowed, so a failure shows up only as False. PointValue is part of the insert.
    ''' </summary>
    Public Shared Function AddNew_MasterReturnsProduct(ByVal Master_No As Integer, ByVal Return_Date As Date, ByVal Return_Time As Date, ByVal Cashier_No As Integer, ByVal point_No As Integer, ByVal Company_No As Integer, ByVal Branch_No As Integer, ByVal Store_No As Integer,
                                                       ByVal ReferanceInvoiceNo As String, ByVal CustomerNo As Integer, ByVal PayType As Integer, ByVal CardType As Integer) As Boolean

        Dim returnCommand As New SqlCommand
        ' Return_Date and Return_Time are stamped inside the statement from the database server's
        ' SYSDATETIME, the date column taking only its date part.
        returnCommand.CommandText = " INSERT INTO MasterReturnsProduct  (Master_No, Return_Date, Return_Time, Cashier_No, point_No, Company_No, Branch_No, Store_No,ReferanceInvoiceNo,CustomerNo,PayType,CardType,PointValue) " +
                " VALUES     (@Master_No,CONVERT(Date,SYSDATETIME()),SYSDATETIME(),@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@ReferanceInvoiceNo,@CustomerNo,@PayType,@CardType,@PointValue)"
        Dim co As New SqlConnection(ConStr(False))
        returnCommand.Connection = co
        Dim retVal As Boolean = 0
        returnCommand.Parameters.AddWithValue("@Master_No", Master_No)
        returnCommand.Parameters.AddWithValue("@Store_No", Store_No)
        returnCommand.Parameters.AddWithValue("@Branch_No", Branch_No)
        returnCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        returnCommand.Parameters.AddWithValue("@point_No", point_No)
        returnCommand.Parameters.AddWithValue("@Company_No", Company_No)
        returnCommand.Parameters.AddWithValue("@CustomerNo", CustomerNo)
        returnCommand.Parameters.AddWithValue("@PayType", PayType)
        returnCommand.Parameters.AddWithValue("@CardType", CardType)
        ' The reference invoice is sent as an integer parameter. An empty string stores NULL
        ' instead, which GetInvoiceNoOfLastReturn later reads as 0.
        returnCommand.Parameters.Add("@ReferanceInvoiceNo", SqlDbType.Int)
        If ReferanceInvoiceNo <> "" Then
            returnCommand.Parameters("@ReferanceInvoiceNo").Value = ReferanceInvoiceNo
        Else
            returnCommand.Parameters("@ReferanceInvoiceNo").Value = DBNull.Value
        End If
        returnCommand.Parameters.Add("@PointValue", 0)
        Try
            co.Open()
            returnCommand.ExecuteNonQuery()
            retVal = 1
        Catch

        Finally
            co.Close()
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Inserts one item line of a return under Slave_No, which ties it to the master row's
    ''' Master_No. The parameters are untyped, so AddWithValue infers each SQL type from the runtime
    ''' value passed in.
    ''' </summary>
    Public Shared Function AddNew_SlaveReturnsProduct(ByVal Slave_No, ByVal iItem_Barcode, ByVal iPtoducts_Desc, ByVal Sub_Cat_ID, ByVal iUnit_Price, ByVal iQty, ByVal iService_Per,
                                                      ByVal iItem_Cost, ByVal iDiscount_Per, ByVal iTax_Per, ByVal iserial, ByVal Sell_Price, ByVal IndexRow, ByVal PosNo, ByVal BranchNo, ByVal OfferPrice, ByVal OfferQty) As Boolean
        Dim cmd As New SqlCommand
        Dim oCon As New SqlConnection(ConStr(False))
        cmd.CommandText = "INSERT INTO SlaveReturnsProduct  (Slave_No,PosNo,BranchNo, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Ptoducts_Desc, Service_Per, Sub_Cat_ID, Sell_Price, IndexRow,OfferPrice,OfferQty) " +
                " VALUES (@Slave_No,@PosNo,@BranchNo,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Ptoducts_Desc,@Service_Per,@Sub_Cat_ID,@Sell_Price,@IndexRow,@OfferPrice,@OfferQty)"

        cmd.Connection = oCon
        cmd.Parameters.AddWithValue("@Slave_No", Slave_No)
        cmd.Parameters.AddWithValue("@PosNo", PosNo)
        cmd.Parameters.AddWithValue("@BranchNo", BranchNo)
        cmd.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
        cmd.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
        cmd.Parameters.AddWithValue("@Qty", iQty)
        cmd.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
        cmd.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
        cmd.Parameters.AddWithValue("@Tax_Per", iTax_Per)
        cmd.Parameters.AddWithValue("@serial", iserial)
        cmd.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
        cmd.Parameters.AddWithValue("@Service_Per", iService_Per)
        cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        cmd.Parameters.AddWithValue("@Sell_Price", Sell_Price)
        cmd.Parameters.AddWithValue("@IndexRow", IndexRow)
        cmd.Parameters.AddWithValue("@OfferPrice", OfferPrice)
        cmd.Parameters.AddWithValue("@OfferQty", OfferQty)

        Dim retVal As Boolean = 0

        Try
            oCon.Open()
            cmd.ExecuteNonQuery()
            retVal = 1
        Catch ex As Exception
            ' On failure the message is shown to the user in a message box, and the function
            ' returns False.
            MsgBox(ex.Message)
        Finally
            oCon.Close()
        End Try
        oCon.Dispose()
        cmd.Dispose()
        Return retVal

    End Function

    Public Shared Function GetMaxMaster_ReturnsProductID() As Integer
        Dim ret As Integer
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT MAX(Master_No) AS MaxMaster FROM  MasterReturnsProduct"
        Dim oCon As New SqlConnection(ConStr(False))
        cmd.Connection = oCon

        Try
            oCon.Open()
            ' On an empty table MAX returns NULL, so the result is 0. A failed query raises its
            ' error to the caller.
            If IsDBNull(cmd.ExecuteScalar()) Then
                ret = 0
            Else
                ret = CInt(cmd.ExecuteScalar())
            End If

        Catch
            Throw

        Finally
            oCon.Close()
        End Try

        Return ret
    End Function


    ''' <summary>
    ''' Returns the payment type of the sale invoice Inv_no. A NULL payment type gives 1. When no
    ''' invoice matches, ExecuteScalar returns Nothing, IsDBNull is False and CInt(Nothing) gives 0.
    ''' Errors are swallowed, which also leaves 0.
    ''' </summary>
    Public Shared Function GetPayNo(ByVal Inv_no) As Integer
        Dim ret As Integer
        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT Payment_type_no FROM Masterinvoice WHERE  invoice_no = @Inv_no"
        cmd.Parameters.AddWithValue("@Inv_no", Inv_no)
        Dim oCon As New SqlConnection(ConStr(False))
        cmd.Connection = oCon

        Try
            oCon.Open()
            ' The scalar query runs twice: once for the NULL test and once more to read the value.
            If IsDBNull(cmd.ExecuteScalar()) Then
                ret = 1
            Else
                ret = CInt(cmd.ExecuteScalar())
            End If

        Catch

        Finally
            oCon.Close()
        End Try

        Return ret
    End Function
    ''' <summary>
    ''' Sets VisitorNo to 0 on the sale invoice whose Invoice_No equals the argument. The
    ''' affected-row count is ignored, so it returns True even when no invoice matches. It returns
    ''' False only when the statement raises an error.
    ''' </summary>
    Public Shared Function DeletVisitorNo(ByVal Slave_No) As Boolean

        Dim cmd As New SqlCommand
        Dim oCon As New SqlConnection(ConStr(False))
        cmd.CommandText = " update MasterInvoice set VisitorNo=0 where Invoice_No=@Slave_No "
        cmd.Connection = oCon
        cmd.Parameters.AddWithValue("@Slave_No", Slave_No)
        Dim retVal As Boolean = 0
        Try
            oCon.Open()
            cmd.ExecuteNonQuery()
            retVal = 1
        Catch

        Finally
            oCon.Close()
        End Try
        oCon.Dispose()
        cmd.Dispose()
        Return retVal
    End Function

    ''' <summary>
    ''' Returns every column of the return header with Master_No equal to InvoiceId. No match gives
    ''' an empty table, while an error is written to debug output and gives Nothing, so callers must
    ''' check for Nothing.
    ''' </summary>
    Public Shared Function Get_InfoReturnProductMaster(InvoiceId As Integer) As DataTable

        Dim oCon As New SqlConnection(ConStr(False))

        Dim banksDa As New SqlDataAdapter
        Dim banksDt = New DataTable
        Dim dir = ""

        Try

            dir = "SELECT * FROM MasterReturnsProduct WHERE Master_No = @InvoiceId"
            ' conn and oCon are the same connection, so leaving the Using block closes and
            ' disposes it even on the early Return.
            Using conn = oCon, Cmdop = New SqlCommand(dir, oCon)
                Cmdop.Parameters.AddWithValue("@InvoiceId", InvoiceId)

                oCon.Open()
                banksDa.SelectCommand = Cmdop

                banksDa.Fill(banksDt)

                Return banksDt
            End Using


        Catch ex As Exception
            Debug.Print(ex.Message)
            Return Nothing

        End Try


    End Function

    ''' <summary>
    ''' Returns all item rows of one return, matched on Slave_No. No match gives an empty table, and
    ''' an error gives Nothing after printing to debug output.
    ''' </summary>
    Public Shared Function Get_InfoReturnProductSlave(ByVal invoiceId As Integer) As DataTable

        Dim oCon As New SqlConnection(ConStr(False))

        Dim banksDa As New SqlDataAdapter
        Dim banksDt = New DataTable
        Dim dir = ""

        Try

            dir = "SELECT * FROM SlaveReturnsProduct WHERE Slave_No = @InvoiceId"
            ' The connection is opened before Fill, so the adapter leaves it open; the Using block
            ' is what closes it.
            Using conn = oCon, Cmdop = New SqlCommand(dir, oCon)
                Cmdop.Parameters.AddWithValue("@InvoiceId", invoiceId)

                oCon.Open()
                banksDa.SelectCommand = Cmdop

                banksDa.Fill(banksDt)

                Return banksDt
            End Using


        Catch ex As Exception
            Debug.Print(ex.Message)
            Return Nothing

        End Try


    End Function
    ''' <summary>The sale invoice that the latest return refers to, or 0.</summary>
    Public Shared Function GetInvoiceNoOfLastReturn() As Integer
        Dim v As Object = Scalar("SELECT TOP 1 ReferanceInvoiceNo FROM MasterReturnsProduct ORDER BY Master_No DESC")
        ' Master_No DESC takes the row with the highest return number as the latest. A NULL
        ' reference number gives 0.
        Return If(IsDBNull(v), 0, CInt(v))
    End Function

End Class
