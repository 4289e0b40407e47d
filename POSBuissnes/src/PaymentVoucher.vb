' Business layer for payment vouchers: its shared methods pass voucher, deposit and bank queries
' and writes through to PaymentVoucherData and add no logic of their own. Many of them append the
' shared company and branch IDs held in PrintCrystalReport.r_CompID and r_BranchID, so those must
' be set before the calls to scope results to the right company and branch. Some pass only the
' branch, and some pass neither. The instance side holds read-only voucher fields that the shared
' methods do not read or write.
Imports POSDataAccess
Imports System.Windows.Forms

Public Class PaymentVoucher

    ''' <summary>
    ''' Backing fields for the read-only properties below; the constructor leaves them at their type
    ''' defaults, and the shared methods of this class do not touch them.
    ''' </summary>
    Private _PymntVouchID As Integer
    Private _PymntVouchDate As Date
    Private _PaidTo As Integer
    Private _PymntVouchVal As Double
    Private _Statment As String
    Private _PymntVouchType As Integer
    Private _BankNo As Integer
    Private _CheckNo As String
    Private _CheckDate As Date

    Public Sub New()

    End Sub


    Public ReadOnly Property PymntVouchID() As Integer
        Get
            Return _PymntVouchID
        End Get
    End Property

    Public ReadOnly Property PymntVouchDate() As Date
        Get
            Return _PymntVouchDate
        End Get
    End Property

    Public ReadOnly Property PaidTo() As Integer
        Get
            Return _PaidTo
        End Get
    End Property

    Public ReadOnly Property PymntVouchVal() As Double
        Get
            Return _PymntVouchVal
        End Get
    End Property

    Public ReadOnly Property Statment() As String
        Get
            Return _Statment
        End Get
    End Property

    Public ReadOnly Property PymntVouchType() As Integer
        Get
            Return _PymntVouchType
        End Get
    End Property

    Public ReadOnly Property BankNo() As Integer
        Get
            Return _BankNo
        End Get
    End Property

    Public ReadOnly Property CheckNo() As Integer
        Get
            Return _CheckNo
        End Get
    End Property

    Public ReadOnly Property CheckDate() As Date
        Get
            Return _CheckDate
        End Get
    End Property

    ''' <summary>
    ''' Declared without a return type, so the data layer's result reaches the caller as Object; the
    ''' company and branch IDs are appended after the caller's fifteen arguments.
    ''' </summary>
    Public Shared Function AddPymntVouch(ByVal PymntVouchID As Integer, ByVal PymntVouchDate As DateTime, ByVal PaidTo As Integer, ByVal PymntVouchVal As Double, ByVal Statment As String, ByVal PymntVouchType As Integer, ByVal BankNo As Integer, ByVal BankBrchNo As Integer, ByVal CheckNo As String, ByVal CheckDate As Date, ByVal Deposite As Boolean, ByVal FirstUser As Boolean, ByVal visibility As Boolean, ByVal Pymnt_Time As DateTime, ByVal UserName As Integer)
        Return PaymentVoucherData.AddPymntVouch(PymntVouchID, PymntVouchDate, PaidTo, PymntVouchVal, Statment, PymntVouchType, BankNo, BankBrchNo, CheckNo, CheckDate, Deposite, FirstUser, visibility, Pymnt_Time, UserName, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetAll_PaymentVoucherInformations(ByVal IsExternalSupplier As Boolean) As DataTable
        Return PaymentVoucherData.SelectAll_PymntVouchInformations(IsExternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Unlike the neighbouring queries, this one passes no company or branch ID, so
    ''' PrintCrystalReport's shared values do not narrow it here.
    ''' </summary>
    Public Shared Function SelectAllPaymentVoucherYear(ByVal IsExternalSupplier As Boolean) As DataTable
        Return PaymentVoucherData.SelectAllPaymentVoucherYear(IsExternalSupplier)
    End Function

    Public Shared Function GetPaymentVoucherInformations_ByID(ByVal PymntVouchID As Integer) As DataTable
        Return PaymentVoucherData.SelectPymntVouchInformations_ByID(PymntVouchID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Returns the integer the data layer reports for the chosen supplier kind within the current
    ''' company and branch.
    ''' </summary>
    Public Shared Function GetLastSrl_PaymentVoucher(ByVal IsEternalSupplier As Boolean) As Integer
        Return PaymentVoucherData.SelectLastSrl_PymntVouch(IsEternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Takes the voucher value as a String, unlike AddPymntVouch's Double, and forwards it
    ''' unchanged; no company or branch ID is added, so any scoping rests on the given arguments
    ''' alone.
    ''' </summary>
    Public Shared Function UpdatePymntVouch(ByVal PymntVouchID As Integer, ByVal PymntVouchDate As DateTime, ByVal PaidTo As Integer, ByVal PymntVouchVal As String, ByVal Statment As String, ByVal PymntVouchType As Integer, ByVal BankNo As Integer, ByVal BankBrchNo As Integer, ByVal CheckNo As String, ByVal CheckDate As Date, ByVal Deposite As Boolean, ByVal FirstUser As Boolean, ByVal visibility As Boolean, ByVal Pymnt_Time As DateTime, ByVal UserName As Integer)
        Return PaymentVoucherData.UpdatePymntVouch(PymntVouchID, PymntVouchDate, PaidTo, PymntVouchVal, Statment, PymntVouchType, BankNo, BankBrchNo, CheckNo, CheckDate, Deposite, FirstUser, visibility, Pymnt_Time, UserName)
    End Function

    Public Shared Function DtRecVouchByDate(ByVal IsExternalSupplier As Boolean) As DataTable
        Return PaymentVoucherData.DtRecVouchByDate(IsExternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Only the branch ID is appended here, not the company ID; the date range travels as strings,
    ''' so the caller must format it the way the data layer expects.
    ''' </summary>
    Public Shared Function ReturnPaymentCreditInformation(ByVal Driver As Integer, ByVal SDate As String, ByVal EDate As String, ByVal IsExternalSupplier As Boolean)
        Return PaymentVoucherData.ReturnPaymentCreditInformation(Driver, SDate, EDate, IsExternalSupplier, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Takes real Date values and passes no company or branch ID; with no declared return type, its
    ''' result comes back as Object.
    ''' </summary>
    Public Shared Function ReturnPaymentInformationByDate(ByVal Supplier As Integer, ByVal SDate As Date, ByVal EDate As Date)
        Return PaymentVoucherData.ReturnPaymentInformationByDate(Supplier, SDate, EDate)
    End Function

    Public Shared Function ReturnPaymentInformation(ByVal Supplier As Integer, ByVal FromDate As String, ByVal ToDate As String, ByVal IsExternalSupplier As Boolean)
        Return PaymentVoucherData.ReturnPaymentInformation(Supplier, FromDate, ToDate, IsExternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Like ReturnPaymentCreditInformation, this is scoped by branch only.
    ''' </summary>
    Public Shared Function ReturnTotalPaymentVoucher(ByVal Driver As Integer, ByVal SDate As Date, ByVal EDate As Date, ByVal IsExternalSupplier As Boolean)
        Return PaymentVoucherData.ReturnTotalPaymentVoucher(Driver, SDate, EDate, IsExternalSupplier, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function ReturnTotalDeposite(ByVal Supplier As Integer)
        Return PaymentVoucherData.ReturnTotalDeposite(Supplier)
    End Function

    Public Shared Function ReturnPaymentTotalDepositeByDate(ByVal Supplier As Integer, ByVal SDate As Date, ByVal EDate As Date, ByVal IsExternalSupplier As Boolean)
        Return PaymentVoucherData.ReturnPaymentTotalDepositeByDate(Supplier, SDate, EDate, IsExternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetBankAcc(ByVal BranchNo As Integer, ByVal BankNo As Integer) As DataTable
        Return PaymentVoucherData.GetBankAcc(BranchNo, BankNo)
    End Function

    ''' <summary>
    ''' Returns a Double for the given driver and supplier kind within the current company and
    ''' branch; no date range is passed.
    ''' </summary>
    Public Shared Function ReturnAllPaymentCreditInformation(ByVal Driver As Integer, ByVal IsExternalSupplier As Boolean) As Double
        Return PaymentVoucherData.ReturnAllPaymentCreditInformation(Driver, IsExternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The supplier here is a String, while the sibling deposit queries take an Integer, and no
    ''' dates are passed despite the ByDate name.
    ''' </summary>
    Public Shared Function ReturnPaymentAllTotalDepositeByDate(ByVal Supplier As String, ByVal IsExternalSupplier As Boolean) As Double
        Return PaymentVoucherData.ReturnPaymentAllTotalDepositeByDate(Supplier, IsExternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Accepts the ID as Object and passes it through without conversion.
    ''' </summary>
    Public Shared Function getPaymentVoucherDataByID(ByVal RecVouchID As Object) As DataTable
        Return PaymentVoucherData.getPaymentVoucherDataByID(RecVouchID)
    End Function

    ''' <summary>
    ''' Passes bank then branch, the reverse of GetBankAcc's branch-then-bank order; keep each
    ''' call's order when changing either one.
    ''' </summary>
    Public Shared Function Get_LstCheck_No(ByVal BankNo As Integer, ByVal BranchNo As Integer) As Integer
        Return PaymentVoucherData.Get_LstCheck_No(BankNo, BranchNo)
    End Function

End Class
