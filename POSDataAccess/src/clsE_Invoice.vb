' Declares private fields for an invoice: its number, UUID and type code, date, payment type and
' notes, company, branch and point ids, seller and buyer details, and a DataTable of detail lines.
Imports POSBuissnes

Public Class clsE_Invoice
    Private _InvoiceNew As Boolean
    Private _InvoiceReturn As Boolean
    Private _InvoiceNo As Integer
    Private _UUID As Guid
    Private _TypeInvoiceCode As String
    Private _serialNo As Integer
    Private _invoiceDate As Date
    Private _paymentType As Integer
    Private _Notes As String
    Private _counterInvoice As Integer
    Private _CompId As Integer
    Private _BranchId As Integer
    Private _PointId As Integer
    Private _sellerTaxNumber As Integer
    Private _sellerName As String
    Private _buyerName As String
    Private _buyerPhone As String
    Private _dtInvoiceDetails As DataTable
End Class
