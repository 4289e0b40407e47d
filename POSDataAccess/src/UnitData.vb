' Wraps the Units table behind shared functions that each build their own connection from ConStr,
' run one stored procedure or inline SQL command, and return a status code, an ID or a filled
' DataTable. The write paths read the procedure's return code through a ReturnValue parameter,
' while the read paths let SqlDataAdapter.Fill open and close the connection itself.
' AddUnitFromExcel does a find-or-insert by description in a single batch. No state is kept
' between calls, so the functions can be called in any order, but their error handling differs:
' some turn any exception into a fixed code, others rethrow it.
Imports System.Data
Imports System.Data.SqlClient
Public Class UnitData

    ''' <summary>
    ''' Returns the stored procedure's integer return code boxed as Object. Any exception, including
    ''' a failed Open, is swallowed and reported as 1, so a caller cannot tell that apart from a
    ''' procedure that itself returns 1.
    ''' </summary>
    Public Shared Function AddUnit(ByVal UnitID As Integer, ByVal UnitADesc As String, ByVal UnitEDesc As String) As Object
        Dim i As Integer
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = oCon
        oCmd.CommandType = CommandType.StoredProcedure
        oCmd.CommandText = "SP_AddNew_Unit"
        oCmd.Parameters.AddWithValue("@UnitID", UnitID)
        oCmd.Parameters.AddWithValue("@UnitADesc", UnitADesc)
        oCmd.Parameters.AddWithValue("@UnitEDesc", UnitEDesc)
        ' The initial value of i (0) is only a placeholder, because with ReturnValue direction the
        ' parameter is overwritten by the procedure's return code.
        oCmd.Parameters.AddWithValue("ReturnValue", i)
        oCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            oCon.Open()
            oCmd.ExecuteNonQuery()
            ' The return value is filled in only once ExecuteNonQuery has completed, so it must be
            ' read after the call.
            i = oCmd.Parameters("ReturnValue").Value
            Return i
        Catch ex As Exception
            i = 1
            Return i
        Finally
            ' Closes only when Open succeeded. If Open threw, the state is still Closed and
            ' nothing is done.
            If oCon.State = ConnectionState.Open Then oCon.Close()
        End Try

    End Function




    ''' <summary>
    ''' No return type is declared, so this returns Object and its value is always Nothing. Errors
    ''' are passed on to the caller.
    ''' </summary>
    Public Shared Function UpdateUnit(ByVal UnitID As Integer, ByVal UnitADesc As String, ByVal UnitEDesc As String)
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = oCon
        oCmd.CommandType = CommandType.StoredProcedure
        oCmd.CommandText = "SP_Update_Unit"
        oCmd.Parameters.AddWithValue("@UnitID", UnitID)
        oCmd.Parameters.AddWithValue("@UnitADesc", UnitADesc)
        oCmd.Parameters.AddWithValue("@UnitEDesc", UnitEDesc)
        Try
            oCon.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If oCon.State = ConnectionState.Open Then oCon.Close()
        End Try
    End Function


    ''' <summary>
    ''' Unlike the other writers, this opens the connection before the command is built and catches
    ''' only SqlException. That exception and any other reach the caller, so a value is returned
    ''' only after the procedure has run.
    ''' </summary>
    Public Shared Function DeleteUnit(ByVal UnitID As Integer) As Integer
        Dim returnValue As Integer = 0
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Try
            con.Open()
            cmd = New SqlCommand("SP_Delete_Unit", con)
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.Add("@UnitID", SqlDbType.Int)
            cmd.Parameters("@UnitID").Value = UnitID

            cmd.Parameters.Add("@return_value", SqlDbType.Int)
            cmd.Parameters("@return_value").Direction = ParameterDirection.ReturnValue

            ' EndExecuteNonQuery waits on the handle from BeginExecuteNonQuery, so this line
            ' blocks just like ExecuteNonQuery would.
            cmd.EndExecuteNonQuery(cmd.BeginExecuteNonQuery())

            returnValue = Convert.ToInt32(cmd.Parameters("@return_value").Value)

        Catch ex As SqlException

            Throw ex
        Finally
            cmd.Dispose()
            ' The ConnectionState value is converted to Boolean. Closed is 0 and so False, and any
            ' other state is non-zero and leads to Close.
            If (con.State) Then
                con.Close()
            End If
            con.Dispose()
        End Try

        Return returnValue
    End Function

    ''' <summary>
    ''' Fill opens the connection when it is closed and closes it again afterwards, which is why no
    ''' explicit Open or Close appears here. Exceptions reach the caller.
    ''' </summary>
    Public Shared Function SelectAll_UnitInformations() As DataTable
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter

        oCmd.Connection = oCon
        oCmd.CommandType = CommandType.StoredProcedure
        oCmd.CommandText = "SP_SelectAll_UnitInformations"
        da.SelectCommand = oCmd
        da.Fill(dt)
        Return dt

    End Function

    Public Shared Function SelectUnitInformations_ByID(ByVal UnitID As Integer) As DataTable
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        oCmd.Connection = oCon
        oCmd.CommandType = CommandType.StoredProcedure
        oCmd.CommandText = "SP_Select_UnitInformations_ByID"
        oCmd.Parameters.AddWithValue("@UnitID", UnitID)
        da.SelectCommand = oCmd
        da.Fill(dt)
        Return dt


    End Function

    ''' <summary>
    ''' Uses an inline text command, since CommandType is left at its Text default, and returns
    ''' every unit except the given one. With IDs 1, 2 and 3 in Units and UnitID = 2, the table
    ''' holds rows 1 and 3.
    ''' </summary>
    Public Shared Function SelectUnitInformations_ID(UnitID As Integer) As DataTable
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        oCmd.Connection = oCon
        oCmd.CommandText = " SELECT     Unit_ID, Unit_ADesc, Unit_EDesc FROM         Units WHERE     (Unit_ID <> @Unit_ID) "
        oCmd.Parameters.AddWithValue("@Unit_ID", UnitID)
        da.SelectCommand = oCmd
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Uses the same columns but filters by equality, so it returns the matching unit's row, or an
    ''' empty table when no row has that ID.
    ''' </summary>
    Public Shared Function SelectUnitInformations_IDUnit(ByVal UnitID As Integer) As DataTable
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        oCmd.Connection = oCon
        oCmd.CommandText = " SELECT     Unit_ID, Unit_ADesc, Unit_EDesc FROM         Units WHERE     (Unit_ID = @Unit_ID) "
        oCmd.Parameters.AddWithValue("@Unit_ID", UnitID)
        da.SelectCommand = oCmd
        da.Fill(dt)
        Return dt
    End Function

    Public Shared Function SelectLastSrl_Unit() As Integer
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        Dim Unit As Integer
        Dim Last_Srl As Integer
        oCmd.Connection = oCon
        oCmd.CommandType = CommandType.StoredProcedure
        oCmd.CommandText = "SP_GetLastSrl_Unit"
        ' Unit is still 0 here and serves only as the initial value of the output parameter.
        oCmd.Parameters.AddWithValue("@UnitID", Unit)
        oCmd.Parameters("@UnitID").Direction = ParameterDirection.Output
        ' If an exception occurs, it is passed on to the caller.
        Try
            oCon.Open()
            oCmd.ExecuteScalar()
            Last_Srl = oCmd.Parameters("@UnitID").Value
            Return Last_Srl
        Catch ex As Exception
            Throw
        Finally
            If oCon.State = ConnectionState.Open Then oCon.Close()
        End Try
    End Function

    ' Check Unit Child
    Public Shared Function CheckUnitChild(ByVal UnitID As Integer) As Integer
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        Dim i As Integer
        oCmd.Connection = oCon
        oCmd.CommandType = CommandType.StoredProcedure
        oCmd.CommandText = "SP_CheckUnitChild"
        oCmd.Parameters.AddWithValue("@UnitID", UnitID)

        ' As in AddUnit, the return code is read after execution. Any exception yields 1, which
        ' the caller sees the same as a return code of 1.
        oCmd.Parameters.AddWithValue("ReturnValue", i)
        oCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            oCon.Open()
            oCmd.ExecuteNonQuery()
            i = oCmd.Parameters("ReturnValue").Value
            Return i
        Catch ex As Exception
            i = 1
            Return i
        Finally
            If oCon.State = ConnectionState.Open Then oCon.Close()
        End Try

    End Function

    Public Shared Function AddUnitFromExcel(ByVal UnitADesc As String) As Integer
        Dim i As Integer
        Dim oCon As New SqlClient.SqlConnection(ConStr)
        Dim oCmd As New SqlClient.SqlCommand
        oCmd.Connection = oCon
        oCmd.CommandType = CommandType.Text
        ' The batch returns the ID of the unit whose Unit_ADesc equals the given text, inserting
        ' one first when none exists. The new ID is MAX(Unit_ID) + 1, so with IDs 1 and 4 the new
        ' unit gets 5, and an empty table gives ISNULL(NULL, 0) + 1 = 1. Both description columns
        ' receive the same text, and the final SELECT makes @Unit_ID the scalar that ExecuteScalar
        ' returns.
        oCmd.CommandText = "
        DECLARE @Unit_ID INT;

        IF EXISTS (SELECT 1 FROM Units WHERE Unit_ADesc = @UnitADesc)
        BEGIN
            SELECT @Unit_ID = Unit_ID FROM Units WHERE Unit_ADesc = @UnitADesc;
        END
        ELSE
        BEGIN
            INSERT INTO Units (Unit_ID, Unit_ADesc, Unit_EDesc)
            VALUES ((SELECT ISNULL(MAX(Unit_ID), 0) + 1 FROM Units), @UnitADesc, @UnitADesc);
            
         SELECT @Unit_ID = Unit_ID FROM Units WHERE Unit_ADesc = @UnitADesc;
        END

        SELECT @Unit_ID;
    "

        oCmd.Parameters.AddWithValue("@UnitADesc", UnitADesc)
        ' This ReturnValue parameter is never read, because the result comes from ExecuteScalar
        ' instead.
        oCmd.Parameters.AddWithValue("ReturnValue", i)
        oCmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            oCon.Open()
            i = oCmd.ExecuteScalar() ' استخدام ExecuteScalar لإرجاع القيمة
            Return i
        Catch ex As Exception
            i = -1 ' أو قيمة تعني حدوث خطأ
            Return i
        Finally
            If oCon.State = ConnectionState.Open Then oCon.Close()
        End Try
    End Function

End Class
