' Stand-in for the SqlHelper class of the outside library sqlH (a data-access helper over
' System.Data.SqlClient), which is not in the first commit. Only the members that
' POSDataAccess calls, in the shapes it calls them; each runs its command on the server.
Imports System.Data.SqlClient

Public NotInheritable Class SqlHelper

    Private Sub New()
    End Sub

    Public Shared Function ExecuteDataset(ByVal connectionString As String, ByVal commandType As CommandType, ByVal commandText As String) As DataSet
        Using cn As New SqlConnection(connectionString), cmd As New SqlCommand(commandText, cn)
            cmd.CommandType = commandType
            Return Fill(cmd)
        End Using
    End Function

    ''' <summary>Runs the stored procedure spName with parameterValues as its arguments in order.</summary>
    Public Shared Function ExecuteDataset(ByVal connectionString As String, ByVal spName As String, ByVal ParamArray parameterValues() As Object) As DataSet
        Using cn As New SqlConnection(connectionString), cmd As SqlCommand = ProcedureCall(cn, spName, parameterValues)
            Return Fill(cmd)
        End Using
    End Function

    ''' <summary>Runs the stored procedure spName with parameterValues as its arguments in order; returns the rows affected.</summary>
    Public Shared Function ExecuteNonQuery(ByVal connectionString As String, ByVal spName As String, ByVal ParamArray parameterValues() As Object) As Integer
        Using cn As New SqlConnection(connectionString), cmd As SqlCommand = ProcedureCall(cn, spName, parameterValues)
            cn.Open()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Shared Function ExecuteScalar(ByVal connectionString As String, ByVal commandType As CommandType, ByVal commandText As String) As Object
        Using cn As New SqlConnection(connectionString), cmd As New SqlCommand(commandText, cn)
            cmd.CommandType = commandType
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Fill(ByVal cmd As SqlCommand) As DataSet
        Dim ds As New DataSet
        Using da As New SqlDataAdapter(cmd)
            da.Fill(ds)
        End Using
        Return ds
    End Function

    ' The values go to the procedure by position (EXEC name @p0, @p1, ...), so no parameter
    ' names have to be looked up on the server.
    Private Shared Function ProcedureCall(ByVal cn As SqlConnection, ByVal spName As String, ByVal parameterValues() As Object) As SqlCommand
        Dim cmd As New SqlCommand With {.Connection = cn}
        Dim names As New List(Of String)
        If parameterValues IsNot Nothing Then
            For i As Integer = 0 To parameterValues.Length - 1
                names.Add("@p" & i)
                cmd.Parameters.AddWithValue("@p" & i, If(parameterValues(i), DBNull.Value))
            Next
        End If
        cmd.CommandText = "EXEC " & spName & If(names.Count > 0, " " & String.Join(", ", names), "")
        Return cmd
    End Function
End Class
