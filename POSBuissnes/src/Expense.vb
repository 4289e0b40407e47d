Imports POSDataAccess

''' <summary>
''' An expense entry whose fields are fixed in the constructor. All properties are read-only, so a
''' change goes through ModifyExpense with every field supplied again.
''' </summary>
Public Class Expense
    Public Shared Function ReturnExpensesByID(ByVal Exp_ID As Integer)
        ' No return type is declared, so the result is Object and callers must convert it.
        Return ExpenseData.ReturnExpensesByID(Exp_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


#Region " Properties  "
    ''' <summary>
    ''' رقم قيد المصروف
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>

    Private _ExpID As Integer
    Public ReadOnly Property ExpID() As Integer
        Get
            Return _ExpID
        End Get
    End Property

    ''' <summary>
    ''' نوع المصروف
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>

    Private _ExpTypeNo As Integer
    Public ReadOnly Property ExpTypeNo() As Integer
        Get
            Return _ExpTypeNo
        End Get
    End Property

    ''' <summary>
    ''' قيمة المصروف
    ''' </summary>
    ''' <value>double</value>
    ''' <returns>double</returns>
    ''' <remarks></remarks>

    Private _ExpValue As Double
    Public ReadOnly Property ExpValue() As Double
        Get
            Return _ExpValue
        End Get
    End Property

    ''' <summary>
    ''' تاريخ المصروف
    ''' </summary>
    ''' <value>Date</value>
    ''' <returns>Date</returns>
    ''' <remarks></remarks>

    Private _ExpDate As Date
    Public ReadOnly Property ExpDate() As Date
        Get
            Return _ExpDate
        End Get
    End Property
    ''' <summary>
    ''' ملاحظات
    ''' </summary>
    ''' <value>string</value>
    ''' <returns>string</returns>
    ''' <remarks></remarks>
    Private _ExpNotes As String
    Public ReadOnly Property ExpNotes() As String
        Get
            Return _ExpNotes
        End Get
    End Property

    ''' <summary>
    ''' نقطة البيع
    ''' </summary>
    ''' <value>boolean</value>
    ''' <returns>boolean</returns>
    ''' <remarks></remarks>
    Private _PointDeducte As Boolean
    Public ReadOnly Property PointDeducte() As Boolean
        Get
            Return _PointDeducte
        End Get
    End Property


    ''' <summary>
    ''' اسنآد المصروف
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _PointID As Integer
    Public ReadOnly Property Point_ID() As Integer
        Get
            Return _PointID
        End Get
    End Property

    ''' <summary>
    ''' اسنآد المصروف
    ''' </summary>
    ''' <value>int</value>
    ''' <returns>int</returns>
    ''' <remarks></remarks>
    Private _UserNo As Integer
    Public ReadOnly Property UserNo() As Integer
        Get
            Return _UserNo
        End Get
    End Property
#End Region

#Region " Contractor "
    ''' <summary>
    ''' التعريف بمصروف
    ''' </summary>
    ''' <param name="ID">رقم المصروف</param>
    ''' <param name="TypeNo">نوع المصروف</param>
    ''' <param name="Value">المقدار</param>
    ''' <param name="expDate">تاريخ التعريف</param>
    ''' <param name="Notes"> ملاحظات</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ID As Integer, ByVal TypeNo As Integer, ByVal Value As Double, ByVal expDate As Date, ByVal Notes As String, ByVal PointDeducte As Boolean, ByVal PointID As Integer, ByVal UserNo As Integer)

        ' No value is checked: a negative Value, a zero PointID or an unset date is stored as
        ' given.
        _ExpID = ID
        _ExpTypeNo = TypeNo
        _ExpValue = Value
        _ExpDate = expDate
        _ExpNotes = Notes
        _PointDeducte = PointDeducte
        _PointID = PointID
        _UserNo = UserNo
    End Sub

#End Region

#Region " Save , Update and , Delete Descount "
    ''' <summary>
    ''' اضافة مصروف جديد
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SaveExpense()
        ' Writes the values captured by the constructor, including ExpID. The caller supplies that
        ' ID, for example from GetLastSrl_Expense.
        Return ExpenseData.AddExpense(_ExpID, _ExpTypeNo, _ExpValue, _ExpDate, ExpNotes, _PointDeducte, _PointID, _UserNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' تعديل مصروف
    ''' </summary>
    ''' <param name="expID"></param>
    ''' <param name="expTypeNo"></param>
    ''' <param name="expValue"></param>
    ''' <param name="expDate"></param>
    ''' <param name="expNotes"></param>
    ''' <remarks></remarks>
    Public Shared Function ModifyExpense(ByVal expID As Integer, ByVal expTypeNo As Integer, ByVal expValue As Double, ByVal expDate As Date, ByVal expNotes As String, ByVal PointDeducte As Boolean, ByVal PointID As Integer, ByVal UserNo As Integer)
        ' All eight values are required, because this layer offers no partial update.
        Return ExpenseData.UpdateExpense(expID, expTypeNo, expValue, expDate, expNotes, PointDeducte, PointID, UserNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' شطب مصروف 
    ''' </summary>
    ''' <param name="expID"></param>
    ''' <remarks></remarks>
    Public Shared Function RemoveExpense(ByVal expID As Integer)
        ' Deletes the program's company and branch's expense of that ID. No point or user is checked here.
        Return ExpenseData.DeleteExpense(expID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' استرجاع جميع معلومات المصروف
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAll_ExpenseInformations() As DataTable
        Return ExpenseData.SelectAll_ExpenseInformations(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function SelectAllExpenseYear() As DataTable
        Return ExpenseData.SelectAllExpenseYear(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' استرجاع معلومات مصروف
    ''' </summary>
    ''' <param name="expID">رقم المصروف</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetExpenseInformations(ByVal expID As Integer) As DataTable
        Return ExpenseData.SelectExpenseInformations(expID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' الحصول على اخر رقم تسلسلي من المصاريف
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetLastSrl_Expense() As Integer
        Return ExpenseData.SelectLastSrl_Expense(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Scoped by branch and company, unlike the other expense queries in this class.
    ''' </summary>
    Public Shared Function SelectAll_PointSales(ByVal BranchNo As Integer, ByVal CompID As Integer)
        Return ExpenseData.SelectAll_PointSales(BranchNo, CompID)
    End Function
    ''' <summary>
    ''' FromDate and ToDate are passed as given. Whether the end day is included is decided by the
    ''' data layer.
    ''' </summary>
    Public Shared Function GetAll_PointSalesByDate(ByVal FromDate As Date, ByVal ToDate As Date, ByVal POSNo As Integer, ByVal UserNo As Integer)
        Return ExpenseData.GetAll_PointSalesByDate(FromDate, ToDate, POSNo, UserNo, PrintCrystalReport.r_BranchID, PrintCrystalReport.r_CompID)
    End Function
    ''' <summary>
    ''' CS is passed on unchanged, together with the date range and POS number.
    ''' </summary>
    Public Shared Function GetAll_PointSalesByDateBranchs(ByVal CS As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal POSNo As Integer)
        Return ExpenseData.GetAll_PointSalesByDateBranchs(CS, FromDate, ToDate, POSNo)
    End Function
#End Region

End Class
