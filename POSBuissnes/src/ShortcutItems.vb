' Passes shortcut-item operations to one POSDataAccess.ShortcutItems object. Only
' ShortcutItems_Update adds logic, turning the data layer's result into a Boolean.
Imports POSDataAccess

Public Class ShortcutItems
    ''' <summary>
    ''' Fully qualified because this class has the same name as the data-access class.
    ''' </summary>
    Dim ShortcutItemsObj As New POSDataAccess.ShortcutItems
    Public Function ShortcutItems_Insert(ByVal ShortcutGroup_ID, ByVal ItemId, ByVal ItemQty, ByVal RowIndex) As Object
        Return ShortcutItemsObj.ShorcutItems_Insert(ShortcutGroup_ID, ItemId, ItemQty, RowIndex)
    End Function
    Public Function ShortcutItems_Update(ByVal ShortcutGroup_ID, ByVal ItemId, ByVal ItemQty) As Boolean
        ' True only when the data layer reports SaveType.Upadte. Any other result gives False.
        Return ShortcutItemsObj.ShorcutItems_Update(ShortcutGroup_ID, ItemId, ItemQty) = POSDataAccess.ShortcutItems.SaveType.Upadte
    End Function
    Public Function ShortcutItems_Delete(ByVal ShortcutGroup_ID) As Integer
        Return ShortcutItemsObj.ShorcutItems_Delete(ShortcutGroup_ID)
    End Function
    Public Function ShortcutItems_Search(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        Return ShortcutItemsObj.ShorcutItems_Search(MyWhere, MyOrder)
    End Function
    Public Function ShortcutItems_SelectSubCat(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        Return ShortcutItemsObj.Offer_SelectSubCat(MyWhere, MyOrder)
    End Function
    Public Function ShortcutItems_SelectAllProduct(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        Return ShortcutItemsObj.Offer_SelectAllProduct(MyWhere, MyOrder)
    End Function
End Class
