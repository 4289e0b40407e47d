Imports System.Data.SqlClient

Public Class TaxData

    Public Shared Function SelectAll_TaxValues() As DataSet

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
        Command.CommandText = "SP_SelectAll_TaxValues"
        ' Adding parameters for the stored procedure
        Command.Parameters.AddWithValue("@Type", "SelectIsVisable")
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

    Public Shared Function SelectAll_TaxValuesByIsVisable() As DataSet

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
        Command.CommandText = "SP_SelectAll_TaxValues"
        ' Adding parameters for the stored procedure
        Command.Parameters.AddWithValue("@Type", "SelectIsVisable")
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

    Public Shared Function AddTax(ByVal TaxNo As Integer, ByVal TaxARDesc As String, ByVal TAXEnDesc As String, _
                                        ByVal TAXPerc As Double, ByVal CBISActive As Boolean)
        Dim ConnectionString As String = ConStr
        ' Connect to the database
        Dim Myconnection As New SqlConnection(ConnectionString)
        ' The command to execute
        Dim Command As New SqlCommand
        ' This only seeds the ReturnValue parameter. With Direction ReturnValue nothing is
        ' sent, and the procedure's RETURN code replaces the value after the command runs.
        Dim ReturnValue As Integer

        ' Connect the SqlComman obj to SqlConnection
        Command.Connection = Myconnection

        'Setting the command type as stored procedure
        Command.CommandType = CommandType.StoredProcedure

        ' Specify the name of the stored procedure
        Command.CommandText = "SP_SelectAll_TaxValues"
        'Adding parameters for the stored procedure
        Command.Parameters.AddWithValue("@Type", "Insert")
        ' SqlClient binds these parameters by name, so the order of the Add calls does not
        ' matter.
        Command.Parameters.AddWithValue("@Tax_ID", TaxNo)
        Command.Parameters.AddWithValue("@TaxARDesc", TaxARDesc)
        Command.Parameters.AddWithValue("@TAXEnDesc", TAXEnDesc)
        ' AddWithValue infers SQL float from a Double, so any rounding to the column's type
        ' happens on the server.
        Command.Parameters.AddWithValue("@Tax_Value", TAXPerc)
        Command.Parameters.AddWithValue("@CBISActive", CBISActive)

        ' Adding an output parameter
        Command.Parameters.AddWithValue("ReturnValue", ReturnValue)
        ' Specify parameter direction
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        'Try...Catch block to handle errors
        Try
            ' Open the connection
            Myconnection.Open()
            ' The RETURN value is filled in only once the command has run, so it can be read
            ' only after this call.
            Command.ExecuteNonQuery()

            ' Get the value returned by the stored procedure
            ReturnValue = Command.Parameters("ReturnValue").Value

            ' Return the return value of the stored procedure
            Return ReturnValue
        Catch ex As Exception
            'Error occured'
            ReturnValue = 1
            Return ReturnValue
        Finally
            ' Close the connection
            If Myconnection.State = ConnectionState.Open Then
                ' Finally runs on both the success and the error path, so the connection is
                ' closed before the value reaches the caller.
                Myconnection.Close()
            End If
        End Try
    End Function


    Public Shared Function UpdateTax(ByVal TaxNo As Integer, ByVal TaxARDesc As String, ByVal TAXEnDesc As String, _
                                        ByVal TAXPerc As Double, ByVal CBISActive As Boolean)
        Dim ConnectionString As String = ConStr
        ' Connect to the database
        Dim Myconnection As New SqlConnection(ConnectionString)
        ' The command to execute
        Dim Command As New SqlCommand

        ' Connect the SqlComman obj to SqlConnection
        Command.Connection = Myconnection

        'Setting the command type as stored procedure
        Command.CommandType = CommandType.StoredProcedure

        ' Specify the name of the stored procedure
        Command.CommandText = "SP_SelectAll_TaxValues"
        'Adding parameters for the stored procedure
        Command.Parameters.AddWithValue("@Type", "Update")
        Command.Parameters.AddWithValue("@Tax_ID", TaxNo)
        Command.Parameters.AddWithValue("@TaxARDesc", TaxARDesc)
        Command.Parameters.AddWithValue("@TAXEnDesc", TAXEnDesc)
        Command.Parameters.AddWithValue("@Tax_Value", TAXPerc)
        Command.Parameters.AddWithValue("@CBISActive", CBISActive)

        'NO return values.
        Try
            Myconnection.Open()
            Command.ExecuteNonQuery()
        Catch ex As Exception
            'some error occured.
            Throw
        Finally
            ' State is checked because Open may have thrown before the connection ever opened.
            If Myconnection.State = ConnectionState.Open Then
                Myconnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes by Tax_ID with inline SQL instead of the stored procedure. A SqlException is
    ''' thrown on to the caller once Finally has run, and other exceptions pass through
    ''' uncaught.
    ''' </summary>
    Public Shared Function DeleteTax(ByVal TaxNo As Integer) As Integer

        Dim rowEffected As Integer = 0

        ' Connect to the database
        Dim MyconnectionObj As New SqlConnection(ConStr)
        Dim MycommandObj As New SqlCommand
        Try
            ' Open sits inside Try, so Finally still disposes the command and connection if it
            ' fails.
            MyconnectionObj.Open()
            MycommandObj.CommandType = CommandType.Text
            MycommandObj = New SqlCommand("DELETE FROM  Tax WHERE Tax_ID=@Tax_ID", MyconnectionObj)
            ' Adding parameters
            MycommandObj.Parameters.AddWithValue("@Tax_ID", TaxNo)
            ' Execute the command and get the number of affected row
            rowEffected = MycommandObj.ExecuteNonQuery()
            ' 1 if no error occured
            rowEffected = 1
        Catch ex As SqlException
            'Error occured
            rowEffected = 0
            Throw ex
        Finally
            ' Release consumed resources
            MycommandObj.Dispose()
            'Close the connection
            If MyconnectionObj.State <> ConnectionState.Closed Then
                MyconnectionObj.Close()
            End If
            MyconnectionObj.Dispose()
        End Try

        ' Return the result
        Return rowEffected

    End Function


    Public Shared Function SelectAll_TaxInformations() As DataTable

        Dim MyconnectionObj As New SqlConnection(ConStr)
        Dim McommandObj As New SqlCommand
        Dim DtTableObj As New DataTable
        Dim MyDataAdapterObj As New SqlDataAdapter

        McommandObj.Connection = MyconnectionObj
        McommandObj.CommandType = CommandType.StoredProcedure
        McommandObj.CommandText = "SP_SelectAll_TaxValues"
        McommandObj.Parameters.AddWithValue("@Type", "Select")
        MyDataAdapterObj.SelectCommand = McommandObj
        Try
            MyDataAdapterObj.Fill(DtTableObj)
            Return DtTableObj
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' This method has no Try, so database errors reach the caller, unlike
    ''' SelectAll_TaxInformations.
    ''' </summary>
    Public Shared Function SelectTaxInformations_ByID(ByVal TaxNo As Integer) As DataTable

        Dim MyconnectionObj As New SqlConnection(ConStr)
        Dim McommandObj As New SqlCommand
        Dim DtTableObj As New DataTable
        Dim MyDataAdapterObj As New SqlDataAdapter

        McommandObj.Connection = MyconnectionObj
        McommandObj.CommandType = CommandType.StoredProcedure
        McommandObj.CommandText = "SP_SelectAll_TaxValues"
        McommandObj.Parameters.AddWithValue("@Type", "GetTax")
        McommandObj.Parameters.AddWithValue("@Tax_ID", TaxNo)
        MyDataAdapterObj.SelectCommand = McommandObj
        MyDataAdapterObj.Fill(DtTableObj)
        Return DtTableObj

    End Function

    ''' <summary>
    ''' Plain SQL, so CommandType stays at its default of Text. Lists every unit except UnitID.
    ''' An ID that matches no unit returns all units.
    ''' </summary>
    Public Shared Function SelectUnitInformations_ID(ByVal UnitID As Integer) As DataTable

        Dim MyconnectionObj As New SqlConnection(ConStr)
        Dim McommandObj As New SqlCommand
        Dim DtTableObj As New DataTable
        Dim MyDataAdapterObj As New SqlDataAdapter

        McommandObj.Connection = MyconnectionObj
        McommandObj.CommandText = " SELECT     Unit_ID, Unit_ADesc, Unit_EDesc FROM         Units WHERE     (Unit_ID <> @Unit_ID) "
        McommandObj.Parameters.AddWithValue("@Unit_ID", UnitID)
        MyDataAdapterObj.SelectCommand = McommandObj
        MyDataAdapterObj.Fill(DtTableObj)
        Return DtTableObj

    End Function

    ''' <summary>
    ''' Returns the units whose Unit_ID equals UnitID. When none match, the table is empty.
    ''' </summary>
    Public Shared Function SelectUnitInformations_IDUnit(ByVal UnitID As Integer) As DataTable

        Dim MyconnectionObj As New SqlConnection(ConStr)
        Dim McommandObj As New SqlCommand
        Dim DtTableObj As New DataTable
        Dim MyDataAdapterObj As New SqlDataAdapter

        McommandObj.Connection = MyconnectionObj
        McommandObj.CommandText = " SELECT   Unit_ID, Unit_ADesc, Unit_EDesc FROM         Units WHERE     (Unit_ID = @Unit_ID) "
        McommandObj.Parameters.AddWithValue("@Unit_ID", UnitID)
        MyDataAdapterObj.SelectCommand = McommandObj
        MyDataAdapterObj.Fill(DtTableObj)
        Return DtTableObj

    End Function

    Public Shared Function SelectLastSrl_Tax() As Integer

        Dim ConnectionString As String = ConStr
        ' Connect to the database
        Dim Myconnection As New SqlConnection(ConnectionString)
        ' The command to execute
        Dim Command As New SqlCommand
        Dim TaxID As Integer

        ' Connect the SqlComman obj to SqlConnection
        Command.Connection = Myconnection

        'Setting the command type as stored procedure
        Command.CommandType = CommandType.StoredProcedure

        ' Specify the name of the stored procedure
        Command.CommandText = "SP_SelectAll_TaxValues"
        'Adding parameters for the stored procedure
        Command.Parameters.AddWithValue("@Type", "GetLastSrTax")
        ' TaxID has not been assigned yet, so @Tax_ID is sent as 0.
        Command.Parameters.AddWithValue("@Tax_ID", TaxID)
        'Try...Catch block to handle errors
        Try
            ' Open the connection
            Myconnection.Open()
            ' Get the value returned by the stored procedure
            TaxID = Command.ExecuteScalar()

            ' Return the return value of the stored procedure
            Return TaxID
        Catch ex As Exception

        Finally
            ' Close the connection
            If Myconnection.State = ConnectionState.Open Then
                Myconnection.Close()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Returns the RETURN code of SP_CheckUnitChild for UnitID. Any exception, including a
    ''' failed Open, yields 1.
    ''' </summary>
    Public Shared Function CheckUnitChild(ByVal UnitID As Integer) As Integer

        Dim ConnectionString As String = ConStr
        ' Connect to the database
        Dim Myconnection As New SqlConnection(ConnectionString)
        ' The command to execute
        Dim Command As New SqlCommand
        Dim ReturnValue As Integer

        ' Connect the SqlComman obj to SqlConnection
        Command.Connection = Myconnection

        'Setting the command type as stored procedure
        Command.CommandType = CommandType.StoredProcedure

        ' Specify the name of the stored procedure
        Command.CommandText = "SP_CheckUnitChild"
        'Adding parameters for the stored procedure
        Command.Parameters.AddWithValue("@UnitID", UnitID)

        ' Adding an output parameter
        Command.Parameters.AddWithValue("ReturnValue", ReturnValue)
        ' Specify parameter direction
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        'Try...Catch block to handle errors
        Try
            ' Open the connection
            Myconnection.Open()
            Command.ExecuteNonQuery()

            ' Get the value returned by the stored procedure
            ReturnValue = Command.Parameters("ReturnValue").Value

            ' Return the return value of the stored procedure
            Return ReturnValue
        Catch ex As Exception
            'Error occured'
            ReturnValue = 1
            Return ReturnValue
        Finally
            ' Close the connection
            If Myconnection.State = ConnectionState.Open Then
                Myconnection.Close()
            End If
        End Try
    End Function

End Class
