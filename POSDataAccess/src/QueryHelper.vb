Imports System.Data.SqlClient

''' <summary>
''' Parameterised queries for the data classes written later (Hold_Table_DataAcces, SecurityData,
''' the customer tree and the other members that POSBuissnes calls): p holds name, value pairs, and
''' Nothing goes to the database as NULL.
''' </summary>
Friend Module QueryHelper

    Private Function NewCommand(ByVal con As SqlConnection, ByVal Sql As String, ByVal p() As Object) As SqlCommand
        Dim cmd As New SqlCommand(Sql, con)
        For i As Integer = 0 To p.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(p(i)), If(p(i + 1), DBNull.Value))
        Next
        Return cmd
    End Function

    Friend Function Fill(ByVal Sql As String, ByVal ParamArray p() As Object) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(SharedModule.ConStr), cmd As SqlCommand = NewCommand(con, Sql, p), da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>The first cell, or DBNull when there is no row.</summary>
    Friend Function Scalar(ByVal Sql As String, ByVal ParamArray p() As Object) As Object
        Dim dt As DataTable = Fill(Sql, p)
        If dt.Rows.Count = 0 Then Return DBNull.Value
        Return dt.Rows(0)(0)
    End Function

    ''' <summary>The rows changed, or -1 when the command fails.</summary>
    Friend Function ExecCount(ByVal Sql As String, ByVal ParamArray p() As Object) As Integer
        Try
            Using con As New SqlConnection(SharedModule.ConStr), cmd As SqlCommand = NewCommand(con, Sql, p)
                con.Open()
                Return cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return -1
        End Try
    End Function
End Module
