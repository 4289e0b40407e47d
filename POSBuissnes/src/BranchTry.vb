' Shared pass-through methods that forward their arguments to the same-named TrnBranch methods and
' return its DataSet unchanged.
Imports POSDataAccess

Public Class BranchTry
    Public Shared Function TrnQtyAndinv(ByVal StoreAndBranch As Integer) As DataSet
        Return TrnBranch.TrnQtyAndinv(StoreAndBranch)
    End Function
    Public Shared Function UpdateProdect(Barcod As String, newval As Integer, Cs As String) As DataSet
        Return TrnBranch.UpdateProdect(Barcod, newval, Cs)
    End Function
End Class
