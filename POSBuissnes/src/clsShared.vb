' Gathers shared helpers for the point-of-sale program: enumerations and small structures for
' orders, payments, invoices and company, point and setting data, plus functions that look that
' data up, send invoices to the tax service, upload database backups over FTP and compute per-unit
' line amounts. Lookups chain in a fixed order: Get_CompanyInfo reads the company and branch,
' Get_PointInfo uses that result and the local host name to find the sales point, and
' Get_stSettingProgram uses the point number to load settings. TransferInvoicesToTax loads invoice
' tables, fills a TransferInvoiceToTax object through one of the two Fill functions, prepares it
' and then sends it. TransferDataToServer decrypts FTP details with DecryptText, builds a folder
' path from branch notes and uploads a compressed backup. Most lookups catch exceptions and print
' them to the debug output, so callers get partly filled or default values instead of an error.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared.Json
Imports Newtonsoft.Json
Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Xml
Imports System.Net
Imports System.Xml.Serialization
Public Class clsShared

    Public Enum enOrdersType
        Takeway = 1
        DriveThru = 2
        Delivery = 3
        API = 4
    End Enum

    Public Enum enSourceOrder
        FromCash = 1
        FromHold = 2
    End Enum

    Public Enum enScreensKitchen
        Screen1 = 1
        Screen2 = 2
        Screen3 = 3
        Screen4 = 4
        Screen5 = 5
        Screen6 = 6
    End Enum

    Public Enum enInvoiceType
        InvoiceWithTax = 1
        InvoiceWithoutTax = 2
    End Enum

    ''' <summary>
    ''' TransferInvoicesToTax picks its branch from this value and passes the member name (for
    ''' example "InvoiceNew") as text to SendRequest.
    ''' </summary>
    Public Enum enInvoiceTypeTransfer
        InvoiceNew = 1
        InvoiceRetrun = 2
        InvoiceRetrunWithoutInvoiceReference = 3
    End Enum

    Public Enum enInvoicePurchaseType
        Add = 1
        Update = 2
        Delete = 3
    End Enum

    Public Enum enOrderStatus
        InProcess = 1
        Completed = 2
    End Enum



    Public Enum enPaymentType
        cash = 1
        Cash2 = 2
        Visa = 3
        Master = 4
        cheque = 5
        Gift = 6
        Credit = 7
        Multi = 8
        TaxFree = 9
        AmericanExpress = 10
        FoodStamp = 11
        DiscoverdCard = 12
        Points = 13
    End Enum

    Public Enum enGetPointType
        Sales = 1
        ReturnPoint = 2
        GivePoint = 3
    End Enum

    Public Enum enReturnType
        ReturnCash = 1
        ReturnPoinst = 2
    End Enum

    Public Enum enTypeChecked
        checkIn = 1
        checkOut = 2
    End Enum

    Public Enum enModeChangeInPorducts
        Plus = 1
        Mins = 2
    End Enum

    ''' <summary>
    ''' The values match how Visual Basic stores Boolean as an integer: CInt(True) is -1 and
    ''' CInt(False) is 0.
    ''' </summary>
    Public Enum enHoldStatus
        StatusTrue = -1
        StatusFalse = 0
    End Enum

    Public Enum enStatusSplit
        Insert = 1
        Retrieve = 2
    End Enum

    ''' <summary>
    ''' Carries table, company, branch and customer values as one value-type package;
    ''' Get_StSlaveTableVariables fills every field from its arguments.
    ''' </summary>
    Public Structure stSlaveTableVariables
        Dim TableNoFromInsert As Integer
        Dim TableNoFromRetrieve As Integer
        Dim compId As Integer
        Dim branchId As Integer
        Dim customerName As String
        Dim customerId As Integer
        Dim withService As Boolean
    End Structure

    Public Function getCashier() As Integer

    End Function

    ''' <summary>
    ''' The structure is returned by value, so a caller that changes the result does not affect any
    ''' other copy.
    ''' </summary>
    Public Function Get_StSlaveTableVariables(TableNoFromInsert As Integer, TableNoFromRetrieve As Integer, compId As Integer, branchId As Integer, customerName As String, customerId As Integer, withService As Boolean) As stSlaveTableVariables
        Dim _stSlaveTableVariables As stSlaveTableVariables = New stSlaveTableVariables
        _stSlaveTableVariables.TableNoFromInsert = TableNoFromInsert
        _stSlaveTableVariables.TableNoFromRetrieve = TableNoFromRetrieve
        _stSlaveTableVariables.compId = compId
        _stSlaveTableVariables.branchId = branchId
        _stSlaveTableVariables.customerName = customerName
        _stSlaveTableVariables.customerId = customerId
        _stSlaveTableVariables.withService = withService

        Return _stSlaveTableVariables
    End Function

    ''' <summary>
    ''' Filled by Get_CompanyInfo; branchId holds the branch lookup's BranchNo column, not the
    ''' BranchID argument that was passed in.
    ''' </summary>
    Public Structure stCompanyInfo
        Dim compId As Integer
        Dim CompanyName As String
        Dim NumberTax As String
        Dim IncomeSequence As String
        Dim branchId As Integer
        Dim CompanyUnderTax As Boolean
    End Structure

    ''' <summary>
    ''' Filled by Get_PointInfo; clientId and secretKey are copied into each TransferInvoiceToTax
    ''' object before it is sent.
    ''' </summary>
    Public Structure stPointInfo
        Dim pointNo As Integer
        Dim pointName As String
        Dim clientId As String
        Dim secretKey As String
    End Structure

    ''' <summary>
    ''' One program setting row: Name comes from the Description column and value from the Status
    ''' column, both kept as text.
    ''' </summary>
    Public Structure stSettingProgram
        Dim Id As Integer
        Dim Name As String
        Dim value As String
    End Structure

    ''' <summary>
    ''' Dns.GetHostName returns the local machine's host name, which Get_PointInfo uses to choose
    ''' this machine's sales point row.
    ''' </summary>
    Private Shared Function GetComputerName() As String
        Dim _computerName As String = System.Net.Dns.GetHostName()


        Return _computerName
    End Function


    ''' <summary>
    ''' Always returns a 301-element array (indexes 0 to 300); slots past the last setting row keep
    ''' their defaults, Id 0 and Nothing strings, so callers must skip or tolerate empty entries.
    ''' </summary>
    Public Shared Function Get_stSettingProgram(BranchID) As stSettingProgram()
        Dim _stSettingProgram(300) As stSettingProgram
        Dim _dtSetting As New DataTable
        Dim _stCompanyInfo As New stCompanyInfo
        Dim _stPointInfo As New stPointInfo

        ' The point number comes from the chain Get_PointInfo then Get_CompanyInfo; if that chain
        ' fails, pointNo stays 0 and the settings are queried for point 0.
        _stPointInfo = Get_PointInfo(BranchID)

        _dtSetting = programsettings.Get_AllSettingOfProgrameByPointNo(_stPointInfo.pointNo)


        Try
            ' Null Id becomes 0 and null Description or Status becomes an empty string. A table
            ' with more than 301 rows raises an index error on row 301, and the catch keeps the
            ' rows already copied.
            For i As Integer = 0 To _dtSetting.Rows.Count - 1
                _stSettingProgram(i).Id = If(IsDBNull(_dtSetting.Rows(i).Item("Id")), 0, _dtSetting.Rows(i).Item("Id"))
                _stSettingProgram(i).Name = If(IsDBNull(_dtSetting.Rows(i).Item("Description")), "", _dtSetting.Rows(i).Item("Description"))
                _stSettingProgram(i).value = If(IsDBNull(_dtSetting.Rows(i).Item("Status")), "", _dtSetting.Rows(i).Item("Status"))
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try


        Return _stSettingProgram
    End Function
    ''' <summary>
    ''' Reads only the first company row; any exception stops the assignments where it happens,
    ''' leaving every later field at its default (0, Nothing or False).
    ''' </summary>
    Public Shared Function Get_CompanyInfo(BranchID As Object) As stCompanyInfo
        Dim _stCompanyInfo As New stCompanyInfo
        Dim _TblCompany As DataTable
        Dim IncomeSequence As String = ""

        Try
            _TblCompany = Company.GetAll_CompanyInformations.Tables(0)

            _stCompanyInfo.compId = _TblCompany.Rows(0).Item("Comp_Id")
            _stCompanyInfo.CompanyName = _TblCompany.Rows(0).Item("Comp_EName")
            _stCompanyInfo.NumberTax = _TblCompany.Rows(0).Item("Tax_Number")

            ' A null income sequence is stored as a single space rather than an empty string.
            IncomeSequence = IIf(IsDBNull(_TblCompany.Rows(0).Item("IncomeSourceSequence")), " ", _TblCompany.Rows(0).Item("IncomeSourceSequence"))

            _stCompanyInfo.IncomeSequence = IncomeSequence

            ' Looks up the branch by company id and the given BranchID and stores its BranchNo
            ' column; with no matching row, Rows(0) throws and branchId and CompanyUnderTax stay
            ' at their defaults.
            _stCompanyInfo.branchId = Branchs.GetAll_BranchsInformations(_stCompanyInfo.compId, BranchID).Rows(0).Item("BranchNo")

            _stCompanyInfo.CompanyUnderTax = IIf((Not IsDBNull(_TblCompany.Rows(0).Item("Comp_UnderTax")) And _TblCompany.Rows(0).Item("Comp_UnderTax") = True), True, False)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return _stCompanyInfo

    End Function
    ''' <summary>
    ''' Depends on Get_CompanyInfo first, since the point lookup needs both the company id and the
    ''' branch number it returns.
    ''' </summary>
    Public Shared Function Get_PointInfo(BranchID As Object) As stPointInfo
        Dim _stPointInfo As New stPointInfo
        Dim _stCompanyInfo As New stCompanyInfo
        _stCompanyInfo = Get_CompanyInfo(BranchID)
        Try

            ' The point is selected by company, branch and host name, so each computer maps to its
            ' own point; with no match, Rows(0) throws and every point field stays at its default,
            ' pointNo 0.
            _stPointInfo.pointNo = PointOfSales.Select_PointInfo(_stCompanyInfo.compId, _stCompanyInfo.branchId, GetComputerName).Rows(0).Item("Point_ID")
            ' The same point row is fetched three times, once per column; the three lookups must
            ' agree for name, client id and secret key to describe the same point.
            _stPointInfo.pointName = PointOfSales.Get_PointInfo(_stCompanyInfo.compId, _stCompanyInfo.branchId, _stPointInfo.pointNo).Rows(0).Item("Point_AName")

            _stPointInfo.clientId = PointOfSales.Get_PointInfo(_stCompanyInfo.compId, _stCompanyInfo.branchId, _stPointInfo.pointNo).Rows(0).Item("ClientID")
            _stPointInfo.secretKey = PointOfSales.Get_PointInfo(_stCompanyInfo.compId, _stCompanyInfo.branchId, _stPointInfo.pointNo).Rows(0).Item("SecretKey")
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return _stPointInfo
    End Function
    ''' <summary>
    ''' Reads its header from return columns (Master_No, Return_Date, PayType, CustomerNo). It sets
    ''' buyerTaxFree to False and does not set IncomeInvoice, unlike FillObjectTransferTax.
    ''' </summary>
    Private Function FillObjectTransferTaxForReturnInvoice(ByVal dtInvoiceMaster As DataTable, ByVal dtInvoiceSlaveInfo As DataTable, ByVal BranchID As Integer)
        Dim _TaxInvoice As TransferInvoiceToTax = New TransferInvoiceToTax
        Dim _stCompanyTaxInfo As New stCompanyInfo
        _stCompanyTaxInfo = Get_CompanyInfo(BranchID)

        Dim _stPointTaxInfo As stPointInfo = Get_PointInfo(BranchID)

        Try
            _TaxInvoice.sellerName = _stCompanyTaxInfo.CompanyName
            ' CInt needs the stored tax number to be numeric and within Integer range; otherwise
            ' it throws and the catch leaves every later field unset on the returned object.
            _TaxInvoice.sellerTaxNumber = CInt(_stCompanyTaxInfo.NumberTax)
            _TaxInvoice.incomeSequenceNo = _stCompanyTaxInfo.IncomeSequence
            _TaxInvoice.clientId = _stPointTaxInfo.clientId
            _TaxInvoice.secretkey = _stPointTaxInfo.secretKey
            _TaxInvoice.invoiceNo = CInt(dtInvoiceMaster.Rows(0).Item("Master_No"))
            _TaxInvoice.serialNo = CInt(dtInvoiceMaster.Rows(0).Item("Master_No"))
            _TaxInvoice.invoiceDate = CDate(dtInvoiceMaster.Rows(0).Item("Return_Date"))
            _TaxInvoice.paymentType = CInt(dtInvoiceMaster.Rows(0).Item("PayType"))


            _TaxInvoice.buyerTaxFree = False
            _TaxInvoice.buyerName = Customer.GetCustomerInformations_ByID(dtInvoiceMaster.Rows(0).Item("CustomerNo"), _stCompanyTaxInfo.compId, _stCompanyTaxInfo.branchId).Tables(0).Rows(0).Item("Cust_Name")
            _TaxInvoice.Notes = "Notes"
            _TaxInvoice.counterInvoice = CInt(dtInvoiceMaster.Rows(0).Item("Master_No"))

            ' Even for a return without a source invoice, the return number is looked up from the
            ' return master number, company and branch.
            _TaxInvoice.ReturnInvoiceNo = Invoice.Get_ReturnInvcoiceNo(_TaxInvoice.invoiceNo, _stCompanyTaxInfo.compId, _stCompanyTaxInfo.branchId)

            _TaxInvoice.CompId = _stCompanyTaxInfo.compId
            _TaxInvoice.BranchId = _stCompanyTaxInfo.branchId

            ' Clears the object's own table first, then points the field at the caller's table;
            ' the caller's DataTable is shared, not copied, so later changes to it show through.
            _TaxInvoice.dtInvoiceDetails.Rows.Clear()
            _TaxInvoice.dtInvoiceDetails = dtInvoiceSlaveInfo

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return _TaxInvoice

    End Function
    ''' <summary>
    ''' Returns Object; it reads the sale columns Invoice_No, Sell_Date, payment_type_No and
    ''' Customer_No from the first master row, plus the buyer's TaxType.
    ''' </summary>
    Private Function FillObjectTransferTax(ByVal dtInvoiceMaster As DataTable, ByVal dtInvoiceSlaveInfo As DataTable, ByVal BranchID As Integer)
        Dim _TaxInvoice As TransferInvoiceToTax = New TransferInvoiceToTax
        Dim _dtCustomer As New DataTable
        Dim _stCompanyTaxInfo As New stCompanyInfo
        _stCompanyTaxInfo = Get_CompanyInfo(BranchID)

        Dim _stPointTaxInfo As stPointInfo = Get_PointInfo(BranchID)

        Try
            _TaxInvoice.sellerName = _stCompanyTaxInfo.CompanyName
            _TaxInvoice.sellerTaxNumber = CInt(_stCompanyTaxInfo.NumberTax)
            _TaxInvoice.incomeSequenceNo = _stCompanyTaxInfo.IncomeSequence
            _TaxInvoice.clientId = _stPointTaxInfo.clientId
            _TaxInvoice.secretkey = _stPointTaxInfo.secretKey
            _TaxInvoice.invoiceNo = CInt(dtInvoiceMaster.Rows(0).Item("Invoice_No"))

            _TaxInvoice.serialNo = CInt(dtInvoiceMaster.Rows(0).Item("Invoice_No"))
            _TaxInvoice.invoiceDate = CDate(dtInvoiceMaster.Rows(0).Item("Sell_Date"))
            _TaxInvoice.paymentType = CInt(dtInvoiceMaster.Rows(0).Item("payment_type_No"))

            _dtCustomer = Customer.GetCustomerInformations_ByID(dtInvoiceMaster.Rows(0).Item("Customer_No"), _stCompanyTaxInfo.compId, _stCompanyTaxInfo.branchId).Tables(0)

            _TaxInvoice.buyerName = _dtCustomer.Rows(0).Item("Cust_Name")
            ' A missing or null TaxType counts as not tax free; only a TaxType of 2 marks the
            ' buyer tax free.
            If IsNothing(_dtCustomer.Rows(0).Item("TaxType")) OrElse IsDBNull(_dtCustomer.Rows(0).Item("TaxType")) Then
                _TaxInvoice.buyerTaxFree = False
            Else
                _TaxInvoice.buyerTaxFree = IIf(_dtCustomer.Rows(0).Item("TaxType") = 2, True, False)
            End If

            _TaxInvoice.Notes = "Notes"
            _TaxInvoice.counterInvoice = CInt(dtInvoiceMaster.Rows(0).Item("Invoice_No"))
            _TaxInvoice.ReturnInvoiceNo = Invoice.Get_ReturnInvcoiceNo(_TaxInvoice.invoiceNo, _stCompanyTaxInfo.compId, _stCompanyTaxInfo.branchId)
            _TaxInvoice.CompId = _stCompanyTaxInfo.compId
            _TaxInvoice.BranchId = _stCompanyTaxInfo.branchId

            ' IncomeInvoice is the inverse of the company's tax flag: a company not under tax
            ' sends income invoices.
            _TaxInvoice.IncomeInvoice = Not _stCompanyTaxInfo.CompanyUnderTax
            _TaxInvoice.dtInvoiceDetails.Rows.Clear()
            _TaxInvoice.dtInvoiceDetails = dtInvoiceSlaveInfo

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return _TaxInvoice

    End Function

    ''' <summary>
    ''' Returns False when the mode matches no branch or when preparation or sending fails. CompID
    ''' and BranchID default to -1 and are passed to the lookups unchanged.
    ''' </summary>
    Public Function TransferInvoicesToTax(ByVal ModeRequest As enInvoiceTypeTransfer, ByVal InvoiceNo As Integer, Optional ByVal ReturnNo As Integer = -1, Optional ByVal CompID As Integer = -1, Optional ByVal BranchID As Integer = -1)

        Dim ReturnValue As Boolean = False
        Dim pathFilie As String = ""

        Dim boolResult As Boolean = False
        Dim dtInvoiceMaster As New DataTable
        Dim dtInvoiceSlave As New DataTable
        Dim _TaxInvoice As New TransferInvoiceToTax

        If ModeRequest = enInvoiceTypeTransfer.InvoiceNew Then
            dtInvoiceMaster = Invoice.GetInvoiceMasterInformationByInvNO(InvoiceNo, CompID, BranchID)
            dtInvoiceSlave = Invoice.GetInvoiceSlaveInformationByInvNO(InvoiceNo, CompID, BranchID)

            _TaxInvoice = FillObjectTransferTax(dtInvoiceMaster, dtInvoiceSlave, BranchID)

            ' The XML path is built and the request sent only when the preparation step reports
            ' True.
            boolResult = _TaxInvoice.PreparingElectronicInvoiceNew

            If boolResult = True Then
                ' For invoice 57 the path becomes the current directory followed by
                ' \TaxFilesFolder\Invoice57.xml; the folder is relative to the process's current
                ' directory, not the program folder.
                pathFilie = Directory.GetCurrentDirectory & "\TaxFilesFolder\" & "Invoice" & _TaxInvoice.invoiceNo & ".xml"
                ReturnValue = _TaxInvoice.SendRequest(ModeRequest.ToString, pathFilie)
            End If

        ElseIf ModeRequest = enInvoiceTypeTransfer.InvoiceRetrun Then
            ' A referenced return takes its header from the original sale by InvoiceNo but its
            ' lines from the return identified by ReturnNo, so both numbers must be supplied.
            dtInvoiceMaster = Invoice.GetInvoiceMasterInformationByInvNO(InvoiceNo, CompID, BranchID)
            dtInvoiceSlave = ReturnsProduct.Get_InfoReturnProductSlave(ReturnNo)


            _TaxInvoice = FillObjectTransferTax(dtInvoiceMaster, dtInvoiceSlave, BranchID)
            boolResult = _TaxInvoice.PreparingElectronicInvoiceReturn

            If boolResult = True Then
                pathFilie = Directory.GetCurrentDirectory & "\TaxFilesFolder\" & "ReturnInvoice" & _TaxInvoice.invoiceNo & ".xml"
                ReturnValue = _TaxInvoice.SendRequest(ModeRequest.ToString, pathFilie)
            End If

        ElseIf ModeRequest = enInvoiceTypeTransfer.InvoiceRetrunWithoutInvoiceReference Then

            ' Without a reference invoice, both header and lines come from the return tables keyed
            ' by InvoiceNo, and the return-specific filler reads their different column names.
            dtInvoiceMaster = Invoice.GetInvoiceMasterReturnInformationByInvNO(InvoiceNo, CompID, BranchID)
            dtInvoiceSlave = Invoice.GetInvoiceSlaveReturnInformationByInvNO(InvoiceNo, CompID, BranchID)

            _TaxInvoice = FillObjectTransferTaxForReturnInvoice(dtInvoiceMaster, dtInvoiceSlave, BranchID)
            ' Set after filling and before preparation, so PreparingElectronicInvoiceReturn sees
            ' this flag when it builds the return.
            _TaxInvoice.ReturnInvoiceWithoutReferenceInvoice = True

            boolResult = _TaxInvoice.PreparingElectronicInvoiceReturn

            If boolResult = True Then
                pathFilie = Directory.GetCurrentDirectory & "\TaxFilesFolder\" & "ReturnInvoice" & _TaxInvoice.invoiceNo & ".xml"
                ReturnValue = _TaxInvoice.SendRequest(ModeRequest.ToString, pathFilie)
            End If
        End If


        Return ReturnValue
    End Function

    ''' <summary>
    ''' Directory.Exists reports False for a missing path or an empty or invalid one rather than
    ''' throwing, so the result is normally a plain True or False.
    ''' </summary>
    Public Shared Function IsExistingFolder(pathFolder As String) As Boolean

        Try
            If Directory.Exists(pathFolder) = True Then
                Return True
            Else
                Return False
            End If


        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' CreateDirectory also creates any missing parent folders and succeeds when the folder already
    ''' exists; any failure is shown in a message box and gives False.
    ''' </summary>
    Public Shared Function CreateFolder(pathFolder As String) As Boolean

        Dim boolCreatedFolder As Boolean
        Try
            boolCreatedFolder = False
            System.IO.Directory.CreateDirectory(pathFolder)

            boolCreatedFolder = True

            Return boolCreatedFolder
        Catch ex As Exception
            MsgBox(ex.Message)
            Return boolCreatedFolder
        End Try
    End Function

    Public Function HasInternetConnection() As Boolean
        Dim _InternetStatus As Boolean = False
        Dim myPing As New Net.NetworkInformation.Ping
        Dim myPingReply As Net.NetworkInformation.PingReply


        Try
            ' Pings the host named by the InternetCheckHost app setting, or the fixed public
            ' address when the setting is absent.
            myPingReply = myPing.Send(If(Global.System.Configuration.ConfigurationManager.AppSettings("InternetCheckHost"), "8.8.8.8")) 'address of Google's primary public DNS server, or the appSettings key InternetCheckHost
            If (myPingReply.Status = Net.NetworkInformation.IPStatus.Success) Then
                _InternetStatus = True
            End If
        Catch ex As Exception
            ' Any exception, such as a name that cannot be resolved or a network error, counts as
            ' no connection instead of reaching the caller.
            _InternetStatus = False
        End Try

        myPing.Dispose()
        Return _InternetStatus
    End Function


    ''' <summary>
    ''' Returns Object: True only after the backup upload completes, False when the conditions below
    ''' are not met, and Nothing when the backup info text is empty.
    ''' </summary>
    Public Function TransferDataToServer(Optional BackupFilePath As String = "", Optional BackupFileName As String = "", Optional DBName As String = "", Optional BackupFileAccName As String = "", Optional BranchID As Integer = 1)
        Dim _stPointInfo As stPointInfo = Get_PointInfo(BranchID)
        Dim _stCompanyInfo As stCompanyInfo = Get_CompanyInfo(BranchID)
        Dim ReturnValue As Boolean = False
        Dim compName As String = ""
        Dim subCompName As String = ""
        Dim fileCompName As String = ""
        Dim backupInfo As String
        Dim backupInfoArr() As String
        Dim _dtBranchInf As DataTable
        ' Only point number 1 with a reachable network uploads backups, so other machines of the
        ' same branch skip this work.
        If _stPointInfo.pointNo = 1 And HasInternetConnection() Then
            backupInfo = Rest.BackupInfo
            ' The backup info is a semicolon-separated list of encrypted parts; this code uses
            ' part 4 as the FTP base address and parts 2 and 3 as the user name and password.
            backupInfoArr = backupInfo.Split(";")
            If backupInfo = "" Then Exit Function


            ' The replace is case-sensitive: "pos.Bak" becomes "pos.rar", but "pos.bak" stays as
            ' it is.
            fileCompName = BackupFileName.Replace(".Bak", ".rar")
            _dtBranchInf = Branchs.GetAll_BranchsInformations(_stCompanyInfo.compId, BranchID)

            ' AndAlso guards Rows(0) when the branch query returns nothing; both notes must be
            ' non-empty because they name the remote folders.
            If _dtBranchInf.Rows.Count <> 0 AndAlso _dtBranchInf.Rows(0).Item("CompNote") <> "" AndAlso _dtBranchInf.Rows(0).Item("BranchNote") <> "" Then
                Dim strCompNote As String = ""
                Dim strBranchNote As String = ""
                Dim _boolChkExistingOldPath As Boolean = True
                Dim strbackupFilePath As String = ""

                strCompNote = _dtBranchInf.Rows(0).Item("CompNote")
                strBranchNote = _dtBranchInf.Rows(0).Item("BranchNote")


                ' FTP MakeDirectory creates one level at a time, so databases, then the company
                ' folder, then the branch folder are created in order, parent first.
                Dim request As FtpWebRequest = WebRequest.Create(DecryptText(backupInfoArr(4)) & "databases")
                request.Credentials = New NetworkCredential(DecryptText(backupInfoArr(2)), DecryptText(backupInfoArr(3)))
                request.Method = WebRequestMethods.Ftp.MakeDirectory

                ' An error here, such as the folder already existing, is ignored so the next level
                ' and the upload still run.
                Try
                    Using resp As FtpWebResponse = request.GetResponse()
                    End Using
                Catch ex As Exception
                End Try

                Dim request1 As FtpWebRequest = WebRequest.Create(DecryptText(backupInfoArr(4)) & "databases/" & strCompNote)
                request1.Credentials = New NetworkCredential(DecryptText(backupInfoArr(2)), DecryptText(backupInfoArr(3)))
                request1.Method = WebRequestMethods.Ftp.MakeDirectory

                Try
                    Using resp As FtpWebResponse = request1.GetResponse()

                    End Using
                Catch ex As Exception
                End Try

                Dim request2 As FtpWebRequest = WebRequest.Create(DecryptText(backupInfoArr(4)) & "databases/" & strCompNote & "/" & strBranchNote)
                request2.Credentials = New NetworkCredential(DecryptText(backupInfoArr(2)), DecryptText(backupInfoArr(3)))
                request2.Method = WebRequestMethods.Ftp.MakeDirectory

                Try
                    Using resp As FtpWebResponse = request2.GetResponse()

                    End Using
                Catch ex As Exception
                End Try
                Dim requestDir As FtpWebRequest = CType(WebRequest.Create(DecryptText(backupInfoArr(4)) & "databases/" & strCompNote), FtpWebRequest)
                requestDir.Credentials = New NetworkCredential(DecryptText(backupInfoArr(2)), DecryptText(backupInfoArr(3)))
                requestDir.Method = WebRequestMethods.Ftp.UploadFile
                ' Uploads only an existing file whose path contains ".rar"; with CompNote "C1",
                ' BranchNote "B2" and BackupFileName "pos.Bak" the target is
                ' databases/C1/B2/pos.rar under the base address.
                If IO.File.Exists(BackupFilePath) Then
                    Try
                        If BackupFilePath.Contains(".rar") = True Then
                            ' No progress dialog is shown, the timeout is 1,000,000 milliseconds,
                            ' and a cancel does nothing; any error is printed and ReturnValue
                            ' stays False.
                            My.Computer.Network.UploadFile(BackupFilePath, DecryptText(backupInfoArr(4)) & "databases/" & strCompNote & "/" & strBranchNote & "/" & fileCompName,
                                           DecryptText(backupInfoArr(2)), DecryptText(backupInfoArr(3)), False, 1000000, FileIO.UICancelOption.DoNothing)
                            ReturnValue = True
                        End If
                    Catch ex As Exception
                        Debug.Print(ex.Message)
                    End Try
                End If


                Dim serverURI As String = DecryptText(backupInfoArr(4)) & "databases/" & strCompNote & "/" & strBranchNote & "/"
                Dim ftpUsername As NetworkCredential = New NetworkCredential(DecryptText(backupInfoArr(2)), DecryptText(backupInfoArr(3)))
                Dim result As String = ""
                Dim ftp As FtpWebRequest = CType(WebRequest.Create(serverURI), FtpWebRequest)

                ftp.Method = WebRequestMethods.Ftp.ListDirectory
                ftp.Credentials = ftpUsername
                Dim fileName As String = fileCompName
                ' Reads the branch folder listing to its end, leaving result with the last line;
                ' unlike the earlier steps, a failure here is not caught and reaches the caller.
                Using response As FtpWebResponse = CType(ftp.GetResponse(), FtpWebResponse)
                    Using stream As Stream = response.GetResponseStream()
                        Using reader As StreamReader = New StreamReader(stream)
                            Dim counter As Integer = 1
                            Dim Bol As Boolean
                            Bol = True
                            Do While Not reader.EndOfStream
                                result = reader.ReadLine()
                            Loop
                        End Using
                    End Using
                End Using


            End If
        End If
        Return ReturnValue
    End Function


    ''' <summary>
    ''' Reverses a Base64 TripleDES encryption: the key is the MD5 hash of the UTF-8 key text, with
    ''' a fixed IV. Empty input returns an empty string, and bad Base64 or a failed decryption also
    ''' returns an empty string.
    ''' </summary>
    Public Function DecryptText(myText As String) As String
        Dim d As String
        Dim EncodedBytes As Byte()
        Dim utf8 As New System.Text.UTF8Encoding()
        Dim tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider()
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim DesIV As Byte() = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
        Dim myKey As String = "<DECRYPTION_KEY>"
        Try
            If myText.Length = 0 Then
                Return ""
            End If
            EncodedBytes = Convert.FromBase64String(myText)
            tdes.Key = md5.ComputeHash(utf8.GetBytes(myKey))
            tdes.IV = DesIV
            d = utf8.GetString(tdes.CreateDecryptor().TransformFinalBlock(EncodedBytes, 0, EncodedBytes.Length))

        Catch ex As Exception
            d = ""
        End Try
        Return d
    End Function

    Public Function AutomatedDeletionHold_Table() As Object
        Dim _boolRemoveAllOffes As Boolean = False
        ' Company and branch ids come from shared values on PrintCrystalReport, so they must be
        ' set before this runs.
        Dim _stCompInfo As New stCompanyInfo With {.compId = PrintCrystalReport.r_CompID, .branchId = PrintCrystalReport.r_BranchID}
        Try
            ' Returns whatever DeleteAllBlack reports, or False when it throws.
            _boolRemoveAllOffes = Hold_Table.DeleteAllBlack(1000, _stCompInfo.compId, _stCompInfo.branchId)

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

        Return _boolRemoveAllOffes
    End Function

    Public Function AutmatedRunJob(ByVal JobName As String, ByVal timeJob As DateTime) As Object
        Dim _boolRemoveAllOffes As Boolean = False

        Return _boolRemoveAllOffes
    End Function
    ''' <summary>
    ''' Turns Nothing into DBNull.Value and passes every other value through, so a result can go
    ''' straight into a database parameter; IsDBNull(Nothing) is False, so using Or instead of
    ''' OrElse is harmless.
    ''' </summary>
    Public Function HandleNullValue(ByVal value As Object) As Object
        If value Is Nothing Or IsDBNull(value) Then
            Return DBNull.Value
        End If
        Return value
    End Function

    Public Shared Function MessageQuestion(ByVal textMessage As String, ByVal titleMessage As String) As DialogResult

        ' The second button, No, is the default, so pressing Enter without choosing answers No.
        Return MessageBox.Show(textMessage, titleMessage, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
    End Function


    Public Shared Function CheckIfACustomerHasAZeroPhoneNumber() As Boolean
        Dim _hasZeroPhoneNumber As Boolean = False


        Return _hasZeroPhoneNumber
    End Function

    ''' <summary>
    ''' A table reference of Nothing raises NullReferenceException here rather than returning False.
    ''' </summary>
    Public Shared Function DoesTheDatatableContainData(ByRef DataTable As DataTable) As Boolean


        Return IIf(DataTable.Rows.Count > 0, True, False)
    End Function

    ''' <summary>
    ''' For price 100, quantity 4, tax 15, discount 10 and bonus 1: discount is 40, 360 spread over
    ''' 5 units is 72 per unit, and 72 × 1.15 = 82.8. Free bonus units lower the unit amount because
    ''' the paid total is divided by quantity plus bonus.
    ''' </summary>
    Public Shared Function AmountIncludeTax(ByVal UnitPrice As Decimal, ByVal Quantity As Decimal, ByVal TaxPercent As Decimal, ByVal DiscountPercent As Decimal, ByVal Bouns As Decimal) As Decimal
        Dim TaxFactor As Decimal = 0
        Dim DiscountUnit As Decimal = 0
        Dim AmountBeforTax As Decimal = 0
        Dim AmountAfterTax As Decimal = 0

        Try
            ' A zero unit count returns 0 instead of dividing by zero; a negative bonus that
            ' cancels the quantity is caught the same way.
            If (Quantity + Bouns) = 0 Then
                Return 0
            End If

            ' 1.15
            TaxFactor = (TaxPercent / 100) + 1

            '(525 * 5) * (0/100)  =  0
            DiscountUnit = ((UnitPrice * Quantity) * (DiscountPercent / 100))

            ' ((525 * 5) - 0) / (5 + 0)
            AmountBeforTax = ((UnitPrice * Quantity) - DiscountUnit) / (Quantity + Bouns)

            ' 525 * 1.15
            AmountAfterTax = AmountBeforTax * TaxFactor

            Return AmountAfterTax
        Catch ex As Exception
            ' After a caught error the function ends without Return, so it yields the Decimal
            ' default 0.
            Debug.Print(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Same per-unit formula as AmountIncludeTax without the tax factor: price 100, quantity 4,
    ''' discount 10 and bonus 1 give (400 − 40) / 5 = 72.
    ''' </summary>
    Public Shared Function AmountExcludeTax(ByVal UnitPrice As Decimal, ByVal Quantity As Decimal, ByVal DiscountPercent As Decimal, ByVal Bouns As Decimal) As Decimal
        Dim AmountAfterTax As Decimal = 0
        Dim DiscountUnit As Decimal = 0

        If (Quantity + Bouns) = 0 Then
            Return 0
        End If

        DiscountUnit = ((UnitPrice * Quantity) * (DiscountPercent / 100))

        ' ((525 * 5) - 0) / (5 + 0)
        AmountAfterTax = ((UnitPrice * Quantity) - DiscountUnit) / (Quantity + Bouns)

        Return AmountAfterTax
    End Function

    ''' <summary>
    ''' Gives the same result as AmountExcludeTax: price 50, quantity 2, discount 20 and no bonus
    ''' give (100 − 20) / 2 = 40 per unit.
    ''' </summary>
    Public Shared Function GetEffectiveUnitCost(ByVal UnitPrice As Decimal, ByVal Quantity As Decimal, ByVal DiscountPercent As Decimal, ByVal Bouns As Decimal) As Decimal
        Dim DiscountUnit As Decimal = 0
        Dim AmountBeforDistcount As Decimal = 0

        If (Quantity + Bouns) = 0 Then
            Return 0
        End If

        DiscountUnit = ((UnitPrice * Quantity) * (DiscountPercent / 100))

        ' ((525 * 5) - 0) / (5 + 0)
        AmountBeforDistcount = ((UnitPrice * Quantity) - DiscountUnit)
        Dim AmountAfterDiscountFinal As Decimal = AmountBeforDistcount / (Quantity + Bouns)

        Return AmountAfterDiscountFinal
    End Function

    ''' <summary>
    ''' Removes rows but keeps the table's columns, so it can be filled again with the same schema.
    ''' </summary>
    Public Shared Sub DataTableCleaning(ByRef DataTable As DataTable)

        DataTable.Rows.Clear()

    End Sub
End Class
