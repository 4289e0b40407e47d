' Records each POS terminal's opening and closing against a business day in the OpenAndClosePoint
' table, and reads those records back. AddOpenAndClosePoint inserts a row with PosStatus 0 and
' takes the open stamp from the local clock. ModifyOpenAndClosePoint later sets PosStatus to 1 and
' stamps the close. It finds the row by the same POSNo and business date, so both calls must
' receive identical values. Each read method builds a fresh connection, lets the data adapter open
' and close it, and returns a DataTable that is empty when nothing matches.
Imports System.Data.SqlClient
Imports POSBuissnes
Public Class OpenAndClosePointData
    ''' <summary>
    ''' OnDate is the caller's business day and goes to TodayDate. OpenDate and OpenTime come from
    ''' the local clock, so a terminal opened just after midnight for the previous day D stores
    ''' TodayDate as D and OpenDate as D+1. If opening or inserting throws, the exception is
    ''' discarded and the function ends without a Return, so the caller gets Nothing.
    ''' </summary>
    Public Shared Function AddOpenAndClosePoint(POSNo As String, OnDate As Date)
        Dim ID As Integer
        Dim objConnection As New SqlConnection(ConStr)
        Dim objCommand As New SqlCommand

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = "INSERT INTO OpenAndClosePoint (POSNo, TodayDate, OpenDate, OpenTime, PosStatus) VALUES (@POSNo, @OnDate, @OpenDate, @OpenTime, @PosStatus)"

        objCommand.Parameters.AddWithValue("@POSNo", POSNo)
        objCommand.Parameters.AddWithValue("@OnDate", OnDate)
        objCommand.Parameters.AddWithValue("@OpenDate", Now.Date)
        objCommand.Parameters.AddWithValue("@OpenTime", Date.Now)
        objCommand.Parameters.AddWithValue("@PosStatus", 0)
        ' SqlClient matches parameters by name, so adding ReturnValue after the inputs does not
        ' disturb them. ID starts at 0 and is replaced by whatever this parameter holds after
        ' execution.
        objCommand.Parameters.AddWithValue("ReturnValue", ID)
        objCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            ID = objCommand.Parameters("ReturnValue").Value
            Return ID
        Catch ex As Exception

        Finally
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Every row for this terminal and business day is closed, so a duplicated open row is closed
    ''' too. If none match, nothing changes and no error is raised. Exceptions are discarded, and
    ''' the function has no Return, so it yields Nothing whether or not the update ran.
    ''' </summary>
    Public Shared Function ModifyOpenAndClosePoint(POSNo As String, OnDate As Date)
        Dim objConnection As New SqlConnection(ConStr)
        Dim objCommand As New SqlCommand

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = "UPDATE OpenAndClosePoint SET CloseDate = @CloseDate, CloseTime = @CloseTime, PosStatus = @PosStatus WHERE (POSNo = @POSNo) AND (TodayDate = @OnDate)"

        objCommand.Parameters.AddWithValue("@POSNo", POSNo)
        objCommand.Parameters.AddWithValue("@OnDate", OnDate)
        objCommand.Parameters.AddWithValue("@CloseDate", Now.Date)
        objCommand.Parameters.AddWithValue("@CloseTime", Date.Now)
        objCommand.Parameters.AddWithValue("@PosStatus", 1)

        Try
            objConnection.Open()
            objCommand.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try
    End Function

    Public Shared Function GetOpenAndClosePoint(POSNo As String, OnDate As Date) As DataTable
        Dim objConnection As New SqlConnection(ConStr)
        Dim objCommand As New SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' TodayDate is compared for exact equality with the Date passed in, so any time part on
        ' OnDate must match the stored value. Passing the same value that was given to
        ' AddOpenAndClosePoint finds the row.
        objCommand.CommandText = "SELECT * FROM OpenAndClosePoint WHERE (POSNo = @POSNo) AND (TodayDate = @OnDate)"

        objCommand.Parameters.AddWithValue("@POSNo", POSNo)
        objCommand.Parameters.AddWithValue("@OnDate", OnDate)

        objDataAdapter.SelectCommand = objCommand
        ' Fill opens the closed connection for the query and closes it again, which is why no
        ' explicit Close appears here; a database error reaches the caller.
        objDataAdapter.Fill(objDataTable)
        Return objDataTable
    End Function

    Public Shared Function GetAllOpenAndClosePoint() As DataTable
        Dim objConnection As New SqlConnection(ConStr)
        Dim objCommand As New SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = "SELECT * FROM OpenAndClosePoint "

        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataTable)
        Return objDataTable
    End Function
    Public Shared Function GetOneOpenAndClosePoint(OnDate As Date) As DataTable
        Dim objConnection As New SqlConnection(ConStr)
        Dim objCommand As New SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' Returns the rows of every terminal for the given business day, using the same exact date
        ' match as GetOpenAndClosePoint.
        objCommand.CommandText = "SELECT * FROM OpenAndClosePoint WHERE (TodayDate = @OnDate)"
        objCommand.Parameters.AddWithValue("@OnDate", OnDate)
        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataTable)
        Return objDataTable
    End Function

    Public Shared Function GetLastOpenAndClosePoint(POSNo As String) As DataTable
        Dim objConnection As New SqlConnection(ConStr)
        Dim objCommand As New SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' AddOpenAndClosePoint writes PosStatus 0 and ModifyOpenAndClosePoint replaces it with 1.
        ' This therefore returns every row for the terminal that has not been closed, across all
        ' business days, in no guaranteed order.
        objCommand.CommandText = "SELECT * FROM OpenAndClosePoint WHERE (POSNo = @POSNo) AND PosStatus = 0"

        objCommand.Parameters.AddWithValue("@POSNo", POSNo)

        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataTable)
        Return objDataTable
    End Function
End Class
