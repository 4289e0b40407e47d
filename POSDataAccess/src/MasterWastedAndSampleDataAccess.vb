' Reads and writes rows of the MasterWastedAndSample header table and its SlaveWastedAndSample
' detail table. Each call opens its own connection from ConStr and closes it before returning.
' GetMaxMaster_No and GetMaxMaster_NoForWS report the highest Master_No, either over the whole
' table or within one MasterWS_Type. AddNew_MasterWastedAndSample writes a header row, and
' AddNew_SlaveWastedAndSample writes one line item that points to it through Master_No and
' MasterWS_Type. Nothing here opens a transaction, so a header and its lines are saved by separate
' commands.
Imports System
Imports System.Data.SqlClient
Public Class MasterWastedAndSampleDataAccess
    ''' <summary>
    ''' MAX over an empty table yields NULL, which is returned as 0. A failed open or query is
    ''' rethrown to the caller after the connection is closed.
    ''' </summary>
    Public Shared Function GetMaxMaster_No() As Integer
        ' Set a variable equal to the greatest record in the table.
        Dim MyCommand As SqlCommand = New SqlCommand
        MyCommand.CommandText = "SELECT     MAX(Master_No) AS MaxMaster_No FROM         MasterWastedAndSample"
        Dim MyConnection As SqlConnection = New SqlConnection(ConStr)
        MyCommand.Connection = MyConnection

        Try
            MyConnection.Open()

            ' The scalar query runs here to test for NULL, then runs a second time in the Else
            ' branch to read the number, which the Integer return converts from the boxed result.
            If IsDBNull(MyCommand.ExecuteScalar()) = True Then
                GetMaxMaster_No = 0
            Else
                GetMaxMaster_No = MyCommand.ExecuteScalar()
            End If

        Catch
            Throw
        Finally
            MyConnection.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns True once the insert has executed; if opening or executing fails, the exception
    ''' leaves the method after the Finally block closes the connection, so callers see an exception
    ''' rather than False.
    ''' </summary>
    Public Shared Function AddNew_MasterWastedAndSample(ByVal Master_No As Integer, ByVal Sell_Date As Date, ByVal Sell_Time As Date, ByVal Print_copy As Integer, ByVal Cashier_No As Integer, ByVal point_No As Integer, ByVal Company_No As Integer, ByVal Branch_No As Integer, ByVal Store_No As Integer, ByVal Year As Integer, ByVal MasterWS_Type As Integer) As Boolean
        ' Insert a new row in the table.
        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandText = "INSERT INTO MasterWastedAndSample " & _
 " (Master_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Year, MasterWS_Type) " & _
 " VALUES     (@Master_No,@Sell_Date,@Sell_Time,@Print_copy,@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Year,@MasterWS_Type)"


        Dim MyConnection As SqlConnection = New SqlConnection(ConStr)
        cmd.Connection = MyConnection

        AddNew_MasterWastedAndSample = False

        ' SqlClient binds parameters by name, so the order of these AddWithValue calls need not
        ' match the column list; each SQL type is inferred from the .NET type of the value.
        cmd.Parameters.AddWithValue("@Master_No", Master_No)
        cmd.Parameters.AddWithValue("@Sell_Time", Sell_Time)
        cmd.Parameters.AddWithValue("@Sell_Date", Sell_Date)
        cmd.Parameters.AddWithValue("@Print_copy", Print_copy)
        cmd.Parameters.AddWithValue("@Year", Year)
        cmd.Parameters.AddWithValue("@Store_No", Store_No)
        cmd.Parameters.AddWithValue("@Branch_No", Branch_No)
        cmd.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        ' The stored point number comes from PosFromTxt called with Company_No and Branch_No.
        cmd.Parameters.AddWithValue("@point_No", PosFromTxt(Company_No, Branch_No))
        cmd.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
        cmd.Parameters.AddWithValue("@Company_No", Company_No)

        Try
            MyConnection.Open()
            cmd.ExecuteNonQuery()

            AddNew_MasterWastedAndSample = True
        Finally
            MyConnection.Close()
        End Try

    End Function
    ''' <summary>
    ''' The parameters have no declared types, so each arrives as Object and AddWithValue picks the
    ''' SQL type from the runtime value of that argument.
    ''' </summary>
    Public Shared Sub AddNew_SlaveWastedAndSample(ByVal iInv_No, ByVal iItem_Barcode, ByVal iPtoducts_Desc, ByVal Sub_Cat_ID, ByVal iUnit_Price, ByVal iQty, ByVal iService_Per, ByVal iItem_Cost, ByVal iDiscount_Per, ByVal iTax_Per, ByVal iserial, ByVal Sell_Price, ByVal IndexRow, ByVal MasterWS_Type)
        Dim MyCommand1 As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand
        Dim MyConnection As SqlConnection = New SqlConnection(ConStr)

        MyCommand1.CommandText = "INSERT   INTO SlaveWastedAndSample(Sell_Price,Master_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Discount_Per, Tax_Per, serial, Sub_Cat_ID, Ptoducts_Desc, Service_Per,IndexRow,MasterWS_Type)  VALUES (@Sell_Price,@Master_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Sub_Cat_ID,@Ptoducts_Desc,@Service_Per,@IndexRow,@MasterWS_Type) "
        MyCommand1.Connection = MyConnection

        MyCommand1.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
        MyCommand1.Parameters.AddWithValue("@Sell_Price", Sell_Price)
        ' iInv_No fills Master_No, which ties this line to the header row written by
        ' AddNew_MasterWastedAndSample with the same number and MasterWS_Type.
        MyCommand1.Parameters.AddWithValue("@Master_No", iInv_No)
        MyCommand1.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
        MyCommand1.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
        MyCommand1.Parameters.AddWithValue("@Qty", iQty)
        MyCommand1.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
        MyCommand1.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
        MyCommand1.Parameters.AddWithValue("@Tax_Per", iTax_Per)
        MyCommand1.Parameters.AddWithValue("@serial", iserial)
        MyCommand1.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
        MyCommand1.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        MyCommand1.Parameters.AddWithValue("@Service_Per", iService_Per)
        MyCommand1.Parameters.AddWithValue("@IndexRow", IndexRow)

        Try
            MyConnection.Open()
            MyCommand1.ExecuteNonQuery()

        Finally
            MyConnection.Close()
        End Try
        ' These two lines run only when the insert succeeds; an exception leaves through the
        ' Finally block after Close and skips them.
        MyConnection.Dispose()
        MyCommand1.Dispose()
    End Sub
    ''' <summary>
    ''' Numbering is kept per MasterWS_Type. If type 1 holds Master_No 5 and type 2 holds 9, this
    ''' returns 5 for type 1, while GetMaxMaster_No returns 9. It returns 0 when the type has no
    ''' rows; a failed query is rethrown to the caller.
    ''' </summary>
    Public Shared Function GetMaxMaster_NoForWS(ByVal nTypeOfWS) As Integer
        ' Set a variable equal to the greatest record in the table.
        Dim MyCommand As SqlCommand = New SqlCommand
        MyCommand.CommandText = "SELECT  MAX(Master_No) AS MaxWS_ID FROM  MasterWastedAndSample WHERE (MasterWS_Type = @MasterWS_Type) "

        ' nTypeOfWS is untyped, so the SQL type of @MasterWS_Type follows whatever value the
        ' caller passes.
        MyCommand.Parameters.AddWithValue("@MasterWS_Type", nTypeOfWS)

        Dim MyConnection As SqlConnection = New SqlConnection(ConStr)
        MyCommand.Connection = MyConnection

        Try
            MyConnection.Open()

            ' As in GetMaxMaster_No, NULL means that type has no rows yet, and the query runs
            ' again to fetch a non-NULL maximum.
            If IsDBNull(MyCommand.ExecuteScalar()) = True Then
                GetMaxMaster_NoForWS = 0
            Else
                GetMaxMaster_NoForWS = MyCommand.ExecuteScalar()
            End If

        Catch
            Throw
        Finally
            MyConnection.Close()
        End Try

    End Function
End Class
