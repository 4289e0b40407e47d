' Stores the extra cost amounts of a purchase, keyed by PurchaseNo, through
' POSDataAccess.OutPurchaseData. The amounts are shipping, insurance, customs fees, clearance,
' transportation, workers, tax and storage. Update takes the row ID before the other values.
Imports System.Runtime.CompilerServices
Imports POSDataAccess.OutPurchaseData
Public Class OutPurchase
    Public Shared Function Insert(PurchaseNo, Shipping, Insurance, Customsfees, Clearance, Transportation, Workers, Tax, Storage) As Integer
        Return POSDataAccess.OutPurchaseData.Insert(PurchaseNo, Shipping, Insurance, Customsfees, Clearance, Transportation, Workers, Tax, Storage)
    End Function
    Public Shared Function Update(ID, PurchaseNo, Shipping, Insurance, Customsfees, Clearance, Transportation, Workers, Tax, Storage) As Integer
        Return POSDataAccess.OutPurchaseData.Update(ID, PurchaseNo, Shipping, Insurance, Customsfees, Clearance, Transportation, Workers, Tax, Storage)
    End Function
    ''' <summary>
    ''' Select is a reserved word in Visual Basic, which is why this method name has a leading
    ''' underscore.
    ''' </summary>
    Public Shared Function _Select(PurchaseNo) As DataTable
        Return POSDataAccess.OutPurchaseData._Select(PurchaseNo)
    End Function

End Class
