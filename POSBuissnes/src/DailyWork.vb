Imports POSDataAccess

''' <summary>
''' Attendance record for one user. The instance methods read the properties, so set them before
''' calling.
''' </summary>
Public Class DailyWork


    Private _dUser_ID As Integer
    Public Property dUser_ID() As Integer
        Get
            Return _dUser_ID
        End Get
        Set(ByVal value As Integer)
            _dUser_ID = value
        End Set
    End Property
    Private _dUser_Name As String
    Public Property dUser_Name() As String
        Get
            Return _dUser_Name
        End Get
        Set(ByVal value As String)
            _dUser_Name = value
        End Set
    End Property

    Private _dCheck_In As Date
    Public Property dCheck_In() As Date
        Get
            Return _dCheck_In
        End Get
        Set(ByVal value As Date)
            _dCheck_In = value
        End Set
    End Property
    Private _dCheck_Out As Date
    Public Property dCheck_Out() As Date
        Get
            Return _dCheck_Out
        End Get
        Set(ByVal value As Date)
            _dCheck_Out = value
        End Set
    End Property
    Private _dBreack_Out As Date
    Public Property dBreack_Out() As Date
        Get
            Return _dBreack_Out
        End Get
        Set(ByVal value As Date)
            _dBreack_Out = value
        End Set
    End Property
    Private _dBreack_In As Date
    Public Property dBreack_In() As Date
        Get
            Return _dBreack_In
        End Get
        Set(ByVal value As Date)
            _dBreack_In = value
        End Set
    End Property

    ''' <summary>
    ''' Thie Function of Registration of Coming users
    ''' 
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Function Check_In() As Boolean
        ' Needs dUser_ID, dUser_Name and dCheck_In set first. An unset dCheck_In is 1/1/0001 and
        ' is sent as is.
        Return DailyWorkDataAcces.Check_In(dUser_ID, dUser_Name, dCheck_In)
    End Function
    ''' <summary>
    ''' Check if the user has Check_In or not 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function CheckingIfTheUserHasCheck_In() As Integer
        ' The Integer comes back unchanged from the data layer, keyed by dUser_ID only.
        Return DailyWorkDataAcces.CheckingIfTheUserHasCheck_In(dUser_ID)
    End Function

    ''' <summary>
    ''' Thie Function of Registration of Leaving Users
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Function Check_Out() As Boolean
        ' Only dUser_ID and dCheck_Out are sent, so the user name is not needed.
        Return DailyWorkDataAcces.Check_Out(dUser_ID, dCheck_Out)
    End Function
    ''' <summary>
    ''' check if the user has check_out or not 
    ''' </summary>
    ''' <returns>integer</returns>
    ''' <remarks></remarks>
    Function CheckingIfTheUserHasCheck_Out() As Integer
        Return DailyWorkDataAcces.CheckingIfTheUserHasCheck_Out(dUser_ID)
    End Function
    ''' <summary>
    ''' return all information of read only (users)
    ''' </summary>
    ''' <param name="User_ID"></param>
    ''' <returns>Datatable</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDailyWorkInformation(ByVal User_ID, ByVal startdate, ByVal enddate) As DataTable
        ' All three parameters have no type and are passed on unchanged.
        Return DailyWorkDataAcces.GetDailyWorkInformation(User_ID, startdate, enddate)
    End Function

    ''' <summary>
    ''' Check if the Users has Check_Check for yesterday or not
    ''' </summary>
    ''' <param name="User_ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CheckingIfTheUserHasCheckIn_InYesterday(ByVal User_ID) As Integer
        Return DailyWorkDataAcces.CheckingIfTheUserHasCheckIn_InYesterday(User_ID)
    End Function
    ''' <summary>
    ''' Thie Function of Registration of Leaving Users For Yesterday
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function Check_Out_InYesterday(ByVal dUser_ID, ByVal dCheck_Out) As Boolean
        ' Shared method. The parameters share the property names but have no type and are
        ' independent of any instance.
        Return DailyWorkDataAcces.Check_Out_InYesterday(dUser_ID, dCheck_Out)
    End Function
    ''' <summary>
    ''' Update By Column By any Value
    ''' </summary>
    ''' <param name="userName"></param>
    ''' <param name="columnName"></param>
    ''' <param name="newValue"></param>
    ''' <returns>bool</returns>
    ''' <remarks></remarks>
    Public Shared Function UpdateValuesColumn(ByVal userName, ByVal columnName, ByVal newValue, oldValue) As Boolean
        ' The caller chooses columnName, and it is passed on unchanged with the old and new
        ' values. Nothing limits it here.
        Return DailyWorkDataAcces.UpdateValuesColumn(userName, columnName, newValue, oldValue)
    End Function

End Class
