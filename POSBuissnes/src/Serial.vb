Imports POSDataAccess
''' <summary>
''' One serial number of a product, and the business layer for the serial numbers and their
''' moves through purchases and sales. Every shared member hands its arguments to
''' SerialDataAccess.
''' </summary>
Public Class Serial
    ''' <summary>
    ''' These instance properties only hold data. Every method here is Shared, takes its values as
    ''' arguments and never reads them.
    ''' </summary>
    Public Property SerialNumber As String
    Public Property Prodect As String

    ''' <summary>
    ''' The five String parameters look alike, so swapping two still compiles. Keep the order the
    ''' data layer expects.
    ''' </summary>
    Public Shared Function AddSerialMove(ByVal SerialNumberID As String, ByVal Inv_No As String, ByVal Vou_No As String, ByVal Rinv_no As String, ByVal RVou_No As String, ByVal Prodact As String) As Integer
        Return SerialDataAccess.AddSerialMove(SerialNumberID, Inv_No, Vou_No, Rinv_no, RVou_No, Prodact)
    End Function
    Public Shared Function AddSerialInvoice(ByVal SerialNo As String, ByVal InvoiceNo As String, ByVal Prodact As String) As Integer
        Return SerialDataAccess.AddSerialInvoice(SerialNo, InvoiceNo, Prodact)
    End Function
    ''' <summary>
    ''' Vou_No is an Object, so any value is accepted here and converted only inside
    ''' SerialDataAccess.
    ''' </summary>
    Public Shared Function DeleteSerialMove(ByVal Vou_No As Object) As Integer
        Return SerialDataAccess.DeleteSerialMove(Vou_No)
    End Function
    ''' <summary>
    ''' Takes the same Object-typed Vou_No as DeleteSerialMove and returns a DataSet.
    ''' </summary>
    Public Shared Function EditSerial(ByVal Vou_No As Object) As DataSet
        Return SerialDataAccess.EditSerial(Vou_No)
    End Function
    Public Shared Function SelectSerial(ByVal Prodact As String) As DataSet
        Return SerialDataAccess.SelectSerial(Prodact)
    End Function
    Public Shared Function SelectPurchasesSerial(ByVal Prodact As String) As DataSet
        Return SerialDataAccess.SelectPurchasesSerial(Prodact)
    End Function
    ''' <summary>
    ''' The serial comes first and the product second, both as Strings.
    ''' </summary>
    Public Shared Function SelectSalesReportSerial(ByVal SreialID As String, ByVal Prodact As String) As DataSet
        Return SerialDataAccess.SelectSalesReportSerial(SreialID, Prodact)
    End Function
    ''' <summary>
    ''' InvoiceNo is an Integer here but a String in AddSerialInvoice, so callers must convert
    ''' between the two.
    ''' </summary>
    Public Shared Function SelectSalesSerial(ByVal Prodact As String, ByVal InvoiceNo As Integer) As DataSet
        Return SerialDataAccess.SelectSalesSerial(Prodact, InvoiceNo)
    End Function
End Class
