Option Explicit On
Imports POSBuissnes
Imports sqlH
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Public Class ShortcutGroupData

#Region "Enumeration"

    ''' <summary>
    ''' Status codes for save operations. Within this class only RetarnError is used, as the value
    ''' 99 that GetMaxOfferNo returns when GetMaxNo throws.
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
    ''' Adds one Combo row from the given values. It has no declared return type, so it returns
    ''' Object: True when the insert ran, and False on any exception, such as a duplicate key or a
    ''' failed connection. The exception is swallowed, so callers must check the result.
    ''' </summary>
    Function ShorcutGroup_Insert(ByVal Combo_Id As Integer, ByVal Effective As Boolean, ByVal Show_Combo As Boolean, ByVal Combo_Name_A As String, ByVal Combo_Name_E As String, ByVal Combo_Period_M_Frome As Date, ByVal Combo_Period_M_To As Date, ByVal Combo_Period_H_Frome As Date, ByVal Combo_Period_H_To As Date, ByVal Combo_ImageURL As String, ByVal Sub_Cat_ID As Integer, ByVal Combo_Item_ID As Integer, ByVal isFamilyCombo As Boolean)
        
        Dim CnStr As String = ConStr
        Dim Cn As New SqlConnection(CnStr)
        Dim Cmd As New SqlCommand
        Try
            Cmd.Connection = Cn
            Cmd.CommandText = " INSERT INTO Combo  " & _
                                " (Combo_Id, Effective, Show_Combo, Combo_Name_A, Combo_Name_E, Combo_Period_M_Frome, Combo_Period_M_To, Combo_Period_H_Frome, " & _
                                " Combo_Period_H_To, Combo_ImageURL, Sub_Cat_ID, Combo_Item_ID, isFamilyCombo) " & _
                                " VALUES   " & _
                                "  (@Combo_Id,@Effective,@Show_Combo,@Combo_Name_A,@Combo_Name_E,@Combo_Period_M_Frome,@Combo_Period_M_To,@Combo_Period_H_Frome,@Combo_Period_H_To,@Combo_ImageURL,@Sub_Cat_ID,@Combo_Item_ID,@isFamilyCombo)"

            ' SqlClient binds parameters by name, so these calls may come in a different order
            ' from the column list above.
            Cmd.Parameters.AddWithValue("@Combo_Id", Combo_Id)
            Cmd.Parameters.AddWithValue("@Effective", Effective)
            Cmd.Parameters.AddWithValue("@Show_Combo", Show_Combo)
            Cmd.Parameters.AddWithValue("@Combo_Name_A", Combo_Name_A)
            Cmd.Parameters.AddWithValue("@Combo_Name_E", Combo_Name_E)
            Cmd.Parameters.AddWithValue("@Combo_Period_M_Frome", Combo_Period_M_Frome)
            Cmd.Parameters.AddWithValue("@Combo_Period_M_To", Combo_Period_M_To)
            Cmd.Parameters.AddWithValue("@Combo_Period_H_Frome", Combo_Period_H_Frome)
            Cmd.Parameters.AddWithValue("@Combo_Period_H_To", Combo_Period_H_To)
            Cmd.Parameters.AddWithValue("@Combo_Item_ID", Combo_Item_ID)
            Cmd.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
            Cmd.Parameters.AddWithValue("@Combo_ImageURL", Combo_ImageURL)
            Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)

            ' The connection is opened only after the command is fully built, so a failure while
            ' adding parameters never leaves an open connection.
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Cn.Close()
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' This runs when Open succeeded but ExecuteNonQuery threw, because the Close inside
            ' the Try was then skipped.
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try
    End Function

#End Region

#Region "Update"
    ''' <summary>
    ''' Rewrites every column of one combo and returns True or False like the insert. The row is
    ''' found by Combo_Id together with OldSub_Cat_ID, so a combo can be moved to a new Sub_Cat_ID
    ''' in the same call.
    ''' </summary>
    Function ShorcutGroup_Update(ByVal Combo_Id As Integer, ByVal Effective As Boolean, ByVal Show_Combo As Boolean, ByVal Combo_Name_A As String, ByVal Combo_Name_E As String, ByVal Combo_Period_M_Frome As Date, ByVal Combo_Period_M_To As Date, ByVal Combo_Period_H_Frome As Date, ByVal Combo_Period_H_To As Date, ByVal Combo_ImageURL As String, ByVal Sub_Cat_ID As Integer, ByVal Combo_Item_ID As Integer, ByVal isFamilyCombo As Boolean, ByVal OldSub_Cat_ID As Integer)

        Dim CnStr As String = ConStr
        Dim Cn As New SqlConnection(CnStr)
        Dim Cmd As New SqlCommand
        Try
            Cmd.Connection = Cn

            ' Combo_Id is matched but not set, so this update never changes the id. Only
            ' Sub_Cat_ID can move, from @OldSub_Cat_ID to @Sub_Cat_ID.
            Cmd.CommandText = " UPDATE    Combo " & _
                              " SET             " & _
                              " Effective = @Effective, Show_Combo = @Show_Combo, Combo_Name_A = @Combo_Name_A, Combo_Name_E = @Combo_Name_E,   " & _
                              " Combo_Period_M_Frome = @Combo_Period_M_Frome, Combo_Period_M_To = @Combo_Period_M_To, Combo_Period_H_Frome = @Combo_Period_H_Frome,   " & _
                              " Combo_Period_H_To = @Combo_Period_H_To, Combo_ImageURL = @Combo_ImageURL, Sub_Cat_ID = @Sub_Cat_ID, Combo_Item_ID = @Combo_Item_ID,   " & _
                              " isFamilyCombo = @isFamilyCombo " & _
                              " WHERE     (Combo_Id = @Combo_Id) AND (Sub_Cat_ID = @OldSub_Cat_ID) "

            Cmd.Parameters.AddWithValue("@Combo_Id", Combo_Id)
            Cmd.Parameters.AddWithValue("@Effective", Effective)
            Cmd.Parameters.AddWithValue("@Show_Combo", Show_Combo)
            Cmd.Parameters.AddWithValue("@Combo_Name_A", Combo_Name_A)
            Cmd.Parameters.AddWithValue("@Combo_Name_E", Combo_Name_E)
            Cmd.Parameters.AddWithValue("@Combo_Period_M_Frome", Combo_Period_M_Frome)
            Cmd.Parameters.AddWithValue("@Combo_Period_M_To", Combo_Period_M_To)
            Cmd.Parameters.AddWithValue("@Combo_Period_H_Frome", Combo_Period_H_Frome)
            Cmd.Parameters.AddWithValue("@Combo_Period_H_To", Combo_Period_H_To)
            Cmd.Parameters.AddWithValue("@Combo_Item_ID", Combo_Item_ID)
            Cmd.Parameters.AddWithValue("@isFamilyCombo", isFamilyCombo)
            Cmd.Parameters.AddWithValue("@Combo_ImageURL", Combo_ImageURL)
            Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
            Cmd.Parameters.AddWithValue("@OldSub_Cat_ID", OldSub_Cat_ID)
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Cn.Close()
            ' The affected row count is not checked, so a key that matches no row still returns
            ' True.
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try
    End Function

#End Region

#Region "Select"
    ''' <summary>
    ''' Returns a DataSet of Combo rows. MyWhere and MyOrder are pasted directly into the SQL text.
    ''' MyWhere must therefore begin with a leading space and AND, and MyOrder must be a full clause
    ''' or empty.
    ''' </summary>
    Function ShorcutGroup_Search(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim CnStr As String = ConStr
        Dim con As New SqlConnection(CnStr)
        Dim com As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter

        com.Connection = con

        ' The always-true 1=1 lets each caller filter start with AND. For example, " AND Effective
        ' = 1" with "ORDER BY Combo_Id" gives "... where 1=1 AND Effective = 1 ORDER BY Combo_Id".
        com.CommandText = "SELECT     * FROM  Combo " & _
                          " where 1=1 "

        If Trim(MyWhere) <> "" Then
            com.CommandText &= MyWhere
        End If
        ' The space is added even when MyOrder is empty, which just leaves trailing whitespace in
        ' the query.
        com.CommandText &= " " & MyOrder

        da.SelectCommand = com
        ' Fill opens the closed connection itself and closes it again afterwards, which is why no
        ' explicit Open or Close appears here.
        da.Fill(ds)
        Return ds
    End Function
    Function ShorcutGroup_SearchTree(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim objParameters(1) As Object
        Dim Wh As String = " where 1=1"
        Wh &= MyWhere
        objParameters = New Object() {Wh, MyOrder}
        Dim ds As DataSet
        Dim SQl As String
        ' Grouping Offer rows by Sub_Cat_ID gives one row for each distinct sub-category id that
        ' appears in Offer.
        SQl = " Select Sub_Cat_ID FROM Offer GROUP BY Sub_Cat_ID "
        ds = SqlHelper.ExecuteDataset(ConStr, CommandType.Text, SQl)
        Return ds
    End Function
    ''' <summary>
    ''' Runs the stored procedure sp_SubCategories_Search through SqlHelper and returns its DataSet.
    ''' </summary>
    Function ShorcutGroup_SelectSubCat(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim SP As String = "sp_SubCategories_Search"
        Dim objParameters(1) As Object
        ' SqlHelper matches array entries to procedure parameters by position, so this order must
        ' follow the procedure's parameter order.
        objParameters = New Object() {MyWhere, MyOrder}
        Return SqlHelper.ExecuteDataset(ConStr, SP, objParameters)
    End Function
#End Region

#Region "Get Max No"
    ''' <summary>
    ''' Passes all arguments unchanged to GetMaxNo and returns its result. Any exception from that
    ''' call becomes SaveType.RetarnError.
    ''' </summary>
    Function GetMaxOfferNo(ByVal TabelName As String, ByVal FeildName As String, ByVal WhereSatement As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Try
            Return GetMaxNo(TabelName, FeildName, WhereSatement, CompID, BranchID)
        Catch ex As Exception
            Return SaveType.RetarnError
        End Try
    End Function
#End Region

#Region "Delete"

    ''' <summary>
    ''' Deletes the combo identified by the pair Combo_Id and Sub_Cat_ID. The arguments are typed
    ''' Object, so AddWithValue infers the SQL type from whatever runtime value is passed.
    ''' </summary>
    Function ShorcutGroup_Delete(ByVal ShortcutGroup_ID As Object, ByVal SubCatNo As Object) As Integer
        Dim CnStr As String = ConStr
        Dim Cn As New SqlConnection(CnStr)
        Dim Cmd As New SqlCommand
        Try
            Cmd.Connection = Cn
            Cmd.CommandText = "DELETE FROM Combo " & _
                              " WHERE     (Combo_Id = @Combo_Id) AND (Sub_Cat_ID = @Sub_Cat_ID)"
            Cmd.Parameters.AddWithValue("@Combo_Id", ShortcutGroup_ID)
            Cmd.Parameters.AddWithValue("@Sub_Cat_ID", SubCatNo)
            Cn.Open()
            Cmd.ExecuteNonQuery()
            Cn.Close()
            ' Success is reported as -1, which is the value CInt(True) gives in VB, and failure as
            ' 0. Success is reported even when no row matched.
            Return -1
        Catch ex As Exception
            Return 0
        Finally
            If Cn.State = ConnectionState.Open Then Cn.Close()
        End Try
    End Function
#End Region


End Class
