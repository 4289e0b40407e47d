Imports System.Data
Imports System.Net
Imports System.Drawing.Printing
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography


''' <summary>
''' Shared helpers for a point-of-sale program. They read the current point's settings into a
''' structure, find the company, branch and point that this machine belongs to, send sales and
''' return invoices to a tax service, upload database backups over FTP, and offer small folder,
''' network and null-value helpers. Most work starts from Get_CompanyInfo, which Get_PointInfo calls
''' to find the point row registered under this computer's host name; the settings loader, the tax
''' builders and the backup upload all call Get_PointInfo, so every call repeats those database
''' lookups. Most failures are caught and only printed to the debug output, so callers can get
''' partly filled or default structures. A tax transfer runs in a fixed order: load the invoice
''' master and detail tables, fill a TransferInvoiceToTax object, prepare its XML, then send the
''' file path built from the invoice number.
''' </summary>
Public Class A_SharedClass
#Region "Structure Program Setting :"

    ''' <summary>
    ''' Get All Setting Program 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_stSettingProgram() As stSettingProgram

        ' Resolves this machine's point first, because the setting rows are stored per point
        ' number. Any field whose ID row is absent, or whose Status is DBNull, keeps the structure
        ' default: Nothing for strings, False for Booleans, 0 for integers.
        Dim SDT As New stSettingProgram
        Dim dt As New DataTable
        Dim dtCompany As New stCompanyInfo
        Dim dtPoint As New stPointInfo

        ''Get Point Information
        dtPoint = Get_PointInfo()
        ''hear Old Program setting
        dt = programsettings.Get_AllSettingOfProgrameByPointNo(dtPoint.pointNo)
        ''Setting local Variable
        Try
            ' Every row is tested against each known ID, and Status is converted implicitly to the
            ' field's type. For example, a row with ID 257 and Status "120" sets ImgSize to 120. A
            ' failed conversion leaves the loop through the Catch, and fields assigned before that
            ' row keep their values.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("ID") = 26 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.HoldSymbol = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 64 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.backgroundColor2 = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 65 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.itemTextColor = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 69 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.ForeColor3 = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 81 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.OpenCashTime = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 93 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.txtItemDescColor2 = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 100 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.BackupPath = dt.Rows(i)("Status")
                End If
                ''hear New setting
                If dt.Rows(i)("ID") = 219 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.LineSizeSaleGroups = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 232 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.ScaleIActive = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 245 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.TransferToTax = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 253 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.EnterEmail = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 254 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.EnterName = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 255 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.EnterAddress = dt.Rows(i)("Status")
                End If

                ' IDs 256 to 259 fill the image resize flag and the image, text and price sizes
                ' used by the item display.
                If dt.Rows(i)("ID") = 256 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.ResizeImage = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 257 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.ImgSize = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 258 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.TxtSize = dt.Rows(i)("Status")
                End If
                If dt.Rows(i)("ID") = 259 Then
                    If Not IsDBNull(dt.Rows(i)("Status")) Then SDT.PriceSize = dt.Rows(i)("Status")
                End If

            Next
        Catch ex As Exception
            ' The error is only printed, and the caller still receives whatever was filled before
            ' the failure.
            Debug.Print(ex.Message)
        End Try
        ' BlackSetting is not mapped to any ID here, so it is always returned as False.
        Return SDT
    End Function
        ''' <summary>
        ''' Every field is Shared, so all instances of this structure read and write one
        ''' program-wide copy of each value.
        ''' </summary>
        Private Structure stTaxInformat
            Public Shared invoiceNo As Integer = 0
            Public Shared invoiceDate As DateTime
            Public Shared serialNo As Integer = 0
            Public Shared paymentType As Integer = 0
            Public Shared Notes As String = ""
            Public Shared counterInvoice As Integer = 0
            Public Shared sellerTaxNumber As Integer = 0
            Public Shared sellerName As String = ""
            Public Shared buyerName As String = ""
            Public Shared incomeSequenceNo As Integer = 0
            Public Shared totalDiscount As Decimal = 0
            Public Shared totalTax As Decimal = 0
            Public Shared totalBeforrInvoiceDiscount As Decimal = 0
            Public Shared totalInvoice As Decimal = 0
            Public Shared serialItem As Integer = 0
            Public Shared quantityItem As Integer = 0
            Public Shared amountTotalItem As Decimal = 0
            Public Shared TaxOnItem As Decimal = 0
            Public Shared totalPriceItemWithTax As Decimal = 0
            Public Shared percentageOnItem As Short = 0
            Public Shared descriptionItem As String = ""
            Public Shared PriceItemBeforeTax As Decimal = 0
            Public Shared AmountDiscount As Decimal = 0


        End Structure

#End Region
#Region "Constant:"

    ''' <summary>
    ''' The values match Visual Basic's numeric Booleans: CInt(True) is -1 and CInt(False) is 0, so
    ''' a stored Boolean flag compares directly against these members.
    ''' </summary>
    Public Enum enHoldStatus
        StatusTrue = -1
        StatusFalse = 0
    End Enum

    Public Enum enGetPointType
        Sales = 1
        ReturnPoint = 2
        GivePoint = 3
    End Enum

    ''' <summary>
    ''' Numbers the kitchen screens, one to six.
    ''' </summary>
    Public Enum enScreensKitchen
        Screen1 = 1
        Screen2 = 2
        Screen3 = 3
        Screen4 = 4
        Screen5 = 5
        Screen6 = 6
    End Enum

    Public Enum enTypeChecked
        checkIn = 1
        checkOut = 2
    End Enum

    ''' <summary>
    ''' Chooses whether a return is refunded in cash or in points.
    ''' </summary>
    Public Enum enReturnType
        ReturnCash = 1
        ReturnPoinst = 2

    End Enum

    Public Enum enPaymentType
        Cash = 1
        Visa = 2
        cheque = 3
    End Enum


    Public Enum enOrdersType
        Takeway = 1
        DriveThru = 2
        Delivery = 3
        API = 4
    End Enum

    Public Enum enSourceOrder
        FromCash = 1
        FromHold = 2
        Screens = 3
        Restaurant = 4
    End Enum

    Public Enum enStatusSplit
        Insert = 1
        Retrieve = 2
    End Enum

    ''' <summary>
    ''' The third state marks an order that was completed without any payment being recorded.
    ''' </summary>
    Public Enum enOrderStatus
        InProcess = 1
        Completed = 2
        CompleteWithoutPayment = 3
    End Enum


    Public Enum enInvoiceType
        InvoiceWithTax = 1
        InvoiceWithoutTax = 2
    End Enum
    ''' <summary>
    ''' Selects the branch taken in TransferInvoicesToTax. The member's name, through ToString, is
    ''' also passed to SendRequest, so renaming a member changes what gets sent.
    ''' </summary>
    Public Enum enInvoiceTypeTransfer
        InvoiceNew = 1
        InvoiceRetrun = 2
        InvoiceRetrunWithoutInvoiceReference = 3
    End Enum


#End Region
#Region "Public Structure :"
    ''' <summary>
    ''' Packs the table, company, branch and customer arguments into one stSlaveTableVariables. The
    ''' result is assigned to the function name, so no explicit Return is needed.
    ''' </summary>
    Public Function Get_StSlaveTableVariables(ByVal TableNoFromInsert As Integer, ByVal TableNoFromRetrieve As Integer, ByVal compId As Integer, ByVal branchId As Integer _
     , ByVal customerName As String, ByVal customerId As Integer, ByVal withService As Boolean) As stSlaveTableVariables

        Get_StSlaveTableVariables = New stSlaveTableVariables With _
                {.TableNoFromInsert = TableNoFromInsert, .TableNoFromRetrieve = TableNoFromRetrieve _
                    , .compId = compId, .branchId = branchId, .customerName = customerName, .customerId = customerId, .withService = withService}
    End Function
    ''' <summary>
    ''' The host name is the only link between this computer and its row in the point-of-sale table,
    ''' so a renamed machine no longer finds its point.
    ''' </summary>
    Private Shared Function GetComputerName() As String
        Dim hostName As String
        hostName = Dns.GetHostName()
        Return hostName
    End Function

    ''' <summary>
    ''' Reads the first company row, then the first branch of that company. If a table is empty or a
    ''' non-null column holds DBNull, the exception is printed and the remaining fields stay at
    ''' their defaults; for example, compId stays 0 when the company table is empty.
    ''' </summary>
    Public Function Get_CompanyInfo() As stCompanyInfo
        Get_CompanyInfo = New stCompanyInfo
        Try

            Dim dt As DataTable = Company.GetAll_CompanyInformations().Tables(0)
            Get_CompanyInfo.compId = dt.Rows(0).Item("Comp_Id")
            Get_CompanyInfo.CompanyName = dt.Rows(0).Item("Comp_EName")
            Get_CompanyInfo.NumberTax = dt.Rows(0).Item("Tax_Number")
            ' A DBNull income sequence becomes a single space rather than an empty string. IIf
            ' evaluates both arguments, which is harmless here because reading a DBNull item does
            ' not throw.
            Dim IncomeSequence As String = IIf(IsDBNull(dt.Rows(0).Item("IncomeSourceSequence")), " ", dt.Rows(0).Item("IncomeSourceSequence"))
            Get_CompanyInfo.IncomeSequence = IncomeSequence
            ' With several branches, the branch whose row comes first in the query result is
            ' taken.
            Get_CompanyInfo.branchId = Branchs.GetAll_BranchsInformations(Get_CompanyInfo.compId).Rows(0).Item("BranchNo")
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Company and branch must be known first because the point lookup is filtered by them. If no
    ''' point is registered for this host, Rows(0) throws, pointNo stays 0 and the name, client id
    ''' and secret key are left as Nothing.
    ''' </summary>
    Public Function Get_PointInfo() As stPointInfo
        Get_PointInfo = New stPointInfo
        Dim companyInfo As New stCompanyInfo
        companyInfo = Get_CompanyInfo()
        Try
            ' Finds the point number by host name; the three following lines query the point's
            ' details again, once for each column they read.
            Get_PointInfo.pointNo = PointOfSales.Select_PointInfo(companyInfo.compId, companyInfo.branchId, GetComputerName()).Rows(0).Item("Point_ID")
            Get_PointInfo.pointName = PointOfSales.Get_PointInfo(companyInfo.compId, companyInfo.branchId, CStr(Get_PointInfo.pointNo)).Rows(0).Item("Point_AName")
            Get_PointInfo.clientId = PointOfSales.Get_PointInfo(companyInfo.compId, companyInfo.branchId, CStr(Get_PointInfo.pointNo)).Rows(0).Item("ClientID")
            Get_PointInfo.secretKey = PointOfSales.Get_PointInfo(companyInfo.compId, companyInfo.branchId, CStr(Get_PointInfo.pointNo)).Rows(0).Item("SecretKey")
        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Filled by Get_CompanyInfo, or built directly from the report ids in
    ''' AutomatedDeletionHold_Table.
    ''' </summary>
    Public Structure stCompanyInfo
        Public compId As Integer
        Public CompanyName As String
        Public NumberTax As String
        Public IncomeSequence As String
        Public branchId As Integer

    End Structure
    ''' <summary>
    ''' The client id and secret key are copied into the tax object as its credentials for the tax
    ''' transfer.
    ''' </summary>
    Public Structure stPointInfo
        Public pointNo As Integer
        Public pointName As String
        Public clientId As String
        Public secretKey As String


    End Structure


    ''' <summary>
    ''' Each field mirrors one setting ID read in Get_stSettingProgram, for example HoldSymbol from
    ''' ID 26 and BackupPath from ID 100.
    ''' </summary>
    Public Structure stSettingProgram
        Public HoldSymbol As String
        Public backgroundColor2 As String
        Public itemTextColor As String
        Public ForeColor3 As String
        Public OpenCashTime As Boolean
        Public txtItemDescColor2 As String
        Public BackupPath As String
        Public LineSizeSaleGroups As Integer
        Public TransferToTax As Boolean
        Public ScaleIActive As Boolean
        Public EnterEmail As Boolean
        Public EnterName As Boolean
        Public EnterAddress As Boolean

        Public ResizeImage As Boolean
        Public ImgSize As Integer
        Public TxtSize As Integer
        Public PriceSize As Integer
        Public BlackSetting As Boolean


    End Structure

    ''' <summary>
    ''' Carries table numbers, customer and service choice together as one value instead of separate
    ''' arguments.
    ''' </summary>
    Public Structure stSlaveTableVariables
        Public TableNoFromInsert As Integer
        Public TableNoFromRetrieve As Integer
        Public compId As Integer
        Public branchId As Integer
        Public customerName As String
        Public customerId As Integer
        Public withService As Boolean
    End Structure

#End Region
#Region "Data base Backuping :"

#End Region
#Region "Transfer invoice to Tax "
    ''' <summary>
    ''' Builds the tax object for a return that has no original sales invoice. It reads the return
    ''' tables' Master_No, Return_Date, PayType and CustomerNo columns. No return type is declared,
    ''' so it returns Object and the caller must cast it with CType.
    ''' </summary>
    Private Function FillObjectTransferTaxForReturnInvoice(ByVal dtInvoiceMaster As DataTable, ByVal dtInvoiceSlaveInfo As DataTable)
        Dim TaxObject As New TransferInvoiceToTax
        Dim companyInfo As A_SharedClass.stCompanyInfo = Get_CompanyInfo()
        Dim pointInfo As A_SharedClass.stPointInfo = Get_PointInfo()
        Try
            TaxObject.sellerName = companyInfo.CompanyName
            TaxObject.sellerTaxNumber = companyInfo.NumberTax
            TaxObject.incomeSequenceNo = companyInfo.IncomeSequence
            TaxObject.clientId = pointInfo.clientId
            TaxObject.secretkey = pointInfo.secretKey
            TaxObject.invoiceNo = dtInvoiceMaster.Rows(0).Item("Master_No")
            TaxObject.serialNo = dtInvoiceMaster.Rows(0).Item("Master_No")
            TaxObject.invoiceDate = dtInvoiceMaster.Rows(0).Item("Return_Date")
            ''Customer Information
            ''Get customer Info .................
            TaxObject.paymentType = dtInvoiceMaster.Rows(0).Item("PayType")
            ' Unlike FillObjectTransferTax, this path does not read the customer's TaxType, so the
            ' buyer is never marked tax free.
            TaxObject.buyerTaxFree = False
            ' If the customer is missing, Rows(0) throws; the Catch keeps the fields set so far,
            ' and the detail table is never attached.
            TaxObject.buyerName = Customer.GetCustomerInformations_ByID(CInt(dtInvoiceMaster.Rows(0).Item("CustomerNo")), companyInfo.compId, companyInfo.branchId).Tables(0).Rows(0).Item("Cust_Name")
            TaxObject.Notes = "Notes"
            TaxObject.counterInvoice = dtInvoiceMaster.Rows(0).Item("Master_No")
            TaxObject.ReturnInvoiceNo = Invoice.Get_ReturnIncoiceNo(TaxObject.invoiceNo)
            TaxObject.CompId = companyInfo.compId
            TaxObject.BranchId = companyInfo.branchId
            ' The rows are cleared from the table the object held before its reference is replaced
            ' by the slave table passed in.
            TaxObject.dtInvoiceDetails.Rows.Clear()
            TaxObject.dtInvoiceDetails = dtInvoiceSlaveInfo

        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
        Return TaxObject

    End Function
    ''' <summary>
    ''' Builds the tax object for a sales invoice from its Invoice_No, Sell_Date, payment_type_No
    ''' and Customer_No columns. It is used both for new invoices and for returns made against an
    ''' invoice.
    ''' </summary>
    Private Function FillObjectTransferTax(ByVal dtInvoiceMaster As DataTable, ByVal dtInvoiceSlaveInfo As DataTable)
        Dim TaxObject As New TransferInvoiceToTax
        Dim dtCustomer As New DataTable
        Dim companyInfo As A_SharedClass.stCompanyInfo = Get_CompanyInfo()
        Dim pointInfo As A_SharedClass.stPointInfo = Get_PointInfo()
        Try
            TaxObject.sellerName = companyInfo.CompanyName
            TaxObject.sellerTaxNumber = companyInfo.NumberTax
            TaxObject.incomeSequenceNo = companyInfo.IncomeSequence
            TaxObject.clientId = pointInfo.clientId
            TaxObject.secretkey = pointInfo.secretKey
            TaxObject.invoiceNo = dtInvoiceMaster.Rows(0).Item("Invoice_No")
            TaxObject.serialNo = dtInvoiceMaster.Rows(0).Item("Invoice_No")
            TaxObject.invoiceDate = dtInvoiceMaster.Rows(0).Item("Sell_Date")
            ''Customer Information
            ''Get customer Info .................
            TaxObject.paymentType = dtInvoiceMaster.Rows(0).Item("payment_type_No")
            dtCustomer = Customer.GetCustomerInformations_ByID(CInt(dtInvoiceMaster.Rows(0).Item("Customer_No")), companyInfo.compId, companyInfo.branchId).Tables(0)
            TaxObject.buyerName = dtCustomer.Rows(0).Item("Cust_Name")
            ' A customer TaxType of 2 marks the buyer tax free; any other value, for example 1,
            ' gives False.
            TaxObject.buyerTaxFree = IIf(dtCustomer.Rows(0).Item("TaxType") = 2, True, False)
            TaxObject.Notes = "Notes"
            TaxObject.counterInvoice = dtInvoiceMaster.Rows(0).Item("Invoice_No")
            TaxObject.ReturnInvoiceNo = Invoice.Get_ReturnIncoiceNo(TaxObject.invoiceNo)
            TaxObject.CompId = companyInfo.compId
            TaxObject.BranchId = companyInfo.branchId
            TaxObject.dtInvoiceDetails.Rows.Clear()
            TaxObject.dtInvoiceDetails = dtInvoiceSlaveInfo

        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
        Return TaxObject

    End Function

    ''' <summary>
    ''' Returns a Boolean boxed as Object. It stays False when the XML is not valid, when sending
    ''' fails, or when ModeRequest matches none of the three members.
    ''' </summary>
    Public Function TransferInvoicesToTax(ByVal ModeRequest As enInvoiceTypeTransfer, ByVal InvoiceNo As Integer)
        Dim IsCome As Boolean = False
        Dim ValidXml As Boolean
        Dim filePath As String = ""
        Dim dtInvoiceMaster As New DataTable
        Dim dtInvoiceSlaveInfo As New DataTable
        Dim TaxObject As New TransferInvoiceToTax
        If ModeRequest = enInvoiceTypeTransfer.InvoiceNew Then
            dtInvoiceMaster = Invoice.GetInvoiceMasterInformationByInvNO(InvoiceNo)
            dtInvoiceSlaveInfo = Invoice.GetInvoiceSlaveInformationByInvNO(InvoiceNo)
            ' The CType is needed because the fill methods have no declared return type and return
            ' Object.
            TaxObject = CType(FillObjectTransferTax(dtInvoiceMaster, dtInvoiceSlaveInfo), TransferInvoiceToTax)
            ' The file is sent only when preparation reports valid XML. For example, invoice 42 is
            ' sent from <current directory>\TaxFilesFolder\Invoice42.xml.
            ValidXml = TaxObject.PreparingElectronicInvoiceNew()
            If ValidXml Then
                filePath = System.IO.Directory.GetCurrentDirectory() & "\TaxFilesFolder\Invoice" & CStr(TaxObject.invoiceNo) & ".xml"
                IsCome = TransferInvoiceToTax.SendRequest(ModeRequest.ToString(), filePath)

            End If
        ElseIf ModeRequest = enInvoiceTypeTransfer.InvoiceRetrun Then
            dtInvoiceMaster = Invoice.GetInvoiceMasterInformationByInvNO(InvoiceNo)
            dtInvoiceSlaveInfo = Invoice.GetInvoiceSlaveInformationByInvNO(InvoiceNo)
            ' A return that has a reference reads the same sales invoice tables as a new invoice;
            ' only the preparation step and the file name prefix differ.
            TaxObject = CType(FillObjectTransferTax(dtInvoiceMaster, dtInvoiceSlaveInfo), TransferInvoiceToTax)
            ValidXml = TaxObject.PreparingElectronicInvoiceReturn()
            If ValidXml Then
                filePath = System.IO.Directory.GetCurrentDirectory() & "\TaxFilesFolder\ReturnInvoice" & CStr(TaxObject.invoiceNo) & ".xml"
                IsCome = TransferInvoiceToTax.SendRequest(ModeRequest.ToString(), filePath)

            End If
        ElseIf ModeRequest = enInvoiceTypeTransfer.InvoiceRetrunWithoutInvoiceReference Then
            ' The company and branch used here come from the report ids rather than from
            ' Get_CompanyInfo.
            dtInvoiceMaster = Invoice.GetInvoiceMasterReturnInformationByInvNO(InvoiceNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
            dtInvoiceSlaveInfo = Invoice.GetInvoiceSlaveReturnInformationByInvNO(InvoiceNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
            TaxObject = CType(FillObjectTransferTaxForReturnInvoice(dtInvoiceMaster, dtInvoiceSlaveInfo), TransferInvoiceToTax)
            ' The flag is set before PreparingElectronicInvoiceReturn runs, so that call can
            ' already see it.
            TaxObject.ReturnInvoiceWithoutReferenceInvoice = True
            ValidXml = TaxObject.PreparingElectronicInvoiceReturn()
            If ValidXml Then
                filePath = System.IO.Directory.GetCurrentDirectory() & "\TaxFilesFolder\ReturnInvoice" & CStr(TaxObject.invoiceNo) & ".xml"
                IsCome = TransferInvoiceToTax.SendRequest(ModeRequest.ToString(), filePath)

            End If
        End If

        Return IsCome
    End Function

#End Region
#Region "Folders :"

    ''' <summary>
    ''' Directory.Exists returns False rather than throwing for a missing or invalid path, so this
    ''' reduces to that single check.
    ''' </summary>
    Public Shared Function IsExistingFolder(ByVal pathFolder As String) As Boolean
        Try
            If System.IO.Directory.Exists(pathFolder) Then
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
    ''' exists. On failure a message box is shown and False is returned.
    ''' </summary>
    Public Shared Function CreateFolder(ByVal pathFolder As String) As Boolean
        Try
            CreateFolder = False
            System.IO.Directory.CreateDirectory(pathFolder)
            CreateFolder = True
            Return CreateFolder
        Catch ex As Exception
            MsgBox(ex.Message)
            Return CreateFolder
        End Try
    End Function


#End Region
#Region "Check Internet :"
    ''' <summary>
    ''' Treats only a successful ping reply as a working connection; a timeout or an unreachable
    ''' status gives False.
    ''' </summary>
    Public Function HasInternetConnection() As Boolean

        Dim myPing As New System.Net.NetworkInformation.Ping()
        Dim reply As System.Net.NetworkInformation.PingReply
        Dim isInternetConnected As Boolean = False

        ' The host comes from the InternetCheckHost app setting; when that key is missing the
        ' setting is Nothing and the fixed fallback host is used instead.
        reply = myPing.Send(If(Global.System.Configuration.ConfigurationManager.AppSettings("InternetCheckHost"), "8.8.8.8"))
        Try
            If reply.Status = System.Net.NetworkInformation.IPStatus.Success Then
                isInternetConnected = True
            End If
        Catch exc As Exception
            isInternetConnected = False
        End Try

        myPing.Dispose()
        Return isInternetConnected
    End Function


#End Region
#Region "Transfer backup file to Server :"
    ''' <summary>
    ''' Uploads a backup only from point 1 while online. The server info string is split on
    ''' semicolons, and items 2, 3 and 4 are decrypted into the user name, password and base URL.
    ''' The folders databases, company and branch are created one level at a time before the file is
    ''' uploaded and the branch folder is listed. No value is returned.
    ''' </summary>
    Public Function TransferDataToServer(Optional BackupFilePath As String = "", Optional BackupFileName As String = "", Optional ByVal DBName As String = "", Optional ByVal BackupFileAccName As String = "")

        Dim PointInformation As New stPointInfo
        PointInformation = Get_PointInfo()

        Dim Compinfo As New stCompanyInfo
        Compinfo = Get_CompanyInfo()

        Dim InternetChecked As Boolean = False
        Dim backupStatusInsert As Integer
        Dim protocol As String


        Dim rarFileName As String = ""
        Dim folderName As String = ""
        Dim localPath As String = ""

        Dim BackupInfoServer As String
        Dim BackupInfoServerArray As String()
        ' And does not short-circuit, so HasInternetConnection pings the host even on points other
        ' than 1.
        If PointInformation.pointNo = 1 And HasInternetConnection() Then

            BackupInfoServer = Rest.BackupInfo()

            ' Splitting an empty string gives a one-item array; the check below then exits before
            ' any index is read.
            BackupInfoServerArray = BackupInfoServer.Split(";")

            ''create folder in server
            If BackupInfoServer = "" Then
                Exit Function
            End If
            ' Replace is case-sensitive. For example, "shop.Bak" becomes "shop.rar", while
            ' "shop.bak" is left unchanged.
            rarFileName = BackupFileName.Replace(".Bak", ".rar")
            Dim dtCompInfo As DataTable = Branchs.GetAll_BranchsInformations(Compinfo.compId)
            ' AndAlso checks the row count before Rows(0) is read, and both note columns must be
            ' non-empty because they name the remote company and branch folders.
            If dtCompInfo.Rows.Count <> 0 AndAlso dtCompInfo.Rows(0).Item("CompNote") <> "" AndAlso dtCompInfo.Rows(0).Item("BranchNote") <> "" Then
                Dim NameComp As String = ""
                Dim NameBranch As String = ""
                Dim blFileHasAccess As Boolean = True
                Dim sFileAccessMessage As String = ""
                NameComp = dtCompInfo.Rows(0).Item("CompNote")
                NameBranch = dtCompInfo.Rows(0).Item("BranchNote")


                ' MakeDirectory creates only one level, so each parent is requested before its
                ' child. The error raised when a folder already exists is swallowed, so repeated
                ' backups continue.
                Dim request As FtpWebRequest = CType(WebRequest.Create(DecryptText(BackupInfoServerArray(4)) + "databases"), FtpWebRequest)
                request.Credentials = New NetworkCredential(DecryptText(BackupInfoServerArray(2)), DecryptText(BackupInfoServerArray(3)))
                request.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                Try

                    Using resp As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
                        ' folder created successfully!
                    End Using
                Catch ex As Exception

                End Try


                Dim request1 As FtpWebRequest = CType(WebRequest.Create(DecryptText(BackupInfoServerArray(4)) + "databases/" + NameComp), FtpWebRequest)
                request1.Credentials = New NetworkCredential(DecryptText(BackupInfoServerArray(2)), DecryptText(BackupInfoServerArray(3)))
                request1.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                Try

                    Using resp As FtpWebResponse = CType(request1.GetResponse(), FtpWebResponse)
                        ' folder created successfully!
                    End Using
                Catch ex As Exception

                End Try


                Dim request2 As FtpWebRequest = CType(WebRequest.Create(DecryptText(BackupInfoServerArray(4)) + "databases/" + NameComp + "/" + NameBranch), FtpWebRequest)
                request2.Credentials = New NetworkCredential(DecryptText(BackupInfoServerArray(2)), DecryptText(BackupInfoServerArray(3)))
                request2.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                Try

                    Using resp As FtpWebResponse = CType(request2.GetResponse(), FtpWebResponse)
                        ' folder created successfully!
                    End Using
                Catch ex As Exception

                End Try


                Dim request3 As FtpWebRequest = CType(WebRequest.Create(DecryptText(BackupInfoServerArray(4)) + "databases/" + NameComp), FtpWebRequest)
                request3.Credentials = New NetworkCredential(DecryptText(BackupInfoServerArray(2)), DecryptText(BackupInfoServerArray(3)))
                request3.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                ''Upload files
                If System.IO.File.Exists(BackupFilePath) Then
                    Try
                        If BackupFilePath.Contains(".rar") Then

                            My.Computer.Network.UploadFile(BackupFilePath,
            DecryptText(BackupInfoServerArray(4)) + "databases/" + NameComp + "/" + NameBranch + "/" + rarFileName,
            DecryptText(BackupInfoServerArray(2)), DecryptText(BackupInfoServerArray(3)), False, 1000000,
            FileIO.UICancelOption.DoNothing)

                        End If
                    Catch ex As Exception

                    End Try

                End If
                'List existing directories
                Dim BackupUrl As String = DecryptText(BackupInfoServerArray(4)) + "databases/" + NameComp + "/" + NameBranch + "/"
                ' The listing is read to the end, so resultFindFile holds the last name listed, or
                ' stays empty when the folder is empty.
                Dim c As New NetworkCredential(DecryptText(BackupInfoServerArray(2)), DecryptText(BackupInfoServerArray(3)))
                Dim resultFindFile As String = ""
                Dim requestD As FtpWebRequest = CType(WebRequest.Create(BackupUrl), FtpWebRequest)
                requestD.Method = WebRequestMethods.Ftp.ListDirectory
                requestD.Credentials = c
                Dim cc As String = rarFileName
                Using response As FtpWebResponse = CType(requestD.GetResponse(), FtpWebResponse)
                    Using stream As IO.Stream = response.GetResponseStream
                        Using reader As New IO.StreamReader(stream)
                            Dim iCount As Integer = 1
                            Dim Notempty As Boolean = True

                            While Not reader.EndOfStream

                                resultFindFile = reader.ReadLine

                            End While
                        End Using
                    End Using
                End Using

            End If

        End If
    End Function
    ''' <summary>
    ''' Decodes Base64 text and decrypts it with TripleDES, using a key derived from a fixed string.
    ''' Empty input returns an empty string early. Null input, bad Base64 or a padding error is
    ''' caught and also gives an empty string, so callers cannot tell a failure from an empty value.
    ''' </summary>
    Public Function DecryptText(ByVal myText As String) As String
        Dim ecy As New UTF8Encoding()
        Dim Result As String
        Dim Dec As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()
        Dim Hash As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        Dim TDESKey As Byte() = {0, 0, 0, 0, 0, 0, 0, 0}
        Dim strKey As String = "YOUR_DECRYPTION_KEY"
        Dim BDataToDec As Byte()
        Dim BDecryptedData As Byte()
        Try
            If myText.Length = 0 Then
                DecryptText = ""
                Return DecryptText
            End If
            BDataToDec = Convert.FromBase64String(myText) 'convert string to bytes
            ' MD5 produces 16 bytes, which TripleDES accepts as a two-part key.
            Dec.Key = Hash.ComputeHash(ecy.GetBytes(strKey)) 'use key(password)
            ' The IV must be 8 bytes long, the TripleDES block size.
            Dec.IV = TDESKey 'use Ivector Array
            BDecryptedData = Dec.CreateDecryptor().TransformFinalBlock(BDataToDec, 0, BDataToDec.Length) 'decrypt encrypted data
            Return ecy.GetString(BDecryptedData)
        Catch ex As Exception
            DecryptText = ""
            Return DecryptText
        End Try

    End Function
#End Region
#Region "Automated deletion of the Hold_Table :"
    ''' <summary>
    ''' Uses the company and branch ids held by PrintCrystalReport rather than querying them. The
    ''' result is False when DeleteAllBlack throws.
    ''' </summary>
    Public Function AutomatedDeletionHold_Table()
        Dim IsCome As Boolean = False
        Dim Copanyinfo As New stCompanyInfo With {.compId = PrintCrystalReport.r_CompID, .branchId = PrintCrystalReport.r_BranchID}
        Try
            IsCome = Hold_Table.DeleteAllBlack(1000, Copanyinfo.compId, Copanyinfo.branchId)
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return IsCome
    End Function
#End Region
#Region "Run Program With Automated :"
    Public Function AutmatedRunJob(ByVal JobName As String, ByVal timeJob As DateTime)
        Dim IsCome As Boolean = False
        Return IsCome
    End Function

#End Region
#Region "Dbnull or nothing"
    ''' <summary>
    ''' Turns Nothing into DBNull.Value so the value can be stored in a database parameter; every
    ''' other value, including an empty string, is returned unchanged.
    ''' </summary>
    Public Function HandleNullValue(ByVal value As Object)
        If value Is Nothing Or IsDBNull(value) Then
            Return DBNull.Value
        Else
            Return value
        End If
    End Function
#End Region

End Class
