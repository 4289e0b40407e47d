Imports POSDataAccess
''' <summary>
''' Business layer for the users, their rights and the program settings that the screens load at
''' login. Every shared member hands its arguments to UserData. _CompID and _BranchID hold the
''' company and branch that the login screen chose.
''' </summary>
Public Class User
    Public Shared _CompID As Integer
    Public Shared _BranchID As Integer
    Public Property UserID As Integer

    Public Shared Function Update_InterFaceLanguageandRep(ByVal ID As Integer)
        Return UserData.Update_InterFaceLanguageandRep(ID)
    End Function
    Public Shared Function GetAll_Language() As DataTable
        Return UserData.GetAll_Language()
    End Function
    Public Shared Function GetAll_CasherInformations(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectAll_CasherInformations(BranchNo, CompID)
    End Function
    Public Shared Function GetAll_UserInformations(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectAll_UserInformations(BranchNo, CompID)
    End Function
    Public Shared Function GetAll_Drivers(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectAll_Drivers(BranchNo, CompID)
    End Function
    Public Shared Function GetAll_Waiters(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.GetAll_Waiters(BranchNo, CompID)
    End Function
    Public Shared Function GetCasherInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As String
        Return UserData.SelectcasherInformations_ByID(UserID, BranchNo, CompID)
    End Function
    Public Shared Function GetUserInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectUserInformations_ByID(UserID, BranchNo, CompID)
    End Function
    Public Shared Function GetUserInformations_ByIDAndPassword(ByVal UserID As Integer, ByVal Password As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserInformations_ByIDAndPassword(UserID, Password, CompID, BranchID)
    End Function
    Public Shared Function GetUserPermissionInformations_ByID(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserPermissionInformations_ByID(UserID, CompID, BranchID)
    End Function
    Public Shared Function GetIfUserAllowManufacturingQtyPermission(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.GetIfUserAllowManufacturingQtyPermission(CompID, BranchID)
    End Function
    Public Shared Function SelectUserInformations_ByPassword(ByVal UserPassword As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.SelectUserInformations_ByPassword(UserPassword, CompID, BranchID)
    End Function
    Public Shared Function SelectUserPwd_WhenDemo(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserPwd_WhenDemo(UserID, CompID, BranchID)
    End Function
    Public Shared Function SelectUserPassword(ByVal UserID As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal KeyDownTxt As String) As String
        Return UserData.SelectUserPassword(UserID, CompID, BranchID, KeyDownTxt)
    End Function
    ''' <summary>
    ''' The callers pass the company first and the branch second.
    ''' </summary>
    Public Shared Function SelecAlltUses(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelecAlltUses(BranchID, CompID)
    End Function
    Public Shared Function UpdateUserPwd(ByVal UserPWD As String, ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return UserData.UpdateUserPwd(UserPWD, UserID, CompID, BranchID)
    End Function
    Public Shared Function SelectNightShift(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.SelectNightShift(CompID, BranchID)
    End Function
    Public Shared Function IsUserManager(ByVal UserName As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return UserData.IsUserManager(UserName, CompID, BranchID)
    End Function
    Public Shared Function ChangLangAllUser(ByVal LangID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Return UserData.ChangLangAllUser(LangID, CompID, BranchID)
    End Function
    Public Shared Function ChangeCust_Status(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.ChangeCust_Status(CompID, BranchID)
    End Function
    Public Shared Function ChangeCust_Status(ByVal Available As Object, ByVal Suspend As Object, ByVal CompID As Object, ByVal BranchID As Object) As Boolean
        Return UserData.ChangeCust_Status(Available, Suspend, CompID, BranchID)
    End Function
    Public Shared Function dtGetUserGroup(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.dtGetUserGroup(CompID, BranchID)
    End Function
    Public Shared Function dtGetUsersByGroup(ByVal UserGroupID As Object, ByVal CompID As Object, ByVal BranchID As Object) As DataTable
        Return UserData.dtGetUsersByGroup(UserGroupID, CompID, BranchID)
    End Function
    Public Shared Function dtGetUserLang() As DataTable
        Return UserData.dtGetUserLang()
    End Function
End Class
