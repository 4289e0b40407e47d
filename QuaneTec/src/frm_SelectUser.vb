''' <summary>
''' A dialog for picking one user, with the choice narrowed by user group and the result left in
''' nReturnUserID. On load it fills the group list, puts an all-groups entry with ID -1 first, and
''' refills the user list whenever the group changes. Done stores the selected user's ID and Back
''' stores -1; both then close the form.
''' </summary>
Public Class frm_SelectUser
    Dim dtReturnData As New DataTable
    Public nReturnUserID As Integer
    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub frmSelectUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtUsersGroup As DataTable = POSBuissnes.User.dtGetUserGroup(CompID, LocalBranchNo)
        Dim drAllUserGroupRow As DataRow = dtUsersGroup.NewRow
        drAllUserGroupRow("UserGroup_EDesc") = "Select All"
        drAllUserGroupRow("UserGroup_ADesc") = ChangeMessages("AllGroups")
        ' The -1 ID marks the all-groups entry and is passed as the selected group to the user
        ' query.
        drAllUserGroupRow("UserGroup_ID") = "-1"
        dtUsersGroup.Rows.InsertAt(drAllUserGroupRow, 0)
        If InterfaceLanguage = InterfaceArabic Then
            cmdUsersGroup.DisplayMember = "UserGroup_ADesc"
        Else
            cmdUsersGroup.DisplayMember = "UserGroup_EDesc"
        End If

        cmdUsersGroup.ValueMember = "UserGroup_ID"
        cmdUsersGroup.DataSource = dtUsersGroup
        ' The handler is attached only after binding, so filling the combo cannot trigger early
        ' refills; the first fill is done explicitly below.
        AddHandler cmdUsersGroup.SelectedIndexChanged, Sub() FillAllUser()
        FillAllUser()
        ChangeLanguage(Me)
    End Sub
    Sub FillAllUser()
        dtReturnData.Rows.Clear()
        dtReturnData = POSBuissnes.User.dtGetUsersByGroup(cmdUsersGroup.SelectedValue, CompID, LocalBranchNo)
        cmdUserName.DataSource = dtReturnData
        cmdUserName.DisplayMember = "User_Full_Name"
        cmdUserName.ValueMember = "Users_ID"
        ' An empty group gets a placeholder row with ID -1, and Done is disabled, so Done cannot
        ' return that ID.
        If dtReturnData.Rows.Count = 0 Then
            Dim drUserRows As DataRow = dtReturnData.NewRow
            drUserRows("User_Full_Name") = "No User In This Group"
            drUserRows("Users_ID") = "-1"
            dtReturnData.Rows.InsertAt(drUserRows, 0)
            Btn_Done.Enabled = False
            cmdUserName.Enabled = False
        Else
            Btn_Done.Enabled = True
            cmdUserName.Enabled = True
        End If
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles Btn_Done.Click
        nReturnUserID = CInt(cmdUserName.SelectedValue)
        Close()
    End Sub
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles Btn_Back.Click
        nReturnUserID = -1
        Close()
    End Sub

End Class
