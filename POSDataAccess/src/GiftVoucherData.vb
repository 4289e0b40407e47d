Imports System.Data.SqlClient

Public Class GiftVoucherData

    ''' <summary>
    ''' Inserts a voucher whose CurrentValue starts equal to Gift_Value. CompID and BranchID are
    ''' used only to obtain PosNo through PosFromTxt. Errors propagate to the caller after the
    ''' connection is closed.
    ''' </summary>
    Public Shared Function AddNew_GiftVoucher(ByVal Gift_ID As Integer, ByVal Gift_Barcode As String, ByVal Owner As String, ByVal Phone_No As String, _
                                 ByVal Gift_Value As Double, ByVal Create_Date As Date, ByVal Cashier_Name As String, _
                                               ByVal TaxFree_No As String, ByVal Scan_Path As String, ByVal Customer_No As String, ByVal Payment_Type_No As Integer, ByVal Cheque_No As String, ByVal CompID As Integer, ByVal BranchID As Integer)


        Dim Flag As Boolean = False
        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand


        sqlCommand.Connection = Conn

        ' @Gift_Value appears twice in VALUES, so a single parameter fills both Gift_Value and
        ' CurrentValue.
        sqlCommand.CommandText = "INSERT INTO Gift_Voucher (Gift_ID, Gift_Barcode, Owner, Phone_No, Gift_Value, Create_Date, Cashier_Name, TaxFree_No, Scan_Path, Customer_No, Payment_Type_No, cheque_No,CurrentValue,PosNo) " & _
                                 "VALUES (@Gift_ID, @Gift_Barcode, @Owner, @Phone_No, @Gift_Value, @Create_Date, @Cashier_Name, @TaxFree_No, @Scan_Path, @Customer_No, @Payment_Type_No, @cheque_No,@Gift_Value,@PosNo)"


        sqlCommand.Parameters.AddWithValue("@Gift_ID", Gift_ID)
        sqlCommand.Parameters.AddWithValue("@Gift_Barcode", Gift_Barcode)
        ' In Visual Basic, comparing a string to vbNullString is true for both Nothing and "", so
        ' either one is stored as NULL. The same rule is applied to Phone_No, TaxFree_No,
        ' Scan_Path, Customer_No and cheque_No.
        If Owner = vbNullString Then
            sqlCommand.Parameters.AddWithValue("@Owner", DBNull.Value)
        Else
            sqlCommand.Parameters.AddWithValue("@Owner", Owner)
        End If
        If Phone_No = vbNullString Then
            sqlCommand.Parameters.AddWithValue("@Phone_No", DBNull.Value)
        Else
            sqlCommand.Parameters.AddWithValue("@Phone_No", Phone_No)
        End If

        sqlCommand.Parameters.AddWithValue("@Gift_Value", Gift_Value)
        sqlCommand.Parameters.AddWithValue("@Create_Date", Create_Date)
        ' Gift_Barcode and Cashier_Name, unlike the optional fields, are passed through without
        ' conversion to NULL.
        sqlCommand.Parameters.AddWithValue("@Cashier_Name", Cashier_Name)
        If TaxFree_No = vbNullString Then
            sqlCommand.Parameters.AddWithValue("@TaxFree_No", DBNull.Value)
        Else
            sqlCommand.Parameters.AddWithValue("@TaxFree_No", TaxFree_No)
        End If

        If Scan_Path = vbNullString Then
            sqlCommand.Parameters.AddWithValue("@Scan_Path", DBNull.Value)
        Else
            sqlCommand.Parameters.AddWithValue("@Scan_Path", Scan_Path)
        End If
        If Customer_No = vbNullString Then
            sqlCommand.Parameters.AddWithValue("@Customer_No", DBNull.Value)
        Else
            sqlCommand.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        sqlCommand.Parameters.AddWithValue("@Payment_Type_No", Payment_Type_No)

        If Cheque_No = vbNullString Then
            sqlCommand.Parameters.AddWithValue("@cheque_No", DBNull.Value)
        Else
            sqlCommand.Parameters.AddWithValue("@cheque_No", Cheque_No)
        End If
        sqlCommand.Parameters.AddWithValue("@PosNo", PosFromTxt(CompID, BranchID))

        Dim ReturnValue As Integer
        ' ReturnValue starts at 0. The ReturnValue direction on the next line makes the server's
        ' return status replace it after execution.
        sqlCommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        sqlCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Conn.Open()
            sqlCommand.ExecuteNonQuery()
            ReturnValue = sqlCommand.Parameters("ReturnValue").Value
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try

        Return ReturnValue

    End Function


    ''' <summary>
    ''' Returns the highest Gift_ID across the whole table, with no company or branch filter. On an
    ''' empty table MAX yields DBNull, and converting that to Integer throws. The Catch then returns
    ''' 0, which is also what any connection failure gives.
    ''' </summary>
    Public Shared Function SelectLastSrl_Voucher() As Integer
        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand

        sqlCommand.Connection = Conn
        sqlCommand.CommandText = "Select  Max(Gift_ID) as MaxID From Gift_Voucher"
        Dim SrId As Integer
        Try
            Conn.Open()
            SrId = sqlCommand.ExecuteScalar()
        Catch
            SrId = 0
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
        Return SrId

    End Function

    ''' <summary>
    ''' Lists every customer except one whose name is exactly 'Cash'.
    ''' </summary>
    Public Shared Function dtGetCustomerName_GiftVoucher() As DataTable

        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        Dim sqlTable As New DataTable
        Dim sqlDA As New SqlClient.SqlDataAdapter


        sqlCommand.Connection = Conn
        sqlCommand.CommandText = "SELECT     Cust_ID, Cust_Name FROM         Customers WHERE Cust_Name <> 'Cash' "
        sqlDA.SelectCommand = sqlCommand
        sqlDA.Fill(sqlTable)


        Return sqlTable
    End Function

    ''' <summary>
    ''' Returns True when no voucher uses the barcode, meaning the barcode is free, and False when
    ''' one or more do. The query executes twice: once for the null test and once for the
    ''' comparison. COUNT never returns NULL, so the comparison branch is always reached.
    ''' </summary>
    Public Shared Function voucherBarcode_Validation(ByVal Barcode) As Boolean

        Dim sqlCmd As New SqlCommand
        Dim sqlConn As New SqlClient.SqlConnection(ConStr)

        sqlCmd.CommandText = "SELECT     COUNT(Gift_ID) AS countGiftID FROM   Gift_Voucher WHERE (Gift_Barcode = @Gift_Barcode)"
        sqlCmd.Connection = sqlConn
        sqlCmd.Parameters.AddWithValue("@Gift_Barcode", Barcode)


        Dim Flag As Boolean = False
        Try
            sqlConn.Open()
            If Not IsDBNull(sqlCmd.ExecuteScalar()) Then

                If sqlCmd.ExecuteScalar() = 0 Then
                    Flag = True
                Else
                    Flag = False
                End If

            End If

        Finally

            If sqlConn.State = ConnectionState.Open Then sqlConn.Close()

        End Try
        Return Flag

    End Function

    ''' <summary>
    ''' Fetches the voucher with the highest Gift_ID together with the company details. CROSS JOIN
    ''' repeats the voucher once for every Company_Informations row. When no vouchers exist, the
    ''' lookup uses Gift_ID 0.
    ''' </summary>
    Public Shared Function dtGetLastGiftVoucher() As DataTable

        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        Dim sqlTable As New DataTable
        Dim sqlDA As New SqlClient.SqlDataAdapter


        sqlCommand.Connection = Conn
        sqlCommand.CommandText = "SELECT     Gift_Voucher.Gift_ID, Gift_Voucher.Gift_Barcode, Gift_Voucher.Owner, Gift_Voucher.Phone_No, Gift_Voucher.Gift_Value, Gift_Voucher.Create_Date,  " & _
                                 " Gift_Voucher.Cashier_Name, Gift_Voucher.TaxFree_No, Gift_Voucher.Scan_Path, Gift_Voucher.Customer_No, Gift_Voucher.Payment_Type_No, " & _
                                 " Gift_Voucher.cheque_No, Company_Informations.Comp_ID, Company_Informations.Comp_AName, Company_Informations.Comp_EName,  " & _
                                 " Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, " & _
                                 " Company_Informations.Comp_Website, Company_Informations.Comp_Email, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, " & _
                                 " Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, Company_Informations.Report_Header, " & _
                                 " Company_Informations.Report_Footer, Company_Informations.Service_Percent " & _
                                 " FROM         Gift_Voucher CROSS JOIN  Company_Informations " & _
                                 " WHERE     (Gift_Voucher.Gift_ID = @Gift_ID)"

        ' SelectLastSrl_Voucher runs on its own connection before this query is filled, so the ID
        ' is fixed at this point.
        sqlCommand.Parameters.AddWithValue("Gift_ID", SelectLastSrl_Voucher())
        sqlDA.SelectCommand = sqlCommand
        sqlDA.Fill(sqlTable)


        Return sqlTable
    End Function

    ''' <summary>
    ''' Same columns and cross join as dtGetLastGiftVoucher, but the voucher is selected by barcode.
    ''' The table is empty when no voucher has it.
    ''' </summary>
    Public Shared Function GetGiftVoucher(ByVal Gift_Barcode As String) As DataTable
        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        Dim sqlTable As New DataTable
        Dim sqlDA As New SqlClient.SqlDataAdapter


        sqlCommand.Connection = Conn
        sqlCommand.CommandText = "SELECT     Gift_Voucher.Gift_ID, Gift_Voucher.Gift_Barcode, Gift_Voucher.Owner, Gift_Voucher.Phone_No, Gift_Voucher.Gift_Value, Gift_Voucher.Create_Date,  " & _
                                 " Gift_Voucher.Cashier_Name, Gift_Voucher.TaxFree_No, Gift_Voucher.Scan_Path, Gift_Voucher.Customer_No, Gift_Voucher.Payment_Type_No, " & _
                                 " Gift_Voucher.cheque_No, Company_Informations.Comp_ID, Company_Informations.Comp_AName, Company_Informations.Comp_EName,  " & _
                                 " Company_Informations.Comp_ShortName, Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, " & _
                                 " Company_Informations.Comp_Website, Company_Informations.Comp_Email, Company_Informations.Comp_Logo, Company_Informations.Comp_UnderTax, " & _
                                 " Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, Company_Informations.Report_Header, " & _
                                 " Company_Informations.Report_Footer, Company_Informations.Service_Percent " & _
                                 " FROM         Gift_Voucher CROSS JOIN  Company_Informations " & _
                                 " WHERE     (Gift_Voucher.Gift_Barcode = @Gift_Barcode)"

        sqlCommand.Parameters.AddWithValue("Gift_Barcode", Gift_Barcode)
        sqlDA.SelectCommand = sqlCommand
        sqlDA.Fill(sqlTable)


        Return sqlTable

    End Function

    ''' <summary>
    ''' Returns the owner, an expiry date and the remaining CurrentValue for a barcode. ExpDate is
    ''' Create_Date plus DayNo days via DATEADD, so DayNo 30 on a voucher gives its creation day
    ''' plus 30. DayNo is an Integer concatenated into the text, and a negative value moves the date
    ''' earlier.
    ''' </summary>
    Public Shared Function GetGiftVoucherByBarcode(ByVal Gift_Barcode As String, ByVal DayNo As Integer) As DataTable

        Dim Conn As New SqlClient.SqlConnection(ConStr)
        Dim sqlCommand As New SqlClient.SqlCommand
        Dim sqlTable As New DataTable
        Dim sqlDA As New SqlClient.SqlDataAdapter


            sqlCommand.Connection = Conn

        sqlCommand.CommandText = "SELECT     Owner, DateAdd (D," & DayNo & ",Create_Date) AS ExpDate, CurrentValue" & _
                                " FROM         Gift_Voucher " & _
                                " WHERE     (Gift_Voucher.Gift_Barcode = @Gift_Barcode)"

        sqlCommand.Parameters.AddWithValue("Gift_Barcode", Gift_Barcode)

        sqlDA.SelectCommand = sqlCommand

        sqlDA.Fill(sqlTable)


        Return sqlTable

    End Function

End Class
