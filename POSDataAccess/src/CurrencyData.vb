' Calls SQL Server stored procedures that add, update, delete and read currency records, plus one
' that returns a denomination breakdown. Each method builds its own SqlConnection from ConStr and
' a StoredProcedure command, so no connection or command is shared and the methods can be called
' in any order. The write methods, SelectLastSrl_Currency and CurrencyCategory open the connection
' themselves, close it in Finally and discard any exception. The plain select methods let
' SqlDataAdapter.Fill open and close the connection and let exceptions reach the caller.
Imports System.Data.SqlClient


Public Class CurrencyData

    ''' <summary>
    ''' Declared without As, so it returns an Object holding the Integer that SP_AddNew_Currency
    ''' gives through its RETURN statement.
    ''' </summary>
    Public Shared Function AddCurrency(ByVal CurID As Integer, ByVal CurName As String, ByVal CurCode As String, ByVal convertVal As Double)

        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_AddNew_Currency"
        _DBCommand.Parameters.AddWithValue("@CurID", CurID)
        _DBCommand.Parameters.AddWithValue("@CurName", CurName)
        _DBCommand.Parameters.AddWithValue("@CurCode", CurCode)
        _DBCommand.Parameters.AddWithValue("@CurConvertValue", convertVal)
        Dim ReturnValue As Integer
        ' ReturnValue is still 0 here. Only the parameter's slot matters, because the next line
        ' makes SqlClient overwrite it with the procedure's RETURN status after execution.
        _DBCommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        _DBCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            _DBConnection.Open()
            _DBCommand.ExecuteNonQuery()
            ' If Open or ExecuteNonQuery throws, this line is skipped and the exception is
            ' dropped, so the caller gets 0. That is the same result as a procedure that returns
            ' 0.
            ReturnValue = _DBCommand.Parameters("ReturnValue").Value()
        Catch ex As Exception

        Finally
            ' Runs after success and failure alike, so the connection is released either way.
            If _DBConnection.State = ConnectionState.Open Then _DBConnection.Close()

        End Try
        Return ReturnValue

    End Function
    ''' <summary>
    ''' Has no Return and no As type, so it always yields Nothing. Because exceptions are swallowed,
    ''' the caller cannot tell whether the row was changed.
    ''' </summary>
    Public Shared Function UpdateCurrency(ByVal CurID As Integer, ByVal CurName As String, ByVal CurCode As String, ByVal convertVal As Double)

        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_Update_Currency"
        _DBCommand.Parameters.AddWithValue("@CurID", CurID)
        _DBCommand.Parameters.AddWithValue("@CurName", CurName)
        _DBCommand.Parameters.AddWithValue("@CurCode", CurCode)
        _DBCommand.Parameters.AddWithValue("@CurConvertValue", convertVal)
        Try
            _DBConnection.Open()
            _DBCommand.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If _DBConnection.State = ConnectionState.Open Then _DBConnection.Close()

        End Try

    End Function

    ''' <summary>
    ''' Like UpdateCurrency, it yields Nothing and hides any failure from the caller.
    ''' </summary>
    Public Shared Function DeleteCurrency(ByVal CurID As Integer)

        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_Delete_Currency"
        _DBCommand.Parameters.AddWithValue("@CurID", CurID)

        Try
            _DBConnection.Open()
            _DBCommand.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If _DBConnection.State = ConnectionState.Open Then _DBConnection.Close()

        End Try

    End Function


    ''' <summary>
    ''' Fill opens the closed connection, runs the procedure and closes the connection again. Each
    ''' result set becomes a table named Table, Table1 and so on, and errors propagate to the
    ''' caller.
    ''' </summary>
    Public Shared Function SelectCurrencyInformations_ByID(ByVal CurID As Integer) As DataSet
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataSet As New DataSet
        Dim _DataAdapter As New SqlDataAdapter
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_Select_CurrencyInformations_ByID"
        _DBCommand.Parameters.AddWithValue("@CurID", CurID)
        _DataAdapter.SelectCommand = _DBCommand
        _DataAdapter.Fill(_DataSet)
        Return _DataSet
    End Function

    Public Shared Function SelectAll_CurrencyInformations() As DataSet
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataSet As New DataSet
        Dim _DataAdapter As New SqlDataAdapter
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_SelectAll_CurrencyInformations"
        _DataAdapter.SelectCommand = _DBCommand
        _DataAdapter.Fill(_DataSet)
        Return _DataSet
    End Function

    ''' <summary>
    ''' Same Fill pattern with no parameters. What comes back is whatever
    ''' SP_Select_Currency_CodeInformations selects.
    ''' </summary>
    Public Shared Function Select_Currency_CodeInformations() As DataSet
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataSet As New DataSet
        Dim _DataAdapter As New SqlDataAdapter
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_Select_Currency_CodeInformations"
        _DataAdapter.SelectCommand = _DBCommand
        _DataAdapter.Fill(_DataSet)
        Return _DataSet
    End Function


    Public Shared Function SelectLastSrl_Currency() As Integer
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _CurID As Integer

        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_GetLastSrl_Crrency"
        ' _CurID is 0 at this point. It only sets the parameter's type, because the Direction is
        ' switched to Output on the next line.
        _DBCommand.Parameters.AddWithValue("@CurID", _CurID)
        _DBCommand.Parameters("@CurID").Direction = ParameterDirection.Output

        Try
            _DBConnection.Open()
            ' The scalar result is ignored. The value of interest is read from the output
            ' parameter once execution has finished.
            _DBCommand.ExecuteScalar()
            _CurID = _DBCommand.Parameters("@CurID").Value
            ' Finally still closes the connection before this Return leaves. On an exception,
            ' control falls off the end of the function, which yields the Integer default of 0.
            Return _CurID
        Catch ex As Exception

        Finally
            If _DBConnection.State = ConnectionState.Open Then _DBConnection.Close()

        End Try


    End Function


    ''' <summary>
    ''' Runs the same procedure as SelectAll_CurrencyInformations, but Fill puts only the first
    ''' result set into a single DataTable.
    ''' </summary>
    Public Shared Function SelectAll_CurrencyInformation() As DataTable
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataTable As New DataTable
        Dim _DataAdapter As New SqlDataAdapter
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_SelectAll_CurrencyInformations"
        _DataAdapter.SelectCommand = _DBCommand
        _DataAdapter.Fill(_DataTable)
        Return _DataTable
    End Function


    ''' <summary>
    ''' DataTable counterpart of SelectCurrencyInformations_ByID. Only the first result set is kept.
    ''' </summary>
    Public Shared Function SelectCurrencyInformation_ByID(ByVal CurID As Integer) As DataTable
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataTable As New DataTable
        Dim _DataAdapter As New SqlDataAdapter
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "SP_Select_CurrencyInformations_ByID"
        _DBCommand.Parameters.AddWithValue("@CurID", CurID)
        _DataAdapter.SelectCommand = _DBCommand
        _DataAdapter.Fill(_DataTable)
        Return _DataTable
    End Function


    ''' <summary>
    ''' Sends each denomination flag as a Boolean, together with type and CurrencyID, and returns
    ''' the procedure's rows. The result is an empty table if the call fails before any rows arrive.
    ''' </summary>
    Public Shared Function CurrencyCategory(ByVal _100Dolar As Boolean, ByVal _50Dolar As Boolean, ByVal _20Dolar As Boolean, ByVal _10Dolar As Boolean, ByVal _5Dola As Boolean, ByVal _1Dolar As Boolean, ByVal _50c As Boolean, ByVal _25c As Boolean, ByVal _10c As Boolean, ByVal _5c As Boolean, ByVal _1c As Boolean, ByVal type As Integer, ByVal CurrencyID As Integer) As DataTable
        Dim _DBConnection As New System.Data.SqlClient.SqlConnection(ConStr)
        Dim _DBCommand As New System.Data.SqlClient.SqlCommand
        Dim _DataAdapter As New SqlDataAdapter
        _DBCommand.Connection = _DBConnection
        _DBCommand.CommandType = CommandType.StoredProcedure
        _DBCommand.CommandText = "sp_CurrenceyCategory "

        _DBCommand.Parameters.AddWithValue("@_100d", _100Dolar)
        _DBCommand.Parameters.AddWithValue("@_50Dolar", _50Dolar)
        _DBCommand.Parameters.AddWithValue("@_20Dolar", _20Dolar)
        _DBCommand.Parameters.AddWithValue("@_10Dolar", _10Dolar)
        _DBCommand.Parameters.AddWithValue("@_5Dolar", _5Dola)
        _DBCommand.Parameters.AddWithValue("@_1Dolar", _1Dolar)
        _DBCommand.Parameters.AddWithValue("@_50c", _50c)
        _DBCommand.Parameters.AddWithValue("@_25c", _25c)
        _DBCommand.Parameters.AddWithValue("@_10c", _10c)
        _DBCommand.Parameters.AddWithValue("@_5c", _5c)
        _DBCommand.Parameters.AddWithValue("@_1c", _1c)
        _DBCommand.Parameters.AddWithValue("@Type", type)
        _DBCommand.Parameters.AddWithValue("@CurrencyID", CurrencyID)

        Dim _DataTable As New DataTable
        Try
            ' The connection is opened here, so Fill leaves it open afterwards, and the Finally
            ' block is what closes it.
            _DBConnection.Open()
            _DataAdapter.SelectCommand = _DBCommand
            _DataAdapter.Fill(_DataTable)

        Catch ex As Exception


        Finally
            If _DBConnection.State = ConnectionState.Open Then _DBConnection.Close()
        End Try
        ' After a swallowed failure, this returns whatever rows Fill loaded before the error,
        ' which may be none.
        Return _DataTable

    End Function


End Class
