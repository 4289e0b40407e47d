' Wraps one stored procedure, Trans, and the @Types value sent on each call chooses the operation
' while the other parameters carry only what that operation reads. The write methods open their
' own connection, run the procedure and return its integer RETURN value. The read methods fill a
' DataSet through SqlDataAdapter and return a table or the whole set. Every call builds a fresh
' connection from ConStr(False), and the class has no fields, so no state is shared between calls.
' CheckStoreNo is the one method that queries a table directly instead of going through Trans.
Imports System.Data.SqlClient
Imports System.Data
Public Class TransDataAccess
    Public Shared Function InsertMaster(ByVal ID, ByVal dDate, ByVal StoreTo, ByVal FromStore, ByVal Note) As Integer
        ' Starts at 0 and only seeds the return parameter below, then is overwritten by the value
        ' the procedure returns.
        Dim isSaved As Integer

        Dim sqlConnection As New SqlConnection(ConStr(False))

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        ' This string is what picks the operation inside the shared Trans procedure, so it must
        ' match the text the procedure tests for exactly.
        cmd.Parameters.AddWithValue("@Types", "InsertMaster")
        cmd.Parameters.AddWithValue("@Date", dDate)
        cmd.Parameters.AddWithValue("@StoreTo", StoreTo)
        cmd.Parameters.AddWithValue("@StoreFrom", FromStore)
        cmd.Parameters.AddWithValue("@Note", Note)

        ' Once the next line sets Direction to ReturnValue, this parameter receives the
        ' procedure's RETURN status instead of being sent, so the 0 given here never reaches the
        ' server.
        cmd.Parameters.AddWithValue("ReturnValue", isSaved)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        'Connection opening and Insertion
        Try
            sqlConnection.Open()
            cmd.ExecuteNonQuery()
            ' The return parameter is filled only after ExecuteNonQuery completes, so this read
            ' must follow it; CInt turns the Object Value into an Integer.
            isSaved = CInt(cmd.Parameters("ReturnValue").Value)
            Return isSaved
        Catch ex As Exception

        Finally
            ' Checked because Open may be the step that threw, in which case there is nothing to
            ' close.
            If sqlConnection.State = ConnectionState.Open Then
                sqlConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Adds one detail line for a master with cost, quantity, barcode and both stores, and returns
    ''' the RETURN value, or 0 when an exception is swallowed, as in InsertMaster.
    ''' </summary>
    Public Shared Function InsertDetails(ByVal MasterId, ByVal Cost, ByVal Qty, ByVal Bracode, ByVal FromStore, ByVal StoreTo) As Integer
        Dim isSaved As Integer

        Dim sqlConnection As New SqlConnection(ConStr(False))

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "InsertDetalis")
        cmd.Parameters.AddWithValue("@Master", MasterId)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@Cost", Cost)
        cmd.Parameters.AddWithValue("@Barcode", Bracode)
        cmd.Parameters.AddWithValue("@StoreTo", StoreTo)
        cmd.Parameters.AddWithValue("@StoreFrom", FromStore)
        cmd.Parameters.AddWithValue("ReturnValue", isSaved)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        'Connection opening and Insertion
        Try
            sqlConnection.Open()
            cmd.ExecuteNonQuery()
            isSaved = CInt(cmd.Parameters("ReturnValue").Value)
            Return isSaved
        Catch ex As Exception

        Finally
            If sqlConnection.State = ConnectionState.Open Then
                sqlConnection.Close()
            End If
        End Try

    End Function
    Public Shared Function UpdateMaster(ByVal ID, ByVal dDate, ByVal StoreTo, ByVal FromStore, ByVal Note) As Integer
        Dim isSaved As Integer

        Dim sqlConnection As New SqlConnection(ConStr(False))

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "UpdateMaster")
        cmd.Parameters.AddWithValue("@Master", ID)
        cmd.Parameters.AddWithValue("@Date", dDate)
        cmd.Parameters.AddWithValue("@StoreTo", StoreTo)
        cmd.Parameters.AddWithValue("@StoreFrom", FromStore)
        cmd.Parameters.AddWithValue("@Note", Note)

        cmd.Parameters.AddWithValue("ReturnValue", isSaved)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            sqlConnection.Open()
            cmd.ExecuteNonQuery()
            isSaved = CInt(cmd.Parameters("ReturnValue").Value)
            Return isSaved
        Catch ex As Exception

        Finally
            If sqlConnection.State = ConnectionState.Open Then
                sqlConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' No store values are sent for this operation, unlike InsertDetails and DeleteDetails; only
    ''' master, quantity, cost and barcode.
    ''' </summary>
    Public Shared Function UpdateDetails(ByVal MasterId, ByVal Cost, ByVal Qty, ByVal Bracode) As Integer
        Dim isSaved As Integer

        Dim sqlConnection As New SqlConnection(ConStr(False))

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "UpdateDetalis")
        cmd.Parameters.AddWithValue("@Master", MasterId)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@Cost", Cost)
        cmd.Parameters.AddWithValue("@Barcode", Bracode)
        cmd.Parameters.AddWithValue("ReturnValue", isSaved)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            sqlConnection.Open()
            cmd.ExecuteNonQuery()
            isSaved = CInt(cmd.Parameters("ReturnValue").Value)
            Return isSaved
        Catch ex As Exception

        Finally
            If sqlConnection.State = ConnectionState.Open Then
                sqlConnection.Close()
            End If
        End Try
    End Function
    Public Shared Function DeleteMaster(ByVal MasterId) As Integer
        Dim isSaved As Integer

        Dim sqlConnection As New SqlConnection(ConStr(False))

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "DeleteMaster")
        cmd.Parameters.AddWithValue("@Master", MasterId)
        cmd.Parameters.AddWithValue("ReturnValue", isSaved)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            sqlConnection.Open()
            cmd.ExecuteNonQuery()
            isSaved = CInt(cmd.Parameters("ReturnValue").Value)
            Return isSaved
        Catch ex As Exception

        Finally
            If sqlConnection.State = ConnectionState.Open Then
                sqlConnection.Close()
            End If
        End Try
    End Function
    Public Shared Function DeleteDetails(ByVal ID, ByVal Qty, ByVal Bracode, ByVal FromStore, ByVal StoreTo) As Integer
        Dim isSaved As Integer

        Dim sqlConnection As New SqlConnection(ConStr(False))

        Dim cmd As New SqlCommand
        cmd.Connection = sqlConnection
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "DeleteDetalis")
        cmd.Parameters.AddWithValue("@ID", ID)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@Barcode", Bracode)
        cmd.Parameters.AddWithValue("@StoreTo", StoreTo)
        cmd.Parameters.AddWithValue("@StoreFrom", FromStore)
        cmd.Parameters.AddWithValue("ReturnValue", isSaved)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            sqlConnection.Open()
            cmd.ExecuteNonQuery()
            isSaved = CInt(cmd.Parameters("ReturnValue").Value)
            Return isSaved
        Catch ex As Exception

        Finally
            If sqlConnection.State = ConnectionState.Open Then
                sqlConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Returns the MaxID column of the first row of the first result set. There is no Try here, so
    ''' a connection failure, an empty result (Rows(0) out of range) or a DBNull MaxID (CInt cannot
    ''' convert it) reaches the caller as an exception.
    ''' </summary>
    Shared Function Max() As Integer
        Dim cn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "SelectMax")
        da.SelectCommand = cmd
        ' Fill opens the closed connection itself and closes it again afterwards, so the read
        ' methods need no explicit Open or Close.
        da.Fill(ds)
        Return CInt(ds.Tables(0).Rows(0)("MaxID"))
    End Function

    ''' <summary>
    ''' Returns only Tables(0) of what Trans yields for this master; if the procedure produces no
    ''' result set, that index throws.
    ''' </summary>
    Shared Function SelectMasterbyId(ByVal Master) As DataTable
        Dim cn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "SelectMasterbyID")
        cmd.Parameters.AddWithValue("@Master", Master)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds.Tables(0)
    End Function
    Shared Function SelectDetailsbyId(ByVal Master) As DataTable
        Dim cn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "SelectDetalisByMaster")
        cmd.Parameters.AddWithValue("@Master", Master)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' No filter parameter is sent, so the table holds whatever Trans returns for this operation
    ''' across all masters.
    ''' </summary>
    Shared Function SelectAllMaster() As DataTable
        Dim cn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "SelectAllMaster")
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Passes both stores along with the master, so the rows returned can depend on the store pair
    ''' as well as the master.
    ''' </summary>
    Shared Function GetAllDataByMasterID(ByVal MasterID, ByVal FromStore, ByVal ToStore) As DataTable
        Dim cn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "GetAllDataByMasterID")
        cmd.Parameters.AddWithValue("@Master", MasterID)
        cmd.Parameters.AddWithValue("@StoreFrom", FromStore)
        cmd.Parameters.AddWithValue("@StoreTo", ToStore)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Returns the whole DataSet rather than Tables(0), so callers can read every result set the
    ''' procedure produces for this barcode and store pair.
    ''' </summary>
    Public Shared Function GetQtyFromM3radAndMulti(ByVal Barcode, ByVal FromStore, ByVal ToStore) As DataSet
        Dim cn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Trans"
        cmd.Parameters.AddWithValue("@Types", "GetQtyFromM3radAndMulti")
        cmd.Parameters.AddWithValue("@Barcode", Barcode)
        cmd.Parameters.AddWithValue("@StoreFrom", FromStore)
        cmd.Parameters.AddWithValue("@StoreTo", ToStore)
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function
   ''' <summary>
   ''' Runs plain SQL against Stores, since CommandType stays at its Text default, and returns the
   ''' SalesStore flag of the first matching row. If no row matches, Rows(0) throws, and a DBNull
   ''' SalesStore makes CBool throw. Either way the Catch swallows it and the function returns
   ''' False, the Boolean default. Example: a Store_ID whose SalesStore is 1 gives True, and an
   ''' unknown Store_ID gives False.
   ''' </summary>
   Public Shared Function CheckStoreNo(ByVal StoreNo) As Boolean
        Dim cn As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandText = "SELECT * FROM Stores WHERE     (Store_ID = @Store_ID) "
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Store_ID", StoreNo)
        Dim dt As New DataTable
        Try
            da.SelectCommand = cmd
            da.Fill(dt)
            If CBool(dt.Rows(0)("SalesStore")) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        Finally
            ' Everything the method created is disposed here whether the lookup succeeded or
            ' threw.
            cmd.Dispose()
            cn.Dispose()
            da.Dispose()
            dt.Dispose()
        End Try
    End Function
End Class
