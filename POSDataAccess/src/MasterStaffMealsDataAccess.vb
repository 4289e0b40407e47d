''' <summary>
''' Writes staff-meal receipts as a header row in MasterStaffMeals and line rows in SlaveStaffMeals,
''' and finds the highest receipt number stored so far. Each method opens its own SqlConnection from
''' ConStr and sends named parameters, so no state is shared between calls. The two MAX readers
''' return 0 when no rows match; one looks at the whole table and the other at one user's rows. A
''' line row is tied to its header only by the number passed as iInv_No, which is stored as
''' Master_No.
''' </summary>
Public Class MasterStaffMealsDataAccess

    ''' <summary>
    ''' MAX over no rows still returns one row holding NULL, so an empty table gives 0. If the
    ''' Master_No values are 3, 7 and 12, the result is 12.
    ''' </summary>
    Public Shared Function GetMaxMaster_No() As Integer
        Dim GetMaxID As Integer
        Dim Com As New SqlClient.SqlCommand
        ' Reads MasterStaffMeals, the table that holds these receipts.
        Com.CommandText = "SELECT     MAX(Master_No) AS MaxMaster_No " & _
                                 "FROM         MasterStaffMeals"
        Dim Con As New SqlClient.SqlConnection(ConStr)
        Com.Connection = Con
        Try
            Con.Open()
            ' ExecuteScalar runs once to test for DBNull and again to read the value, so the query
            ' reaches the database twice.
            If IsDBNull(Com.ExecuteScalar) Then
                GetMaxID = 0
            Else
                ' The Object result is converted to Integer implicitly, which compiles only with
                ' Option Strict off.
                GetMaxID = Com.ExecuteScalar()
            End If
        Catch ex As Exception
            Throw
        Finally
            ' Close runs in Finally whether or not the query threw, and any exception is then
            ' rethrown to the caller.
            Con.Close()
        End Try
        Return GetMaxID
    End Function

''' <summary>
''' Returns True only once ExecuteNonQuery has completed. Any exception, from Open or from the
''' insert, is swallowed, so the caller gets False and that return value is the only sign of
''' failure.
''' </summary>
Public Shared Function AddNew_MasterStaffMeals(ByVal Master_No As Integer, ByVal Sell_Date As Date, ByVal Sell_Time As Date, ByVal Print_copy As Integer, ByVal Cashier_No As Integer, ByVal point_No As Integer, _
        ByVal Company_No As Integer, ByVal Branch_No As Integer, _
        ByVal Store_No As Integer, ByVal Year As Integer, _
         ByVal UserID As Integer) As Boolean
        Dim ComTaxes As New SqlClient.SqlCommand
        ComTaxes.CommandText = " INSERT INTO MasterStaffMeals  " & _
             " (Master_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Year, UserID)" & _
             " VALUES     (@Master_No,@Sell_Date,@Sell_Time,@Print_copy,@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Year,@UserID) "
        Dim ConTaxes As New SqlClient.SqlConnection(ConStr)
        ComTaxes.Connection = ConTaxes
        Dim Result As Boolean = False
        ' Values match the @ placeholders in the INSERT by name, so adding them in a different
        ' order from the column list changes nothing.
        ComTaxes.Parameters.AddWithValue("@Master_No", Master_No)
        ComTaxes.Parameters.AddWithValue("@Sell_Time", Sell_Time)
        ComTaxes.Parameters.AddWithValue("@Sell_Date", Sell_Date)
        ComTaxes.Parameters.AddWithValue("@Print_copy", Print_copy)
        ComTaxes.Parameters.AddWithValue("@Year", Year)
        ComTaxes.Parameters.AddWithValue("@Store_No", Store_No)
        ComTaxes.Parameters.AddWithValue("@Branch_No", Branch_No)
        ComTaxes.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        ComTaxes.Parameters.AddWithValue("@point_No", PosFromTxt(Company_No, Branch_No))
        ComTaxes.Parameters.AddWithValue("@UserID", UserID)
        ComTaxes.Parameters.AddWithValue("@Company_No", Company_No)
        Try
            ConTaxes.Open()
            ComTaxes.ExecuteNonQuery()
            Result = True
        Catch ex As Exception
        Finally
            ConTaxes.Close()
        End Try
        Return Result
    End Function

''' <summary>
''' The parameters have no declared type, so each arrives as Object and AddWithValue picks the SQL
''' type from the runtime value. A Nothing argument counts as a parameter not supplied and makes the
''' insert fail, so a NULL column needs DBNull.Value.
''' </summary>
Public Shared Sub AddNew_SlaveStaffMeals(ByVal iInv_No, ByVal iItem_Barcode, ByVal iPtoducts_Desc, ByVal Sub_Cat_ID, ByVal iUnit_Price, ByVal iQty, ByVal iService_Per, _
                                     ByVal iItem_Cost, ByVal iDiscount_Per, _
                                     ByVal iTax_Per, _
                                     ByVal iserial, ByVal Sell_Price, _
                                     ByVal IndexRow, ByVal UserID)
    Dim objComm As New SqlClient.SqlCommand
    Dim objCon As New SqlClient.SqlConnection(ConStr)

    objComm.CommandText = "INSERT INTO SlaveStaffMeals " & _
                           " (Master_No, Item_Barcode, Unit_Price, " & _
                           "Qty, Item_Cost, Discount_Per, Tax_Per, serial, " & _
                           "Ptoducts_Desc, Service_Per, Sub_Cat_ID, Sell_Price, IndexRow, User_ID) " & _
                               "VALUES     (@Master_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Discount_Per,@Tax_Per,@serial,@Ptoducts_Desc,@Service_Per,@Sub_Cat_ID,@Sell_Price,@IndexRow,@User_ID)"
    objComm.Connection = objCon
    objComm.Parameters.AddWithValue("@User_ID", UserID)
    objComm.Parameters.AddWithValue("@Sell_Price", Sell_Price)
    ' iInv_No is stored as Master_No, which is what ties this line row to its header row in
    ' MasterStaffMeals.
    objComm.Parameters.AddWithValue("@Master_No", iInv_No)
    objComm.Parameters.AddWithValue("@Item_Barcode", iItem_Barcode)
    objComm.Parameters.AddWithValue("@Unit_Price", iUnit_Price)
    objComm.Parameters.AddWithValue("@Qty", iQty)
    objComm.Parameters.AddWithValue("@Item_Cost", iItem_Cost)
    objComm.Parameters.AddWithValue("@Discount_Per", iDiscount_Per)
    objComm.Parameters.AddWithValue("@Tax_Per", iTax_Per)
    objComm.Parameters.AddWithValue("@serial", iserial)
    objComm.Parameters.AddWithValue("@Ptoducts_Desc", iPtoducts_Desc)
    objComm.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
    objComm.Parameters.AddWithValue("@Service_Per", iService_Per)
    objComm.Parameters.AddWithValue("@IndexRow", IndexRow)
    Try
        objCon.Open()
        objComm.ExecuteNonQuery()
    Catch ex As Exception
        ' The error is rethrown after Finally closes the connection, so the two Dispose calls
        ' below are reached only when the insert succeeds.
        Throw
    Finally
        objCon.Close()
    End Try
    objCon.Dispose()
    objComm.Dispose()
End Sub

''' <summary>
''' Works like GetMaxMaster_No but counts only rows whose UserID matches. A user with no receipts
''' gets 0 even when other users have rows, and with Option Strict off a UserID of Nothing makes the
''' command fail.
''' </summary>
Public Shared Function GetMaxMaster_NoForMS(ByVal UserID) As Integer
    Dim GetMaxID As Integer
    Dim Com As New SqlClient.SqlCommand
    Com.CommandText = "SELECT     MAX(Master_No) AS MaxMS_ID " & _
    "FROM  MasterStaffMeals WHERE     (UserID = @UserID)"
    Com.Parameters.AddWithValue("@UserID", UserID)
    Dim Con As New SqlClient.SqlConnection(ConStr)
    Com.Connection = Con
    Try
        Con.Open()
        If IsDBNull(Com.ExecuteScalar) Then
            GetMaxID = 0
        Else
            GetMaxID = Com.ExecuteScalar()
        End If
    Catch ex As Exception
        Throw
    Finally
        Con.Close()
    End Try
    Return GetMaxID
End Function

End Class
