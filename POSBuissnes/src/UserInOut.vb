''' <summary>
''' Forwards user clock-in and clock-out records to POSDataAccess.UserInOutData. Entries are written
''' with a user, dates, a time and an in-or-out flag, and read back by date and shift.
''' </summary>
Public Class UserInOut

    ''' <summary>
    ''' These parameters have no As clause, so they are Object and values of any type reach the data
    ''' layer. InOrOut is not checked.
    ''' </summary>
    Public Shared Function AddUserInOut(ByVal UserId, ByVal TodayDate, ByVal ActionDate, ByVal ActionTime, ByVal InOrOut)
        Return POSDataAccess.UserInOutData.AddUserInOut(UserId, TodayDate, ActionDate, ActionTime, InOrOut)
    End Function

    Public Shared Function GetUserIn(ByVal UserId, ByVal TodayDate, ByVal UserShift) As DataSet
        Return POSDataAccess.UserInOutData.GetUserIn(UserId, TodayDate, UserShift)
    End Function

    Public Shared Function GetUserOut(ByVal UserId, ByVal TodayDate, ByVal UserShift) As DataSet
        Return POSDataAccess.UserInOutData.GetUserOut(UserId, TodayDate, UserShift)
    End Function

    ''' <summary>
    ''' Takes no UserId, only the date and shift, and passes both on unchanged, as GetLastUserOut
    ''' does.
    ''' </summary>
    Public Shared Function GetFirstUserIn(ByVal TodayDate, ByVal UserShift) As DataSet
        Return POSDataAccess.UserInOutData.GetFirstUserIn(TodayDate, UserShift)
    End Function
    Public Shared Function GetLastUserOut(ByVal TodayDate, ByVal UserShift) As DataSet
        Return POSDataAccess.UserInOutData.GetLastUserOut(TodayDate, UserShift)
    End Function

End Class
