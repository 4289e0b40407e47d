' Wraps the city stored procedures for one company and branch: add, update, delete, list all,
' fetch one by ID, and read the last serial. Each method builds its own SqlConnection from ConStr
' and a stored-procedure SqlCommand, so no state is kept between calls. Parameters are bound by
' name, so their order in the code does not matter to the procedure. The write methods and the
' serial lookup open and close the connection themselves, while the two selects leave that to
' SqlDataAdapter.Fill.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports sqlH

Public Class CitiesData

    ''' <summary>
    ''' Runs SP_AddNew_Cities and returns the integer the procedure RETURNs, read from a
    ''' ReturnValue-direction parameter. The procedure decides what that code means.
    ''' </summary>
    Public Shared Function AddCities(ByVal CitiesID As Integer,
                                        ByVal CitiesAName As String, ByVal CitiesEName As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer

        Dim ReturnValue As Integer
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_AddNew_Cities"
        DBCom.Parameters.AddWithValue("@CompID", CompID)
        DBCom.Parameters.AddWithValue("@BranchID", BranchID)
        DBCom.Parameters.AddWithValue("@CitiesID", CitiesID)
        DBCom.Parameters.AddWithValue("@CitiesAName", CitiesAName)
        DBCom.Parameters.AddWithValue("@CitiesEName", CitiesEName)
        ' ReturnValue is still 0 here. It only seeds the parameter, because a
        ' ReturnValue-direction parameter is not sent to the server and is overwritten when the
        ' call completes.
        DBCom.Parameters.AddWithValue("ReturnValue", ReturnValue)
        DBCom.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        ' On any exception the Catch passes it on to the caller, and the Finally still closes
        ' the connection.
        Try
            DBCon.Open()

            DBCom.ExecuteNonQuery()
            ' This is read only after ExecuteNonQuery returns, because return and output
            ' parameters are filled once the command completes. The Return inside Try still runs
            ' the Finally before control leaves.
            ReturnValue = CInt(DBCom.Parameters("ReturnValue").Value)
            Return ReturnValue

        Catch ex As Exception
            ' Throw with no argument rethrows the same exception with its original stack trace.
            Throw

        Finally
            If DBCon.State = ConnectionState.Open Then
                DBCon.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the caller receives Nothing. A failed open or execute is
    ''' passed on to the caller, and the Finally still closes the connection.
    ''' </summary>
    Public Shared Function UpdateCities(ByVal CitiesID As Integer,
                                   ByVal CitiesAName As String, ByVal CitiesEName As String, ByVal CompID As Integer, ByVal BranchID As Integer)


        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_Update_Cities"
        DBCom.Parameters.AddWithValue("@CompID", CompID)
        DBCom.Parameters.AddWithValue("@BranchID", BranchID)
        DBCom.Parameters.AddWithValue("@CitiesID", CitiesID)
        DBCom.Parameters.AddWithValue("@CitiesAName", CitiesAName)
        DBCom.Parameters.AddWithValue("@CitiesEName", CitiesEName)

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
    ''' Runs SP_Delete_Cities for one city in the given company and branch. With no return type
    ''' declared it yields Nothing, and a failed open or execute is rethrown after the Finally
    ''' closes the connection.
    ''' </summary>
    Public Shared Function DeleteCities(ByVal CitiesID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)

        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_Delete_Cities"
        DBCom.Parameters.AddWithValue("@CitiesID", CitiesID)
        DBCom.Parameters.AddWithValue("@CompID", CompID)
        DBCom.Parameters.AddWithValue("@BranchID", BranchID)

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
    ''' CompID and BranchID have no declared type, so they arrive as Object. AddWithValue infers the
    ''' SQL type from the runtime value, so an Integer 3 becomes an int parameter.
    ''' </summary>
    Public Shared Function SelectAll_CitiesInformations(ByVal CompID, ByVal BranchID) As DataSet
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand
        Dim DS As DataSet = New DataSet
        Dim SDA As SqlDataAdapter = New SqlDataAdapter

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_SelectAll_CitiesInformations"
        DBCom.Parameters.AddWithValue("@CompID", CompID)
        DBCom.Parameters.AddWithValue("@BranchID", BranchID)
        ' Fill opens the closed connection itself and closes it again afterwards, which is why no
        ' Open or Close appears here. The rows land in a table named Table, and any exception goes
        ' straight to the caller.
        SDA.SelectCommand = DBCom
        SDA.Fill(DS)

        Return DS
    End Function

    ''' <summary>
    ''' Same pattern as the list query, filtered to one city. If the procedure returns an empty
    ''' result set, the caller gets a DataSet with an empty table rather than Nothing.
    ''' </summary>
    Public Shared Function SelectCitiesInformations_ByID(ByVal CitiesID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand
        Dim DS As DataSet = New DataSet
        Dim SDA As SqlDataAdapter = New SqlDataAdapter

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_Select_CitiesInformations_ByID"
        DBCom.Parameters.AddWithValue("@CitiesID", CitiesID)
        DBCom.Parameters.AddWithValue("@CompID", CompID)
        DBCom.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = DBCom
        SDA.Fill(DS)

        Return DS
    End Function

    Public Shared Function SelectLastSrl_Cities(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim lastSrl As Integer
        Dim SerCity As Integer
        Dim DBCon As SqlConnection = New SqlConnection(ConStr)
        Dim DBCom As SqlCommand = New SqlCommand

        DBCom.Connection = DBCon
        DBCom.CommandType = CommandType.StoredProcedure
        DBCom.CommandText = "SP_GetLastSrl_Cities"
        ' SerCity is 0 at this point. It only seeds @CitiesID, which is turned into an output
        ' parameter below so the procedure can write the last serial into it.
        DBCom.Parameters.AddWithValue("@CitiesID", SerCity)
        DBCom.Parameters.AddWithValue("@CompID", CompID)
        DBCom.Parameters.AddWithValue("@BranchID", BranchID)

        DBCom.Parameters("@CitiesID").Direction = ParameterDirection.Output

        Try
            DBCon.Open()
            ' The scalar result is ignored. A NULL output returns 0; any other error is passed
            ' on to the caller.
            DBCom.ExecuteScalar()
            ' Without this check, CInt would throw InvalidCastException on DBNull.
            If Convert.IsDBNull(DBCom.Parameters("@CitiesID").Value) Then Return 0
            SerCity = CInt(DBCom.Parameters("@CitiesID").Value)
            lastSrl = SerCity
            Return SerCity
        Catch ex As Exception
            Throw

        Finally
            If DBCon.State = ConnectionState.Open Then DBCon.Close()
        End Try

    End Function
End Class
