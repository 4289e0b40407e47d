' Represents a user group with an ID and two descriptions, and hands its insert, update, delete
' and lookup calls to UserGroupsData. An instance is built once and written out only by
' SaveUserGroup. The other operations are Shared, take their values directly, and pass no company
' or branch.
Imports POSDataAccess

Public Class UserGroups

    Private _UserGroupsID As Integer
    Private _UserGroupsADesc As String
    Private _UserGroupsEDesc As String

    Public ReadOnly Property UserGroupsID() As Integer
        Get
            Return _UserGroupsID
        End Get
    End Property

    Public ReadOnly Property UserGroupsADesc() As String
        Get
            Return _UserGroupsADesc
        End Get
    End Property

    Public ReadOnly Property UserGroupsEDesc() As String
        Get
            Return _UserGroupsEDesc
        End Get
    End Property


    Sub New(ByVal ID As Integer, ByVal ADesc As String, ByVal EDesc As String)
        _UserGroupsID = ID
        _UserGroupsADesc = ADesc
        _UserGroupsEDesc = EDesc
    End Sub

    ''' <summary>
    ''' With no As clause, the data layer's result comes back as Object. The three fields go out in
    ''' constructor order.
    ''' </summary>
    Public Function SaveUserGroup()

        Return UserGroupsData.AddUserGroup(Me._UserGroupsID, Me._UserGroupsADesc, Me._UserGroupsEDesc)

    End Function

    Public Shared Function ModifyUserGroup(ByVal userGroupID As Integer, ByVal userGroupAName As String, ByVal userGroupEName As String)

        Return UserGroupsData.UpdateUserGroup(userGroupID, userGroupAName, userGroupEName)

    End Function

    Public Shared Function RemoveUserGroup(ByVal UserGroupID As Integer)
        Return UserGroupsData.DeleteUserGroup(UserGroupID)
    End Function

    Public Shared Function GetAll_UserGroupInformations() As System.Data.DataSet

        Return UserGroupsData.SelectAll_UserGroupInformations()
    End Function

    Public Shared Function GetUserGroupInformations_ByID(ByVal UserGroupID As Integer) As System.Data.DataSet

        Return UserGroupsData.SelectUserGroupInformations_ByID(UserGroupID)
    End Function

    Public Shared Function GetLastSrl_UserGroup() As Integer
        Return UserGroupsData.SelectLastSrl_UserGroup()
    End Function


    ''' <summary>
    ''' Returns CheckUserGroupChild's integer unchanged; its meaning is set by that data method.
    ''' </summary>
    Public Shared Function CheckChild(ByVal UserGroupID As Integer) As Integer

        Return UserGroupsData.CheckUserGroupChild(UserGroupID)

    End Function

End Class
