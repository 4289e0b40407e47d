' Holds one customer group's values, which are set once in the constructor and exposed only
' through read-only properties. SaveCustomerGroup sends the whole instance to
' CustomerGroupData.AddCustomerGroup. The shared members skip the instance and pass their
' arguments straight to CustomerGroupData to update, delete, list, look up, read the last serial
' and check children. Every data call is scoped by a company ID and a branch ID, but the two
' appear in different orders from method to method, so match each signature exactly.
Imports POSDataAccess

Public Class CustomerGroup
    Private _CustGrpID As Integer

    Public ReadOnly Property CustGrpID() As Integer
        Get
            Return _CustGrpID
        End Get
    End Property
    Private _Branch As Integer
    Public ReadOnly Property Branch() As Integer
        Get
            Return _Branch
        End Get

    End Property
    Private _CustGrpName As String

    Public ReadOnly Property CustGrpName() As String
        Get
            Return _CustGrpName
        End Get
    End Property
    Private _CustGrpNameEng As String
    Public ReadOnly Property CustGrpNameEng() As String
        Get
            Return _CustGrpNameEng
        End Get

    End Property
    Private _CustGrpStatus As Integer

    Public ReadOnly Property CustGrpStatus() As Integer
        Get
            Return _CustGrpStatus
        End Get
    End Property
    Private _CustGrpDiscount As Double

    Public ReadOnly Property CustGrpDiscount() As Double
        Get
            Return _CustGrpDiscount
        End Get
    End Property
    Private _IsSyriaCust As Boolean
    Public ReadOnly Property IsSyriaCust() As Double
        Get
            Return _IsSyriaCust
        End Get

    End Property
    ''' <summary>
    ''' Has no property; only SaveCustomerGroup reads it, as the last argument to the data layer.
    ''' </summary>
    Private _CompID As Integer

    ''' <summary>
    ''' BranchID comes before CompID here, the same order AddCustomerGroup receives them in
    ''' SaveCustomerGroup.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Status As Integer, ByVal Discount As Double, ByVal NameEng As String, ByVal IsSyriaCust As Boolean, ByVal BranchID As Integer, ByVal CompID As Integer)

        _CustGrpID = ID
        _CustGrpName = Name
        _CustGrpStatus = Status
        _CustGrpDiscount = Discount
        _CustGrpNameEng = NameEng
        _IsSyriaCust = IsSyriaCust
        _Branch = BranchID
        _CompID = CompID
    End Sub

    ''' <summary>
    ''' The caller supplies the group ID; nothing here generates it, though GetLastSrl_CustomerGroup
    ''' exposes the last serial for a company and branch.
    ''' </summary>
    Public Function SaveCustomerGroup() As Integer
        Return CustomerGroupData.AddCustomerGroup(_CustGrpID, _CustGrpName, _CustGrpStatus, _CustGrpDiscount, _CustGrpNameEng, _IsSyriaCust, _Branch, _CompID)
    End Function

    ''' <summary>
    ''' Shared and stateless, so existing instances are not refreshed; BranchID precedes CompID.
    ''' </summary>
    Public Shared Function ModifyCustomerGroup(ByVal custGrpID As Integer, ByVal custGrpName As String, ByVal custGrpStatus As Integer, ByVal custGrpDiscount As Double, ByVal CustGrpNameEng As String, ByVal IsSyriaCust As Boolean, ByVal BranchID As Integer, ByVal CompID As Integer)
        Return CustomerGroupData.UpdateCustomerGroup(custGrpID, custGrpName, custGrpStatus, custGrpDiscount, CustGrpNameEng, IsSyriaCust, BranchID, CompID)
    End Function

    ''' <summary>
    ''' BranchID precedes CompID here, while the read methods below take CompID first.
    ''' </summary>
    Public Shared Function RemoveCustomerGroup(ByVal custGrpID As Integer, ByVal BranchID As Integer, ByVal CompID As Integer)
        Return CustomerGroupData.DeleteCustomerGroup(custGrpID, BranchID, CompID)
    End Function

    ''' <summary>
    ''' Takes CompId first and BranchID second, the reverse of the other lookups' parameter order.
    ''' </summary>
    Public Shared Function GetAll_CustomerGroupInformations(ByVal CompId As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerGroupData.SelectAll_CustomerGroupInformations(CompId, BranchID)
    End Function

    Public Shared Function GetCustomerGroup_ByID(ByVal custGrpID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return CustomerGroupData.SelectCustomerGroupInformations_ByID(custGrpID, CompID, BranchID)
    End Function

    Public Shared Function GetLastSrl_CustomerGroup(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return CustomerGroupData.SelectLastSrl_CustomerGroup(CompID, BranchID)
    End Function

    ''' <summary>
    ''' Returns the integer from CheckCustomerGroupChild unchanged; its meaning is set by the data
    ''' layer.
    ''' </summary>
    Public Shared Function CheckChild(ByVal custGroupID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return CustomerGroupData.CheckCustomerGroupChild(custGroupID, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Unlike the other lookups, this one yields a DataTable rather than a DataSet.
    ''' </summary>
    Public Shared Function SelectGroupInformations_ByCustID(ByVal CustID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return POSDataAccess.CustomerGroupData.SelectGroupInformations_ByCustID(CustID, CompID, BranchID)
    End Function

End Class
