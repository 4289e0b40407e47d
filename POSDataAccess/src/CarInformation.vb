' Writes car header rows and car detail rows to SQL Server, and counts the header rows for a car
' number. Each call opens its own connection from SharedModule.ConStr, so calls share no state.
' All values are bound through named parameters. The two insert methods rethrow any database error
' and close the connection in Finally. SelectCount leaves opening and closing to the data adapter.
Imports System.Data.SqlClient

Public Class CarInformation

    ''' <summary>
    ''' Inserts one CarHearder row. Database errors are passed on to the caller.
    ''' </summary>
    Public Shared Function AddCarHeader(ByVal CarNo As String, ByVal CarType As Integer, ByVal CarYear As Integer, ByVal CarProgressOfEngine As String, ByVal CarColor As String, ByVal Note As String, ByVal Cust As Integer)
        ' The function declares no return type and has no Return, so callers receive Nothing.
        ' Success shows only as the absence of an exception.
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        ' Columns and VALUES entries pair up by position. Adding or moving a column means changing
        ' both lists and the matching parameter.
        Command.CommandText = " INSERT INTO CarHearder      (CarNo      ,CarType                                                 ,CarYear                                                 ,CarProgressOfEngine                                     ,CarColor                                                ,Cust                                                ,Note)                                                VALUES     ( @CarNo                                                  ,@CarType                                                ,@CarYear                                                ,@CarProgressOfEngine                                    ,@CarColor                                               ,@Cust                                               ,@Note )"

        Command.Parameters.AddWithValue("@CarNo", CarNo)
        Command.Parameters.AddWithValue("@CarType", CarType)
        Command.Parameters.AddWithValue("@CarYear", CarYear)
        Command.Parameters.AddWithValue("@CarProgressOfEngine", CarProgressOfEngine)
        Command.Parameters.AddWithValue("@CarColor", CarColor)
        Command.Parameters.AddWithValue("@Cust", Cust)
        Command.Parameters.AddWithValue("@Note", Note)


        Try
            Connection.Open()
            Command.ExecuteNonQuery()


        Catch ex As Exception
            ' Throw with no operand rethrows the same exception with its original stack trace. The
            ' Finally block still runs before the caller sees it.
            Throw

        Finally
            ' The state check skips Close when Open itself failed and the connection never opened.
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts one CarDetails line tied to a car number. Total is stored exactly as passed; nothing
    ''' here derives it from Qty and Price. Like AddCarHeader, it returns Nothing and signals
    ''' failure only by throwing.
    ''' </summary>
    Public Shared Function AddCarDeital(ByVal CarNo As String, ByVal CarTypeNo As Integer, ByVal Barcod As String, ByVal BarcodName As String, ByVal Qty As Double, ByVal Price As Double, ByVal Total As Double, ByVal Note As String)
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Connection
        ' Note comes before Total in both lists, so the positional pairing holds. Any reorder must
        ' be applied to both lists together.
        Command.CommandText = " INSERT INTO CarDetails      (CarNo                                    ,CarTypeNo                                ,Barcod                                   ,BarcodName                               ,Qty                                      ,Price                                    ,Note                                     ,Total)                                VALUES                                  (   @CarNo                                   ,@CarTypeNo                                ,@Barcod                                   ,@BarcodName                               ,@Qty                                      ,@Price                                    ,@Note                                     ,@Total)                               "
        Command.Parameters.AddWithValue("@CarNo", CarNo)
        Command.Parameters.AddWithValue("@CarTypeNo", CarTypeNo)
        Command.Parameters.AddWithValue("@Barcod", Barcod)
        Command.Parameters.AddWithValue("@BarcodName", BarcodName)
        Command.Parameters.AddWithValue("@Qty", Qty)
        Command.Parameters.AddWithValue("@Price", Price)
        Command.Parameters.AddWithValue("@Note", Note)
        Command.Parameters.AddWithValue("@Total", Total)


        ' Failures are passed on to the caller, and Finally closes the connection on every path.
        Try
            Connection.Open()
            Command.ExecuteNonQuery()


        Catch ex As Exception
            Throw

        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns a DataSet whose first table has one row and one unnamed column holding the count.
    ''' For example, two header rows for "ABC1" give 2, and an unknown car number gives 0 rather
    ''' than an empty table.
    ''' </summary>
    Public Shared Function SelectCount(ByVal CarNo As String) As DataSet
        Dim Connection As New SqlConnection(SharedModule.ConStr)
        Dim Command As New SqlCommand
        Dim DS As New DataSet
        Dim DataAdoptr As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandText = "Select Count(CarNo)from CarHearder  where CarNo = @CarNo"
        Command.Parameters.AddWithValue("@CarNo", CarNo)
        DataAdoptr.SelectCommand = Command
        ' Fill opens the closed connection itself and closes it again afterwards. Errors are not
        ' caught here, so they reach the caller.
        DataAdoptr.Fill(DS)
        Return DS
    End Function


End Class
