' Manages point-of-sale terminal records by company and branch, forwarding to
' POSDataAccess.PointOfSalesData. Two public IP lookups forward to PointInformationsData instead.
' The server methods pass a caller-supplied connection string to the data layer; the other methods
' send none. Nothing is cached, so each call goes straight through.
Imports System.Data.SqlClient
Imports POSDataAccess.PointInformationsData
Imports POSDataAccess
Imports POSDataAccess.PointOfSalesData

Public Class PointOfSales
    ''' <summary>
    ''' Returns Object because no type is declared. Ten values sit between Point_ID and CompID in a
    ''' fixed order that must match the data-layer signature.
    ''' </summary>
    Public Shared Function AddPoints_Informations(Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk As String, ClientId As String, SecretKey As String, CompID As Integer)
        Return POSDataAccess.PointOfSalesData.AddPoints_Informations(Point_ID, Point_AName, Point_EName, BranchNo, ComputerName, InstanceName, DataBaseName, Password, AnyDesk, ClientId, SecretKey, CompID)
    End Function
    ''' <summary>
    ''' It has the same shape as AddPoints_Informations, but the two arguments before CompID are
    ''' different ones.
    ''' </summary>
    Public Shared Function UpdatePoints_Informations(Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk As String, TeamViewer As String, OtherAddress As String, CompID As Integer)
        Return POSDataAccess.PointOfSalesData.UpdatePoints_Informations(Point_ID, Point_AName, Point_EName, BranchNo, ComputerName, InstanceName, DataBaseName, Password, AnyDesk, TeamViewer, OtherAddress, CompID)
    End Function
    ''' <summary>
    ''' Point_ID is an Integer here, while add and update take it as a String.
    ''' </summary>
    Public Shared Function DeletePoints_Informations(Point_ID As Integer, BranchID As Integer) As Integer
        Return POSDataAccess.PointOfSalesData.DeletePoints_Informations(Point_ID, BranchID)
    End Function
    ''' <summary>
    ''' The order here is CompID, then BranchID. SelectLastSrl_Points_Informations and
    ''' SelectPoints_InformationsInformations_ByBranchID take the branch first. Both values are
    ''' Integer, so swapping them still compiles.
    ''' </summary>
    Public Shared Function GetAll_Points_InformationsInformations(CompID As Integer, BranchID As Integer) As DataTable
        Return POSDataAccess.PointOfSalesData.GetAll_Points_InformationsInformations(CompID, BranchID)
    End Function
    Public Shared Function SelectPoints_InformationsInformations_ByID(Point_ID As Integer, CompID As Integer, BranchNo As Integer) As DataTable
        Return POSDataAccess.PointOfSalesData.SelectPoints_InformationsInformations_ByID(Point_ID, CompID, BranchNo)
    End Function
    ''' <summary>
    ''' Finds a point by ComputerName. Get_PointInfo below uses a PointNo string instead.
    ''' </summary>
    Public Shared Function Select_PointInfo(compId As Integer, branchNo As Integer, ComputerName As String) As DataTable
        Return POSDataAccess.PointOfSalesData.Select_PointInfo(compId, branchNo, ComputerName)
    End Function
    Public Shared Function Get_PointInfo(compId As Integer, branchNo As Integer, PointNo As String) As DataTable
        Return POSDataAccess.PointOfSalesData.Get_PointInfo(compId, branchNo, PointNo)
    End Function

    Public Shared Function UpdatePoints_SearchItems(Point_ID As String, Data As String, CompID As Integer, BranchNo As Integer, Type As Integer) As Integer
        Return POSDataAccess.PointOfSalesData.UpdatePoints_SearchItems(Point_ID, Data, CompID, BranchNo, Type)
    End Function
    Public Shared Function SelectLastSrl_Points_Informations(BranchID As Integer, CompID As Integer) As Integer
        Return POSDataAccess.PointOfSalesData.SelectLastSrl_Points_Informations(BranchID, CompID)
    End Function
    Public Shared Function SelectPoints_InformationsInformations_ByBranchID(BranchNo As Integer, CompID As Integer) As DataTable
        Return POSDataAccess.PointOfSalesData.SelectPoints_InformationsInformations_ByBranchID(BranchNo, CompID)
    End Function
    ''' <summary>
    ''' The connection string comes first here but last in SelectPointInfoInServer. The result is
    ''' Object because no return type is declared.
    ''' </summary>
    Public Shared Function SavePointInfoInServer(_ConstrServer As String, Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk As String, TeamViewer As String, OtherAddress As String, type As Integer, Point As Integer)
        Return POSDataAccess.PointOfSalesData.SavePointInfoInServer(_ConstrServer, Point_ID, Point_AName, Point_EName, BranchNo, ComputerName, InstanceName, DataBaseName, Password, AnyDesk, TeamViewer, OtherAddress, type, Point)
    End Function
    Public Shared Function SelectPointInfoInServer(ByVal OutletId As String, ByVal BranchId As String, ByVal _conStrServer As String) As DataTable
        Return POSDataAccess.PointOfSalesData.SelectPointInfoInServer(OutletId, BranchId, _conStrServer)
    End Function

    ''' <summary>
    ''' It calls SavePointInServer, whose name has no leading underscore. It adds OutLetId and
    ''' BranchID as strings after the fields that SavePointInfoInServer takes, and it returns
    ''' Boolean.
    ''' </summary>
    Public Shared Function _SavePointInServer(ByVal _conStrServer As String, Point_ID As String, Point_AName As String, Point_EName As String, BranchNo As Integer, ComputerName As String, InstanceName As String, DataBaseName As String, Password As String, AnyDesk As String, TeamViewer As String, OtherAddress As String, Type As Integer, Point As Integer, OutLetId As String, BranchID As String) As Boolean
        Return POSDataAccess.PointOfSalesData.SavePointInServer(_conStrServer, Point_ID, Point_AName, Point_EName, BranchNo, ComputerName, InstanceName, DataBaseName, Password, AnyDesk, TeamViewer, OtherAddress, Type, Point, OutLetId, BranchID)
    End Function


    ''' <summary>
    ''' Both IP methods forward to PointInformationsData rather than PointOfSalesData, each to a
    ''' different member.
    ''' </summary>
    Public Shared Function GetPublicIPAddress() As String
        Return POSDataAccess.PointInformationsData.GetPublicIPAddress()
    End Function
    Public Shared Function Get_PublicIPAddress() As String
        Return POSDataAccess.PointInformationsData.Get_PublicIPAddress()
    End Function

End Class
