''' <summary>
''' Stores and reads rows of the SalesCards table through shared methods. Each method opens its own
''' SQL Server connection from ConStr, runs one parameterized statement and then closes the
''' connection. Save, update and delete report success as 1 and failure as 0 instead of throwing.
''' The two read methods return a DataSet filled by a data adapter. GetLastSrl_Card proposes the
''' next CardId, which a caller can pass to SaveCard, because the insert supplies CardId explicitly.
''' </summary>
Public Class SalesCardData
    Public Shared Function SaveCard(ByVal CardId As String, ByVal CardName As String, ByVal CardAccount As String, ByVal CardRate As String) As Integer
        Dim db As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = db
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "INSERT INTO SalesCards (CardId, CardName, CardAccount, CardRate) VALUES (@CardId, @CardName, @CardAccount, @CardRate)"

        cmd.Parameters.AddWithValue("@CardId", CardId)
        cmd.Parameters.AddWithValue("@CardName", CardName)
        ' An empty account or rate is stored as NULL. Any other text is sent as a string
        ' parameter, so converting it to the column's type is left to the database.
        If CardAccount <> "" Then cmd.Parameters.AddWithValue("@CardAccount", CardAccount) Else cmd.Parameters.AddWithValue("@CardAccount", DBNull.Value)
        If CardRate <> "" Then cmd.Parameters.AddWithValue("@CardRate", CardRate) Else cmd.Parameters.AddWithValue("@CardRate", DBNull.Value)


        ' Any exception is caught and discarded, so the caller only learns 1 for success or 0 for
        ' failure.
        Try
            db.Open()
            cmd.ExecuteNonQuery()
            SaveCard = 1
        Catch ex As Exception
            SaveCard = 0
        Finally
            ' The state check skips Close when Open itself failed.
            If db.State = ConnectionState.Open Then db.Close()
        End Try
    End Function

    Public Shared Function UpdateCard(ByVal CardId As String, ByVal CardName As String, ByVal CardAccount As String, ByVal CardRate As String) As Integer
        Dim db As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = db
        cmd.CommandType = CommandType.Text
        ' The affected row count is not checked, so an unknown CardId changes nothing and still
        ' returns 1.
        cmd.CommandText = "UPDATE SalesCards SET CardName = @CardName, CardAccount = @CardAccount, CardRate = @CardRate WHERE (CardId = @CardId)"

        cmd.Parameters.AddWithValue("@CardId", CardId)
        cmd.Parameters.AddWithValue("@CardName", CardName)
        If CardAccount <> "" Then cmd.Parameters.AddWithValue("@CardAccount", CardAccount) Else cmd.Parameters.AddWithValue("@CardAccount", DBNull.Value)
        If CardRate <> "" Then cmd.Parameters.AddWithValue("@CardRate", CardRate) Else cmd.Parameters.AddWithValue("@CardRate", DBNull.Value)

        Try
            db.Open()
            cmd.ExecuteNonQuery()
            UpdateCard = 1
        Catch ex As Exception
            UpdateCard = 0
        Finally
            If db.State = ConnectionState.Open Then db.Close()
        End Try
    End Function

    Public Shared Function DeleteCard(ByVal CardId As Integer)
        Dim db As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = db
        cmd.CommandType = CommandType.Text
        ' A CardId that matches no row still returns 1, because only exceptions produce 0.
        cmd.CommandText = "DELETE SalesCards WHERE (CardId = @CardId)"
        cmd.Parameters.AddWithValue("@CardId", CardId)


        Try
            db.Open()
            cmd.ExecuteNonQuery()
            DeleteCard = 1
        Catch ex As Exception
            DeleteCard = 0
        Finally
            If db.State = ConnectionState.Open Then db.Close()
        End Try
    End Function

    Public Shared Function GetAll_Card() As DataSet
        Dim db As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim adp As New SqlClient.SqlDataAdapter

        cmd.Connection = db
        cmd.CommandType = CommandType.Text

        cmd.CommandText = "SELECT * FROM SalesCards "

        adp.SelectCommand = cmd
        ' Fill opens and closes the still-closed connection itself, and the rows land in the
        ' dataset's first table.
        adp.Fill(ds)
        Return ds
    End Function
    Public Shared Function SelectCard(ByVal CardId As Integer) As DataSet
        Dim db As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim adp As New SqlClient.SqlDataAdapter

        cmd.Connection = db
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM SalesCards WHERE (CardId = @CardId)"

        cmd.Parameters.AddWithValue("@CardId", CardId)

        adp.SelectCommand = cmd
        ' An id with no matching row yields an empty table rather than an error.
        adp.Fill(ds)

        Return ds

    End Function

    Public Shared Function GetLastSrl_Card() As Integer
        Dim db As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = db
        cmd.CommandType = CommandType.Text
        ' The next id is one past the largest existing id: an empty table gives 0 + 1 = 1, and a
        ' maximum of 7 gives 8.
        cmd.CommandText = "SELECT ISNULL(MAX(CardId),0) + 1 FROM SalesCards"

        Try
            db.Open()
            ' If the query fails, the exception is swallowed and the function returns its default
            ' Integer value of 0. A real result is never below 1, so 0 is distinguishable.
            Return Convert.ToInt32(cmd.ExecuteScalar())
        Catch ex As Exception

        Finally
            If db.State = ConnectionState.Open Then db.Close()
        End Try

    End Function



End Class
