Imports POSDataAccess
''' <summary>
''' Business layer for the suppliers' accounts. Every member hands its arguments to
''' SupplierNewData; GetSuppIdAcc is its SelectId. The company and branch of a new supplier are
''' the ones that the login screen set on PrintCrystalReport.
''' </summary>
Public Class SupplierNew
    Public Shared Function GetSupplerAcc(ByVal SuppId As Object) As String
        Return SupplierNewData.GetSupplerAcc(SuppId)
    End Function
    Public Shared Function SelectAllSupplier() As DataTable
        Return SupplierNewData.SelectAllSupplier()
    End Function
    Public Shared Function GetSuppAccSetting() As Integer
        Return SupplierNewData.GetSuppAccSetting()
    End Function
    Public Shared Function GetSuppIdAcc(ByVal SuppId As Object, ByVal SuppIdSetting As Object) As String
        Return SupplierNewData.SelectId(SuppId, SuppIdSetting)
    End Function
    Public Shared Function InsertSupplier(ByVal V_Sup_ID As String, ByVal V_Sup_Name As String, ByVal V_Sup_Address As String, ByVal V_Sup_Phone1 As String, ByVal V_Sup_Fax As String, ByVal V_Sup_Email As String, ByVal V_Notes As String, ByVal AccSupID As String, ByVal AccountDetaiSalesMan As Integer, ByVal AccountDetaiAge As Integer, ByVal V_Cust_Max As Integer) As Integer
        Return SupplierNewData.InsertSupplier(V_Sup_ID, V_Sup_Name, V_Sup_Address, V_Sup_Phone1, V_Sup_Fax, V_Sup_Email, V_Notes, AccSupID, AccountDetaiSalesMan, AccountDetaiAge, V_Cust_Max, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function UpdateSupplierAcc(ByVal V_Sup_ID As String, ByVal V_Sup_Name As String, ByVal V_Sup_Address As String, ByVal V_Sup_Phone1 As String, ByVal V_Sup_Fax As String, ByVal V_Sup_Email As String, ByVal V_Notes As String, ByVal AccountDetaiAge As Integer) As Boolean
        Return SupplierNewData.UpdateSupplierAcc(V_Sup_ID, V_Sup_Name, V_Sup_Address, V_Sup_Phone1, V_Sup_Fax, V_Sup_Email, V_Notes, AccountDetaiAge)
    End Function
End Class
