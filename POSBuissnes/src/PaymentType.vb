' A thin business-layer front for payment types and tax records: every shared method forwards its
' arguments unchanged to PaymentTypeData and returns that result. The instance members only expose
' two backing fields.
Imports POSDataAccess

Public Class PaymentType
    Private _PymntTypeID As Integer
    Private _PymntTypeDesc As String

    Public Sub New()

    End Sub

    Public ReadOnly Property PymntTypeID() As Integer
        Get
            Return _PymntTypeID
        End Get
    End Property

    Public ReadOnly Property PymntTypeDesc() As Integer
        Get
            Return _PymntTypeDesc
        End Get
    End Property

    Public Shared Function GetAll_PaymentType() As DataSet
        Return PaymentTypeData.SelectAll_PaymentType()
    End Function

    ''' <summary>
    ''' Despite its name, this writes a tax record through AddTax and returns the integer that call
    ''' yields.
    ''' </summary>
    Public Shared Function GetTax(ByVal img_Tax As Object, ByVal Inv_No As Integer, ByVal CustomerName As String, ByVal CustomerID As Integer, ByVal CashID As Integer, ByVal Tax As Double, ByVal DateTime As DateTime) As Integer
        Return PaymentTypeData.AddTax(img_Tax, Inv_No, CustomerName, CustomerID, CashID, Tax, DateTime)
    End Function

    Public Shared Function GetPaymentTypeTaxFree(ByVal StartDate As DateTime, ByVal EndDate As DateTime) As DataTable
        Return PaymentTypeData.SelectPaymentTypeTaxFree(StartDate, EndDate)
    End Function

    ''' <summary>
    ''' Like the tax-free query but also filtered by customer; the start and end dates pass through
    ''' exactly as given.
    ''' </summary>
    Public Shared Function GetPaymentTypeTax(ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal CustomuerID As Integer) As DataTable
        Return PaymentTypeData.SelectPaymentTypeTax(StartDate, EndDate, CustomuerID)
    End Function

    Public Shared Function GetPaymentTypeTaxByDateTime(ByVal InvoiceNum As Integer) As DataTable
        Return PaymentTypeData.SelectPaymentTypeTaxByDateTime(InvoiceNum)
    End Function

End Class
