' Wraps the bank table for the layer above. An instance captures one bank's ID and two names in
' the constructor, and SaveBank inserts them. The shared methods update, delete and query rows by
' passing their arguments straight to the imported data-access functions. No validation or
' conversion happens here, so rules about IDs and names belong to the data layer.
Imports POSDataAccess.BankData
Public Class Bank

#Region "Properity"

    Dim _BankID As Integer
    Public ReadOnly Property BankID() As Integer
        Get
            Return _BankID
        End Get
    End Property
    Dim _BankAName As String
    Public ReadOnly Property BankAName() As String
        Get
            Return _BankAName
        End Get

    End Property
    Dim _BankEName As String
    Public ReadOnly Property BankEName() As String
        Get
            Return _BankEName
        End Get
    End Property

#End Region

#Region "Constructors"

    Public Sub New(ByVal ID As Integer, ByVal AName As String, ByVal EName As String)
        _BankID = ID
        _BankAName = AName
        _BankEName = EName
    End Sub

#End Region

#Region "Class Methods"
    ''' <summary>
    ''' No return type is declared, so whatever AddBank returns comes back as Object. The values
    ''' sent are the ones fixed at construction.
    ''' </summary>
    Public Function SaveBank()

        Return AddBank(_BankID, _BankAName, _BankEName)

    End Function

    Public Shared Function ModifyBank(ByVal bankID As Integer, ByVal bankAName As String, ByVal bankEName As String)

        Return UpdateBank(bankID, bankAName, bankEName)

    End Function

    Public Shared Function RemoveBank(ByVal bankID As Integer)

        Return DeleteBank(bankID)

    End Function

    Public Shared Function GetAll_BankInformations() As DataSet

        Return SelectAll_BankInformations()

    End Function

    Public Shared Function GetBankInformations_ByID(ByVal BankID As Integer) As DataSet

        Return SelectBankInformations_ByID(BankID)

    End Function

    Public Shared Function GetLastSrl_Bank() As Integer

        Return SelectLastSrl_Bank()

    End Function
#End Region

End Class
