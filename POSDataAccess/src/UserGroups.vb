' Wraps one user group's ID and two descriptions in an immutable object. Its only instance method
' hands those values to UserGroupsData.AddUserGroup to insert them. Every other member is a Shared
' pass-through to the matching UserGroupsData call, so all database work and error handling happen
' there.
Imports POSBuissnes
Imports System.Data.SqlClient

Public Class UserGroups
    Private _UserGroupsID As Integer
    Private _UserGroupsADesc As String
    Private _UserGroupsEDesc As String

   
    Public ReadOnly Property UserGroupsID As Integer
        Get
            Return _UserGroupsID
        End Get
    End Property

    Public ReadOnly Property UserGroupsADesc As String
        Get
            Return _UserGroupsADesc
        End Get
    End Property

    Public ReadOnly Property UserGroupsEDesc As String
        Get
            Return _UserGroupsEDesc
        End Get
    End Property


    ''' <summary>
    ''' The fields are set only here and exposed read-only, so a different group needs a new
    ''' instance.
    ''' </summary>
    Public Sub New(ID As Integer, ADesc As String, EDesc As String)
        Me._UserGroupsID = ID
        Me._UserGroupsADesc = ADesc
        Me._UserGroupsEDesc = EDesc
    End Sub

#Region "Method"

    ''' <summary>
    ''' Returns whatever AddUserGroup returns: the stored procedure's return value, or Nothing when
    ''' the insert fails.
    ''' </summary>
    Public Function SaveUserGroup()

        Return UserGroupsData.AddUserGroup(Me._UserGroupsID, Me._UserGroupsADesc, Me._UserGroupsEDesc)
    End Function

    Public Shared Function ModifyUserGroup(userGroupID As Integer, userGroupAName As String, userGroupEName As String)

        Return UserGroupsData.UpdateUserGroup(userGroupID, userGroupAName, userGroupEName)
    End Function

    Public Shared Function RemoveUserGroup(UserGroupID As Integer)
        Return UserGroupsData.DeleteUserGroup(UserGroupID)
    End Function


    Public Shared Function GetAll_UserGroupInformations() As DataSet
        Return UserGroupsData.SelectAll_UserGroupInformations()
    End Function

    Public Shared Function GetUserGroupInformations_ByID(UserGroupID As Integer) As DataSet
        Return UserGroupsData.SelectUserGroupInformations_ByID(UserGroupID)
    End Function

    ''' <summary>
    ''' Yields 0 when the lookup fails, because SelectLastSrl_UserGroup then ends without returning
    ''' a value.
    ''' </summary>
    Public Shared Function GetLastSrl_UserGroup() As Integer
        Dim Result As Integer = 0

        Result = UserGroupsData.SelectLastSrl_UserGroup()

        Return Result
    End Function

    ''' <summary>
    ''' A failed check comes back as 1, the same value as a group with one child.
    ''' </summary>
    Public Shared Function CheckChild(UserGroupID As Integer) As Integer
        Dim res As Integer = 0
        res = UserGroupsData.CheckUserGroupChild(UserGroupID)

        CheckChild = res
    End Function


#End Region

End Class
