' Stores scale settings per company and branch in the ScaleSettings table and reads the product
' data that scale configuration needs. Each settings row is addressed by ClassType together with
' CompID and BranchID. AddScales inserts one, UpdateScales rewrites its other columns,
' DeleteScales removes it, and SelectScaleSettings_ByID reads it back. The write methods share one
' pattern: a fresh connection per call, a ReturnValue parameter read after execution, and a catch
' that turns any failure into the value 1. SelectAll_ScaleCat lists the product subcategories
' flagged as scale items, and GetChangeScaleId reads a single Status value from SettingsProgram.
Imports POSBuissnes
Public Class ScalesData
    Public Shared Function AddScales(ClassType As Integer, ScaleName As String, ExportPath As String,
                                           RunPath As String, ConversionFactor As Double, ScaleWeight As Boolean,
                                           ScalePrice As Boolean, ScaleModel As Integer, HideFirstRow As Boolean,
                                           CompID As Integer, BranchID As Integer) As Object
        Dim ID As Integer
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' The string literal spans several source lines, so its line breaks become part of the SQL
        ' text, where SQL Server treats them as ordinary whitespace.
        objCommand.CommandText = "INSERT INTO ScaleSettings (ClassType, ScaleName, ExportPath, RunPath, ConversionFactor, 
ScaleWeight, ScalePrice, ScaleModel,HideFirstRow,CompID,BranchID) 
VALUES (@ClassType, @ScaleName, @ExportPath, @RunPath, @ConversionFactor, @ScaleWeight, @ScalePrice, @ScaleModel,
@HideFirstRow,@CompID,@BranchID)"
        objCommand.Parameters.AddWithValue("@ClassType", ClassType)
        objCommand.Parameters.AddWithValue("@ScaleName", ScaleName)
        objCommand.Parameters.AddWithValue("@ExportPath", ExportPath)
        objCommand.Parameters.AddWithValue("@RunPath", RunPath)
        objCommand.Parameters.AddWithValue("@ConversionFactor", ConversionFactor)
        objCommand.Parameters.AddWithValue("@ScaleWeight", ScaleWeight)
        objCommand.Parameters.AddWithValue("@ScalePrice", ScalePrice)
        objCommand.Parameters.AddWithValue("@ScaleModel", ScaleModel)
        objCommand.Parameters.AddWithValue("@HideFirstRow", HideFirstRow)
        objCommand.Parameters.AddWithValue("@CompID", CompID)
        objCommand.Parameters.AddWithValue("@BranchID", BranchID)
        objCommand.Parameters.AddWithValue("ReturnValue", ID)
        objCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        ' On success the function returns whatever the ReturnValue parameter holds, boxed in the
        ' Object return type. On any exception, including a failed connection or a rejected
        ' insert, it returns 1.
        Try
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            ID = objCommand.Parameters("ReturnValue").Value
            Return ID
        Catch ex As Exception
            ID = 1
            Return ID
        Finally
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' ClassType, CompID and BranchID appear only in the WHERE clause, so they select the rows and
    ''' are never changed; changing one of them takes DeleteScales followed by AddScales. Every
    ''' matching row is rewritten. If none match, nothing changes and the catch is not reached.
    ''' </summary>
    Public Shared Function UpdateScales(ClassType As Integer, ScaleName As String, ExportPath As String,
                                           RunPath As String, ConversionFactor As Double, ScaleWeight As Boolean,
                                           ScalePrice As Boolean, ScaleModel As Integer, HideFirstRow As Boolean,
                                           CompID As Integer, BranchID As Integer) As Object
        Dim ID As Integer
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = "UPDATE ScaleSettings SET ScaleName = @ScaleName, ExportPath = @ExportPath,
RunPath = @RunPath, ConversionFactor = @ConversionFactor, ScaleWeight = @ScaleWeight, ScalePrice = @ScalePrice, 
ScaleModel = @ScaleModel , HideFirstRow = @HideFirstRow 
WHERE ClassType = @ClassType and CompID = @CompID and BranchID =@BranchID "
        objCommand.Parameters.AddWithValue("@ClassType", ClassType)
        objCommand.Parameters.AddWithValue("@ScaleName", ScaleName)
        objCommand.Parameters.AddWithValue("@ExportPath", ExportPath)
        objCommand.Parameters.AddWithValue("@RunPath", RunPath)
        objCommand.Parameters.AddWithValue("@ConversionFactor", ConversionFactor)
        objCommand.Parameters.AddWithValue("@ScaleWeight", ScaleWeight)
        objCommand.Parameters.AddWithValue("@ScalePrice", ScalePrice)
        objCommand.Parameters.AddWithValue("@ScaleModel", ScaleModel)
        objCommand.Parameters.AddWithValue("@HideFirstRow", HideFirstRow)
        objCommand.Parameters.AddWithValue("@CompID", CompID)
        objCommand.Parameters.AddWithValue("@BranchID", BranchID)
        objCommand.Parameters.AddWithValue("ReturnValue", ID)
        objCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            ID = objCommand.Parameters("ReturnValue").Value
            Return ID
        Catch ex As Exception
            ID = 1
            Return ID
        Finally
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Every row matching all three keys is removed, and as in the other write methods, any
    ''' exception returns 1.
    ''' </summary>
    Public Shared Function DeleteScales(ClassType As Integer, CompID As Integer, BranchID As Integer) As Integer
        Dim ID As Integer
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = "DELETE ScaleSettings WHERE ClassType = @ClassType and CompID = @CompID and BranchID =@BranchID "
        objCommand.Parameters.AddWithValue("@ClassType", ClassType)
        ' SqlClient binds parameters by name, so placing ReturnValue between @ClassType and
        ' @CompID changes nothing about the statement.
        objCommand.Parameters.AddWithValue("ReturnValue", ID)
        objCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        objCommand.Parameters.AddWithValue("@CompID", CompID)
        objCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            objConnection.Open()
            objCommand.ExecuteNonQuery()
            ID = objCommand.Parameters("ReturnValue").Value
            Return ID
        Catch ex As Exception
            ID = 1
            Return ID
        Finally
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns every settings row for the company and branch. Like the other readers, it leaves
    ''' opening and closing the connection to Fill and lets database errors reach the caller.
    ''' </summary>
    Public Shared Function SelectAll_ScaleSettings(CompID As Integer, BranchID As Integer) As DataTable
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        objCommand.CommandText = "SELECT * FROM ScaleSettings where CompID = @CompID and BranchID =@BranchID "
        objCommand.Parameters.AddWithValue("@CompID", CompID)
        objCommand.Parameters.AddWithValue("@BranchID", BranchID)
        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataTable)
        Return objDataTable
    End Function
    Public Shared Function SelectScaleSettings_ByID(ClassType As Integer, CompID As Integer,
                                                    BranchID As Integer) As DataTable
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' Returns every row matching the three keys, and an empty table when no settings exist for
        ' that class type, so a caller reading Rows(0) needs to check Rows.Count first.
        objCommand.CommandText = "SELECT * FROM ScaleSettings WHERE ClassType = @ClassType and CompID = @CompID and BranchID =@BranchID "
        objCommand.Parameters.AddWithValue("@CompID", CompID)
        objCommand.Parameters.AddWithValue("@BranchID", BranchID)
        objCommand.Parameters.AddWithValue("@ClassType", ClassType)
        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataTable)
        Return objDataTable
    End Function

    Public Shared Function SelectAll_ScaleCat(CompID As Integer, BranchID As Integer) As DataTable
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' The WHERE clause fixes IsScale at 1, so DISTINCT and GROUP BY both collapse the result
        ' to one row per P_SubCat_No, sorted ascending. For example, three scale products in
        ' subcategory 5 and one in subcategory 7 give two rows, for 5 and 7.
        objCommand.CommandText = "SELECT DISTINCT P_SubCat_No, IsScale FROM Products 
WHERE(IsScale = 1) and CompID = @CompID and BranchID =@BranchID  group by P_SubCat_No, IsScale Order by P_SubCat_No "
        objCommand.Parameters.AddWithValue("@CompID", CompID)
        objCommand.Parameters.AddWithValue("@BranchID", BranchID)
        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataTable)
        Return objDataTable
    End Function
    Public Shared Function GetChangeScaleId(CompID As Integer, BranchID As Integer) As Integer
        Dim objConnection As New SqlClient.SqlConnection(ConStr)
        Dim objCommand As New SqlClient.SqlCommand
        Dim objDataTable As New DataTable
        Dim objDataAdapter As New SqlClient.SqlDataAdapter

        objCommand.Connection = objConnection
        objCommand.CommandType = CommandType.Text
        ' The row is picked by a fixed ID together with the company and branch.
        objCommand.CommandText = "SELECT Status FROM SettingsProgram  where ID = 223 and CompID = @CompID and BranchID =@BranchID "
        objCommand.Parameters.AddWithValue("@CompID", CompID)
        objCommand.Parameters.AddWithValue("@BranchID", BranchID)
        objDataAdapter.SelectCommand = objCommand
        objDataAdapter.Fill(objDataTable)
        ' Fill has already opened and closed the connection, so the Finally block finds it closed.
        ' If no row matches, Rows(0) throws, the exception is discarded and the function falls
        ' through to return 0, the Integer default. A Status of DBNull fails the conversion to
        ' Integer and takes the same path.
        Try
            Return objDataTable.Rows(0)("Status")
        Catch ex As Exception

        Finally
            If objConnection.State = ConnectionState.Open Then
                objConnection.Close()
            End If
        End Try
    End Function
End Class
