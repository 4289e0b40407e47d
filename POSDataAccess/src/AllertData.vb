' Reads and writes alert rows in Tbl_Allert with inline parameterized SQL instead of stored
' procedures, and also counts rows in Offer_Conditions. Every method creates its own connection
' from ConStr, so calls share no state. Insert and update take all eight column values and read
' back a return-value parameter. Delete, selectAllert_ByID and selectAllert pass errors on, while
' SelectAllertToMain, GetMaxAllertNo and CheckAllertUsed swallow them and return Nothing or 0.
' Dates and times are stored in separate columns, and SelectAllertToMain compares each one
' separately against the server clock.
Imports System.Data.SqlClient

Public Class AllertData


#Region "<< Offer Old >> "
    ''' <summary>
    ''' A SqlException is passed on to the caller. Any other exception is swallowed, including a
    ''' DBNull return that cannot be cast to Integer. The function then returns the initial 0.
    ''' </summary>
    Public Shared Function Allert_Insert(ByVal ID As Integer, ByVal IsActive As Boolean, ByVal ADesc As String, ByVal EDesc As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal FromTime As Date, ByVal ToTime As Date)
        Dim SqlCon As SqlConnection = New SqlConnection(ConStr)

        Dim SqlCom As SqlCommand = New SqlCommand
        SqlCom.Connection = SqlCon
        ' The caller supplies the ID; this method does not generate one.
        SqlCom.CommandText = " INSERT  INTO    Tbl_Allert (ID, IsActive, DiscriptionsAr , DiscriptionsEn , StartDate, EndDate, StartTime ,EndTime )   VALUES  (@ID,@IsActive,@DiscriptionsAr ,@DiscriptionsEn,@StartDate ,@EndDate ,@StartTime ,@EndTime ) "
        SqlCom.Parameters.AddWithValue("@ID", ID)
        SqlCom.Parameters.AddWithValue("@IsActive", IsActive)
        SqlCom.Parameters.AddWithValue("@DiscriptionsAr", ADesc)
        SqlCom.Parameters.AddWithValue("@DiscriptionsEn", EDesc)
        ' FromDate and ToDate fill the date columns and FromTime and ToTime fill the time columns.
        ' SelectAllertToMain casts each of these to date or time, so only that part of each value
        ' decides which alerts are shown.
        SqlCom.Parameters.AddWithValue("@StartDate", FromDate)
        SqlCom.Parameters.AddWithValue("@EndDate", ToDate)
        SqlCom.Parameters.AddWithValue("@StartTime", FromTime)
        SqlCom.Parameters.AddWithValue("@EndTime", ToTime)
        Dim ReturnValue As Integer
        SqlCom.Parameters.AddWithValue("ReturnValue", ReturnValue)
        SqlCom.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            SqlCon.Open()
            SqlCom.ExecuteNonQuery()
            ReturnValue = SqlCom.Parameters("ReturnValue").Value
        Catch ex As SqlException
            Throw
        Catch ex As Exception

        Finally
            If SqlCon.State = ConnectionState.Open Then SqlCon.Close()

        End Try
        Return ReturnValue
    End Function
    Public Shared Function Allert_Update(ByVal ID As Integer, ByVal IsActive As Boolean, ByVal ADesc As String, ByVal EDesc As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal FromTime As Date, ByVal ToTime As Date)
        Dim SqlCon As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCom As SqlCommand = New SqlCommand
        SqlCom.Connection = SqlCon
        ' Matches on ID only. An unknown ID updates no rows and raises no error.
        SqlCom.CommandText = " UPDATE    Tbl_Allert  SET    IsActive = @IsActive , DiscriptionsAr=@DiscriptionsAr , DiscriptionsEn = @DiscriptionsEn , StartDate = @StartDate, EndDate = @EndDate , StartTime=@StartTime ,EndTime =@EndTime  WHERE     (ID = @ID) "
        SqlCom.Parameters.AddWithValue("@ID", ID)
        SqlCom.Parameters.AddWithValue("@IsActive", IsActive)
        SqlCom.Parameters.AddWithValue("@DiscriptionsAr", ADesc)
        SqlCom.Parameters.AddWithValue("@DiscriptionsEn", EDesc)
        SqlCom.Parameters.AddWithValue("@StartDate", FromDate)
        SqlCom.Parameters.AddWithValue("@EndDate", ToDate)
        SqlCom.Parameters.AddWithValue("@StartTime", FromTime)
        SqlCom.Parameters.AddWithValue("@EndTime", ToTime)
        Dim ReturnValue As Integer
        SqlCom.Parameters.AddWithValue("ReturnValue", ReturnValue)
        SqlCom.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            SqlCon.Open()
            SqlCom.ExecuteNonQuery()
            ReturnValue = SqlCom.Parameters("ReturnValue").Value
        Catch ex As SqlException
            Throw
        Catch ex As Exception
        Finally
            If SqlCon.State = ConnectionState.Open Then SqlCon.Close()

        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Has no Return, so the caller always gets Nothing. Errors are passed on to the caller.
    ''' </summary>
    Public Shared Function Allert_Delete(ByVal Allert_Id As Integer)
        Dim SqlCon As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCom As SqlCommand = New SqlCommand
        SqlCom.Connection = SqlCon
        ' An unknown ID deletes nothing and raises no error.
        SqlCom.CommandText = "  DELETE FROM Tbl_Allert WHERE     (ID = @ID) "
        SqlCom.Parameters.AddWithValue("@ID", Allert_Id)
        Try
            SqlCon.Open()
            SqlCom.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            If SqlCon.State = ConnectionState.Open Then SqlCon.Close()
        End Try
    End Function
    ''' <summary>
    ''' Has no As clause, so the DataTable comes back typed as Object. The table holds the row for
    ''' the ID, or no rows when the ID does not exist, and StartTime and EndTime are renamed
    ''' Start_Time and End_Time.
    ''' </summary>
    Public Shared Function selectAllert_ByID(ByVal Allert_Id As Integer)
        Dim SqlCon As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCom As SqlCommand = New SqlCommand
        Dim Removed As Boolean
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        SqlCom.Connection = SqlCon
        SqlCom.CommandText = "SELECT     ID, IsActive, DiscriptionsAr, DiscriptionsEn, StartDate, StartTime AS Start_Time,     EndTime AS End_Time,  EndDate  FROM Tbl_Allert WHERE     (ID = @ID)"
        SqlCom.Parameters.AddWithValue("@ID", Allert_Id)
        da.SelectCommand = SqlCom
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' When Languge is 0 the query picks the Arabic description column, and any other value picks
    ''' the English one, returned as Name. Dates are cast to DATE to drop the time part, and style
    ''' 100 turns the times into 12-hour text ending in AM or PM. Any exception is swallowed and the
    ''' function returns Nothing, so callers must check for it.
    ''' </summary>
    Public Shared Function SelectAllertToMain(ByVal Languge)

        Try
            Dim SqlCon As SqlConnection = New SqlConnection(ConStr)
            Dim SqlCom As SqlCommand = New SqlCommand
            Dim Removed As Boolean
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            SqlCom.Connection = SqlCon
            ' frm_Allert stores its InActive box in IsActive, so alerts in force have 'False'.
            ' Keeps rows with isActive 'False' whose dates cover today and whose times cover now,
            ' with both ends inclusive. A window such as 22:00 to 02:00 never matches, because the
            ' test needs start <= now <= end. S numbers the rows 1, 2, 3 and so on in ID order.
            SqlCom.CommandText = " SELECT row_number()  over(order by ID)as S ,CASE WHEN @Language = 0  THEN DiscriptionsAr  ELSE DiscriptionsEn END AS Name , CAST (StartDate AS DATE) AS StartDate,  CAST (EndDate AS DATE) AS EndDate ,CONVERT(varchar(50) , CAST(StartTime as time(0)),100) AS StartTime ,CONVERT(varchar(50) , CAST(EndTime as time(0)),100) AS EndTime   FROM  Tbl_Allert WHERE isActive = 'False' And (  cast(getdate() as date) >= cast(StartDate as date)  and cast (GETDATE() as DATE )<=  cast(EndDate  as date ) )  AND (  cast(getdate() as time ) > = cast(StartTime as time) and  cast(getdate() as time ) < = cast(EndTime as time)) "
            SqlCom.Parameters.AddWithValue("@Language", Languge)
            da.SelectCommand = SqlCom
            da.Fill(dt)
            Return dt
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Returns every alert row, active or not, with no ORDER BY. For example, a StartTime of 14:30
    ''' comes back as the text 14:30:00.
    ''' </summary>
    Public Shared Function selectAllert() As DataTable
        Dim SqlCon As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCom As SqlCommand = New SqlCommand
        Dim Removed As Boolean
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        SqlCom.Connection = SqlCon
        ' Here Start_Time and End_Time are taken from the StartTime/EndTime columns using style 8
        ' (hh:mi:ss).
        SqlCom.CommandText = "SELECT     ID,DiscriptionsAr, DiscriptionsEn, IsActive,  StartDate, CONVERT(nvarchar(15), StartTime, 8) AS Start_Time,   CONVERT(nvarchar(15), EndTime, 8) AS End_Time, EndDate   FROM Tbl_Allert "
        da.SelectCommand = SqlCom
        da.Fill(dt)
        Return dt
    End Function
    Public Shared Function GetMaxAllertNo() As Integer
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandText = "Select @ID = Max(ID) From Tbl_Allert"
        Dim LastSrl As Integer
        SqlCmd.Parameters.AddWithValue("@ID", LastSrl)
        SqlCmd.Parameters("@ID").Direction = ParameterDirection.Output
        Try
            SqlConn.Open()
            SqlCmd.ExecuteScalar()
            LastSrl = SqlCmd.Parameters("@ID").Value
            Return LastSrl
        Catch ex As Exception
        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()
        End Try
    End Function
    Public Shared Function CheckAllertUsed(ByVal Offer_Id As Integer) As Integer
        Dim SqlConn As SqlConnection = New SqlConnection(ConStr)
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = SqlConn
        SqlCmd.CommandText = "SELECT @LastSrl = COUNT(*) FROM Offer_Conditions WHERE Offer_No = @ID"
        SqlCmd.Parameters.AddWithValue("@ID", Offer_Id)
        Dim LastSrl As Integer
        SqlCmd.Parameters.AddWithValue("@LastSrl", LastSrl)
        SqlCmd.Parameters("@LastSrl").Direction = ParameterDirection.Output
        Try
            SqlConn.Open()
            SqlCmd.ExecuteScalar()
            LastSrl = SqlCmd.Parameters("@LastSrl").Value
            Return LastSrl
        Catch ex As Exception

        Finally
            If SqlConn.State = ConnectionState.Open Then SqlConn.Close()

        End Try
    End Function
#End Region

End Class
