Imports System.Data.SqlClient

''' <summary>
''' Reads and writes the integration settings (table Integration) and the request log (table
''' IntegrationLog) of the MassIntegrationDb database. Every call opens its own connection.
''' </summary>
Public Class IntegrationDAL

    ''' <summary>
    ''' The active integrations of a sales point; the optional filters are left out when Nothing.
    ''' </summary>
    Public Shared Function GetActiveIntegration(connectionStr As String, posId As String, type As Object, title As Object, requestType As Object) As DataTable
        Return Fill(connectionStr, "SELECT Id, Title, baseUrl, settings, links, Type, Request_Type, IsActive FROM Integration WHERE PosId = @PosId AND IsActive = 1 AND (@Type IS NULL OR Type = @Type) AND (@Title IS NULL OR Title = @Title) AND (@Request_Type IS NULL OR Request_Type = @Request_Type) ORDER BY Id",
                    New SqlParameter("@PosId", posId), New SqlParameter("@Type", If(type, DBNull.Value)),
                    New SqlParameter("@Title", If(title, DBNull.Value)), New SqlParameter("@Request_Type", If(requestType, DBNull.Value)))
    End Function

    ''' <summary>
    ''' The integrations of a sales point, or the one with the given id.
    ''' </summary>
    Public Shared Function GetIntegration(connectionStr As String, posId As Object, Optional id As Integer = 0) As DataTable
        Return Fill(connectionStr, "SELECT Id, Title, baseUrl, settings, links, Type, Request_Type, IsActive FROM Integration WHERE PosId = @PosId AND (@Id = 0 OR Id = @Id) ORDER BY Id",
                    New SqlParameter("@PosId", If(posId, DBNull.Value)), New SqlParameter("@Id", id))
    End Function

    ''' <summary>
    ''' Adds an integration to a sales point; returns 1 when a row was written.
    ''' </summary>
    Public Shared Function CreateNew(connectionStr As String, integration As DALDTO, posId As Object) As Integer
        Return Execute(connectionStr, "INSERT INTO Integration (PosId, Title, baseUrl, settings, links, Type, Request_Type, IsActive) VALUES (@PosId, @Title, @baseUrl, @settings, @links, @Type, @Request_Type, @IsActive)", integration, posId)
    End Function

    ''' <summary>
    ''' Writes the integration with integration.Id of a sales point; returns 1 when a row was written.
    ''' </summary>
    Public Shared Function Update(connectionStr As String, integration As DALDTO, posId As Object) As Integer
        Return Execute(connectionStr, "UPDATE Integration SET Title = @Title, baseUrl = @baseUrl, settings = @settings, links = @links, Type = @Type, Request_Type = @Request_Type, IsActive = @IsActive WHERE Id = @Id AND PosId = @PosId", integration, posId)
    End Function

    Public Shared Sub LogRequests(connectionStr As String, log As LogDTO)
        Using con As New SqlConnection(connectionStr)
            Using cmd As New SqlCommand("INSERT INTO IntegrationLog (IntegrationTitle, Request, Response, Status, ExecutionTime, ExecutionDuration) VALUES (@IntegrationTitle, @Request, @Response, @Status, @ExecutionTime, @ExecutionDuration)", con)
                cmd.Parameters.AddWithValue("@IntegrationTitle", If(CObj(log.IntegrationTitle), DBNull.Value))
                cmd.Parameters.AddWithValue("@Request", If(CObj(log.Request), DBNull.Value))
                cmd.Parameters.AddWithValue("@Response", If(CObj(log.Response), DBNull.Value))
                cmd.Parameters.AddWithValue("@Status", log.Status)
                cmd.Parameters.AddWithValue("@ExecutionTime", If(log.ExecutionTime = Date.MinValue, CObj(DBNull.Value), log.ExecutionTime))
                cmd.Parameters.AddWithValue("@ExecutionDuration", log.ExecutionDuration)
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The id of the newest request log entry, or 0 when there is none.
    ''' </summary>
    Public Shared Function GetLastID(connectionStr As String) As Integer
        Using con As New SqlConnection(connectionStr)
            Using cmd As New SqlCommand("SELECT ISNULL(MAX(Id), 0) FROM IntegrationLog", con)
                con.Open()
                Return CInt(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    Private Shared Function Fill(connectionStr As String, sql As String, ParamArray parameters As SqlParameter()) As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(sql, connectionStr)
            da.SelectCommand.Parameters.AddRange(parameters)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Shared Function Execute(connectionStr As String, sql As String, integration As DALDTO, posId As Object) As Integer
        Using con As New SqlConnection(connectionStr)
            Using cmd As New SqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@Id", integration.Id)
                cmd.Parameters.AddWithValue("@PosId", If(posId, DBNull.Value))
                cmd.Parameters.AddWithValue("@Title", integration.Title)
                cmd.Parameters.AddWithValue("@baseUrl", integration.BaseURL)
                cmd.Parameters.AddWithValue("@settings", integration.Settings)
                cmd.Parameters.AddWithValue("@links", integration.Links)
                cmd.Parameters.AddWithValue("@Type", CInt(integration.Type))
                cmd.Parameters.AddWithValue("@Request_Type", CInt(integration.RequestType))
                cmd.Parameters.AddWithValue("@IsActive", integration.IsActive)
                con.Open()
                Return If(cmd.ExecuteNonQuery() > 0, 1, 0)
            End Using
        End Using
    End Function

End Class
