' Reads and writes invoice-related data in SQL Server: invoice number lookups, returned
' quantities, loyalty points and driver dispatch records. Shared functions each build their own
' connection from SharedModule.ConStr(False) and close it before returning. Instance methods share
' the oSqlConnection field created by the constructor. Each instance update method opens that
' connection, runs one command inside the transaction held in tra, commits, then disposes the
' connection and stores a fresh closed one so the next call on the same instance can open it
' again.
#Region "Imports"
Imports System.Data.SqlClient
Imports POSEntity
Imports sqlH
#End Region
Partial Public Class InvoiceDataAcces
#Region "Attributes"
    ''' <summary>
    ''' Created closed by the constructor and used by every instance method. Each method opens it
    ''' itself. The update methods replace it with a new object after committing, while
    ''' GetMaxInvoiceTemp only closes it, which still allows a later Open.
    ''' </summary>
    Private oSqlConnection As SqlConnection
    ''' <summary>
    ''' Reassigned at the start of each instance method, so only the most recent call's command is
    ''' held here.
    ''' </summary>
    Private oSqlCommand As SqlCommand
    Private oSqlDataAdapter As SqlDataAdapter
    Private ds As New DataSet
    Private _CompID As Integer
    Private _BranchID As Integer
#End Region

#Region "PTOP Fuctions"


#End Region

#Region "Operation Functions"

#End Region
#Region "Constructors"

    ''' <summary>
    ''' Builds the connection without opening it. Instance methods open and close it per call, so
    ''' the constructor holds no open resource.
    ''' </summary>
    Sub New()
        oSqlConnection = New SqlConnection(SharedModule.ConStr(False))
    End Sub
#End Region

    ''' <summary>
    ''' Each update method replaces this transaction with a new one and disposes it before the
    ''' method ends.
    ''' </summary>
    Private tra As SqlTransaction

    ''' <summary>
    ''' Returns the highest invoice number for the company and branch. MAX over no rows gives
    ''' DBNull, which maps to 0. An exception is passed on to the caller.
    ''' </summary>
    Public Shared Function GetMaxInvoiceSh(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(SharedModule.ConStr(False))
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.CommandText = "SELECT MAX(Invoice_No) AS MaxInvoice FROM MasterInvoice where  CompID = @CompID and  Branch_No = @BranchID"
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        oSqlCommand.Connection = oSqlConnection
        Try
            ' For this freshly created connection the state is always Closed, so the guard does
            ' nothing here and Open runs directly.
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlConnection.Open()
            ' The query is executed here for the DBNull test and executed again on the Else branch
            ' to obtain the value itself.
            If IsDBNull(oSqlCommand.ExecuteScalar) Then
                ' The string "0" is converted to the declared Integer return type, so callers
                ' receive 0 when no invoices match.
                Return "0"
            Else
                Return oSqlCommand.ExecuteScalar
            End If
        Catch
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
    End Function
    ''' <summary>
    ''' Totals the quantity of one barcode already recorded on return documents that reference the
    ''' given invoice. The subquery collects Master_No of every MasterReturnsProduct row whose
    ''' ReferanceInvoiceNo matches, and slave rows are matched on Slave_No. No matching rows give a
    ''' NULL SUM, which becomes 0.
    ''' </summary>
    Public Shared Function GetRQty(ByVal ReferanceInvoiceNo As Integer, ByVal ItemBarcode As String) As Integer
        Dim RQty As Double
        Dim oSqlConnection As New SqlConnection(SharedModule.ConStr(False))
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.CommandText = "Select SUM(Qty) As RQty from SlaveReturnsProduct where  Slave_No in(select Master_No  From MasterReturnsProduct where ReferanceInvoiceNo=@ReferanceInvoiceNo)AND SlaveReturnsProduct.Item_Barcode =@Item_Barcode"
        oSqlCommand.Parameters.AddWithValue("@ReferanceInvoiceNo", ReferanceInvoiceNo)
        oSqlCommand.Parameters.AddWithValue("@Item_Barcode", ItemBarcode)
        oSqlCommand.Connection = oSqlConnection
        Try
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlConnection.Open()
            If IsDBNull(oSqlCommand.ExecuteScalar) Then
                RQty = 0
            Else
                RQty = oSqlCommand.ExecuteScalar
            End If
        Catch
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
        ' RQty is a Double and is rounded to Integer on return using banker's rounding. For
        ' example, returns of 2 and 1.5 sum to 3.5, which comes back as 4, and a sum of 2.5 would
        ' come back as 2.
        Return RQty
    End Function
    ''' <summary>
    ''' Both parameters are untyped Objects passed as they are to SP_PointsCalculation. The result
    ''' is 1 when the procedure ran; an error is passed on to the caller.
    ''' </summary>
    Public Shared Function CalcPoints(Optional ByVal PointsCard = "", Optional ByVal Invoice_No = 0)
        ' With the defaults, the procedure receives an empty string for @PointsCard and 0 for
        ' @Invoice_No. The declared return is Object, so callers get a boxed 1.
        Dim oSqlConnection As New SqlConnection(SharedModule.ConStr(False))
        Dim oSqlCommand As New SqlCommand
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.CommandType = CommandType.StoredProcedure
        oSqlCommand.CommandText = "SP_PointsCalculation"
        oSqlCommand.Parameters.AddWithValue("@PointsCard", PointsCard)
        oSqlCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)

        Try
            oSqlConnection.Open()
            oSqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            ' The close is guarded because Open may have thrown before the connection reached the
            ' Open state.
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
        End Try

        Return 1
    End Function
    ''' <summary>
    ''' Same query as GetMaxInvoiceSh with the parameters named after the columns. Errors are written
    ''' to Debug output and then passed on to the caller.
    ''' </summary>
    Public Shared Function GetMaxInvoice(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim oSqlConnection As New SqlConnection(SharedModule.ConStr(False))
        Dim oSqlCommand As New SqlCommand
        Dim oSqlDataAdapter As New SqlDataAdapter
        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = "SELECT MAX(Invoice_No) AS MaxInvoice FROM MasterInvoice  WHERE Branch_No = @Branch_No  and CompID=@CompID "
        oSqlCommand.Parameters.AddWithValue("@Branch_No", BranchID)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Connection = oSqlConnection
        Try
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlConnection.Open()
            If IsDBNull(oSqlCommand.ExecuteScalar) Then
                Return "0"

            Else
                Return oSqlCommand.ExecuteScalar
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
    End Function
    ''' <summary>
    ''' Instance counterpart of GetMaxInvoice for MasterInvoiceTemp. It filters only by branch, not
    ''' by company. It runs on the shared connection and returns 0 when the branch has no rows.
    ''' </summary>
    Function GetMaxInvoiceTemp(ByVal BranchID As Integer) As Integer
        oSqlCommand = New SqlCommand

        oSqlCommand.CommandText = "SELECT MAX(Invoice_No) AS MaxInvoice FROM MasterInvoiceTemp  WHERE Branch_No = @Branch_No"
        oSqlCommand.Parameters.AddWithValue("@Branch_No", BranchID)
        oSqlCommand.Connection = oSqlConnection
        Try
            If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
            oSqlConnection.Open()
            If IsDBNull(oSqlCommand.ExecuteScalar) Then
                Return "0"

            Else
                Return oSqlCommand.ExecuteScalar
            End If
        Catch
            Throw
        Finally
            oSqlConnection.Close()
        End Try
        oSqlCommand.Dispose()
    End Function
    ''' <summary>
    ''' Sets status, driver and out-time on the DriverDispatch row(s) with the given OrderNo. It
    ''' returns 1 after a successful commit and 0 if the commit throws. If the update itself throws,
    ''' the transaction is rolled back, the connection is closed and the error is passed on. The
    ''' affected row count is not checked, so an unknown OrderNo still returns 1.
    ''' </summary>
    Public Function UpdateDriverDispatch(ByVal OrderNo As String, ByVal D_OutTime As String, ByVal Status As Integer, ByVal DriverID As Integer, ByVal DriverName As String) As Integer
        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = "Update DriverDispatch  SET Status = @Status , DriverID= @DriverID, DriverName= @DriverName ,D_OutTime=@D_OutTime WHERE OrderNo= @OrderNo "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@OrderNo", OrderNo)
        ' CDate parses the text with the current culture. Unparseable text throws before the
        ' connection is opened.
        oSqlCommand.Parameters.AddWithValue("@D_OutTime", CDate(D_OutTime))
        oSqlCommand.Parameters.AddWithValue("@Status", Status)
        oSqlCommand.Parameters.AddWithValue("@DriverID", DriverID)
        oSqlCommand.Parameters.AddWithValue("@DriverName", DriverName)


        Dim ID As Integer = 0
        ' The connection must be open before BeginTransaction. SqlClient also rejects a command
        ' run on a connection with a pending local transaction unless the command's Transaction is
        ' set, which is why the next two lines are paired.
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction
        oSqlCommand.Transaction = tra
        Try
            oSqlCommand.ExecuteNonQuery()
            ID = 1
        Catch ex As Exception
            tra.Rollback()
            tra.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Close()
            Throw

        End Try
        Try
            tra.Commit()
        Catch ex As Exception
            ID = 0
            ' In this block, Rollback runs only when Commit itself throws.
            tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            If oSqlConnection.State <> ConnectionState.Closed Then oSqlConnection.Close()
            ' Disposing and replacing the connection returns the instance to the state the
            ' constructor left it in: a closed connection ready for the next method.
            oSqlConnection.Dispose()
            oSqlConnection = New SqlConnection(SharedModule.ConStr(False))
            tra.Dispose()
        End Try
        Return ID
    End Function
    ''' <summary>
    ''' Assigns a driver to the MasterInvoice row whose Invoice_No equals OrderNo, with the string
    ''' parameter compared against that column. The commit, result and error handling are the same
    ''' as in UpdateDriverDispatch, so 1 is returned even when no invoice matched.
    ''' </summary>
    Public Function UpdateDriverID(ByVal OrderNo As String, ByVal DriverID As Integer) As Integer
        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = "Update MasterInvoice  SET Delivery_Man_No = @DriverID WHERE Invoice_No= @OrderNo "
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@OrderNo", OrderNo)
        oSqlCommand.Parameters.AddWithValue("@DriverID", DriverID)

        Dim ID As Integer = 0
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction
        oSqlCommand.Transaction = tra
        Try
            oSqlCommand.ExecuteNonQuery()
            ID = 1
        Catch ex As Exception
            tra.Rollback()
            tra.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Close()
            Throw

        End Try
        Try
            tra.Commit()
        Catch ex As Exception
            ID = 0
            tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            If oSqlConnection.State <> ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            oSqlConnection = New SqlConnection(SharedModule.ConStr(False))
            tra.Dispose()
        End Try
        Return ID
    End Function
    ''' <summary>
    ''' Registers a driver as available. If no DispatchAvailable row has this ID, one is inserted
    ''' with NO set to the current maximum plus one (existing NOs 1 to 7 give 8, an empty table
    ''' gives 1). If a row already exists, only Status is set to 1 and DriverDate is refreshed,
    ''' ignoring the passed DriverName and Status.
    ''' </summary>
    Public Function InsertDriversAvailable(ByVal ID As Integer, ByVal DriverName As String, ByVal Status As Integer)
        oSqlCommand = New SqlCommand
        oSqlCommand.CommandText = "declare @IsExist as int = 0 " & vbCrLf &
            "(select @IsExist =isnull(count(ID),0)   from dispatchAvailable  where ID = @ID )" & vbCrLf &
            "if @IsExist =0 " & vbCrLf &
            "BEGIN " & vbCrLf &
            "INSERT INTO DispatchAvailable ([NO],ID,DriverName,Status,DriverDate) " & vbCrLf &
            "VALUES ((SELECT ISNULL(MAX(NO),0)+1 AS ID FROM DispatchAvailable ), @ID,@DriverName,@Status , GETDATE()) " & vbCrLf &
            "END" & vbCrLf &
            "else " & vbCrLf &
            "BEGIN " & vbCrLf &
            "UPDATE DispatchAvailable SET Status  = 1,DriverDate =GETDATE() where ID = @ID" & vbCrLf &
            "END  " & vbCrLf
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@ID", ID)
        oSqlCommand.Parameters.AddWithValue("@DriverName", DriverName)
        oSqlCommand.Parameters.AddWithValue("@Status", Status)
        ' Becomes 1 only when the batch ran and the commit succeeded. A commit failure resets it
        ' to 0 after the rollback.
        Dim bID As Integer = 0
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction
        oSqlCommand.Transaction = tra
        Try
            oSqlCommand.ExecuteNonQuery()
            bID = 1
        Catch ex As Exception

        End Try
        Try
            tra.Commit()
        Catch ex As Exception
            bID = 0
            tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            If oSqlConnection.State <> ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            oSqlConnection = New SqlConnection(SharedModule.ConStr(False))
            tra.Dispose()
        End Try
        Return bID
    End Function
    ''' <summary>
    ''' Changes a driver's availability status and stamps DriverDate with the server time, or
    ''' deletes the driver's row when IsDelete is True. The declared return is Object carrying 1 or
    ''' 0, and an execution error is rolled back and passed on.
    ''' </summary>
    Public Function UpdateDriversAvailable(ByVal ID As Integer, ByVal Status As Integer, Optional ByVal IsDelete As Boolean = False)
        oSqlCommand = New SqlCommand
        If IsDelete Then
            oSqlCommand.CommandText = "DELETE FROM DispatchAvailable where ID=@ID"
        Else
            oSqlCommand.CommandText = "UPDATE DispatchAvailable SET Status= @Status , DriverDate=GetDate() where ID=@ID"
        End If

        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@ID", ID)
        ' @Status is added in both branches. The DELETE text does not reference it, so the
        ' supplied value has no effect there.
        oSqlCommand.Parameters.AddWithValue("@Status", Status)
        Dim bID As Integer = 0
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction
        oSqlCommand.Transaction = tra
        Try
            oSqlCommand.ExecuteNonQuery()
            bID = 1
        Catch ex As Exception
            tra.Rollback()
            tra.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Close()
            Throw

        End Try
        Try
            tra.Commit()
        Catch ex As Exception
            bID = 0
            tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            If oSqlConnection.State <> ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            oSqlConnection = New SqlConnection(SharedModule.ConStr(False))
            tra.Dispose()
        End Try
        Return bID
    End Function
    ''' <summary>
    ''' Adds a dispatch record for an order. The new ID is computed inside the same INSERT as the
    ''' current maximum ID plus one, so the first record in an empty table gets 1. It returns 1 when
    ''' the commit succeeds and 0 when the commit throws.
    ''' </summary>
    Public Function InsertDriverDispatch(ByVal OrderNo As String, ByVal D_Address As String, ByVal D_PhoneNo As String, ByVal D_Date As Date, ByVal D_Time As String, ByVal Status As Integer, ByVal DriverID As Integer, ByVal DriverName As String, ByVal NetTotal1 As Double, ByVal CustumerID As Integer, ByVal CustName As String) As Integer
        Dim Currdate As Date = New Date(Convert.ToInt32(DateTime.Now.Year), Convert.ToInt32(DateTime.Now.Month), Convert.ToInt32(DateTime.Now.Day))
        oSqlCommand = New SqlCommand
        ' Computing the ID in the statement itself keeps the read of MAX(ID) and the insert in one
        ' command under the transaction opened below.
        oSqlCommand.CommandText = "INSERT INTO DriverDispatch (ID, OrderNo, D_Address,D_PhoneNo, D_Date, D_Time, Status, DriverID, DriverName , NetTotal , CustID,CustName ) VALUES ((SELECT ISNULL(MAX(ID),0) +1 AS ID FROM DriverDispatch), @OrderNo, @D_Address,@D_PhoneNo, @D_Date, @D_Time, @Status, @DriverID, @DriverName,@NetTotal,@CustID,@CustName) "

        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.Parameters.AddWithValue("@OrderNo", OrderNo)
        oSqlCommand.Parameters.AddWithValue("@D_Address", D_Address)
        oSqlCommand.Parameters.AddWithValue("@D_PhoneNo", D_PhoneNo)
        oSqlCommand.Parameters.AddWithValue("@D_Date", D_Date)
        ' When D_Time is exactly two spaces and a colon (an empty time box), the current local time
        ' is stored instead, as a typed time is (HH:mm).
        oSqlCommand.Parameters.AddWithValue("@D_Time", IIf(D_Time = "  :", Now.ToString("HH:mm"), D_Time))
        oSqlCommand.Parameters.AddWithValue("@Status", Status)
        oSqlCommand.Parameters.AddWithValue("@DriverID", DriverID)
        oSqlCommand.Parameters.AddWithValue("@DriverName", DriverName)
        oSqlCommand.Parameters.AddWithValue("@NetTotal", NetTotal1)
        oSqlCommand.Parameters.AddWithValue("@CustID", CustumerID)
        oSqlCommand.Parameters.AddWithValue("@CustName", CustName)
        Dim ID As Integer = 0
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction
        oSqlCommand.Transaction = tra
        Try
            oSqlCommand.ExecuteNonQuery()
            ID = 1
        Catch ex As Exception

        End Try
        Try
            ' The commit runs as a separate step so that a commit failure can be told apart and
            ' reported as 0 after the rollback.
            tra.Commit()

        Catch ex As Exception
            ID = 0
            tra.Rollback()
        Finally
            oSqlCommand.Dispose()
            If oSqlConnection.State <> ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            oSqlConnection = New SqlConnection(SharedModule.ConStr(False))
            tra.Dispose()
        End Try
        Return ID
    End Function

#Region "InvoiceEndingOfDay"

#End Region

End Class
