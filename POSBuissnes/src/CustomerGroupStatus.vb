' Pairs a status ID with its description in a read-only object, while GetAll_CustomerGroupStatus
' reads every status through CustomerGroupStatusData with no company or branch filter.
Imports POSDataAccess

Public Class CustomerGroupStatus
    Private _CstGrpStatusID As Integer

    Public ReadOnly Property CstGrpStatusID() As Integer
        Get
            Return _CstGrpStatusID
        End Get
    End Property

    Private _CstGrpStatusDesc As String

    Public ReadOnly Property CstGrpStatusDesc() As String
        Get
            Return _CstGrpStatusDesc
        End Get
    End Property

    Public Sub New(ByVal ID As Integer, ByVal Desc As String)
        _CstGrpStatusID = ID
        _CstGrpStatusDesc = Desc
    End Sub

    Public Shared Function GetAll_CustomerGroupStatus() As DataSet
        Return CustomerGroupStatusData.SelectAll_CustomerGroupStatus()
    End Function

End Class
