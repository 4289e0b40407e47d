' Reads and writes payment data for a point-of-sale database, mainly the PaymentTaxFree table of
' tax records per invoice. Each shared method builds its own SqlConnection from ConStr, so nothing
' is shared between calls and they can run in any order. AddTax inserts one record, optionally
' with an image. The select methods go from a list of distinct customers in a date range, to one
' customer's records, to a single invoice joined with the cashier's name.
Imports System.Data.SqlClient
Public Class PaymentTypeData
    ''' <summary>
    ''' Returns whatever the SP_SelectAll_PaymentType stored procedure yields, one DataTable per
    ''' result set. The connection is never opened here because Fill opens a closed connection and
    ''' closes it again afterwards.
    ''' </summary>
    Public Shared Function SelectAll_PaymentType() As DataSet
        Dim SqlConnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand()
        Dim SqlDataSet As New DataSet()
        Dim SqlDataAdpter As New SqlDataAdapter()

        SqlCommand.Connection = SqlConnection
        SqlCommand.CommandType = CommandType.StoredProcedure
        SqlCommand.CommandText = "SP_SelectAll_PaymentType"

        SqlDataAdpter.SelectCommand = SqlCommand
        SqlDataAdpter.Fill(SqlDataSet)

        Return SqlDataSet

    End Function

    ''' <summary>
    ''' Declares no return type, so it hands back count as Object.
    ''' </summary>
    Public Shared Function AddTax(ByVal img_Tax As Byte(), ByVal Inv_No As Integer, ByVal CustomerName As String, ByVal CustomerID As Integer, ByVal CashID As Integer, ByVal Tax As Double, ByVal DateTime As Date)


        Dim SqlConnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlCommand

        SqlCommand.Connection = SqlConnection

        SqlCommand.CommandText = "INSERT INTO PaymentTaxFree (Inv_No, CustomerName, CustomerID, CashID, Tax, DateTime, img_Tax)" &
                                                  "VALUES (@Inv_No,@CustomerName,@CustomerID,@CashID,@Tax,@DateTime,@img_Tax)"

        ' A missing image is stored as SQL NULL rather than passing Nothing as the parameter
        ' value.
        If img_Tax Is Nothing Then
            SqlCommand.Parameters.Add(New SqlParameter("@img_Tax", SqlDbType.Binary)).Value = DBNull.Value
        Else
            SqlCommand.Parameters.Add(New SqlParameter("@img_Tax", SqlDbType.Binary)).Value = img_Tax
        End If
        SqlCommand.Parameters.AddWithValue("@Inv_No", Inv_No)
        SqlCommand.Parameters.AddWithValue("@CustomerName", CustomerName)
        SqlCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
        SqlCommand.Parameters.AddWithValue("@CashID", CashID)
        SqlCommand.Parameters.AddWithValue("@Tax", Tax)
        SqlCommand.Parameters.AddWithValue("@DateTime", DateTime)
        Dim count As Integer
        ' The 0 in count only creates the parameter. Once its direction is set to ReturnValue, its
        ' value comes back from the server after execution.
        SqlCommand.Parameters.AddWithValue("ReturnValue", count)
        SqlCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        ' The connection is opened by hand because ExecuteNonQuery needs it open. The Finally
        ' closes it even when the insert throws, and the exception still reaches the caller.
        SqlConnection.Open()
        Try
            SqlCommand.ExecuteNonQuery()

            count = SqlCommand.Parameters("ReturnValue").Value
        Finally
            SqlConnection.Close()
        End Try

        Return count
    End Function

    ''' <summary>
    ''' Both date bounds are inclusive. If EndDate has a midnight time, as in 5 March 00:00, rows
    ''' later on 5 March are left out.
    ''' </summary>
    Public Shared Function SelectPaymentTypeTaxFree(ByVal StartDate As Date, ByVal EndDate As Date) As DataTable
        Dim SqlConnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand()
        Dim SqlDataTable As New DataTable()
        Dim SqlDataAdpter As New SqlDataAdapter()
        SqlCommand.Connection = SqlConnection
        ' DISTINCT collapses a customer with several records in the range to a single name/ID row.
        SqlCommand.CommandText = " SELECT DISTINCT    CustomerName, CustomerID  " &
       "FROM PaymentTaxFree  " &
       " WHERE     (DateTime >= @Start_Sell_Time) AND (DateTime <= @End_Sell_Time) " &
       " "

        SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", StartDate)
        SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate))
        SqlDataAdpter.SelectCommand = SqlCommand
        SqlDataAdpter.Fill(SqlDataTable)

        Return SqlDataTable
    End Function

    ''' <summary>
    ''' Returns every column, including the image bytes, for one customer's records between
    ''' StartDate and EndDate inclusive.
    ''' </summary>
    Public Shared Function SelectPaymentTypeTax(ByVal StartDate As Date, ByVal EndDate As Date, ByVal CustomuerID As Integer) As DataTable
        Dim SqlConnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand()
        Dim SqlDataTable As New DataTable()
        Dim SqlDataAdpter As New SqlDataAdapter()
        SqlCommand.Connection = SqlConnection
        SqlCommand.CommandText = " SELECT     Inv_No, CustomerName, CustomerID, CashID, Tax, DateTime, img_Tax " &
       " FROM PaymentTaxFree  " &
       " WHERE     (DateTime >= @Start_Sell_Time) AND (DateTime <= @End_Sell_Time) AND (CustomerID = @CustomerID) "

        SqlCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate))
        SqlCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate))
        SqlCommand.Parameters.AddWithValue("@CustomerID", CustomuerID)
        SqlDataAdpter.SelectCommand = SqlCommand
        SqlDataAdpter.Fill(SqlDataTable)

        Return SqlDataTable
    End Function

    ''' <summary>
    ''' Filters by invoice number, not by date. The INNER JOIN drops any record whose CashID matches
    ''' no Users row. It also returns one row per matching user, which adds the cashier's full name
    ''' to each row.
    ''' </summary>
    Public Shared Function SelectPaymentTypeTaxByDateTime(ByVal InvoiceNum As Integer) As DataTable

        Dim SqlConnection As New SqlConnection(ConStr)
        Dim SqlCommand As New SqlClient.SqlCommand()
        Dim SqlDataTable As New DataTable()
        Dim SqlDataAdpter As New SqlDataAdapter()

        SqlCommand.Connection = SqlConnection
        SqlCommand.CommandText = "  SELECT     PaymentTaxFree.Inv_No, PaymentTaxFree.CustomerName, PaymentTaxFree.CustomerID, PaymentTaxFree.CashID, PaymentTaxFree.Tax, " &
        "   PaymentTaxFree.DateTime, PaymentTaxFree.img_Tax, Users.User_Full_Name" &
        " FROM         PaymentTaxFree INNER JOIN " &
       "                     Users ON Users.Users_ID = PaymentTaxFree.CashID" &
       " WHERE     (PaymentTaxFree.Inv_No = @Inv_No) "


        SqlCommand.Parameters.AddWithValue("@Inv_No", InvoiceNum)

        SqlDataAdpter.SelectCommand = SqlCommand
        SqlDataAdpter.Fill(SqlDataTable)

        Return SqlDataTable
    End Function


End Class
