' Reads and writes rows of the UnitConvertion table, each method opening its own SqlConnection
' from ConStr and running one parameterised text command. Insert, update and delete open the
' connection themselves and close it in a Finally block, so the connection is released whether the
' command succeeds or throws. The select methods hand a still-closed connection to a
' SqlDataAdapter, whose Fill opens and closes it around the query. Insert takes Convertion_ID from
' the caller rather than having the database assign it, and GetMaxUnitConvertionNo reports the
' current highest Convertion_ID.
Imports System.Data.SqlClient

''' <summary>
''' Holds no fields, so instances share no state and the methods can be called in any order; they
''' are instance methods, so callers need an object first.
''' </summary>
Public Class UnitConvertionData



    ''' <summary>
    ''' Any exception from Open or ExecuteNonQuery is rethrown to the caller after the Finally block
    ''' closes the connection.
    ''' </summary>
    Public Function UnitConvertion_Insert(ByVal ConvertionID As Integer, ByVal Unit_ID As String, ByVal UnitQty As Double, ByVal Unit_ConvertionID As String, ByVal UnitQtyConvertion As Double) As Integer

        '///////////////////Insert In UnitConvertion/////////////////////
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand
        ' Connect SqlCommand obj to SqlConnection Obj       
        MyCommand.Connection = MyConnection

        ' Specify the SQL statement
        MyCommand.CommandText = "INSERT INTO UnitConvertion(Convertion_ID,Unit_ID, UnitQty, Unit_ConvertionID, UnitQtyConvertion) " & _
             " VALUES     (@Convertion_ID,@Unit_ID,@UnitQty,@Unit_ConvertionID,@UnitQtyConvertion)"

        ' Adding parameters

        MyCommand.Parameters.AddWithValue("@Convertion_ID", ConvertionID)
        ' AddWithValue infers the SQL type from the .NET value: the two unit IDs go as strings
        ' here, while the select methods pass them as Integer, and the quantities go as Double.
        MyCommand.Parameters.AddWithValue("@Unit_ID", Unit_ID)
        MyCommand.Parameters.AddWithValue("@UnitQty", UnitQty)
        MyCommand.Parameters.AddWithValue("@Unit_ConvertionID", Unit_ConvertionID)
        MyCommand.Parameters.AddWithValue("@UnitQtyConvertion", UnitQtyConvertion)

        ' Still 0 here; the value passed in only sets up the parameter, and switching Direction to
        ' ReturnValue means it is never sent.
        Dim ReturnValue As Integer
        ' Adding an output parameter
        MyCommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        ' Specify parameter direction
        MyCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        ' The try...Catch block to handle errors
        Try
            ' Open connection
            MyConnection.Open()
            ' The ReturnValue parameter is filled only after execution completes, so it is read on
            ' the next step, not before.
            MyCommand.ExecuteNonQuery()

            ' Get the returned value
            ReturnValue = MyCommand.Parameters("ReturnValue").Value
            ' Return the returned value
            Return ReturnValue
        Catch ex As Exception
            ' Handle Error
            Throw
        Finally
            ' Close the connection
            If MyConnection.State = ConnectionState.Open Then
                ' The Return inside Try still delivers its value after this Finally block runs.
                MyConnection.Close()
            End If

        End Try

    End Function
    ''' <summary>
    ''' ConvertionID comes last here but first in UnitConvertion_Insert, so positional callers must
    ''' mind the order. If no row has that Convertion_ID, the UPDATE changes nothing and raises no
    ''' error.
    ''' </summary>
    Public Function UnitConvertion_Update(ByVal Unit_ID As String, ByVal UnitQty As Double, ByVal Unit_ConvertionID As String, ByVal UnitQtyConvertion As Double, ByVal ConvertionID As Integer)
        '///////////////////Update UnitConvertion/////////////////////
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand
        ' Connect SqlCommand obj to SqlConnection Obj       
        MyCommand.Connection = MyConnection

        ' Specify the SQL statement
        MyCommand.CommandText = " UPDATE    UnitConvertion " & _
                                " SET              Unit_ID = @Unit_ID, UnitQty = @UnitQty, Unit_ConvertionID = @Unit_ConvertionID, UnitQtyConvertion = @UnitQtyConvertion " & _
                                " WHERE     (Convertion_ID = @Convertion_ID) "

        ' Adding parameters

        MyCommand.Parameters.AddWithValue("@Convertion_ID", ConvertionID)
        MyCommand.Parameters.AddWithValue("@Unit_ID", Unit_ID)
        MyCommand.Parameters.AddWithValue("@UnitQty", UnitQty)
        MyCommand.Parameters.AddWithValue("@Unit_ConvertionID", Unit_ConvertionID)
        MyCommand.Parameters.AddWithValue("@UnitQtyConvertion", UnitQtyConvertion)

        Dim ReturnValue As Integer
        ' Adding an output parameter
        MyCommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
        ' Specify parameter direction
        MyCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        ' The try...Catch block to handle errors
        Try
            ' Open connection
            MyConnection.Open()
            MyCommand.ExecuteNonQuery()

            ' Get the returned value
            ReturnValue = MyCommand.Parameters("ReturnValue").Value
            ' Return the returned value
            Return ReturnValue
        Catch ex As Exception
            ' Handle Error
            Throw
        Finally
            ' Close the connection
            If MyConnection.State = ConnectionState.Open Then
                MyConnection.Close()
            End If

        End Try


    End Function

    ''' <summary>
    ''' With no As clause the function returns Object, so callers receive the DataTable boxed and
    ''' must cast it.
    ''' </summary>
    Public Function selectUnitConvertion_ByID(ByVal Unit_ID As Integer)


        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand
        Dim flagPrices As Boolean = False

        Dim dataTablePrice As New DataTable
        Dim SQLDataAdapterPrice As New SqlDataAdapter
        MyCommand.Connection = MyConnection

        ' Unit_ID is not a unique filter here, so the table may hold zero, one or several
        ' conversion rows; no match gives an empty table, not Nothing.
        MyCommand.CommandText = "SELECT     Unit_ID, UnitQty, Unit_ConvertionID, UnitQtyConvertion, Convertion_ID FROM UnitConvertion " & _
                                " WHERE     (Unit_ID = @Unit_ID)"

        MyCommand.Parameters.AddWithValue("@Unit_ID", Unit_ID)
        SQLDataAdapterPrice.SelectCommand = MyCommand
        SQLDataAdapterPrice.Fill(dataTablePrice)
        Return dataTablePrice

    End Function
    ''' <summary>
    ''' Same columns as the Unit_ID lookup, but filtered on Convertion_ID, which UPDATE and DELETE
    ''' also use to pick their row.
    ''' </summary>
    Public Function selectUnitConvertion_ByConvertionID(ByVal Convertion_ID As Integer)


        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand
        Dim flagPrices As Boolean = False

        Dim dataTablePrice As New DataTable
        Dim SQLDataAdapterPrice As New SqlDataAdapter
        MyCommand.Connection = MyConnection

        MyCommand.CommandText = "SELECT     Unit_ID, UnitQty, Unit_ConvertionID, UnitQtyConvertion, Convertion_ID FROM UnitConvertion " & _
                                " WHERE     (Convertion_ID = @Convertion_ID)"

        MyCommand.Parameters.AddWithValue("@Convertion_ID", Convertion_ID)
        SQLDataAdapterPrice.SelectCommand = MyCommand
        SQLDataAdapterPrice.Fill(dataTablePrice)
        Return dataTablePrice

    End Function

    ''' <summary>
    ''' No WHERE clause, so every UnitConvertion row is loaded into memory at once.
    ''' </summary>
    Public Function selectUnitConvertion()


        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand
        Dim flagPrices As Boolean = False

        Dim dataTablePrice As New DataTable
        Dim SQLDataAdapterPrice As New SqlDataAdapter
        MyCommand.Connection = MyConnection

        MyCommand.CommandText = "SELECT     Unit_ID, UnitQty, Unit_ConvertionID, UnitQtyConvertion, Convertion_ID FROM UnitConvertion "

        SQLDataAdapterPrice.SelectCommand = MyCommand
        SQLDataAdapterPrice.Fill(dataTablePrice)
        Return dataTablePrice

    End Function
    ''' <summary>
    ''' A Convertion_ID that matches no row deletes nothing and raises no error; database failures
    ''' are rethrown after the connection closes.
    ''' </summary>
    Public Function UnitConvertion_Delete(ByVal Convertion_ID As Integer)

        Dim ConnectionString As String = ConStr
        Dim MyConnection As New SqlConnection(ConnectionString)
        Dim MyCommand As New SqlCommand

        MyCommand.Connection = MyConnection
        MyCommand.CommandText = "  DELETE FROM UnitConvertion" & _
                              " WHERE     (Convertion_ID = @Convertion_ID) "
        ' Adding parameters
        MyCommand.Parameters.AddWithValue("@Convertion_ID", Convertion_ID)

        Try
            ' Open connection
            MyConnection.Open()
            MyCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' Handle Error
            Throw
        Finally
            ' Close the connection
            If MyConnection.State = ConnectionState.Open Then
                MyConnection.Close()
            End If

        End Try

    End Function

    Public Function GetMaxUnitConvertionNo() As Integer

        Dim ConnectionString As String = ConStr
        Dim myConnection As New SqlConnection(ConnectionString)
        Dim myCommand As New SqlCommand
        Dim ConvertionID As Integer

        myCommand.Connection = myConnection

        ' The SELECT assigns into an output variable instead of returning a result set, so the
        ' value of ExecuteScalar is ignored and the maximum is read from the parameter. Example:
        ' IDs 1, 2 and 5 make the parameter 5.
        myCommand.CommandText = "Select @ConvertionID = Max(Convertion_ID) From UnitConvertion"

        myCommand.Parameters.AddWithValue("@ConvertionID", ConvertionID)
        myCommand.Parameters("@ConvertionID").Direction = ParameterDirection.Output

        Try
            myConnection.Open()
            myCommand.ExecuteScalar()
            ' On an empty table MAX gives NULL, and DBNull cannot become an Integer. That case
            ' leaves ConvertionID at 0, the same as a table whose highest ID is 0.
            If Not IsDBNull(myCommand.Parameters("@ConvertionID").Value) Then
                ConvertionID = myCommand.Parameters("@ConvertionID").Value
            End If

            Return ConvertionID

        Catch ex As Exception
            '// some error occured
            Throw
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Matches a pair of units, so a caller can see whether a conversion from Unit_ID to
    ''' ConvertionUnitID already exists; an empty table means none does.
    ''' </summary>
    Public Function selectUnitConvertion_ByUnitIDAndConvertionUnitID(ByVal Unit_ID As Integer, ByVal ConvertionUnitID As Integer)


        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand
        Dim flagPrices As Boolean = False

        Dim dataTablePrice As New DataTable
        Dim SQLDataAdapterPrice As New SqlDataAdapter
        MyCommand.Connection = MyConnection

        MyCommand.CommandText = "SELECT     Unit_ID, UnitQty, Unit_ConvertionID, UnitQtyConvertion, Convertion_ID FROM UnitConvertion " & _
                                " WHERE     (Unit_ID = @Unit_ID) AND (Unit_ConvertionID = @Unit_ConvertionID) "

        MyCommand.Parameters.AddWithValue("@Unit_ID", Unit_ID)
        MyCommand.Parameters.AddWithValue("@Unit_ConvertionID", ConvertionUnitID)
        SQLDataAdapterPrice.SelectCommand = MyCommand
        SQLDataAdapterPrice.Fill(dataTablePrice)
        Return dataTablePrice

    End Function
    ''' <summary>
    ''' The RIGHT OUTER JOIN keeps each UnitConvertion row even when its Unit_ConvertionID has no
    ''' Units row, leaving both descriptions as DBNull. DISTINCT then merges rows that agree on all
    ''' four columns; for example, two conversions with Unit 3 and target unit 1 yield one row.
    ''' </summary>
    Public Function selectUnitOuterConvertion()
        Dim MyConnection As New SqlConnection(ConStr)
        Dim MyCommand As New SqlCommand
        Dim flagPrices As Boolean = False

        Dim dataTablePrice As New DataTable
        Dim SQLDataAdapterPrice As New SqlDataAdapter
        MyCommand.Connection = MyConnection

        MyCommand.CommandText = " SELECT  DISTINCT Units.Unit_ADesc, Units.Unit_EDesc, UnitConvertion.Unit_ConvertionID, UnitConvertion.Unit_ID AS Unit " & _
                                "FROM         Units RIGHT OUTER JOIN" & _
                                "                 UnitConvertion ON Units.Unit_ID = UnitConvertion.Unit_ConvertionID "

        SQLDataAdapterPrice.SelectCommand = MyCommand
        SQLDataAdapterPrice.Fill(dataTablePrice)
        Return dataTablePrice

    End Function


End Class
