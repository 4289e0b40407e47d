' Wraps the contract group stored procedures: add, update, delete, list, fetch by ID, read the
' last serial, and check for child records. Each method creates its own connection and
' stored-procedure command with named parameters, so nothing is shared between calls. Error
' handling differs by method. AddContractGroup and CheckContractGroupChild turn any exception into
' a return of 1, SelectLastSrl_ContractGroup absorbs it and returns 0, the update and delete
' rethrow, and the two selects let Fill's exceptions propagate unchanged.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports sqlH
Public Class ContractGroupData
    ''' <summary>
    ''' Returns the procedure's RETURN value, read from the ReturnValue-direction parameter once
    ''' ExecuteNonQuery finishes. cgDiascount is sent as a float parameter, because AddWithValue
    ''' infers that type from a Double.
    ''' </summary>
    Public Shared Function AddContractGroup(ByVal cgID As Integer,
                                        ByVal cgName As String, ByVal cgStatus As Integer, cgDiascount As Double, CustGrpNameEng As String) As Integer

        Dim ReturnValue As Integer
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_AddNew_ContractGroup"
        DBCom.Parameters.AddWithValue("@CustGroupID", cgID)
        DBCom.Parameters.AddWithValue("@CustGroupName", cgName)
        DBCom.Parameters.AddWithValue("@CustGroupNameEng", CustGrpNameEng)
        DBCom.Parameters.AddWithValue("@CustGroupStatus", cgStatus)
        DBCom.Parameters.AddWithValue("@CustGroupDiscount", cgDiascount)
        DBCom.Parameters.AddWithValue("ReturnValue", ReturnValue)
        DBCom.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            DBCon.Open()

            DBCom.ExecuteNonQuery()
            ReturnValue = CInt(DBCom.Parameters("ReturnValue").Value)
            Return ReturnValue

        Catch ex As Exception
            ' Any failure, including a connection that cannot open, is reported as 1, so the
            ' caller sees the same value as when the procedure itself returned 1. The Finally
            ' still closes an opened connection before the Return takes effect.
            ReturnValue = 1
            Return ReturnValue
        Finally
            If DBCon.State = ConnectionState.Open Then
                DBCon.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the caller receives Nothing. Exceptions are passed on to the
    ''' caller.
    ''' </summary>
    Public Shared Function UpdateContractGroup(ByVal cgID As Integer,
                                   ByVal cgName As String, ByVal cgStatus As Integer, cgDiascount As Double, CustGrpNameEng As String)


        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_Update_ContractGroup"
        DBCom.Parameters.AddWithValue("@CustGroupID", cgID)
        DBCom.Parameters.AddWithValue("@CustGroupName", cgName)
        DBCom.Parameters.AddWithValue("@CustGroupNameEng", CustGrpNameEng)
        DBCom.Parameters.AddWithValue("@CustGroupStatus", cgStatus)
        DBCom.Parameters.AddWithValue("@CustGroupDiscount", cgDiascount)
        Try
            DBCon.Open()
            DBCom.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If DBCon.State = ConnectionState.Open Then
                DBCon.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Like the update, this returns Nothing and passes any exception on to the caller.
    ''' </summary>
    Public Shared Function DeleteContractGroup(ByVal cgID As Integer)

        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_Delete_ContractGroups"
        DBCom.Parameters.AddWithValue("@CustGroupID", cgID)

        Try
            DBCon.Open()
            DBCom.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If DBCon.State = ConnectionState.Open Then
                DBCon.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Takes no filter parameters, so the procedure decides which groups come back. Fill opens and
    ''' closes the connection around the single query.
    ''' </summary>
    Public Shared Function SelectAll_ContractGroupInformations() As DataSet
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand
        Dim DS As DataSet = New DataSet
        Dim SDA As SqlDataAdapter = New SqlDataAdapter

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_SelectAll_ContractGroupInformations"

        SDA.SelectCommand = DBCom
        SDA.Fill(DS)

        Return DS
    End Function

    ''' <summary>
    ''' Fetches one group by ID through Fill, which manages the connection. An exception from the
    ''' procedure reaches the caller unchanged.
    ''' </summary>
    Public Shared Function SelectContractGroupInformations_ByID(ByVal ContractGroupID As Integer) As DataSet
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand
        Dim DS As DataSet = New DataSet
        Dim SDA As SqlDataAdapter = New SqlDataAdapter

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_Select_ContractGroup_ByID"
        DBCom.Parameters.AddWithValue("@CustGroupID", ContractGroupID)

        SDA.SelectCommand = DBCom
        SDA.Fill(DS)

        Return DS
    End Function

    Public Shared Function SelectLastSrl_ContractGroup() As Integer
        Dim lastSrl As Integer
        Dim CGID As Integer
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_GetLastSrl_ContractGroup"
        ' CGID is 0 here and only seeds the parameter, which is made an output so the procedure
        ' can write the last serial into it.
        DBCom.Parameters.AddWithValue("@CustGroupID", CGID)
        DBCom.Parameters("@CustGroupID").Direction = ParameterDirection.Output

        Try
            DBCon.Open()
            DBCom.ExecuteScalar()
            ' CInt throws on a DBNull output. The empty Catch below absorbs that and every other
            ' exception, so the function ends without a Return and yields the Integer default 0.
            ' For example, a NULL output and a failed Open both give 0.
            CGID = CInt(DBCom.Parameters("@CustGroupID").Value)
            lastSrl = CGID
            Return CGID
        Catch ex As Exception

        Finally
            If DBCon.State = ConnectionState.Open Then DBCon.Close()
        End Try

    End Function
    Public Shared Function CheckContractGroupChild(ByVal CustGroupID As Integer) As Integer

        Dim ReturnValue As Integer
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_CheckContractGroupChild"
        DBCom.Parameters.AddWithValue("@CustGrpID", CustGroupID)
        DBCom.Parameters.AddWithValue("ReturnValue", ReturnValue)
        DBCom.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            DBCon.Open()

            DBCom.ExecuteNonQuery()
            ReturnValue = CInt(DBCom.Parameters("ReturnValue").Value)
            Return ReturnValue
        Catch ex As Exception
            ' As in AddContractGroup, any exception becomes 1, which a caller cannot tell apart
            ' from a procedure result of 1.
            ReturnValue = 1
            Return ReturnValue
        Finally
            If DBCon.State = ConnectionState.Open Then DBCon.Close()
        End Try
    End Function


End Class
