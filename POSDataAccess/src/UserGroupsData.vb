' Runs the user-group stored procedures, building a new SqlConnection from ConStr for each call.
' The write and count methods open the connection inside Try and close it in Finally. The two
' select methods leave opening and closing to SqlDataAdapter.Fill. Insert, last-serial and
' child-check results come back through a ReturnValue or Output parameter, which must be
' registered with its direction before the command runs and read only after it.
Imports System.Data.SqlClient

Public Class UserGroupsData


    ''' <summary>
    ''' Returns the procedure's RETURN value as Object. Any exception, including a failed Open, is
    ''' caught and discarded, and the function then ends with no return, so the caller sees Nothing.
    ''' </summary>
    Public Shared Function AddUserGroup(UserGroup_ID As Integer, UserGrpAName As String, UserGrpEName As String)

        Dim Result As Integer
        Dim csCon As New SqlConnection(ConStr)
        Dim scmAdd As New SqlCommand
        Dim myReturn As Integer

        scmAdd.Connection = csCon
        scmAdd.CommandType = CommandType.StoredProcedure
        scmAdd.CommandText = "SP_AddNew_UserGroup"
        scmAdd.Parameters.AddWithValue("@UserGroup_ID", UserGroup_ID)
        scmAdd.Parameters.AddWithValue("@UserGroup_ADesc", UserGrpAName)
        scmAdd.Parameters.AddWithValue("@UserGroup_EDesc", UserGrpEName)
        ' A ReturnValue parameter is written only by the server, so myReturn's value at this point
        ' has no effect.
        scmAdd.Parameters.AddWithValue("ReturnValue", myReturn)
        scmAdd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            csCon.Open()
            scmAdd.ExecuteNonQuery()

            ' The return value is filled in only once the command has run, so this read must
            ' follow ExecuteNonQuery.
            myReturn = scmAdd.Parameters("ReturnValue").Value

            Result = myReturn

            Return Result

        Catch ex As Exception

        Finally
            ' Open can fail before the connection reaches the Open state, so Close runs only when
            ' it actually opened.
            If csCon.State = ConnectionState.Open Then
                csCon.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' No value is ever returned, so callers get Nothing on success; a failed update raises its error to the caller.
    ''' </summary>
    Public Shared Function UpdateUserGroup(UserGrpID As Integer, UserGrpAName As String, UserGrpEName As String)

        Dim Result As Integer
        Dim csCon As New SqlConnection(ConStr)
        Dim scmAdd As New SqlCommand

        scmAdd.Connection = csCon
        scmAdd.CommandType = CommandType.StoredProcedure
        scmAdd.CommandText = "SP_Update_UserGroup"
        scmAdd.Parameters.AddWithValue("@UserGroupID", UserGrpID)
        scmAdd.Parameters.AddWithValue("@UserGroupADesc", UserGrpAName)
        scmAdd.Parameters.AddWithValue("@UserGroupEDesc", UserGrpEName)

        Try
            csCon.Open()
            scmAdd.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally
            If csCon.State = ConnectionState.Open Then
                csCon.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' As in UpdateUserGroup, the result is Nothing on success and errors reach the caller.
    ''' </summary>
    Public Shared Function DeleteUserGroup(UserGrpID As Integer)
        Dim Result As Integer
        Dim csCon As New SqlConnection(ConStr)
        Dim scmAdd As New SqlCommand

        scmAdd.Connection = csCon
        scmAdd.CommandType = CommandType.StoredProcedure
        scmAdd.CommandText = "SP_Delete_UserGroup"

        scmAdd.Parameters.AddWithValue("@UserGroupID", UserGrpID)

        Try
            csCon.Open()
            scmAdd.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally
            If csCon.State = ConnectionState.Open Then
                csCon.Close()
            End If
        End Try
    End Function


    Public Shared Function SelectAll_UserGroupInformations() As DataSet
        Dim csCon As New SqlConnection(ConStr)
        Dim scmselect As New SqlCommand
        Dim dataset As New DataSet
        Dim sdaadapter As New SqlDataAdapter

        scmselect.Connection = csCon
        scmselect.CommandType = CommandType.StoredProcedure
        scmselect.CommandText = "SP_SelectAll_UserGroupsInformations"
        sdaadapter.SelectCommand = scmselect

        ' Fill opens the closed connection, adds one DataTable per result set and closes the
        ' connection again. With no Try, errors reach the caller.
        sdaadapter.Fill(dataset)

        Return dataset

    End Function


    Public Shared Function SelectUserGroupInformations_ByID(UserGrpID As Integer) As DataSet
        Dim csCon As New SqlConnection(ConStr)
        Dim scmselect As New SqlCommand
        Dim dataset As New DataSet
        Dim sdaadapter As New SqlDataAdapter

        scmselect.Connection = csCon
        scmselect.CommandType = CommandType.StoredProcedure
        scmselect.CommandText = "SP_Select_UserGroupsInformations_ByID"
        scmselect.Parameters.AddWithValue("@UserGroupID", UserGrpID)
        sdaadapter.SelectCommand = scmselect

        ' Fill behaves as in SelectAll_UserGroupInformations. If the procedure returns an empty
        ' result set, the table has zero rows, so check Rows.Count before reading.
        sdaadapter.Fill(dataset)

        Return dataset
    End Function

    Public Shared Function SelectLastSrl_UserGroup() As Integer
        Dim Last As Integer
        Dim ID As Integer
        Dim csCon As New SqlConnection(ConStr)
        Dim scmAdd As New SqlCommand

        scmAdd.Connection = csCon
        scmAdd.CommandType = CommandType.StoredProcedure
        scmAdd.CommandText = "SP_GetLastSrl_UserGroup"
        ' ID is still 0 here. Switching the parameter to Output lets the procedure write the last
        ' serial into it.
        scmAdd.Parameters.AddWithValue("@UserGroupID", ID)
        scmAdd.Parameters("@UserGroupID").Direction = ParameterDirection.Output
        Try
            csCon.Open()
            ' The scalar result is discarded, and only the output parameter carries the value.
            scmAdd.ExecuteScalar()

            ' A NULL output fails the Integer conversion. That error and any other are caught, and
            ' the function falls through, returning 0.
            ID = scmAdd.Parameters("@UserGroupID").Value

            Last = ID

            Return Last

        Catch ex As Exception

        Finally
            If csCon.State = ConnectionState.Open Then
                csCon.Close()
            End If
        End Try
    End Function

    Public Shared Function CheckUserGroupChild(UserGroupID As Integer) As Integer
        Dim Result As Integer
        Dim ChildCount As Integer
        Dim csCon As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = csCon
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_CheckUserGroupChild"
        ' The group ID is sent under the procedure's @MainCatNo name, and the child count comes
        ' back as its RETURN value.
        cmd.Parameters.AddWithValue("@MainCatNo", UserGroupID)
        cmd.Parameters.AddWithValue("ReturnValue", ChildCount)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            csCon.Open()
            cmd.ExecuteNonQuery()

            ChildCount = cmd.Parameters("ReturnValue").Value
            Result = ChildCount

            Return Result

        Catch ex As Exception
            ' On any error the method reports 1 rather than 0, so a failed check looks the same as
            ' a group with one child.
            ChildCount = 1
            Result = ChildCount
            Return Result
        Finally
            If csCon.State = ConnectionState.Open Then
                csCon.Close()
            End If
        End Try


    End Function

End Class
