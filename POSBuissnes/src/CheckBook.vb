' Moves a cheque-book record between callers and the data layer. The constructor fixes the bank,
' branch, account, receipt date, and first and last cheque numbers. SaveCheckBook passes them to
' AddCheck_Master in constructor order. The shared methods update, delete or select rows by the
' master ID.
Imports POSDataAccess.CheckBookData
Public Class CheckBook


#Region "Properity"

    Dim _CheckMasterID As Integer
    Public ReadOnly Property CheckMasterID() As Integer
        Get
            Return _CheckMasterID
        End Get
    End Property
    Dim _BankNo As Integer
    Public ReadOnly Property BankNo() As Integer
        Get
            Return _BankNo
        End Get
    End Property

    ''' <summary>
    ''' The branch number is stored independently of BankNo; nothing here checks that the branch
    ''' belongs to that bank.
    ''' </summary>
    Dim _BankBranchNo As Integer
    Public ReadOnly Property BankBranchNo() As Integer
        Get
            Return _BankBranchNo
        End Get
    End Property

    Dim _AccountNo As String
    Public ReadOnly Property AccountNo() As String
        Get
            Return _AccountNo
        End Get

    End Property
    Dim _ReceiptDate As Date
    Public ReadOnly Property ReceiptDate() As Date
        Get
            Return _ReceiptDate
        End Get

    End Property

    ''' <summary>
    ''' First and last cheque numbers are kept as strings, so this class makes no numeric comparison
    ''' or range check between them.
    ''' </summary>
    Dim _FirstCheckNo As String
    Public ReadOnly Property FirstCheckNo() As String
        Get
            Return _FirstCheckNo
        End Get

    End Property

    Dim _LastCheckNo As String
    Public ReadOnly Property LastCheckNo() As String
        Get
            Return _LastCheckNo
        End Get

    End Property


#End Region

#Region "Constructors"

    Public Sub New(ByVal ID As Integer, ByVal BankNo As Integer, ByVal BankBranchNo As Integer, ByVal AccountNo As String,
                   ByVal ReceiptDate As Date, ByVal FirstCheckNo As String, ByVal LastCheckNo As String)

        _CheckMasterID = ID
        _BankNo = BankNo
        _BankBranchNo = BankBranchNo
        _AccountNo = AccountNo
        _ReceiptDate = ReceiptDate
        _FirstCheckNo = FirstCheckNo
        _LastCheckNo = LastCheckNo

    End Sub

#End Region

#Region "Class Methods"
    ''' <summary>
    ''' Returns Object because no return type is declared. The instance values are sent unchanged,
    ''' including ReceiptDate with any time part it carries.
    ''' </summary>
    Public Function SaveCheckBook()

        Return AddCheck_Master(_CheckMasterID, _BankNo, _BankBranchNo, _AccountNo, _ReceiptDate, _FirstCheckNo, _LastCheckNo)

    End Function

    ''' <summary>
    ''' Every column must be supplied again. firtCheckNo fills the position that FirstCheckNo holds
    ''' in the constructor.
    ''' </summary>
    Public Shared Function ModifyCheckBook(ByVal checkMasterID As Integer, ByVal bankNo As Integer, ByVal bankBranchNo As Integer, ByVal accountNo As String, ByVal receiptDate As Date, ByVal firtCheckNo As String, ByVal lastCheckNo As String)

        Return UpdateCheck_Master(checkMasterID, bankNo, bankBranchNo, accountNo, receiptDate, firtCheckNo, lastCheckNo)

    End Function

    Public Shared Function RemoveCheckBook(ByVal checkMasterID As Integer)

        Return DeleteCheck_Master(checkMasterID)

    End Function

    Public Shared Function GetAll_CheckBookInformations() As DataSet

        Return SelectAll_Check_MasterInformations()

    End Function

    Public Shared Function GetCheckBookInformations_ByID(ByVal checkMasterID As Integer) As DataSet

        Return SelectCheck_MasterInformations_ByID(checkMasterID)

    End Function

    Public Shared Function GetLastSrl_CheckBook() As Integer

        Return SelectLastSrl_Check_Master()

    End Function
#End Region

End Class
