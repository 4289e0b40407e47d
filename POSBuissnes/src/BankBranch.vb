' Carries a bank branch record between callers and the data layer. The constructor fixes seven
' values behind read-only properties: branch ID, owning bank number, two names, address, phone and
' fax. SaveBankBranch sends them to AddBankBranch in that same order. Shared methods handle update
' and delete and look branches up by branch ID or by bank, passing arguments and results through
' unchanged.
Imports POSDataAccess.BankBranchData
Public Class BankBranch

#Region "Properity"

    Dim _BankBranchID As Integer
    Public ReadOnly Property BankBranchID() As Integer
        Get
            Return _BankBranchID
        End Get
    End Property

    ''' <summary>
    ''' Number of the bank that owns this branch, stored as given; nothing here checks that such a
    ''' bank exists.
    ''' </summary>
    Dim _BankNo As Integer
    Public ReadOnly Property BankNo() As Integer
        Get
            Return _BankNo
        End Get
    End Property

    Dim _BankBranchAName As String
    Public ReadOnly Property BankBranchAName() As String
        Get
            Return _BankBranchAName
        End Get

    End Property
    Dim _BankBranchEName As String
    Public ReadOnly Property BankBranchEName() As String
        Get
            Return _BankBranchEName
        End Get
    End Property

    Dim _BankBranchAddress As String
    Public ReadOnly Property BankBranchAddress As String
        Get
            Return _BankBranchAddress
        End Get

    End Property
    Dim _BankBranchTel As String
    Public ReadOnly Property BankBranchTel As String
        Get
            Return _BankBranchTel
        End Get

    End Property
    Dim _BankBranchFax As String
    Public ReadOnly Property BankBranchFax As String
        Get
            Return _BankBranchFax
        End Get

    End Property


#End Region

#Region "Constructors"

    Public Sub New(ByVal ID As Integer, ByVal BankNo As Integer, ByVal AName As String, ByVal EName As String,
                   ByVal Address As String, ByVal Tel As String, ByVal Fax As String)

        _BankBranchID = ID
        _BankNo = BankNo
        _BankBranchAName = AName
        _BankBranchEName = EName
        _BankBranchAddress = Address
        _BankBranchTel = Tel
        _BankBranchFax = Fax

    End Sub

#End Region

#Region "Class Methods"
    ''' <summary>
    ''' Arguments are positional, so reordering them here or in AddBankBranch would silently swap
    ''' values of the same type. The three trailing strings (address, phone and fax) are the
    ''' clearest case.
    ''' </summary>
    Public Function SaveBankBranch()

        Return AddBankBranch(_BankBranchID, _BankNo, _BankBranchAName, _BankBranchEName, _BankBranchAddress, _BankBranchTel, _BankBranchFax)

    End Function

    ''' <summary>
    ''' Takes all seven values rather than only the changed ones and passes them in the
    ''' constructor's order. No return type is declared, so the result is Object.
    ''' </summary>
    Public Shared Function ModifyBankBranch(ByVal bankBranchID As Integer, ByVal bankNo As Integer, ByVal bankBranchAName As String, ByVal bankBranchEName As String, ByVal bankBranchAddress As String, ByVal BankBranchTel As String, ByVal BankBranchFax As String)

        Return UpdateBankBranch(bankBranchID, bankNo, bankBranchAName, bankBranchEName, bankBranchAddress, BankBranchTel, BankBranchFax)

    End Function

    Public Shared Function RemoveBankBranch(ByVal bankBranchID As Integer)

        Return DeleteBankBranch(bankBranchID)

    End Function

    Public Shared Function GetAll_BankBranchInformations() As DataSet

        Return SelectAll_BankBranchInformations()

    End Function

    Public Shared Function GetBankBranchInformations_ByID(ByVal BankBranchID As Integer) As DataSet

        Return SelectBankBranchInformations_ByID(BankBranchID)

    End Function

    Public Shared Function GetLastSrl_BankBranch() As Integer

        Return SelectLastSrl_BankBranch()

    End Function

    ''' <summary>
    ''' Returns the data layer's DataSet of the branches under the given bank ID.
    ''' </summary>
    Public Shared Function GetBankBranch_ByBankID(ByVal BankID As Integer) As DataSet

        Return SelectBankBranch_ByBankID(BankID)

    End Function
#End Region

End Class
