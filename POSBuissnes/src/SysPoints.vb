Imports POSDataAccess
''' <summary>
''' Business layer for the points held on a customer's point card. Every member hands its
''' arguments to SysPointsDataAccess.
''' </summary>
Public Class SysPoints
    Public Shared Function Get_PointsValue(ByVal PointCardNo As String) As Decimal
        Return SysPointsDataAccess.Get_PointsValue(PointCardNo)
    End Function
    Public Shared Function IsCustomerhasPoints(ByVal PointCardNo As String) As Boolean
        Return SysPointsDataAccess.IsCustomerhasPoints(PointCardNo)
    End Function
    Public Shared Function Update_PointsForCustomer(ByVal PointCardNo As String, ByVal TotalOfPoints As Decimal) As Boolean
        Return SysPointsDataAccess.Update_PointsForCustomer(PointCardNo, TotalOfPoints)
    End Function
    Public Shared Function Insert_PointsForCustomer(ByVal PointCardNo As String, ByVal TotalOfPoints As Decimal) As Boolean
        Return SysPointsDataAccess.Insert_PointsForCustomer(PointCardNo, TotalOfPoints)
    End Function
End Class
