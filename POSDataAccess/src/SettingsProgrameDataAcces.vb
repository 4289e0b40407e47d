Imports POSBuissnes
Imports System.Data.SqlClient
''' <summary>
''' Reads and writes rows of SettingsProgram, which holds one row per setting ID per till, with the
''' value in Status.
''' </summary>
Public Class SettingsProgrameDataAcces

    ''' <summary>
    ''' This filters on PointNumber only, so rows from every company and branch that share that till
    ''' number come back. Fill opens and closes the connection itself.
    ''' </summary>
    Public Shared Function GetAllSettingOfProgrameByPointNumber(ByVal PointNumber) As DataTable
        ' Under Option Strict Off the untyped PointNumber arrives as Object, and AddWithValue
        ' picks the SQL type from its runtime value. An Integer goes as int and a String goes as
        ' nvarchar, with SQL Server converting for the comparison. A Nothing argument leaves the
        ' parameter without a value, so the query raises an error instead of returning an empty
        ' table.
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DT As New DataTable
        Dim DA As New SqlDataAdapter
        Cmd.Connection = Con
        ' Besides the setting's ID, Description and Status, the Password column comes back too.
        ' Callers see all four columns for every matching row.
        Cmd.CommandText = "SELECT     ID, Description, Status,Password FROM         SettingsProgram WHERE     (PointNumber = @PointNumber)"
        Cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        DA.SelectCommand = Cmd
        DA.Fill(DT)
        Return DT
    End Function
    Public Shared Function UpdateSettingOfPointUpdateSettingOfPoint(ByVal PointNumber, ByVal PrintOrderWithTDSBuissnes, ByVal PrintOrderWithTDSPrinterNameBuissnes, ByVal PrintOrderWithTDSLanguageBuissnes, ByVal PrintOrderWithOutTDSBuissnes, ByVal PrintOrderWithOutTDSDPrinterNameBuissnes, ByVal PrintOrderWithOutTDSLanguageBuissnes, ByVal PrintKitchenBuissnes, ByVal PrintKitchenPrinterNameBuissnes, ByVal PrintKitchenLanguageBuissnes, ByVal PrintHoldBuissnes, ByVal PrintHoldPrinterNameBuissnes, ByVal PrintHoldLanguageBuissnes, ByVal PrintInvoiceBuissnes, ByVal PrintInvoicePrinterNameBuissnes, ByVal PrintInvoiceLanguageBuissnes, ByVal PrinterNameOfReportInSalesReportPageBuissnes, ByVal LanguageOfReportInSalesReportPageBuissnes, ByVal CustomerNoStart1Buissnes, ByVal CustomerNoStart2Buissnes, ByVal CustomerNolengthBuissnes, ByVal DeleteHoldPasswordBuissnes, ByVal PrintInvoiceWithOutTDSBuissnes, ByVal PrintInvoiceLanguageWithOutTDSBuissnes, ByVal PrintInvoicePrinterNameWithOutTDSBuissnes, ByVal PrintInvoiceWithTheOrderBuissnes, ByVal LetterInTheHoldBuissnes, ByVal NumberOfPtintDeliveryInvoiceBuissnes, ByVal PrintIDeliveryBuissnes, ByVal PrintDeliveryLanguageBuissnes, ByVal PrintDeliveryPrinterNameBuissnes, ByVal DeliveryValueBuissnes, ByVal PricesOfItemPreTaxBuissnes, ByVal TypeOfSystemIsRestaurantBuissnes, ByVal ValueOfTaxBuissnes, ByVal ShowingFlavorsAutomaticBuissnes) As Boolean
    End Function

    ''' <summary>
    ''' Deletes rows of this till only, going by the PointNumber parameter. CompID and BranchID play
    ''' no part in the filter.
    ''' </summary>
    Public Shared Function ClearAllSettingOfPoint(ByVal PointNumber) As Boolean
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim ExecuteInsert As Boolean = False
        ' Returns True only when the delete ran without an exception. Any error is caught and
        ' yields False.
        Try
            Cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
            ' SQL's AND binds tighter than OR, so the ID test reads as (ID < 38 AND ID > 43) OR
            ' (ID < 48 AND ID > 53). That whole test sits inside the PointNumber condition.
            Cmd.CommandText = "DELETE FROM SettingsProgram WHERE (PointNumber = @PointNumber) AND ( ID < 38 AND ID > 43 OR ID < 48 AND ID > 53) "
            Cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
            Cmd.Connection = Con
            Con.Open()
            ' The affected-row count from ExecuteNonQuery is discarded. A delete that matched no
            ' rows still reaches the next lines and returns True.
            Cmd.ExecuteNonQuery()
            Con.Close()
            ExecuteInsert = True
        Catch ex As Exception
            ' Close on a SqlConnection that never opened does nothing, so this is harmless when
            ' Open itself threw.
            Con.Close()
        End Try
        Return ExecuteInsert
    End Function
   
    ''' <summary>
    ''' The Boolean result is never assigned, so callers get False whatever the query finds.
    ''' </summary>
    Public Shared Function Get_AllSettingOfProgram(ByVal compId As Integer, ByVal branchId As Integer, ByVal pointId As Integer) As Boolean
        Dim conn As SqlConnection = New SqlConnection(ConStr)
        Dim sqlquery As String = ""
        Dim myreader As SqlDataReader

        Try
            ' Unlike GetAllSettingOfProgrameByPointNumber, this narrows by company and branch as
            ' well as by till, using the arguments rather than GlobalData.
            sqlquery = "SELECT ID,Description,Status 
                   FROM SettingsProgram 
                   WHERE PointNumber = @pointId
                   AND CompID = @compId
                   AND BranchID = @branchId"
            Using cmd As SqlCommand = New SqlCommand(sqlquery, conn)
                cmd.Parameters.AddWithValue("@pointId", pointId)
                cmd.Parameters.AddWithValue("@compId", compId)
                cmd.Parameters.AddWithValue("@branchId", branchId)
                conn.Open()
                myreader = cmd.ExecuteReader
                Do While myreader.Read

                Loop
                myreader.Close()
            End Using
        Catch ex As Exception

        Finally
            ' Runs on success and on error alike. The Using block has already disposed the command
            ' by this point.
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns True only if the insert completes. Any exception is caught, the connection is closed
    ''' and False is returned.
    ''' </summary>
    Public Shared Function InsertNewSetting(ByVal PointNumber, ByVal ID, ByVal Description, ByVal Status, ByVal Password) As Boolean
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim ExecuteInsert As Boolean = False
        Try
            ' Only five columns are written, and CompID and BranchID are not among them. The label
            ' setters and GetAllPrinterSettings filter on those two columns, so whether they see a
            ' row inserted here depends on what the table stores in them by default.
            Cmd.CommandText = "INSERT INTO SettingsProgram (PointNumber, ID, Description, Status, Password) VALUES  (@PointNumber,@ID,@Description,@Status,@Password)"
            Cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
            Cmd.Parameters.AddWithValue("@ID", ID)
            Cmd.Parameters.AddWithValue("@Description", Description)
            Cmd.Parameters.AddWithValue("@Status", Status)
            Cmd.Parameters.AddWithValue("@Password", Password)
            Cmd.Connection = Con
            Con.Open()
            Cmd.ExecuteNonQuery()
            Con.Close()
            ' Reached only after ExecuteNonQuery returns without error. A constraint violation,
            ' such as a duplicate key if the table defines one, throws instead and ends as False.
            ExecuteInsert = True

        Catch ex As Exception
            Con.Close()
        End Try
        Return ExecuteInsert
    End Function
    ''' <summary>
    ''' Lists every printer with no company, branch or till filter. Fill opens and closes the
    ''' connection itself.
    ''' </summary>
    Public Shared Function GetAllPrinter() As DataTable
        Dim Con As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim DA As New SqlDataAdapter
        ' With no ORDER BY, SQL Server returns the printers in no guaranteed order. Callers that
        ' need a stable list must sort it themselves.
        Cmd.CommandText = "SELECT     PrinterName, PrinterID FROM         PrinterInformation"
        DA.SelectCommand = Cmd
        Cmd.Connection = Con
        Dim DT = New DataTable
        DA.Fill(DT)
        Return DT
    End Function
    ''' <summary>
    ''' Each label setter below writes one fixed setting ID of the current till, company and branch:
    ''' 38 company, 39 barcode, 40 code, 41 phone number, 42 note, 43 print on save, 48 price,
    ''' 49 product name, 50 A10 printer, 51 A4 printer. The return value is never assigned, so
    ''' callers always get Nothing. Errors are caught and dropped, except in printCompanyOnLabel,
    ''' which passes them on to the caller.
    ''' </summary>
    Public Shared Function printCompanyOnLabel(ByVal company) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        ' This is an UPDATE only. If no row with ID 38 exists for the current till, company and
        ' branch, nothing is written and no error is raised. GetAllPrinterSettings then leaves
        ' slot 0 as Nothing.
        cmd.CommandText = "UPDATE    SettingsProgram " _
                        & " SET      Status = @Status " _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 38) AND CompID = @CompID AND BranchID = @BranchID "
        cmd.Parameters.AddWithValue("@Status", company)
        ' PointNumber is not a parameter of this method. It resolves to the same outside name that
        ' GetAllPrinterSettings uses, and the same holds in every label setter below.
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Throw with no argument rethrows the original exception with its stack trace. The
            ' Finally block still runs first and closes the connection.
            Throw
        Finally
            ' The State check keeps Close from running when Open never succeeded. The same guard
            ' is repeated in each setter below.
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function

    ''' <summary>
    ''' Folds tax into the cost and sell price of every purchase line whose purchase has
    ''' Tax_free_Card_No '1', then sets Tax_Per to 0. For example, a cost of 100 at a rate of 15
    ''' becomes 115 with Tax_Per 0. Errors are caught and dropped.
    ''' </summary>
    Public Shared Sub FixPurchase()
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        ' SQL Server evaluates every SET expression against the row as it was before the update.
        ' Both prices therefore use the old rate even though Tax_Per is zeroed in the same
        ' statement. Because the rate ends at 0, running this again adds nothing to rows already
        ' folded.
        cmd.CommandText = "update PS set " & vbTab & "PS.Item_Cost =  (PS.Item_Cost * PS.Tax_Per / 100) + PS.Item_Cost,PS.Sell_Price =  (PS.Sell_Price * PS.Tax_Per / 100) + PS.Sell_Price,PS.Tax_Per = 0 from SlavePurchase " _
                        & " PS inner join MasterPurchase MP on PS.Purchase_No = MP.Purchase_No" _
                        & " where MP.Tax_free_Card_No = '1' "
        ' The inner join means purchase lines with no matching MasterPurchase row are left
        ' untouched. So are lines whose purchase has any card value other than '1'.
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes setting ID 39, which GetAllPrinterSettings returns in slot 1 (39 − 38). The empty
    ''' Catch means a failed write looks the same to the caller as a successful one.
    ''' </summary>
    Public Shared Function printBarcodeOnLabel(ByVal barcode) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 39) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", barcode)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 40, read back in slot 2 of GetAllPrinterSettings. A missing row makes the
    ''' update change nothing.
    ''' </summary>
    Public Shared Function printCodeOnLabel(ByVal code) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 40) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", code)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 41, read back in slot 3 (41 − 38).
    ''' </summary>
    Public Shared Function printPhoneNoOnLabel(ByVal phoneNo) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 41) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", phoneNo)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 42, read back in slot 4 (42 − 38).
    ''' </summary>
    Public Shared Function printNoteOnLabel(ByVal note) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 42) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", note)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 43, the last ID of the first range, read back in slot 5. The value is
    ''' stored as passed. AddWithValue types it from the argument, and SQL Server converts it to the
    ''' Status column's type.
    ''' </summary>
    Public Shared Function printPrintOnSaveOnLabel(ByVal printOnSave) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 43) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", printOnSave)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 48, the first ID of the second range. GetAllPrinterSettings maps it to
    ''' slot 6 (48 − 42), directly after slot 5.
    ''' </summary>
    Public Shared Function printPriceOnLabel(ByVal price) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 48) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", price)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 49, read back in slot 7 (49 − 42).
    ''' </summary>
    Public Shared Function printProductNameOnLabel(ByVal pName) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 49) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", pName)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 50, read back in slot 8 (50 − 42). The printer name passed here is stored
    ''' as given; it is not checked against PrinterInformation.
    ''' </summary>
    Public Shared Function PrinterNameA10(ByVal A10) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 50) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", A10)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Writes setting ID 51, the highest ID read by GetAllPrinterSettings, which places it in slot
    ''' 9 (51 − 42).
    ''' </summary>
    Public Shared Function PrinterNameA4(ByVal A4) As String
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = Con
        cmd.CommandText = "UPDATE    SettingsProgram" _
                        & " SET      Status = @Status" _
                        & " WHERE    (PointNumber = @PointNumber) AND (ID = 51) AND CompID = @CompID AND BranchID = @BranchID"
        cmd.Parameters.AddWithValue("@Status", A4)
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        Try
            Con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns the label and printer settings for this till, company and branch. IDs 38 to 43 and
    ''' 48 to 51 make ten rows, hence ten slots with indices 0 to 9.
    ''' </summary>
    Public Shared Function GetAllPrinterSettings() As Array
        Dim Con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        ' The outer parentheses keep both ID ranges together, so the till, company and branch
        ' filters apply to each of them. Without those parentheses, rows with IDs 48 to 51 would
        ' come back for every till.
        cmd.CommandText = "SELECT    ID, Status FROM SettingsProgram " _
                        & " WHERE (ID >= 38 AND ID <= 43 OR  ID >= 48 AND ID <= 51) " _
                        & " AND (PointNumber = @PointNumber) and CompID = @CompID and BranchID = @BranchID   "
        ' PointNumber here is the module property, so each call does a fresh till lookup.
        cmd.Parameters.AddWithValue("@PointNumber", PointNumber)
        cmd.Parameters.AddWithValue("@BranchID", GlobalData.BranchNo)
        cmd.Parameters.AddWithValue("@CompID", GlobalData.CompanyID)
        cmd.Connection = Con
        Dim dr As SqlDataReader
        ' In Visual Basic the 9 is the upper bound, not the length, so this gives ten elements,
        ' indices 0 to 9.
        Dim array As String() = New String(9) {}
        Con.Open()
        dr = cmd.ExecuteReader
        ' When no rows match, the loop is skipped and all ten slots stay Nothing. Callers must
        ' handle Nothing in any slot.
        If dr.HasRows Then
            Do While dr.Read
                ' Slot n holds setting ID 38 + n for n up to 5 and ID 42 + n from 6 on. A slot whose
                ' row is missing stays Nothing.
                Dim id As Integer = CInt(dr("ID"))
                ' For example, ID 40 goes to slot 2 and ID 50 goes to slot 8. If two rows share an
                ' ID, the one read last overwrites the earlier value.
                array(If(id <= 43, id - 38, id - 42)) = dr("Status").ToString
            Loop
        End If
        dr.Close()
        Con.Close()
        ' The result is declared as Array but holds a String(). Callers index it by slot number,
        ' so slot 0 is always the company setting and slot 9 the A4 printer.
        Return array
    End Function
End Class
