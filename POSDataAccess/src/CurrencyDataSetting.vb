''' <summary>
''' Reads and writes rows of the CurrencySetting table, opening a new SQL Server connection for each
''' call. Every method builds its own connection from ConStr and a parameterized command, so calls
''' share no state and can run in any order. AddCurrency and EditCurrency take the same seventeen
''' values, and editing matches on CurrencyID without changing it. SelectLastSrl_Currency gets an
''' integer from a stored procedure through an output parameter. The two GetCurrency overloads
''' return a DataSet holding one row or every row. Errors from SelectLastSrl_Currency, AddCurrency,
''' EditCurrency and DeleteCurrency reach the caller, and these methods close the connection whether
''' they succeed or fail.
''' </summary>
Public Class CurrencyDataSetting
    Public Shared Function SelectLastSrl_Currency() As Integer
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        com.Connection = con
        com.CommandType = CommandType.StoredProcedure
        com.CommandText = "SP_GetLastSrl_Crrency2"
        Dim CurID As Integer
        ' CurID is still 0 here. AddWithValue uses it only to give the parameter an Int type, and
        ' once the direction is Output that value is not sent to the server.
        com.Parameters.AddWithValue("@CurID", CurID)
        com.Parameters("@CurID").Direction = Data.ParameterDirection.Output
        Try
            con.Open()
            com.ExecuteScalar()
            ' The output value is only available after execution. A DBNull here fails the Integer
            ' conversion, and the error reaches the caller.
            CurID = com.Parameters("@CurID").Value
            Return (CurID)
        Catch ex As Exception
            ' Throw without an argument rethrows the same exception with its original stack trace,
            ' and the Finally block still runs as it propagates.
            Throw
        Finally
            ' If Open itself failed, the state is not Open and Close is skipped. Otherwise the
            ' connection is closed whether the method returned or threw.
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Inserts one row using the caller's CurrencyID. Errors propagate to the caller.
    ''' In this signature Arabic310CurrencyPartName comes before
    ''' Arabic2CurrencyPartName, unlike the column order, so positional callers must follow the
    ''' signature. Parameters bind by name, so the SQL order does not matter.
    ''' </summary>
    Public Shared Sub AddCurrency(ByVal CurrencyID As Integer, ByVal CurrencyCode As String, ByVal IsCurrencyNameFeminine As Boolean, ByVal EnglishCurrencyName As String, ByVal EnglishPluralCurrencyName As String, ByVal EnglishCurrencyPartName As String, ByVal EnglishPluralCurrencyPartName As String, ByVal Arabic1CurrencyName As String, ByVal Arabic2CurrencyName As String, ByVal Arabic310CurrencyName As String, ByVal Arabic1199CurrencyName As String, ByVal Arabic1CurrencyPartName As String, ByVal Arabic310CurrencyPartName As String, ByVal Arabic2CurrencyPartName As String, ByVal Arabic1199CurrencyPartName As String, ByVal PartPrecision As String, ByVal IsCurrencyPartNameFeminine As Boolean)
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        com.Connection = con
        ' Columns and values are listed in matching order, and each value is bound to the
        ' parameter of the same name. CurrencyID comes from the caller and is not generated here.
        com.CommandText = "INSERT INTO CurrencySetting  (CurrencyID ,CurrencyCode ,IsCurrencyNameFeminine     ,EnglishCurrencyName ,EnglishPluralCurrencyName  ,EnglishCurrencyPartName    ,EnglishPluralCurrencyPartName ,Arabic1CurrencyName ,Arabic2CurrencyName ,Arabic310CurrencyName ,Arabic1199CurrencyName     ,Arabic1CurrencyPartName    ,Arabic2CurrencyPartName    ,Arabic310CurrencyPartName  ,Arabic1199CurrencyPartName ,PartPrecision ,IsCurrencyPartNameFeminine)" & _
        "VALUES  (@CurrencyID ,@CurrencyCode ,@IsCurrencyNameFeminine     ,@EnglishCurrencyName ,@EnglishPluralCurrencyName  ,@EnglishCurrencyPartName    ,@EnglishPluralCurrencyPartName ,@Arabic1CurrencyName ,@Arabic2CurrencyName ,@Arabic310CurrencyName ,@Arabic1199CurrencyName     ,@Arabic1CurrencyPartName    ,@Arabic2CurrencyPartName    ,@Arabic310CurrencyPartName  ,@Arabic1199CurrencyPartName ,@PartPrecision ,@IsCurrencyPartNameFeminine)"
        com.Parameters.AddWithValue("@CurrencyID", CurrencyID)
        com.Parameters.AddWithValue("@CurrencyCode", CurrencyCode)
        com.Parameters.AddWithValue("@IsCurrencyNameFeminine", IsCurrencyNameFeminine)
        com.Parameters.AddWithValue("@EnglishCurrencyName", EnglishCurrencyName)
        com.Parameters.AddWithValue("@EnglishPluralCurrencyName", EnglishPluralCurrencyName)
        com.Parameters.AddWithValue("@EnglishCurrencyPartName", EnglishCurrencyPartName)
        com.Parameters.AddWithValue("@EnglishPluralCurrencyPartName", EnglishPluralCurrencyPartName)
        com.Parameters.AddWithValue("@Arabic1CurrencyName", Arabic1CurrencyName)
        com.Parameters.AddWithValue("@Arabic2CurrencyName", Arabic2CurrencyName)
        com.Parameters.AddWithValue("@Arabic310CurrencyName", Arabic310CurrencyName)
        com.Parameters.AddWithValue("@Arabic1199CurrencyName", Arabic1199CurrencyName)
        com.Parameters.AddWithValue("@Arabic1CurrencyPartName", Arabic1CurrencyPartName)
        com.Parameters.AddWithValue("@Arabic2CurrencyPartName", Arabic2CurrencyPartName)
        com.Parameters.AddWithValue("@Arabic310CurrencyPartName", Arabic310CurrencyPartName)
        com.Parameters.AddWithValue("@Arabic1199CurrencyPartName", Arabic1199CurrencyPartName)
        ' PartPrecision is a String, so AddWithValue sends it as text. The server converts it to
        ' the column's type if they differ, and a failed conversion raises an error at execution.
        com.Parameters.AddWithValue("@PartPrecision", PartPrecision)
        com.Parameters.AddWithValue("@IsCurrencyPartNameFeminine", IsCurrencyPartNameFeminine)
        Try
            con.Open()
            ' A database error, such as a rejected value or key, raises a SqlException here, and
            ' the Catch block rethrows it to the caller.
            com.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Overwrites every column except CurrencyID in the row whose CurrencyID matches. The argument
    ''' order is the same as AddCurrency's, including Arabic310CurrencyPartName before
    ''' Arabic2CurrencyPartName. An unknown ID updates no rows and raises nothing, and other errors
    ''' are rethrown to the caller.
    ''' </summary>
    Public Shared Sub EditCurrency(ByVal CurrencyID As Integer, ByVal CurrencyCode As String, ByVal IsCurrencyNameFeminine As Boolean, ByVal EnglishCurrencyName As String, ByVal EnglishPluralCurrencyName As String, ByVal EnglishCurrencyPartName As String, ByVal EnglishPluralCurrencyPartName As String, ByVal Arabic1CurrencyName As String, ByVal Arabic2CurrencyName As String, ByVal Arabic310CurrencyName As String, ByVal Arabic1199CurrencyName As String, ByVal Arabic1CurrencyPartName As String, ByVal Arabic310CurrencyPartName As String, ByVal Arabic2CurrencyPartName As String, ByVal Arabic1199CurrencyPartName As String, ByVal PartPrecision As String, ByVal IsCurrencyPartNameFeminine As Boolean)
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        com.Connection = con
        com.CommandText = "UPDATE CurrencySetting  SET  CurrencyCode = @CurrencyCode ,IsCurrencyNameFeminine = @IsCurrencyNameFeminine    ,EnglishCurrencyName = @EnglishCurrencyName ,EnglishPluralCurrencyName = @EnglishPluralCurrencyName ,EnglishCurrencyPartName =  @EnglishCurrencyPartName  ,EnglishPluralCurrencyPartName= @EnglishPluralCurrencyPartName  ,Arabic1CurrencyName =@Arabic1CurrencyName ,Arabic2CurrencyName =@Arabic2CurrencyName ,Arabic310CurrencyName =@Arabic310CurrencyName ,Arabic1199CurrencyName =@Arabic1199CurrencyName     ,Arabic1CurrencyPartName =@Arabic1CurrencyPartName   ,Arabic2CurrencyPartName =@Arabic2CurrencyPartName   ,Arabic310CurrencyPartName =@Arabic310CurrencyPartName ,Arabic1199CurrencyPartName =@Arabic1199CurrencyPartName ,PartPrecision =@PartPrecision ,IsCurrencyPartNameFeminine =@IsCurrencyPartNameFeminine   WHERE (CurrencyID = @CurrencyID)"
        com.Parameters.AddWithValue("@CurrencyID", CurrencyID)
        com.Parameters.AddWithValue("@CurrencyCode", CurrencyCode)
        com.Parameters.AddWithValue("@IsCurrencyNameFeminine", IsCurrencyNameFeminine)
        com.Parameters.AddWithValue("@EnglishCurrencyName", EnglishCurrencyName)
        com.Parameters.AddWithValue("@EnglishPluralCurrencyName", EnglishPluralCurrencyName)
        com.Parameters.AddWithValue("@EnglishCurrencyPartName", EnglishCurrencyPartName)
        com.Parameters.AddWithValue("@EnglishPluralCurrencyPartName", EnglishPluralCurrencyPartName)
        com.Parameters.AddWithValue("@Arabic1CurrencyName", Arabic1CurrencyName)
        com.Parameters.AddWithValue("@Arabic2CurrencyName", Arabic2CurrencyName)
        com.Parameters.AddWithValue("@Arabic310CurrencyName", Arabic310CurrencyName)
        com.Parameters.AddWithValue("@Arabic1199CurrencyName", Arabic1199CurrencyName)
        com.Parameters.AddWithValue("@Arabic1CurrencyPartName", Arabic1CurrencyPartName)
        com.Parameters.AddWithValue("@Arabic2CurrencyPartName", Arabic2CurrencyPartName)
        com.Parameters.AddWithValue("@Arabic310CurrencyPartName", Arabic310CurrencyPartName)
        com.Parameters.AddWithValue("@Arabic1199CurrencyPartName", Arabic1199CurrencyPartName)
        com.Parameters.AddWithValue("@PartPrecision", PartPrecision)
        com.Parameters.AddWithValue("@IsCurrencyPartNameFeminine", IsCurrencyPartNameFeminine)
        Try
            con.Open()
            com.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Returns a DataSet whose only table holds the matching row, or no rows for an unknown ID.
    ''' CurrencyID has no declared type, so AddWithValue picks the SQL type from the runtime value.
    ''' For example, an Integer 5 is sent as int and a String "5" is sent as nvarchar for the server
    ''' to convert.
    ''' </summary>
    Public Shared Function GetCurrency(ByVal CurrencyID) As DataSet
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter
        com.CommandText = " SELECT CurrencyID ,CurrencyCode                            ,IsCurrencyNameFeminine                  ,EnglishCurrencyName                     ,EnglishPluralCurrencyName               ,EnglishCurrencyPartName                 ,EnglishPluralCurrencyPartName           ,Arabic1CurrencyName                     ,Arabic2CurrencyName                     ,Arabic310CurrencyName                   ,Arabic1199CurrencyName                  ,Arabic1CurrencyPartName                 ,Arabic2CurrencyPartName                 ,Arabic310CurrencyPartName               ,Arabic1199CurrencyPartName              ,PartPrecision                           ,IsCurrencyPartNameFeminine                FROM CurrencySetting  where  CurrencyID =@CurrencyID"
        com.Connection = con
        com.Parameters.AddWithValue("@CurrencyID", CurrencyID)

        da.SelectCommand = com
        ' Fill opens the closed connection itself and closes it again afterwards, so no explicit
        ' Open or Close is needed here. Any error from Fill goes straight to the caller.
        da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' Deleting an ID that does not exist affects no rows and raises nothing. Other errors
    ''' propagate to the caller.
    ''' </summary>
    Public Shared Sub DeleteCurrency(ByVal CurrencyID As Integer)
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        com.Connection = con
        com.CommandText = " Delete from CurrencySetting  where CurrencyID=@CurrencyID"
        com.Parameters.AddWithValue("@CurrencyID", CurrencyID)
        Try
            con.Open()
            com.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same column list as the one-row overload but has no filter. The table therefore
    ''' holds every currency, or no rows when CurrencySetting is empty.
    ''' </summary>
    Public Shared Function GetCurrency() As DataSet
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim com As New SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter
        com.CommandText = " SELECT CurrencyID ,CurrencyCode                            ,IsCurrencyNameFeminine                  ,EnglishCurrencyName                     ,EnglishPluralCurrencyName               ,EnglishCurrencyPartName                 ,EnglishPluralCurrencyPartName           ,Arabic1CurrencyName                     ,Arabic2CurrencyName                     ,Arabic310CurrencyName                   ,Arabic1199CurrencyName                  ,Arabic1CurrencyPartName                 ,Arabic2CurrencyPartName                 ,Arabic310CurrencyPartName               ,Arabic1199CurrencyPartName              ,PartPrecision                           ,IsCurrencyPartNameFeminine                FROM CurrencySetting  "
        com.Connection = con
        da.SelectCommand = com
        da.Fill(ds)
        Return ds
    End Function

End Class
