' Shared data-access routines for a point-information table, plus two public-IP lookups. Add,
' update and delete each run a stored procedure on a new SqlConnection built from ConStr(False),
' opening it just around ExecuteNonQuery and closing it in Finally. GetPosNo reads the table with
' a plain query and returns the first row's Point_ID. The IP helpers call public web services and
' return the address as text. No state is shared between calls, since every method builds its own
' connection or client.
Imports System.Data.SqlClient
Imports System.Net.Http
Public Class PointInformationsData
    Public Shared Function AddPointInformations(PointAName As String, PointEName As String, PointStatus As Integer)
        Dim i As Integer
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_AddNew_PointInformation"
        cmd.Parameters.AddWithValue("@PointAName", PointAName)
        cmd.Parameters.AddWithValue("@PointEName", PointEName)
        cmd.Parameters.AddWithValue("@PointStatus", PointStatus)
        cmd.Parameters.AddWithValue("ReturnValue", i)
        ' With ReturnValue direction, the value of i (still 0) is ignored; after execution this
        ' parameter holds the procedure's RETURN value.
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            i = cmd.Parameters("ReturnValue").Value
            AddPointInformations = i
            Exit Function
        Catch ex As Exception
            ' Rethrowing keeps the original stack trace, and Finally still closes the connection.
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        con.Dispose()
        cmd.Dispose()
    End Function
    ''' <summary>
    ''' Nothing is returned explicitly, so callers only learn of failure through the rethrown
    ''' exception.
    ''' </summary>
    Public Shared Function UpdatePointInformations(PointID As Integer, PointAName As String, PointEName As String, PointStatus As Integer)
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Update_PointInformation"
        cmd.Parameters.AddWithValue("@PointID", PointID)
        cmd.Parameters.AddWithValue("@PointAName", PointAName)
        cmd.Parameters.AddWithValue("@PointEName", PointEName)
        cmd.Parameters.AddWithValue("@PointStatus", PointStatus)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        con.Dispose()
        cmd.Dispose()
    End Function
    Public Shared Function DeletePointInformations(PointID As Integer)
        Dim con As New SqlClient.SqlConnection(ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Delete_PointInformation"
        cmd.Parameters.AddWithValue("@PointID", PointID)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
        con.Dispose()
        cmd.Dispose()
    End Function
    Public Shared Function GetPosNo()
        Dim con As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim Active As Boolean = False
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandText = "SELECT     * FROM Points_Informations"
        da.SelectCommand = cmd
        ' Fill opens and closes the closed connection itself, so no explicit Open is needed.
        da.Fill(dt)
        ' An empty table makes Rows(0) throw; a null Point_ID becomes an empty string through
        ' ToString.
        Return dt.Rows(0)("Point_ID").ToString
    End Function
    Public Shared Function GetPublicIPAddress() As String
        Using client As New HttpClient()
            Try
                ' Result blocks the calling thread until the request completes.
                Dim response = client.GetAsync("https://httpbin.org/ip").Result
                If response.IsSuccessStatusCode Then
                    Dim result = response.Content.ReadAsStringAsync().Result
                    Dim startIndex = result.IndexOf(":") + 3
                    Dim endIndex = result.IndexOf("}") - 3
                    Return result.Substring(startIndex, endIndex - startIndex + 1)
                Else
                    ' Failures come back as text rather than exceptions, so callers must tell them
                    ' apart from an address.
                    Return "Error retrieving public IP address"
                End If
            Catch ex As Exception
                Return "Error: " & ex.Message
            End Try
        End Using
    End Function

    Public Shared Function Get_PublicIPAddress() As String
        Try
            ' Get the public IP address using ipify API
            Using client As New Net.WebClient()
                Return client.DownloadString("https://api.ipify.org")
            End Using
        Catch ex As Exception
            ' After a failure the function returns Nothing, since no value is assigned.
            Debug.Print(ex.Message)
        End Try
    End Function

End Class
