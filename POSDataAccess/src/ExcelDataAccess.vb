' Copies the first worksheet of an Excel file into a SQL Server table named TempTable, then
' returns small previews of stored tables. ExcelToSqlData reads Sheet1 once to learn its column
' types. It drops and recreates TempTable with matching columns, then reads the sheet again and
' bulk-copies the rows in. GetDataTempTable and GetDataTabels return the first five rows of
' TempTable or of a named table. QuoteName brackets every identifier placed into the built SQL.
Imports POSBuissnes
Imports System.Data.SqlClient
Imports sqlH
Public Class ExcelDataAccess
    ''' <summary>
    ''' Returns 1 on success and 0 on any exception, with no declared return type. A failure after
    ''' the CREATE leaves TempTable in place.
    ''' </summary>
    Public Shared Function ExcelToSqlData(ByVal FilesName As String)
        Dim excel97_2007Mime As String = "application/vnd.ms-excel"
        Dim excel2007Mime As String = "application/vnd.openxmlformats-officedocument.spreadsheetml.sheet"
        Dim OLED As String
        OLED = String.Format("Provider=Microsoft.Ace.OLEDB.12.0;Data Source={0};Extended Properties=Excel 8.0", FilesName)
        Dim myExcelData As OleDb.OleDbDataReader
        Dim tableName As String
        Dim sqlcreatTemp As String
        Dim typeC As String
        Dim numberColumn As Integer
        Dim sqlStr As New SqlCommand
        Dim cn = New SqlConnection(ConStr)
        Try

            Using connection As OleDb.OleDbConnection = New OleDb.OleDbConnection(OLED)
                ' This first read only supplies column names and types; Fill opens and closes the
                ' connection by itself.
                Dim Command As New OleDb.OleDbDataAdapter("Select * FROM [Sheet1$]", connection)
                Dim MyDataSet As New DataSet

                Command.Fill(MyDataSet)

                Dim sqlConStr As String = ConStr
                cn.Open()
                sqlcreatTemp = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[TempTable]') AND type in (N'U')) DROP TABLE [dbo].[TempTable]"
                ' The IF governs only the DROP, so this BEGIN…END block and its CREATE always run.
                sqlcreatTemp += "BEGIN "
                sqlcreatTemp += "CREATE TABLE [dbo].[TempTable] ("

                ' Double maps to Float, String to Nvarchar(50) and Boolean to Bit. Any other type
                ' uses its .NET type name as the SQL type.
                For i = 0 To MyDataSet.Tables(0).Columns.Count - 1
                    If (MyDataSet.Tables(0).Columns(i).DataType.Name = "Double") Then
                        typeC = "Float"
                    ElseIf MyDataSet.Tables(0).Columns(i).DataType.Name = "String" Then
                        typeC = "Nvarchar"
                    ElseIf MyDataSet.Tables(0).Columns(i).DataType.Name = "Boolean" Then
                        typeC = "Bit"
                    Else
                        typeC = MyDataSet.Tables(0).Columns(i).DataType.Name
                    End If
                    If MyDataSet.Tables(0).Columns(i).DataType.Name = "String" Then

                        ' Only string columns get a length, so text cells longer than 50
                        ' characters don't fit the column.
                        sqlcreatTemp += QuoteName(MyDataSet.Tables(0).Columns(i).ColumnName.ToString) + " [" + typeC + "](50)"
                    Else
                        sqlcreatTemp += QuoteName(MyDataSet.Tables(0).Columns(i).ColumnName.ToString) + " [" + typeC + "]"
                    End If

                    ' Adds a comma between columns but none after the last, e.g. "[A] [Float],[B]
                    ' [Nvarchar](50),[C] [Bit]".
                    If i <> MyDataSet.Tables(0).Columns.Count - 1 Then
                        sqlcreatTemp += ","
                    End If
                Next

                sqlcreatTemp += ")"
                sqlcreatTemp += " END"

                sqlStr.Connection = cn
                sqlStr.CommandText = sqlcreatTemp
                sqlStr.ExecuteNonQuery()

                ' A second read with a data reader feeds SqlBulkCopy. The connection is opened
                ' explicitly here because Fill closed it.
                Dim sd As New OleDb.OleDbCommand("Select * FROM [Sheet1$]", connection)
                connection.Open()
                myExcelData = sd.ExecuteReader
                ' Uses its own connection built from the string. The table was created from the
                ' same sheet in the same column order, so the columns line up.
                Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(sqlConStr)

                    tableName = "TempTable"
                    bulkCopy.DestinationTableName = tableName
                    bulkCopy.WriteToServer(myExcelData)
                End Using
            End Using

            numberColumn = 1
            Return numberColumn

        Catch ex As Exception
            numberColumn = 0
            Return numberColumn
        Finally
            cn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reads the first five rows of the table ExcelToSqlData creates; Fill opens and closes the
    ''' connection.
    ''' </summary>
    Public Shared Function GetDataTempTable() As DataSet

        Dim ds As New DataSet
        Dim cnn As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = cnn
            .CommandText = "Select Top(5) * From TempTable"
        End With
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(ds)
        Return ds

    End Function
    Public Shared Function GetDataTabels(ByVal TableName As String) As DataSet

        Dim ds As New DataSet
        Dim cnn As New SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim safeTableName As String = ""
        If TableName IsNot Nothing Then
            ' Each dot-separated part is stripped of brackets and requoted, so "dbo.[Sales]"
            ' becomes "[dbo].[Sales]". Nothing leaves the name empty.
            safeTableName = String.Join(".", TableName.Split("."c).Select(Function(p) QuoteName(p.Trim("["c, "]"c))))
        End If
        With cmd
            .Connection = cnn
            .CommandText = "Select Top(5) * From " + safeTableName
        End With
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(ds)
        Return ds

    End Function
    ''' <summary>
    ''' Nothing becomes an empty name; each "]" is doubled, so a]b gives [a]]b].
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        If name Is Nothing Then name = ""
        Return "[" + name.Replace("]", "]]") + "]"
    End Function
End Class
