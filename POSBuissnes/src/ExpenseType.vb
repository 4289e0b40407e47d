Imports POSDataAccess

''' <summary>
''' An expense type with an ID, two names and an active flag, all fixed in the constructor.
''' </summary>
Public Class ExpenseType
    ''' <summary>
    ''' The constructor is the only place this field is written, so the ID never changes for the
    ''' life of the object.
    ''' </summary>
    Private _ExpTypeID As Integer

    Public ReadOnly Property ExpTypeID() As Integer
        Get
            Return _ExpTypeID
        End Get
    End Property

    Private _ExpTypeAName As String

    Public ReadOnly Property ExpTypeAName() As String
        Get
            Return _ExpTypeAName
        End Get
    End Property

    Private _ExpTypeEName As String

    Public ReadOnly Property ExpTypeEName() As String
        Get
            Return _ExpTypeEName
        End Get
    End Property
    ''' <summary>
    ''' This holds exactly the flag passed to the constructor, with no default applied, since the
    ''' constructor always sets it.
    ''' </summary>
    Private _ExpTypeActivate As Boolean
    Public ReadOnly Property ExpTypeActivate() As Boolean
        Get
            Return _ExpTypeActivate
        End Get
    End Property

    ''' <summary>
    ''' The four values are stored as given with no checks, so a Nothing name or a negative ID is
    ''' kept unchanged.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal AName As String, ByVal EName As String, ByVal ExpActivate As Boolean)
        _ExpTypeID = ID
        _ExpTypeAName = AName
        _ExpTypeEName = EName
        _ExpTypeActivate = ExpActivate
    End Sub

    ''' <summary>
    ''' The result is Object because no return type is declared. Company and branch are read from
    ''' PrintCrystalReport.r_CompID and r_BranchID at call time, so those must be set first.
    ''' </summary>
    Public Function SaveExpenseType(ByVal ExpType_ID As Integer, ByVal ExpTypeADesc As String, ByVal ExpTypeEDesc As String, ByVal ExpType_Activate As Boolean)
        ' Uses its arguments, not the values held by this instance.
        Return ExpenseTypeData.AddExpenseType(ExpType_ID, ExpTypeADesc, ExpTypeEDesc, ExpType_Activate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' This is shared, so no instance is needed. The update is scoped to the current r_CompID and
    ''' r_BranchID, and the result comes back as Object.
    ''' </summary>
    Public Shared Function ModifyExpenseType(ByVal expTypeID As Integer, ByVal expTypeAName As String, ByVal expTypeEName As String, ByVal ExpType_Activate As Boolean)
        Return ExpenseTypeData.UpdateExpenseType(expTypeID, expTypeAName, expTypeEName, ExpType_Activate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    ''' <summary>
    ''' This deletes by ID only within the current company and branch, and the undeclared return
    ''' type makes the result Object.
    ''' </summary>
    Public Shared Function RemoveExpenseType(ByVal expTypeID As Integer)
        Return ExpenseTypeData.DeleteExpenseType(expTypeID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The DataTable comes straight from the data layer, with no filtering or column changes added
    ''' here.
    ''' </summary>
    Public Shared Function GetAll_ExpenseTypeInformations() As DataTable
        Return ExpenseTypeData.SelectAll_ExpenseTypeInformations(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' استرجاع جميع القيم لانواع المصاريف
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SelectAllActive_ExpenseTypeInformations() As DataTable
        ' Returns only active types, while GetAll_ExpenseTypeInformations returns all of them.
        Return POSDataAccess.ExpenseTypeData.SelectAllActive_ExpenseTypeInformations(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' This returns a DataTable, not an ExpenseType, so the caller reads the row fields itself.
    ''' </summary>
    Public Shared Function GetExpenseTypeInformations_ByID(ByVal expTypeID As Integer) As DataTable
        Return ExpenseTypeData.SelectExpenseTypeInformations_ByID(expTypeID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The last serial is passed on as is, and any next-number arithmetic is left to the caller.
    ''' </summary>
    Public Shared Function GetLastSrl_ExpenseType() As Integer
        Return ExpenseTypeData.SelectLastSrl_ExpenseType(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Like every data call here, this is scoped by the current company and branch as well as by
    ''' ExpenseID.
    ''' </summary>
    Public Shared Function CheckChild(ByVal ExpenseID As Integer) As Integer
        ' The Integer is returned exactly as the data layer gives it.
        Return ExpenseTypeData.CheckExpenseChild(ExpenseID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
End Class
