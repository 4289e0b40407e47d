' Passes shortcut-group operations to a single ShortcutGroupData object from the data-access layer
' and adds no logic of its own. Insert, update, delete, the two searches, the sub-category query
' and the maximum-number lookup all use that one object, which is created along with each
' ShortcutGroup instance.
Imports POSDataAccess

Public Class ShortcutGroup
    Dim ShortcutGroupObj As New ShortcutGroupData

    ''' <summary>
    ''' Returns whatever the data layer returns, typed as Object.
    ''' </summary>
    Public Function ShorcutGroup_Insert(ByVal Combo_Id As Integer, ByVal Effective As Boolean, ByVal Show_Combo As Boolean, ByVal Combo_Name_A As String, ByVal Combo_Name_E As String, ByVal Combo_Period_M_Frome As DateTime, ByVal Combo_Period_M_To As DateTime, ByVal Combo_Period_H_Frome As DateTime, ByVal Combo_Period_H_To As DateTime, ByVal Combo_ImageURL As String, ByVal Sub_Cat_ID As Integer, ByVal Combo_Item_ID As Integer, ByVal isFamilyCombo As Boolean) As Object
        Return ShortcutGroupObj.ShorcutGroup_Insert(Combo_Id, Effective, Show_Combo, Combo_Name_A, Combo_Name_E, Combo_Period_M_Frome, Combo_Period_M_To, Combo_Period_H_Frome, Combo_Period_H_To, Combo_ImageURL, Sub_Cat_ID, Combo_Item_ID, isFamilyCombo)
    End Function

    ''' <summary>
    ''' Also takes OldSub_Cat_ID, so the data layer receives the sub-category both before and after
    ''' the change.
    ''' </summary>
    Public Function ShorcutGroup_Update(ByVal Combo_Id As Integer, ByVal Effective As Boolean, ByVal Show_Combo As Boolean, ByVal Combo_Name_A As String, ByVal Combo_Name_E As String, ByVal Combo_Period_M_Frome As DateTime, ByVal Combo_Period_M_To As DateTime, ByVal Combo_Period_H_Frome As DateTime, ByVal Combo_Period_H_To As DateTime, ByVal Combo_ImageURL As String, ByVal Sub_Cat_ID As Integer, ByVal Combo_Item_ID As Integer, ByVal isFamilyCombo As Boolean, ByVal OldSub_Cat_ID As Integer) As Boolean
        Return ShortcutGroupObj.ShorcutGroup_Update(Combo_Id, Effective, Show_Combo, Combo_Name_A, Combo_Name_E, Combo_Period_M_Frome, Combo_Period_M_To, Combo_Period_H_Frome, Combo_Period_H_To, Combo_ImageURL, Sub_Cat_ID, Combo_Item_ID, isFamilyCombo, OldSub_Cat_ID)
    End Function

    ''' <summary>
    ''' Both parameters have no As clause, so they are Object and go to the data layer exactly as
    ''' passed.
    ''' </summary>
    Public Function ShorcutGroup_Delete(ByVal ShortcutGroup_ID, ByVal SubCatNo) As Integer
        Return ShortcutGroupObj.ShorcutGroup_Delete(ShortcutGroup_ID, SubCatNo)
    End Function

    ''' <summary>
    ''' MyWhere and MyOrder are passed through as text. The caller builds the filter and sort
    ''' clauses.
    ''' </summary>
    Public Function ShorcutGroup_Search(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        Return ShortcutGroupObj.ShorcutGroup_Search(MyWhere, MyOrder)
    End Function
    Public Function ShorcutGroup_SelectSubCat(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        Return ShortcutGroupObj.ShorcutGroup_SelectSubCat(MyWhere, MyOrder)
    End Function
    ''' <summary>
    ''' Takes the table and field names as strings, plus company and branch IDs, and passes them to
    ''' the data layer unchanged.
    ''' </summary>
    Public Function GetMaxOfferNo(ByVal TabelName As String, ByVal FeildName As String, ByVal WhereSatement As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Return ShortcutGroupObj.GetMaxOfferNo(TabelName, FeildName, WhereSatement, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Calls ShorcutGroup_SearchTree in the data layer, whose name differs from this method's.
    ''' </summary>
    Public Function ShorcutGroup_SearchForTree(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        Return ShortcutGroupObj.ShorcutGroup_SearchTree(MyWhere, MyOrder)
    End Function

End Class
