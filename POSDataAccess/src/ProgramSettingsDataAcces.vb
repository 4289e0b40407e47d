' Reads and writes program settings kept per point, company and branch in the SettingsProgram
' table, account mappings in AccountIntegration, and a language list fetched through a stored
' procedure. Every method is Shared and builds its own SqlConnection from ConStr, which comes from
' the shared module, so the class holds no state and callers may use the methods in any order. The
' setting readers return either Status values in ID order or the Password column of one fixed-ID
' row. Exceptions are caught inside each method, so a failed call returns the function's default
' value instead of throwing.
Imports System.Data.SqlClient
Imports POSBuissnes.SharedModule
Public Class ProgramSettingsDataAcces
    Public Shared Function GetAll_Language() As DataSet

        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim SelectedData As New DataSet
        Dim sda As New SqlDataAdapter

        Try


            cmd.Connection = conn
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_Languages"
            cmd.Parameters.AddWithValue("@Type", "GetAllLanguages")
            sda.SelectCommand = cmd
            sda.Fill(SelectedData)
            Return SelectedData


        Catch ex As Exception
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Updates Status and Password of the one SettingsProgram row matched by setting ID, point
    ''' number, company and branch. No row is inserted when none matches. The parameters are
    ''' untyped, so AddWithValue infers each SQL type from the runtime value passed in.
    ''' </summary>
    Public Shared Function SaveSetting(ByVal point, ByVal status, ByVal id, ByVal pasword, ByVal CompID, ByVal BranchID) As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim result As Boolean = False

        cmd.Connection = conn
        cmd.CommandText = "UPDATE    SettingsProgram SET      Status = @Status, Password = @Pasword WHERE    (ID = @ID) AND (PointNumber = @PointNo) and CompID=@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@PointNo", point)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@Status", status)
        cmd.Parameters.AddWithValue("@Pasword", pasword)
        cmd.Parameters.AddWithValue("@ID", id)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            conn.Open()
            ' ExecuteNonQuery returns the affected row count, which is converted to Boolean: 0
            ' gives False and any nonzero count, such as 1, gives True. On an exception, result
            ' keeps its initial False.
            result = cmd.ExecuteNonQuery
        Catch ex As Exception
        Finally
            ' Closing in Finally releases the connection whether the update succeeded or threw.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Returns the Status values for a point, company and branch in a String array, filled in
    ''' ascending ID order. Position n holds the nth row by ID, not necessarily the row whose ID is
    ''' n, and slots past the last row stay Nothing.
    ''' </summary>
    Public Shared Function GetAllSettings(ByVal pointNo, ByVal CompID, ByVal BranchID) As Array
        Try
            ' goDefault starts False. When the first query finds no rows, it is set True and
            ' control jumps back to the label, which rebuilds the command so the point number
            ' becomes 1. For example, a request for point 3 with no rows reads point 1's rows
            ' instead.
            Dim goDefault = False
GETSYSTEMSETTINGS:
            Dim conn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            cmd.CommandText = " SELECT Status,ID  FROM SettingsProgram  WHERE  PointNumber = @PointNumber  AND CompID=@CompID   AND (BranchID=@BranchID ) ORDER BY ID "
            cmd.Parameters.AddWithValue("@PointNumber", IIf(goDefault, 1, pointNo))
            cmd.Parameters.AddWithValue("@CompID", CompID)
            ' A branch ID of -1 is replaced with 1, and any other value is used as given. For
            ' example, -1 queries BranchID = 1, while 4 queries 4.
            cmd.Parameters.AddWithValue("@BranchID", IIf(BranchID = -1, 1, BranchID))
            cmd.Connection = conn
            ' The upper bound 300 gives indices 0 through 300, which is 301 slots. A 302nd row
            ' would raise an index exception, which the Catch absorbs, so the function would
            ' return Nothing.
            Dim settingsInfo(300) As String
            conn.Open()
            Dim rd As SqlDataReader = cmd.ExecuteReader
            If rd.HasRows Then
                Dim index = 0
                While rd.Read
                    settingsInfo(index) = rd("Status").ToString
                    index = index + 1
                End While
            Else
                goDefault = True
                GoTo GETSYSTEMSETTINGS
            End If
            Return settingsInfo
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Returns the Status of one setting ID for a company and branch. If several rows match, each
    ''' Read overwrites Status, so the last row read wins. If none match, Status is never assigned
    ''' and the function returns Nothing.
    ''' </summary>
    Public Shared Function GetSettingsById(ByVal settingId, ByVal CompanyID, ByVal BranchID) As String
        Try
            Dim conn As New SqlConnection(ConStr)
            Dim cmd As New SqlCommand
            cmd.CommandText = "SELECT Status  FROM SettingsProgram  WHERE  ID = @SettingId and CompID = @CompanyID and BranchID=@BranchID  ORDER BY ID "
            cmd.Parameters.AddWithValue("@SettingId", settingId)
            cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Connection = conn
            Dim Status As String
            conn.Open()
            Dim rd As SqlDataReader = cmd.ExecuteReader
            If rd.HasRows Then
                While rd.Read
                    Status = rd("Status").ToString
                End While
            End If
            ' Assigning to the function name sets the return value, and control then falls out of
            ' the Try.
            GetSettingsById = Status
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Reads the Password column of the SettingsProgram row with ID 21 for the given point, company
    ''' and branch. ExecuteScalar yields the first column of the first row, or Nothing when no row
    ''' matches, and the value is converted to String on return.
    ''' </summary>
    Public Shared Function GetHoldPassword(ByVal Point, ByVal CompanyID, ByVal BranchID) As String
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandText = "Select Password From SettingsProgram Where (ID = 21) AND (PointNumber = @PointNo) and CompID = @CompanyID and BranchID=@BranchID"
        cmd.Parameters.AddWithValue("@PointNo", Point)
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            conn.Open()
            cmd.ExecuteScalar()
            Return cmd.ExecuteScalar
        Catch ex As Exception
        Finally
            ' The Finally block runs after the Return value has been evaluated, so the connection
            ' is closed before the caller receives the password.
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as GetHoldPassword but for the row with ID 45. It returns that row's Password
    ''' column as a String, or Nothing when no row matches or the query fails.
    ''' </summary>
    Public Shared Function GetOpenCash(ByVal Point, ByVal CompanyID, ByVal BranchID) As String
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandText = "Select Password From SettingsProgram Where (ID = 45) AND (PointNumber = @PointNo) and CompID = @CompanyID and BranchID=@BranchID"
        cmd.Parameters.AddWithValue("@PointNo", Point)
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            conn.Open()
            cmd.ExecuteScalar()
            Return cmd.ExecuteScalar
        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same lookup pattern, reading the Password of the row with ID 100 for this point, company and
    ''' branch.
    ''' </summary>
    Public Shared Function GetPackupPassword(ByVal Point, ByVal CompanyID, ByVal BranchID) As String
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandText = "Select Password From SettingsProgram Where (ID = 100) AND (PointNumber = @PointNo) and CompID = @CompanyID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@PointNo", Point)
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            conn.Open()
            cmd.ExecuteScalar()
            Return cmd.ExecuteScalar
        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same lookup pattern for the row with ID 104. The parameters are added in a different order
    ''' here, but SqlClient binds them by name, so the order has no effect.
    ''' </summary>
    Public Shared Function GetDiscountOnComboPassword(ByVal Point, ByVal CompanyID, ByVal BranchID) As String
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandText = "Select Password From SettingsProgram Where (ID = 104) AND (PointNumber = @PointNo) and CompID = @CompanyID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@PointNo", Point)
        Try
            conn.Open()
            cmd.ExecuteScalar()
            Return cmd.ExecuteScalar
        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same lookup pattern, reading the Password of the row with ID 106 for this point, company and
    ''' branch.
    ''' </summary>
    Public Shared Function GetChangeSalePricePassword(ByVal Point, ByVal CompanyID, ByVal BranchID) As String
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandText = "Select Password From SettingsProgram Where (ID = 106) AND (PointNumber = @PointNo) and CompID = @CompanyID and BranchID=@BranchID  "
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@PointNo", Point)
        Try
            conn.Open()
            cmd.ExecuteScalar()
            Return cmd.ExecuteScalar
        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Saves the six account values in one SQL batch. If COUNT(*) for the company and branch is 0,
    ''' it runs the INSERT branch; otherwise it updates the matching rows. No return type is
    ''' declared and no value is returned, so callers receive Nothing.
    ''' </summary>
    Public Shared Function SaveAccountSetting(ByVal BoxAccount, ByVal SalesAccount, ByVal ReturnSalesAccount, ByVal TaxAccount,
                                             ByVal PurchasesAccount, ByVal ReturnPurchasesAccount, ByVal CompanyID, ByVal BranchID)
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandText = "IF (SELECT COUNT(*) FROM AccountIntegration where CompanyID=@CompanyID and BranchID=@BranchID ) = 0 " & vbCrLf &
"BEGIN INSERT INTO AccountIntegration (BoxAccount, SalesAccount, ReturnSalesAccount, TaxAccount, PurchasesAccount, ReturnPurchasesAccount) " & vbCrLf &
"VALUES (@BoxAccount, @SalesAccount, @ReturnSalesAccount, @TaxAccount, @PurchasesAccount, @ReturnPurchasesAccount) END  ELSE BEGIN " & vbCrLf &
"UPDATE AccountIntegration SET BoxAccount = @BoxAccount, SalesAccount = @SalesAccount, ReturnSalesAccount = @ReturnSalesAccount, TaxAccount = @TaxAccount, PurchasesAccount = @PurchasesAccount," & vbCrLf &
"ReturnPurchasesAccount = @ReturnPurchasesAccount  where CompanyID=@CompanyID and BranchID=@BranchID  END"
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' An empty account string is sent as DBNull, so the column stores NULL rather than "". For
        ' example, a TaxAccount of "" becomes NULL, while "4010" is stored as given. In VB,
        ' Nothing compares equal to "", so a Nothing argument also becomes NULL.
        If BoxAccount <> "" Then
            cmd.Parameters.AddWithValue("@BoxAccount", BoxAccount)
        Else
            cmd.Parameters.AddWithValue("@BoxAccount", DBNull.Value)
        End If
        If SalesAccount <> "" Then
            cmd.Parameters.AddWithValue("@SalesAccount", SalesAccount)
        Else
            cmd.Parameters.AddWithValue("@SalesAccount", DBNull.Value)
        End If
        If ReturnSalesAccount <> "" Then
            cmd.Parameters.AddWithValue("@ReturnSalesAccount", ReturnSalesAccount)
        Else
            cmd.Parameters.AddWithValue("@ReturnSalesAccount", DBNull.Value)
        End If
        If TaxAccount <> "" Then
            cmd.Parameters.AddWithValue("@TaxAccount", TaxAccount)
        Else
            cmd.Parameters.AddWithValue("@TaxAccount", DBNull.Value)
        End If
        If PurchasesAccount <> "" Then
            cmd.Parameters.AddWithValue("@PurchasesAccount", PurchasesAccount)
        Else
            cmd.Parameters.AddWithValue("@PurchasesAccount", DBNull.Value)
        End If
        If ReturnPurchasesAccount <> "" Then
            cmd.Parameters.AddWithValue("@ReturnPurchasesAccount", ReturnPurchasesAccount)
        Else
            cmd.Parameters.AddWithValue("@ReturnPurchasesAccount", DBNull.Value)
        End If
        Try
            conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Loads every AccountIntegration row for the company and branch into a DataTable, with the
    ''' adapter opening and closing the connection during Fill. Because dt is created before the Try
    ''' and returned after it, a failed query gives the caller an empty table rather than Nothing.
    ''' </summary>
    Public Shared Function FillAccountIntegration(ByVal CompanyID, ByVal BranchID) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim dt As New DataTable
        Try
            Dim cmd As New SqlCommand
            Dim sda As New SqlDataAdapter
            cmd.Connection = conn
            cmd.CommandText = "SELECT * FROM AccountIntegration " _
                & " where CompID=@CompanyID and BranchID=@BranchID  "
            cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            sda.SelectCommand = cmd
            sda.Fill(dt)
            ' Fill has already copied the rows into dt, so disposing the command and adapter does
            ' not affect the returned table.
            cmd.Dispose()
            sda.Dispose()
        Catch
        End Try
        Return dt
    End Function
End Class
