Imports System.Data.SqlClient


''' <summary>
''' Read-only access to tax types.
''' </summary>
Public Class TaxTypesData

    ''' <summary>
    ''' Returns the result of SP_SelectAll_TaxTypes, called with no parameters, as a DataSet.
    ''' Fill opens and closes the connection on its own.
    ''' </summary>
    Public Shared Function SelectAll_TaxInformations() As DataSet

        Dim ConnectionString As String = ConStr
        ' Connect to the database
        Dim Myconnection As New SqlConnection(ConnectionString)
        ' The command to execute
        Dim Command As New SqlCommand
        Dim NewDataSet As New DataSet
        ' The data adapter use to execute the command
        Dim Adapter As New SqlDataAdapter


        ' Connect SqlCommand obj to SqlConnection Obj       
        Command.Connection = Myconnection
        ' Setting the command type as stored procedure
        Command.CommandType = CommandType.StoredProcedure
        ' Specify the name pf the stored procedure
        Command.CommandText = "SP_SelectAll_TaxTypes"

        ' Connect the SqlAdapter obj to SqlCommand obj
        Adapter.SelectCommand = Command

        ' The try...Catch block to handle errors
        Try
            ' Fill the DataSet object with Msessages table produced bt the SQL Command
            Adapter.Fill(NewDataSet)

            Return NewDataSet


        Catch ex As Exception
            Throw
        End Try

    End Function


End Class
