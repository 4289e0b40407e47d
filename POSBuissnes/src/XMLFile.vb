' Exposes invoice-document operations as Shared methods, most of which pass every argument
' unchanged to XMLData. The class holds no state and adds no checks. Separate methods build the
' basic invoice, seller and buyer parts, while CreateFile and CreateFileGeneralTax take one
' identical parameter list covering all of these plus totals and a DataTable. GenerateJsonFile
' takes a client ID, a key and an XML file path, and returns the data layer's String.
Imports System.Data.SqlClient
Imports POSDataAccess

Public Class XMLFile

    ''' <summary>
    ''' Totals arrive partly as Decimal (TotalAmount) and partly as String (TotalDisc,
    ''' TotalUnitPriceWithTDS, TotalPrice). Nothing is converted here.
    ''' </summary>
    Public Shared Function CreateFile(InvNo As Integer, InvDate As Date, PaymentType As Integer, Notes As String, EUIID As Integer, CompTaxID As String, sellerRegistrationName As String, TotalAmount As Decimal, CustomerName As String, SeqIncom As Integer, TotalDisc As String, TotalUnitPriceWithTDS As String, TotalPrice As String, dtInformation As System.Data.DataTable)
        Return XMLData.CreateFile(InvNo, InvDate, PaymentType, Notes, EUIID, CompTaxID, sellerRegistrationName, TotalAmount, CustomerName, SeqIncom, TotalDisc, TotalUnitPriceWithTDS, TotalPrice, dtInformation)
    End Function
    ''' <summary>
    ''' Takes CreateFile's first five parameters in the same order; the seller and buyer methods
    ''' below take their values from that same list.
    ''' </summary>
    Public Shared Function CreateBasicInvoiceInfo(InvNo As Integer, InvDate As Date, PaymentType As Integer, Notes As String, EUIID As Integer)
        Return XMLData.CreateBasicInvoiceInfo(InvNo, InvDate, PaymentType, Notes, EUIID)
    End Function
    Public Shared Function CreateSellerData(CompTaxID As String, sellerRegistrationName As String)
        Return XMLData.CreateSellerData(CompTaxID, sellerRegistrationName)
    End Function
    Public Shared Function CreateBuyersData(CustomerName As String)
        Return XMLData.CreateBuyersData(CustomerName)
    End Function
    Public Shared Function GenerateJsonFile(clientId As String, secretKey As String, xmlFilePath As String) As String
        Return XMLData.GenerateJsonFile(clientId, secretKey, xmlFilePath)
    End Function
    ''' <summary>
    ''' Same parameters and order as CreateFile, but it calls XMLData.CreateFileGeneralTax instead.
    ''' </summary>
    Public Shared Function CreateFileGeneralTax(InvNo As Integer, InvDate As Date, PaymentType As Integer, Notes As String, EUIID As Integer, CompTaxID As String, sellerRegistrationName As String, TotalAmount As Decimal, CustomerName As String, SeqIncom As Integer, TotalDisc As String, TotalUnitPriceWithTDS As String, TotalPrice As String, dtInformation As System.Data.DataTable)
        Return XMLData.CreateFileGeneralTax(InvNo, InvDate, PaymentType, Notes, EUIID, CompTaxID, sellerRegistrationName, TotalAmount, CustomerName, SeqIncom, TotalDisc, TotalUnitPriceWithTDS, TotalPrice, dtInformation)
    End Function

    Public Shared Function IncomInv_CreateXMLFile(InvNo As Integer, InvDate As Date, PaymentType As Integer, Notes As String, EUIID As Integer, CompTaxID As String, sellerRegistrationName As String, TotalAmount As Decimal, CustID As Integer, CompID As Integer, BranchID As Integer, IncomeID As Integer, dtInformation As System.Data.DataTable, InvTaxType As Integer)
    End Function

End Class
