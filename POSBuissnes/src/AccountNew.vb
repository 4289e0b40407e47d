''' <summary>
''' Holds one accounting entry line as a set of settable properties, and offers shared methods that
''' pass such entries to POSDataAccess.AccountNewData. An entry can be inserted from loose
''' arguments, from a single object or from a list. Each of these paths ends in the same data-layer
''' InsertAccount call, with the fields in one fixed order. Deleting an entry and fetching a voucher
''' number are scoped by the company and branch held in PrintCrystalReport.r_CompID and r_BranchID,
''' so those must be set before either call.
''' </summary>
Public Class AccountNew

    Property TranNumber As Integer = 0
    Property AccountDetailNO As String = ""
    Property VoutcherTypeNo As Integer = 0
    Property Vo_no As Integer = 0
    ''' <summary>
    ''' The string is converted to a Date when the object is created. Day and month are both 1, so
    ''' it reads as 1 January 1900 whichever order applies.
    ''' </summary>
    Property Vo_date As Date = "1-1-1900"
    Property Debt As Double = 0.0
    Property Credit As Double = 0.0
    Property C_Debt As Double = 0.0
    Property C_Credit As Double = 0.0
    Property Subject As String = ""
    Property CostCenter As Integer = 0
    Property TranType As Integer = 0
    Property SalesMan As Integer = 0
    Property Fix As Integer = 0
    Property cname As String = ""
    ''' <summary>
    ''' Month and Year take the current date when the object is created, whereas the loose-argument
    ''' InsertAccount defaults both to 1.
    ''' </summary>
    Property Month As Integer = Date.Now.Month
    Property Year As Integer = Date.Now.Year
    Property FixMonth As Integer = 0
    Property CConverter As Integer = 0
    Property CurrancyID As Integer = 0
    Property TranStatusID As Integer = 0
    Property UserTypeID As Integer = 0
    Property CompanyID As Integer = 0
    Property Fname1 As String = ""
    Property Fname2 As String = ""
    Property First As Boolean = False
    Property last As Boolean = False
    Property UserName As String = ""


    Public Shared Function DeleteAccount(Vono As Object, VoutcherTypeNo As Object) As Integer

        ' Company and branch come from shared state rather than from the caller. The same voucher
        ' number and type can therefore target a different branch if r_BranchID changes between
        ' calls.
        Return POSDataAccess.AccountNewData.DeleteAccount(Vono, VoutcherTypeNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    Public Shared Function GetVono(VoucherTypeID As Object) As Integer
        Return POSDataAccess.AccountNewData.GetVono(VoucherTypeID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function InsertAccount(ByVal Vo_date As Date, Optional TranNumber As Integer = 0, Optional AccountDetailNO As String = "", Optional VoutcherTypeNo As Integer = 0, Optional Vo_no As Integer = 0, Optional Debt As Double = 0.0, Optional Credit As Double = 0.0, Optional C_Debt As Double = 0.0, Optional C_Credit As Double = 0.0, Optional Subject As String = "", Optional CostCenter As Integer = 0, Optional TranType As Integer = 0, Optional SalesMan As Integer = 0, Optional Fix As Integer = 0, Optional cname As String = "", Optional Month As Integer = 1, Optional Year As Integer = 1, Optional FixMonth As Integer = 0, Optional CConverter As Integer = 0, Optional CurrancyID As Integer = 0, Optional TranStatusID As Integer = 0, Optional UserTypeID As Integer = 0, Optional CompanyID As Integer = 0, Optional Fname1 As String = "", Optional Fname2 As String = "", Optional First As Boolean = False, Optional last As Boolean = False, Optional UserName As String = "") As Integer
        Return POSDataAccess.AccountNewData.InsertAccount(Vo_date, TranNumber, AccountDetailNO, VoutcherTypeNo, Vo_no, Debt, Credit, C_Debt, C_Credit, Subject, CostCenter, TranType, SalesMan, Fix, cname, Month, Year, FixMonth, CConverter, CurrancyID, TranStatusID, UserTypeID, CompanyID, Fname1, Fname2, First, last, UserName)
    End Function
    ''' <summary>
    ''' Inserts the entries in list order and stops at the first insert whose result is zero,
    ''' returning 0 without trying the rest. The result is stored in a Boolean, so any nonzero
    ''' result counts as success. An empty list returns 1.
    ''' </summary>
    Public Shared Function InsertAccount(LAccount As List(Of AccountNew)) As Integer
        Dim ck As Boolean = False
        For Each ai As AccountNew In LAccount
            ck = POSDataAccess.AccountNewData.InsertAccount(ai.Vo_date, ai.TranNumber, ai.AccountDetailNO, ai.VoutcherTypeNo, ai.Vo_no, ai.Debt, ai.Credit, ai.C_Debt, ai.C_Credit, ai.Subject, ai.CostCenter, ai.TranType, ai.SalesMan, ai.Fix, ai.cname, ai.Month, ai.Year, ai.FixMonth, ai.CConverter, ai.CurrancyID, ai.TranStatusID, ai.UserTypeID, ai.CompanyID, ai.Fname1, ai.Fname2, ai.First, ai.last, ai.UserName)
            If ck = 0 Then
                Return 0
            End If
        Next
        Return 1
    End Function
    Public Shared Function InsertAccountByGalvazo(Obj As AccountNew) As Integer
        Return POSDataAccess.AccountNewData.InsertAccount(Obj.Vo_date, Obj.TranNumber, Obj.AccountDetailNO, Obj.VoutcherTypeNo, Obj.Vo_no, Obj.Debt, Obj.Credit, Obj.C_Debt, Obj.C_Credit, Obj.Subject, Obj.CostCenter, Obj.TranType, Obj.SalesMan, Obj.Fix, Obj.cname, Obj.Month, Obj.Year, Obj.FixMonth, Obj.CConverter, Obj.CurrancyID, Obj.TranStatusID, Obj.UserTypeID, Obj.CompanyID, Obj.Fname1, Obj.Fname2, Obj.First, Obj.last, Obj.UserName)
    End Function
    Public Shared Function SupplierAcc(SupplierID) As String
        ' SupplierID is an Object, so ToString is late-bound, and a Nothing argument raises a
        ' NullReferenceException.
        Return SupplierID.ToString()
    End Function

End Class
