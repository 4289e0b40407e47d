Imports System.Data.SqlClient
Public Class AccTrans

    Public Shared Function FillAccTransByDate(ByVal FromDate, ByVal ToDate, ByVal BetweenDate, ByVal BranchID) As DataSet
        Return POSDataAccess.AccTransData.FillAccTransByDate(FromDate, ToDate, BetweenDate, BranchID)
    End Function

    ''' <summary>
    ''' Takes no filter, so the rows it returns are chosen entirely by the data layer.
    ''' </summary>
    Public Shared Function FillAccTransError() As DataSet
        Return POSDataAccess.AccTransData.FillAccTransError()
    End Function

    Public Shared Function FillReturnInvByDate(ByVal FromDate, ByVal ToDate, ByVal BetweenDate, ByVal BranchID) As DataSet
        Return POSDataAccess.AccTransData.FillReturnInvByDate(FromDate, ToDate, BetweenDate, BranchID)
    End Function

    Public Shared Function GetMaxInv(ByVal FromDate, ByVal ToDate) As DataSet
        Return POSDataAccess.AccTransData.GetMaxInv(FromDate, ToDate)
    End Function


    Public Shared Function CheckInv(ByVal InvNo) As DataSet
        Return POSDataAccess.AccTransData.CheckInv(InvNo)
    End Function


    ''' <summary>
    ''' Unlike the other methods, every argument here is typed, so the caller's values are converted
    ''' to Integer, Date and Boolean before the call is made.
    ''' </summary>
    Public Shared Function AddTransSale(ByVal InvNo As Integer, ByVal FromDate As Date, ByVal Todate As Date, ByVal TranNumber As Integer, ByVal Vono As Integer, ByVal IsSale As Boolean, BranchPc As Integer) As Integer
        Return POSDataAccess.AccTransData.AddTransSale(InvNo, FromDate, Todate, TranNumber, Vono, IsSale, BranchPc)
    End Function

    Public Shared Function CheckSale(ByVal FromDate, ByVal Todate) As DataSet
        Return POSDataAccess.AccTransData.CheckSale(FromDate, Todate)
    End Function

    Public Shared Function CheckReturnSale(ByVal FromDate, ByVal Todate) As DataSet
        Return POSDataAccess.AccTransData.CheckReturnSale(FromDate, Todate)
    End Function

    Public Shared Function FillAccTransBetweenDate(ByVal FromDate, ByVal ToDate, ByVal BetweenDate, ByVal BranchID) As DataSet
        Return POSDataAccess.AccTransData.FillAccTransBetweenDate(FromDate, ToDate, BetweenDate, BranchID)
    End Function

End Class
