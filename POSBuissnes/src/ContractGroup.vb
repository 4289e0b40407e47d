' Wraps one contract-group record and its persistence calls. An instance is filled once through
' the constructor and exposed through read-only properties, and SaveContractGroup hands those
' fields to ContractGroupData.AddContractGroup. The shared methods need no instance: they pass
' their arguments straight to ContractGroupData and return its result unchanged, so all validation
' and SQL live in the data layer.
Imports POSDataAccess

Public Class ContractGroup

    ''' <summary>
    ''' These fields are set only in the constructor and never reassigned, so an instance keeps the
    ''' values it was built with.
    ''' </summary>
    Private _CustGrpID As Integer
    Private _CustGrpName As String
    Private _CustGrpStatus As Integer
    Private _CustGrpDiscount As Double
    Private _CustGrpNameEng As String

    Public ReadOnly Property CustGrpID() As Integer
        Get
            Return _CustGrpID
        End Get
    End Property

    Public ReadOnly Property CustGrpName() As String
        Get
            Return _CustGrpName
        End Get
    End Property
    Public ReadOnly Property CustGrpNameEng() As String
        Get
            Return _CustGrpNameEng
        End Get
    End Property
    Public ReadOnly Property CustGrpStatus() As Integer
        Get
            Return _CustGrpStatus
        End Get
    End Property

    Public ReadOnly Property CustGrpDiscount() As Double
        Get
            Return _CustGrpDiscount
        End Get
    End Property

    ''' <summary>
    ''' NameEng is the last argument rather than sitting next to Name, so positional callers must
    ''' follow this order.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Status As Integer, ByVal Discount As Double, ByVal NameEng As String)
        _CustGrpID = ID
        _CustGrpName = Name
        _CustGrpStatus = Status
        _CustGrpDiscount = Discount
        _CustGrpNameEng = NameEng
    End Sub

    Public Function SaveContractGroup() As Integer
        Return ContractGroupData.AddContractGroup(_CustGrpID, _CustGrpName, _CustGrpStatus, _CustGrpDiscount, _CustGrpNameEng)
    End Function

    ''' <summary>
    ''' This is declared without an As clause, so callers receive the data layer's result as Object.
    ''' RemoveContractGroup works the same way.
    ''' </summary>
    Public Shared Function ModifyContractGroup(ByVal custGrpID As Integer, ByVal custGrpName As String, ByVal custGrpStatus As Integer, ByVal custGrpDiscount As Double, ByVal CustGrpNameEng As String)
        Return ContractGroupData.UpdateContractGroup(custGrpID, custGrpName, custGrpStatus, custGrpDiscount, CustGrpNameEng)
    End Function

    Public Shared Function RemoveContractGroup(ByVal custGrpID As Integer)
        Return ContractGroupData.DeleteContractGroup(custGrpID)
    End Function

    Public Shared Function GetAll_ContractGroupInformations() As DataSet
        Return ContractGroupData.SelectAll_ContractGroupInformations()
    End Function

    Public Shared Function GetContractGroup_ByID(custGrpID As Integer) As DataSet
        Return ContractGroupData.SelectContractGroupInformations_ByID(custGrpID)
    End Function
    Public Shared Function GetLastSrl_ContractGroup() As Integer
        Return ContractGroupData.SelectLastSrl_ContractGroup()
    End Function
    ''' <summary>
    ''' Returns the data layer's integer as is; this class gives it no meaning of its own.
    ''' </summary>
    Public Shared Function CheckChild(custGroupID As Integer) As Integer
        Return ContractGroupData.CheckContractGroupChild(custGroupID)

    End Function
End Class
