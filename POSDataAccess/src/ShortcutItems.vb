Imports POSBuissnes
Imports sqlH

''' <summary>
''' Stores and reads the items of a shortcut group as Combo_Items rows keyed by Combo_ID. Insert and
''' delete each open their own connection with parameterized SQL and close and dispose it in
''' Finally. Update and the three searches go through SqlHelper and stored procedures on ConStr.
''' Write failures come back as return values, while search errors reach the caller.
''' </summary>
Public Class ShortcutItems
#Region "Enumeration"

    ''' <summary>
    ''' In this file only ShorcutItems_Update returns these values, and only Upadte or RetarnError.
    ''' </summary>
    Public Enum SaveType
        Insert = 2
        Upadte = 3
        Exist = 1
        NotExist = 0
        Deleted = 5
        RetarnError = 99
    End Enum
#End Region


#Region "Insert"
    ''' <summary>
    ''' Declared without a return type, so the result is an Object holding True on success or False
    ''' on any exception.
    ''' </summary>
    Function ShorcutItems_Insert(ByVal ShortcutGroup_ID As Object, ByVal ItemId As Object, ByVal ItemQty As Object, ByVal RowIndex As Object)

        Dim CnStr As String = ConStr
        Dim Cn As New SqlClient.SqlConnection(CnStr)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn

        Cmd.CommandText = "INSERT  INTO            Combo_Items(Combo_ID, Combo_Item_ID, Qty, RowIndex)  VALUES     (@Combo_ID,@Combo_Item_ID,@Qty,@RowIndex)"

        Cmd.Parameters.AddWithValue("@Combo_ID", ShortcutGroup_ID)
        Cmd.Parameters.AddWithValue("@Combo_Item_ID", ItemId)
        Cmd.Parameters.AddWithValue("@Qty", ItemQty)
        Cmd.Parameters.AddWithValue("@RowIndex", RowIndex)

        Try
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' State is checked because Open may have thrown before the connection opened.
            If Cn.State = ConnectionState.Open Then Cn.Close()
            Cn.Dispose()
            Cmd.Dispose()
        End Try
    End Function

#End Region

#Region "Update"
    Function ShorcutItems_Update(ByVal ShortcutGroup_ID As Object, ByVal ItemId As Object, ByVal ItemQty As Object)

        Dim objParameters(2) As Object
        ' Unlike the insert, no RowIndex is sent, so an update leaves the row order as it was.
        objParameters = New Object() {ShortcutGroup_ID, ItemId, ItemQty}
        Try
            SqlHelper.ExecuteNonQuery(ConStr, "sp_Offers_Items_Update", objParameters)
            Return SaveType.Upadte
        Catch ex As Exception
            Return SaveType.RetarnError
        End Try
    End Function

#End Region

#Region "Select"
    Function ShorcutItems_Search(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim SP As String = "sp_Offers_Items_Search"
        Dim objParameters(1) As Object
        ' Callers append conditions that begin with " and". For example, " and Combo_ID = 4"
        ' becomes " where 1=1 and Combo_ID = 4", and an empty MyWhere still leaves a complete
        ' clause.
        Dim Wh As String = " where 1=1"
        Wh &= MyWhere
        objParameters = New Object() {Wh, MyOrder}
        Return SqlHelper.ExecuteDataset(ConStr, SP, objParameters)
    End Function

    Function Offer_SelectSubCat(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim SP As String = "sp_SubCategories_Search"
        Dim objParameters(1) As Object
        ' Unlike ShorcutItems_Search, MyWhere is passed unchanged, so the caller supplies any
        ' where keyword.
        objParameters = New Object() {MyWhere, MyOrder}
        Return SqlHelper.ExecuteDataset(ConStr, SP, objParameters)
    End Function
    Function Offer_SelectAllProduct(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim SP As String = "sp_Products_Search"
        Dim objParameters(1) As Object
        objParameters = New Object() {MyWhere, MyOrder}
        Return SqlHelper.ExecuteDataset(ConStr, SP, objParameters)
    End Function


#End Region

#Region "Delete"
    ''' <summary>
    ''' Returns -1 once the statement runs, even when no row matched, and 0 on any exception.
    ''' </summary>
    Function ShorcutItems_Delete(ByVal ShortcutGroup_ID As Object) As Integer
        Dim CnStr As String = ConStr
        Dim Cn As New SqlClient.SqlConnection(CnStr)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Cn
        Cmd.CommandText = "DELETE FROM Combo_Items " & _
                          " WHERE     (Combo_Id = @Combo_Id)"
        Cmd.Parameters.AddWithValue("@Combo_Id", ShortcutGroup_ID)
        Try
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Return -1
        Catch ex As Exception
            Return 0
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
            Cn.Dispose()
            Cmd.Dispose()
        End Try
    End Function

#End Region

End Class
