Partial Class frm_UserGroups
    ''' <summary>
    ''' What Save does: add the group shown or update it.
    ''' </summary>
    Private Enum BtnState
        ADDNEW = 1
        UPDATE_ = 2
    End Enum

    ''' <summary>
    ''' Levels of the groups' tree: the root node, then one node per group.
    ''' </summary>
    Private Enum DepartmentTreeLevels
        Root = 0
        Child = 1
    End Enum
End Class
