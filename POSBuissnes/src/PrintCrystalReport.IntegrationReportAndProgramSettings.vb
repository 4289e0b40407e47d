' Prints an integration report for a sales invoice through Crystal Reports, reads a table's hold
' status, and keeps settings and card-processing setup for the point of sale. WriteError is the
' shared error sink: the report method sets the shared LineNo before each risky step, so a logged
' entry records the last step reached. The programsettings wrappers pass calls to data-access
' classes and scope most of them by the shared PrintCrystalReport.r_CompID and r_BranchID. The
' Credit_Authorize methods open their own SqlConnection from ConStr and run parameterized SQL
' directly.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSDataAccess
Imports System.Net.Mail
Imports POSBuissnes.SharedModule.Aclass
Imports System.Web
Imports System.IO
Imports System.Management

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Builds the RptDTF report from the integration rows for InvNo and, unless PrintReport is
    ''' False, prints it to the sales-report printer. It returns the ReportDocument whenever rows
    ''' exist, even if printing failed. When there are no rows, or an exception escapes, no Return
    ''' runs and the caller gets Nothing, so callers must test for Nothing before showing the
    ''' report.
    ''' </summary>
    Public Shared Function Get_IntegrationReportBySalesReport(ByVal InvNo As Integer, ByVal ReferenceId As String, Optional ByVal Inv_NoIntegration As String = "", Optional ByVal Image_Integration As Image = Nothing, Optional ByVal PrintReport As Boolean = True) As Object
        Try
            Dim Dt As New DataTable
            Dt = SalesReportMaker.Get_IntegrationReport(InvNo, "", Inv_NoIntegration, Nothing)
            ' Rows.Count is an Integer used as a condition, so any nonzero count (for example 3
            ' rows) is True and 0 is False.
            If Dt.Rows.Count Then
                Dim rptDoc As New ReportDocument
                Dim rpt As New RptDTF
                ' LineNo is the shared marker that the Catch blocks pass to WriteError; updating
                ' it before each step lets the log show how far the method got.
                LineNo = 25820
                rpt.SetDataSource(Dt)
                rptDoc = rpt
                LineNo = 25829
                ' Setting the printer name has its own Try, so a bad or missing printer name is
                ' only logged and the print attempt below still runs with the report's default
                ' printer.
                Try
                    If PrintReport Then rptDoc.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
                Catch ex As Exception
                    WriteError(ex.Message, LineNo, "Get_IntegrationReportPrinterName", InvNo)
                End Try
                Try
                    If PrintReport Then
                        LineNo = 25840
                        ' The Crystal call asks for 1 copy, collated, from page 1 to page 1, so
                        ' only the first page of the report is printed.
                        rptDoc.PrintToPrinter(1, True, 1, 1)
                    End If
                Catch ex As Exception
                    WriteError(ex.Message, LineNo, "Get_IntegrationReportrint", InvNo)
                End Try

                Return rptDoc
            End If


        Catch ex As Exception
            WriteError(ex.Message, LineNo, "Get_IntegrationReportAtEnd", InvNo)
        End Try
    End Function
    ''' <summary>
    ''' Returns the Hold_Status of the Hold_Table row whose Hold_Number matches TableNo. If no row
    ''' matches, ExecuteScalar gives Nothing, which converts to False. Database errors are not
    ''' caught here and reach the caller.
    ''' </summary>
    Public Shared Function Get_TableStatus(ByVal TableNo As Integer) As Boolean
        Dim TableStatus As Boolean = False
        Dim cm As New SqlClient.SqlCommand
        Dim cn As New SqlClient.SqlConnection(ConStr)
        cm.CommandText = "select Hold_Status from Hold_Table  where   Hold_Number =@TableNo"
        cm.Parameters.AddWithValue("@TableNo", TableNo)
        cm.Connection = cn
        If cn.State = ConnectionState.Open Then cn.Close()
        Try
            cn.Open()
            ' The Object from ExecuteScalar is converted implicitly to Boolean, which relies on
            ' Option Strict being off.
            TableStatus = cm.ExecuteScalar
        Finally
            cn.Close()
        End Try
        cm.Dispose()
        Return TableStatus
    End Function
    ''' <summary>
    ''' Appends one block to LogFile.Log in the process's current working directory. Each block
    ''' holds the function name, the current time, the message, the LineNo marker and the invoice
    ''' number. Nothing is written unless the file already exists, because this method never creates
    ''' it. It declares no return type and never returns a value, so callers get Nothing.
    ''' </summary>
    Public Shared Function WriteError(ByVal ErrorMsg As String, ByVal lineNo As Integer, ByVal FunctionName As String, Optional ByVal InvNo As Integer = 0)
        Dim path As String = System.IO.Directory.GetCurrentDirectory() & "\LogFile.Log"

        If IO.File.Exists(path) = True Then
            ' The True argument opens the file in append mode, so earlier entries are kept.
            Dim WriteLog As New System.IO.StreamWriter(path, True)
            'Write error text
            WriteLog.WriteLine("-------------------------------------------------------")
            WriteLog.WriteLine("Function Name :" & FunctionName)
            WriteLog.WriteLine("Date and Time :" & CStr(System.DateTime.Now))
            WriteLog.WriteLine("Error Message :" & ErrorMsg)
            WriteLog.WriteLine("line Number   :" & lineNo)
            WriteLog.WriteLine("InvNo: " & InvNo)
            WriteLog.WriteLine("-------------------------------------------------------")
            WriteLog.Close()
        End If
    End Function


End Class

''' <summary>
''' Settings facade: each method passes its arguments to a data-access call and returns that call's
''' result unchanged.
''' </summary>
Public Class programsettings
    ''' <summary>
    ''' Its parameters have no type, so they are Object and are passed through as given. Unlike the
    ''' getters below, this method takes the company and branch explicitly instead of reading
    ''' r_CompID and r_BranchID.
    ''' </summary>
    Public Shared Function SaveSetting(ByVal point, ByVal status, ByVal id, ByVal pasword, ByVal CompID, ByVal BranchID) As Boolean
        Return ProgramSettingsDataAcces.SaveSetting(point, status, id, pasword, CompID, BranchID)
    End Function
    Public Shared Function GetAllSettings(ByVal pointNo, ByVal CompID, ByVal BranchID) As Array
        Return ProgramSettingsDataAcces.GetAllSettings(pointNo, CompID, BranchID)
    End Function
    ''' <summary>
    ''' The wrappers from here on add the shared r_CompID and r_BranchID, so those must be set
    ''' before any of them is called, or they read settings for the wrong company or branch.
    ''' </summary>
    Public Shared Function GetSettingById(ByVal settingId As Object) As String
        Return ProgramSettingsDataAcces.GetSettingsById(settingId, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetHoldPassword(ByVal Point) As String
        Return ProgramSettingsDataAcces.GetHoldPassword(Point, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Shared Function GetOpenCash(ByVal Point) As String
        Return ProgramSettingsDataAcces.GetOpenCash(Point, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetDiscountOnComboPassword(ByVal Point) As String
        Return ProgramSettingsDataAcces.GetDiscountOnComboPassword(Point, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetPackupPassword(ByVal Point) As String
        Return ProgramSettingsDataAcces.GetPackupPassword(Point, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetChangeSalePricePassword(ByVal Point) As String
        Return ProgramSettingsDataAcces.GetChangeSalePricePassword(Point, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' It has no return type and no Return, so it always gives Nothing, and callers cannot tell
    ''' whether the save worked.
    ''' </summary>
    Public Shared Function SaveAccountSetting(ByVal BoxAccount, ByVal SalesAccount, ByVal ReturnSalesAccount, ByVal TaxAccount, ByVal PurchasesAccount, ByVal ReturnPurchasesAccount)
        ProgramSettingsDataAcces.SaveAccountSetting(BoxAccount, SalesAccount, ReturnSalesAccount, TaxAccount, PurchasesAccount, ReturnPurchasesAccount, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function FillAccountIntegration() As System.Data.DataTable
        Return ProgramSettingsDataAcces.FillAccountIntegration(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetAll_Language() As System.Data.DataSet
        Return ProgramSettingsDataAcces.GetAll_Language()
    End Function
    ''' <summary>
    ''' This goes to SettingsProgrameDataAcces and passes only the point number, with no company or
    ''' branch.
    ''' </summary>
    Public Shared Function Get_AllSettingOfProgrameByPointNo(ByVal PointNo As Integer) As DataTable
        Return SettingsProgrameDataAcces.GetAllSettingOfProgrameByPointNumber(PointNo)
    End Function
    ''' <summary>
    ''' Company and branch come from the Comp_ID and BranchID arguments, not from the shared fields.
    ''' </summary>
    Public Shared Function SaveCardSetting(ByVal AccountID As String, ByVal txtSecretKey As String, ByVal cmbMode As String _
                                  , ByVal BankID As Integer, ByVal ZipCode As Integer, ByVal TamplateForm As Integer _
                                  , ByVal FtpURL As String, ByVal FtpUserName As String, ByVal FtpPwd As String _
                                  , ByVal Comp_ID As Integer, ByVal BranchID As Integer, ByVal PathTransfer As String) As Boolean
        Return CardsData.Add_CardSetting(AccountID, txtSecretKey, cmbMode, BankID, ZipCode, TamplateForm, FtpURL, FtpUserName, FtpPwd, Comp_ID, BranchID, PathTransfer)
    End Function
    Public Shared Function GetCardSetting() As DataTable
        Return CardsData.GetCardSetting()
    End Function
    Public Shared Function SaveSetUpScreen(ByVal ProcessingID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal AuthCode As String, ByVal SecondorayURL As String, ByVal Factor1 As String, ByVal PortNo As String, ByVal Factor2 As String, ByVal txtPOSID As String, ByVal TimeOut As String, ByVal RoutingId As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal IsActive As Boolean) As Boolean
        Return CardsData.SaveSetUpScreen(ProcessingID, PaymentID, PrimaryURL, AuthCode, SecondorayURL, Factor1, PortNo, Factor2, txtPOSID, TimeOut, RoutingId, chk_ProcessDebit, chk_RequireCVV2, IsActive)
    End Function
    Public Shared Function GetSetUpScreen(ByVal Process_ID As Integer, ByVal PaymentID As Integer) As DataTable
        Return CardsData.GetSetUpScreen(Process_ID, PaymentID)
    End Function
    ''' <summary>
    ''' It takes the same arguments in the same order as SaveSetUpScreen, so a caller can pick save
    ''' or update by whether GetSetUpScreen found a row.
    ''' </summary>
    Public Shared Function UpdateSetUpScreen(ByVal ProcessingID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal AuthCode As String, ByVal SecondorayURL As String, ByVal Factor1 As String, ByVal PortNo As String, ByVal Factor2 As String, ByVal txtPOSID As String, ByVal TimeOut As String, ByVal RoutingId As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal IsActive As Boolean) As Boolean
        Return CardsData.UpdateSetUpScreen(ProcessingID, PaymentID, PrimaryURL, AuthCode, SecondorayURL, Factor1, PortNo, Factor2, txtPOSID, TimeOut, RoutingId, chk_ProcessDebit, chk_RequireCVV2, IsActive)
    End Function
    '   ---------------------------- First Data Nash North -----------------
    Public Shared Function GetSetUpScreen_CreditDebit_First_Data_Nash_North(ByVal Process_ID As Integer, ByVal PaymentID As Integer) As DataTable
        Return CardsData.GetSetUpScreen_CreditDebit_First_Data_Nash_North(Process_ID, PaymentID)
    End Function
    ''' <summary>
    ''' Like the other Save and Update pairs below, both calls take the same argument list.
    ''' </summary>
    Public Shared Function SaveSetUpScreen_First_Data_Nash_North(ByVal Process_ID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal SecondorayURL As String, ByVal Merchant_No As String, ByVal Terminal_No As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal AVS_Id As Integer, ByVal SupportToken As Boolean, ByVal Notes As String, ByVal IsActive As Boolean) As Boolean
        Return CardsData.SaveSetUpScreen_First_Data_Nash_North(Process_ID, PaymentID, PrimaryURL, SecondorayURL, Merchant_No, Terminal_No, chk_ProcessDebit, chk_RequireCVV2, AVS_Id, SupportToken, Notes, IsActive)
    End Function
    Public Shared Function UpdateSetUpScreen_CreditDebit_First_Data_Nash_North(ByVal Process_ID As Integer, ByVal PaymentID As Integer, ByVal PrimaryURL As String, ByVal SecondorayURL As String, ByVal Merchant_No As String, ByVal Terminal_No As String, ByVal chk_ProcessDebit As Boolean, ByVal chk_RequireCVV2 As Boolean, ByVal AVS_Id As Integer, ByVal SupportToken As Boolean, ByVal Notes As String, ByVal IsActive As Boolean) As Boolean
        Return CardsData.UpdateSetUpScreen_CreditDebit_First_Data_Nash_North(Process_ID, PaymentID, PrimaryURL, SecondorayURL, Merchant_No, Terminal_No, chk_ProcessDebit, chk_RequireCVV2, AVS_Id, SupportToken, Notes, IsActive)
    End Function

    '   ---------------------------- BluePay -----------------

    Public Shared Function GetSetUpScreen_CreditDebit_BluePay(ByVal Process_ID As Integer, ByVal PaymentID As Integer) As DataTable
        Return CardsData.GetSetUpScreen_CreditDebit_BluePay(Process_ID, PaymentID)
    End Function
    Public Shared Function SaveSetUpScreen_SaveSetUpScreen_CreditDebit_BluePay(ByVal Process_ID As Integer, ByVal PaymentID As Integer, ByVal AccountId As String, ByVal RoutingNm As String, ByVal Mode As String, ByVal SecretKey As String, ByVal IsActive As Boolean, ByVal CommisionValue As Decimal) As Boolean
        Return CardsData.SaveSetUpScreen_SaveSetUpScreen_CreditDebit_BluePay(Process_ID, PaymentID, AccountId, RoutingNm, Mode, SecretKey, IsActive, CommisionValue)
    End Function
    Public Shared Function UpdateSetUpScreen_CreditDebit_BluePay(ByVal Process_ID As Integer, ByVal PaymentID As Integer, ByVal AccountId As String, ByVal RoutingNm As String, ByVal Mode As String, ByVal SecretKey As String, ByVal IsActive As Boolean, ByVal ComissionValue As Decimal) As Boolean
        Return CardsData.UpdateSetUpScreen_CreditDebit_BluePay(Process_ID, PaymentID, AccountId, RoutingNm, Mode, SecretKey, IsActive, ComissionValue)
    End Function
    '   ------------------- Authorize.net -----------------
    Public Shared Function SaveSetUpScreen_SaveSetUpScreen_CreditDebit_Authorize(ByVal Process_ID As Short, ByVal PaymentID As Short, ByVal TransactionKey As String,
                                            ByVal ApiLoginID As String, ByVal DeducationCommission As Short, ByVal IsActive As Boolean,
                                            ByVal CommissionValue As Decimal) As Boolean

        Try
            Dim Cn As New SqlClient.SqlConnection(ConStr)
            Dim Cm As New SqlClient.SqlCommand
            Cm.Connection = Cn

            ' Parameter names, not their order, bind values to the SQL, so the AddWithValue calls
            ' below may come in any order.
            Cm.CommandText = "insert into Credit_Authorize " &
                "(Process_ID,PaymentID,TransactionKey,ApiLoginID, " &
                "DeducationCommission,IsActive,CommissionValue)" &
                "values  (@Process_ID,@PaymentID,@TransactionKey, @ApiLoginID, @DeducationCommission,@IsActive,@CommissionValue)"

            Cm.Parameters.AddWithValue("@Process_ID", Process_ID)
            Cm.Parameters.AddWithValue("@PaymentID", PaymentID)
            Cm.Parameters.AddWithValue("@TransactionKey", TransactionKey)
            Cm.Parameters.AddWithValue("@ApiLoginID", ApiLoginID)
            ' DeducationCommission is a Short here but a Boolean in
            ' UpdateSetUpScreen_CreditDebit_Authorize, so the stored value's form depends on which
            ' method wrote it.
            Cm.Parameters.AddWithValue("@DeducationCommission", DeducationCommission)
            Cm.Parameters.AddWithValue("@IsActive", IsActive)
            Cm.Parameters.AddWithValue("@CommissionValue", CommissionValue)

            Dim ReturnValue As Integer
            Try
                Cn.Open()
                ' ExecuteNonQuery gives the number of rows inserted, and this Integer value
                ' becomes True when nonzero.
                ReturnValue = Cm.ExecuteNonQuery()
                If Cn.State = ConnectionState.Open Then Cn.Close()
                Return ReturnValue
            Finally
                ' Dispose runs even when the insert throws, before the outer Catch swallows the
                ' exception.
                Cn.Dispose()
            End Try
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns every Credit_Authorize column for the Process_ID and PaymentID pair. An empty table
    ''' means no row exists, or that the query failed, because errors are swallowed.
    ''' </summary>
    Public Shared Function GetSetUpScreen_CreditDebit_Authorize(ByVal Process_ID As Integer, ByVal PaymentID As Integer) As DataTable
        Dim Cn As New SqlClient.SqlConnection(ConStr)
        Dim Dt As New DataTable
        Try
            Dim Cm As New SqlClient.SqlCommand
            Dim Da As New SqlClient.SqlDataAdapter
            Cm.Connection = Cn
            Cm.CommandText = " select * from Credit_Authorize where Process_ID=@Process_ID and PaymentID=@PaymentID "
            Cm.Parameters.AddWithValue("@Process_ID", Process_ID)
            Cm.Parameters.AddWithValue("@PaymentID", PaymentID)
            Da.SelectCommand = Cm
            ' Fill opens the closed connection itself and closes it when done, which is why Open
            ' is never called here.
            Da.Fill(Dt)
            Cm.Dispose()
            Da.Dispose()
        Catch ex As Exception
        End Try
        Return Dt
    End Function
    ''' <summary>
    ''' Updates the Credit_Authorize row for the process and payment pair. The argument order
    ''' differs from the insert: ApiLoginID comes before TransactionKey, and CommissionValue before
    ''' IsActive, so callers must match this signature.
    ''' </summary>
    Public Shared Function UpdateSetUpScreen_CreditDebit_Authorize(ByVal ProcessingID As Short, ByVal PaymentID As Short, ByVal ApiLoginID As String,
                                                                    ByVal TransactionKey As String,
                                                                    ByVal DeducationCommission As Boolean, ByVal CommissionValue As Decimal,
                                                                    ByVal IsActive As Boolean) As Boolean
        Dim Flag As Boolean = False
        Try
            Dim Cn As New SqlClient.SqlConnection(ConStr)
            Dim Cm As New SqlClient.SqlCommand
            Cm.Connection = Cn
            Cm.CommandText = " update Credit_Authorize set TransactionKey=@TransactionKey " &
                ",ApiLoginID=@ApiLoginID, " &
            " DeducationCommission =@DeducationCommission,IsActive=@IsActive, " &
                "  CommissionValue=@CommissionValue " &
                " where Process_ID=@Process_ID and PaymentID=@PaymentID "


            Cm.Parameters.AddWithValue("@TransactionKey", TransactionKey)
            Cm.Parameters.AddWithValue("@ApiLoginID", ApiLoginID)
            Cm.Parameters.AddWithValue("@DeducationCommission", DeducationCommission)
            Cm.Parameters.AddWithValue("@CommissionValue", CommissionValue)
            Cm.Parameters.AddWithValue("@IsActive", IsActive)
            Cm.Parameters.AddWithValue("@Process_ID", ProcessingID)
            Cm.Parameters.AddWithValue("@PaymentID", PaymentID)
            Try
                Cn.Open()
                Cm.ExecuteNonQuery()
                If Cn.State = ConnectionState.Open Then Cn.Close()
            Finally
                Cn.Dispose()
            End Try
            ' Flag becomes True whenever ExecuteNonQuery does not throw, even if no row matched.
            ' Callers therefore cannot use it to learn whether a row exists;
            ' GetSetUpScreen_CreditDebit_Authorize answers that.
            Flag = True
        Catch ex As Exception
            ' Any failure, from building the command to running the update, gives False.
            Flag = False
        End Try
        Return Flag
    End Function
End Class
