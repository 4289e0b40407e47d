' Reads and writes delivery regions, their ZIP codes and time-windowed alerts in SQL Server
' through shared functions on one class. Each function opens its own connection from
' SharedModule.ConStr(False) and runs one parameterized statement. Writers open and close the
' connection inside Try/Finally and read back a ReturnValue parameter. Readers hand the command to
' a SqlDataAdapter and return the filled DataTable. Insert functions take the new ID as an
' argument, and GetMaxRegiontNo and GetMaxZIPNo report the highest ID already stored; no state is
' kept between calls.
Imports System.Data.SqlClient

Public Class RegionData
    ''' <summary>
    ''' Inserts one Tbl_Region row using the ID the caller supplies, so the caller must pick an ID
    ''' that is not taken. Cmd_Tax is stored as DeliveryTax, txt_CopyCount as PrintCount and
    ''' Cmd_ReportType as RepType. This is the only writer here that reports failure as -1 instead
    ''' of throwing.
    ''' </summary>
    Public Shared Function Region_Insert(ByVal txt_No As Integer, ByVal Cmd_City As Integer,
                             ByVal txt_ArName As String, ByVal txt_EnName As String,
                             ByVal txt_DeleviryVal As String, ByVal txt_DeliveryCost As String,
                             ByVal txt_DeliveryCompany As String, ByVal txt_CompanyPhone As String,
                             ByVal txt_CopyCount As String, ByVal CB_CalculateDeliveryValueinSalesReport As Boolean, ByVal CB_CalculateDeliveryCostInSalesReport As Boolean,
                          ByVal CB_IsActive As Boolean, ByVal Cmd_Drivers As Integer, ByVal Cmd_Branches As Integer, ByVal Cmd_Languages As Integer,
                           ByVal Cmd_Printer As String, ByVal Cmd_ReportType As Integer, ByVal Cmd_Tax As Integer, CompID As Integer)
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        CmdObj.Connection = ConObj
        ' The column list and the VALUES list pair up by position, so a column added to one list
        ' must be added at the same place in the other.
        CmdObj.CommandText = " INSERT  INTO    Tbl_Region (ID ,CityID,ArName,EnName,DeliveryValue,DeliveryCost,DeliveryTax,DeliveryCompany,CompanyPhone,DriverID,BranchID,CalcDeliveryValue,CalcDeliveryCost,PrintCount,LanguageID,PrinterName,IsActive,RepType,CompID)   VALUES                    (@ID ,@CityID,@ArName,@EnName,@DeliveryValue,@DeliveryCost,@DeliveryTax,@DeliveryCompany,@CompanyPhone,@DriverID,@BranchID,@CalcDeliveryValue,@CalcDeliveryCost,@PrintCount,@LanguageID,@PrinterName,@IsActive,@RepType,@CompID)  "
        CmdObj.Parameters.AddWithValue("@ID", txt_No)
        CmdObj.Parameters.AddWithValue("@CityID", Cmd_City)
        CmdObj.Parameters.AddWithValue("@ArName", txt_ArName)
        CmdObj.Parameters.AddWithValue("@EnName", txt_EnName)
        ' DeliveryValue, DeliveryCost, the company fields and PrintCount are bound as strings
        ' through AddWithValue, so any conversion to the column types happens on the server at
        ' execution time.
        CmdObj.Parameters.AddWithValue("@DeliveryValue", txt_DeleviryVal)
        CmdObj.Parameters.AddWithValue("@DeliveryCost", txt_DeliveryCost)
        CmdObj.Parameters.AddWithValue("@DeliveryTax", Cmd_Tax)
        CmdObj.Parameters.AddWithValue("@DeliveryCompany", txt_DeliveryCompany)
        CmdObj.Parameters.AddWithValue("@CompanyPhone", txt_CompanyPhone)
        CmdObj.Parameters.AddWithValue("@DriverID", Cmd_Drivers)
        CmdObj.Parameters.AddWithValue("@BranchID", Cmd_Branches)
        CmdObj.Parameters.AddWithValue("@CalcDeliveryValue", CB_CalculateDeliveryValueinSalesReport)
        CmdObj.Parameters.AddWithValue("@CalcDeliveryCost", CB_CalculateDeliveryCostInSalesReport)
        CmdObj.Parameters.AddWithValue("@PrintCount", txt_CopyCount)
        CmdObj.Parameters.AddWithValue("@LanguageID", Cmd_Languages)
        CmdObj.Parameters.AddWithValue("@PrinterName", Cmd_Printer)
        CmdObj.Parameters.AddWithValue("@IsActive", CB_IsActive)
        CmdObj.Parameters.AddWithValue("@RepType", Cmd_ReportType)
        CmdObj.Parameters.AddWithValue("@CompID", CompID)
        Dim ReturnValue As Integer
        ' The parameter starts from the default Integer 0 and is switched to a return-value
        ' direction on the next line, so its value is only meaningful after ExecuteNonQuery has
        ' run.
        CmdObj.Parameters.AddWithValue("ReturnValue", ReturnValue)
        CmdObj.Parameters.Item("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            ConObj.Open()
            CmdObj.ExecuteNonQuery()
            ReturnValue = CmdObj.Parameters.Item("ReturnValue").Value
        Catch ex As Exception
            ' Any exception, from Open or from the statement, ends up here, so a caller sees -1
            ' rather than an error and must test for it.
            ReturnValue = -1
        Finally
            ' The state check lets the Finally block run cleanly when Open itself threw and the
            ' connection never opened.
            If ConObj.State = ConnectionState.Open Then
                ConObj.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Overwrites every editable column of an existing region and returns the ReturnValue
    ''' parameter, letting exceptions propagate to the caller. It takes the same argument list as
    ''' Region_Insert, so both methods can be called from the same set of form values.
    ''' </summary>
    Public Shared Function Region_Update(ByVal txt_No As Integer, ByVal Cmd_City As Integer,
                              ByVal txt_ArName As String, ByVal txt_EnName As String,
                              ByVal txt_DeleviryVal As String, ByVal txt_DeliveryCost As String,
                              ByVal txt_DeliveryCompany As String, ByVal txt_CompanyPhone As String,
                              ByVal txt_CopyCount As String, ByVal CB_CalculateDeliveryValueinSalesReport As Boolean, ByVal CB_CalculateDeliveryCostInSalesReport As Boolean,
                              ByVal CB_IsActive As Boolean, ByVal Cmd_Drivers As Integer, ByVal Cmd_Branches As Integer, ByVal Cmd_Languages As Integer,
                               ByVal Cmd_Printer As String, ByVal Cmd_ReportType As Integer, ByVal Cmd_Tax As Integer, CompID As Integer)

        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        CmdObj.Connection = ConObj
        ' BranchID appears both in SET and in WHERE with the same parameter, so a row is matched
        ' only in its current branch and its branch never changes. For example, ID 5 stored under
        ' branch 2 is not touched by a call that passes branch 3. CompID and ID are not in SET, so
        ' they never change either.
        CmdObj.CommandText = " UPDATE    Tbl_Region  " &
                                "SET  CityID= @CityID," &
                                     "ArName=@ArName," &
                                     "EnName=@EnName," &
                                     "DeliveryValue=@DeliveryValue," &
                                     "DeliveryCost=@DeliveryCost," &
                                     "DeliveryTax=@DeliveryTax," &
                                     "DeliveryCompany=@DeliveryCompany," &
                                     "CompanyPhone=@CompanyPhone," &
                                     "DriverID=@DriverID," &
                                     "BranchID=@BranchID," &
                                   "CalcDeliveryValue=@CalcDeliveryValue," &
                                       "CalcDeliveryCost=@CalcDeliveryCost," &
                                       "PrintCount=@PrintCount," &
                                       "LanguageID=@LanguageID," &
                                       "PrinterName=@PrinterName," &
                                       "IsActive=@IsActive," &
                                       "RepType=@RepType  " &
                                 "WHERE     (ID = @ID) and CompID = @CompID and BranchID = @BranchID  "
        CmdObj.Parameters.AddWithValue("@ID", txt_No)
        CmdObj.Parameters.AddWithValue("@CityID", Cmd_City)
        CmdObj.Parameters.AddWithValue("@ArName", txt_ArName)
        CmdObj.Parameters.AddWithValue("@EnName", txt_EnName)
        CmdObj.Parameters.AddWithValue("@DeliveryValue", txt_DeleviryVal)
        CmdObj.Parameters.AddWithValue("@DeliveryCost", txt_DeliveryCost)
        CmdObj.Parameters.AddWithValue("@DeliveryTax", Cmd_Tax)
        CmdObj.Parameters.AddWithValue("@DeliveryCompany", txt_DeliveryCompany)
        CmdObj.Parameters.AddWithValue("@CompanyPhone", txt_CompanyPhone)
        CmdObj.Parameters.AddWithValue("@DriverID", Cmd_Drivers)
        CmdObj.Parameters.AddWithValue("@BranchID", Cmd_Branches)
        CmdObj.Parameters.AddWithValue("@CalcDeliveryValue", CB_CalculateDeliveryValueinSalesReport)
        CmdObj.Parameters.AddWithValue("@CalcDeliveryCost", CB_CalculateDeliveryCostInSalesReport)
        CmdObj.Parameters.AddWithValue("@PrintCount", txt_CopyCount)
        CmdObj.Parameters.AddWithValue("@LanguageID", Cmd_Languages)
        CmdObj.Parameters.AddWithValue("@PrinterName", Cmd_Printer)
        CmdObj.Parameters.AddWithValue("@IsActive", CB_IsActive)
        CmdObj.Parameters.AddWithValue("@RepType", Cmd_ReportType)
        CmdObj.Parameters.AddWithValue("@CompID", CompID)
        Dim ReturnValue As Integer
        CmdObj.Parameters.AddWithValue("ReturnValue", ReturnValue)
        CmdObj.Parameters.Item("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            ConObj.Open()
            CmdObj.ExecuteNonQuery()
            ReturnValue = CmdObj.Parameters.Item("ReturnValue").Value
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack, and the Finally
            ' block still closes the connection.
            Throw
        Finally
            If ConObj.State = ConnectionState.Open Then
                ConObj.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Deletes the region matching ID, company and branch. It returns nothing useful, and a call
    ''' that matches no row completes without any signal. Customers or ZIP codes pointing at the
    ''' region are not touched by this statement.
    ''' </summary>
    Public Shared Function Region_Delete(ByVal ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        CmdObj.Connection = ConObj

        CmdObj.CommandText = "  DELETE FROM Tbl_Region WHERE (ID = @ID) and CompID = @CompID and BranchID = @BranchID "

        CmdObj.Parameters.AddWithValue("@ID", ID)
        CmdObj.Parameters.AddWithValue("@CompID", CompID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            ConObj.Open()
            CmdObj.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            If ConObj.State = ConnectionState.Open Then
                ConObj.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns every region of the given city within the company, not a single region by its own
    ''' ID. The SQL text filters on CityID and CompID only.
    ''' </summary>
    Public Shared Function GetRegion_ByID(ByVal CityID As Integer, ByVal CompID As Integer, BranchID As Integer)
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "SELECT  * FROM dbo.Tbl_Region where CityID = @CityID   and CompID = @CompID "

        CmdObj.Parameters.AddWithValue("@CompID", CompID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        CmdObj.Parameters.AddWithValue("@CityID", CityID)
        SDA.SelectCommand = CmdObj
        ' Fill opens the closed connection itself and closes it again afterwards, which is why the
        ' read methods have no Open/Close or Try/Finally.
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Lists the alerts whose date and time window contains the current server time and whose
    ''' isActive column is 'False'. Rows are numbered S in ID order, and any exception is swallowed.
    ''' </summary>
    Public Shared Function SelectAllertToMain(Languge)
        ' If anything throws, the Catch is empty and execution falls off the end of the function,
        ' so the caller receives Nothing instead of a DataTable.
        Try
            Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
            Dim CmdObj As New SqlCommand
            Dim Result As Boolean = False
            Dim DT As New DataTable
            Dim SDA As New SqlDataAdapter
            CmdObj.Connection = ConObj
            ' Languge 0 picks DiscriptionsAr, and any other value picks DiscriptionsEn, so the
            ' returned Name column is single-language.
            CmdObj.CommandText = "SELECT row_number()  over(order by ID)as S ," &
            "CASE WHEN @Language = 0  THEN DiscriptionsAr  ELSE DiscriptionsEn END AS Name , " &
            "CAST (StartDate AS DATE) AS StartDate, " &
            " CAST (EndDate AS DATE) AS EndDate ," &
         "CONVERT(varchar(50) , CAST(StartTime as time(0)),100) AS StartTime ," &
        "CONVERT(varchar(50) , CAST(EndTime as time(0)),100) AS EndTime   " &
            "FROM  Tbl_Allert WHERE isActive = 'False' And (  cast(getdate() as date) >= cast(StartDate as date) " &
            " and cast (GETDATE() as DATE )<=  cast(EndDate  as date ) ) " &
            " AND (  cast(getdate() as time ) > = cast(StartTime as time) and  cast(getdate() as time ) < = cast(EndTime as time) ) "

            CmdObj.Parameters.AddWithValue("@Language", Languge)
            SDA.SelectCommand = CmdObj
            SDA.Fill(DT)

            Return DT
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns every Tbl_Allert row without filtering, including both description columns and
    ''' IsActive, for listing or editing.
    ''' </summary>
    Public Shared Function selectAllert() As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        ' Style 8 renders the hh:mi:ss part of a datetime, so Start_Time is the time part of
        ' StartDate and End_Time the time part of EndDate. The full StartDate and EndDate columns
        ' are returned next to them.
        CmdObj.CommandText = "SELECT     ID,DiscriptionsAr, DiscriptionsEn, IsActive, " & _
                            " StartDate, CONVERT(nvarchar(15), StartDate, 8) AS Start_Time,   " & _
                                  "CONVERT(nvarchar(15), EndDate, 8) AS End_Time, EndDate   " & _
                                  "FROM Tbl_Allert "
        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Returns the highest region ID stored for the company, or 0 when the company has none. The
    ''' maximum covers every branch of that company.
    ''' </summary>
    Public Shared Function GetMaxRegiontNo(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim ID As Integer
        CmdObj.Connection = ConObj

        ' The result comes back through the @ID output parameter, so the value returned by
        ' ExecuteScalar is ignored.
        CmdObj.CommandText = "Select @ID = Max(ID) From dbo.Tbl_Region where CompID=@CompID "
        CmdObj.Parameters.AddWithValue("@ID", ID)
        CmdObj.Parameters.AddWithValue("@CompID", CompID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        CmdObj.Parameters("@ID").Direction = ParameterDirection.Output

        Try
            ConObj.Open()
            CmdObj.ExecuteScalar()
            ' When no row matches, Max(ID) is NULL and the parameter holds DBNull. Assigning that
            ' to an Integer raises InvalidCastException, which the empty Catch below absorbs,
            ' leaving the function's default return value of 0.
            ID = CmdObj.Parameters("@ID").Value
            GetMaxRegiontNo = ID
        Catch ex As InvalidCastException
        Catch ex As Exception
            Throw
        Finally
            If ConObj.State = ConnectionState.Open Then ConObj.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns all regions of the company across every branch, because the SQL filters on CompID
    ''' only.
    ''' </summary>
    Public Shared Function selectAllRegion(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = " SELECT   * from    Tbl_Region where CompID = @CompID "
        CmdObj.Parameters.AddWithValue("@CompID", CompID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Returns the region with the given ID inside the company as a DataTable. Callers should test
    ''' Rows.Count, since a missing ID yields an empty table, not an error.
    ''' </summary>
    Public Shared Function selectRegion_ByID(ByVal ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "SELECT * from Tbl_Region WHERE (ID = @ID) and CompID = @CompID  "
        CmdObj.Parameters.AddWithValue("@ID", ID)
        CmdObj.Parameters.AddWithValue("@CompID", CompID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Looks up a customer's region together with that region's tax row. CustID is untyped, so
    ''' AddWithValue infers the SQL type from whatever the caller passes.
    ''' </summary>
    Public Shared Function SelectDriverByRegion(ByVal CustID) As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        ' Both joins are inner joins, so a customer with no matching region, or a region whose
        ' DeliveryTax matches no Tax_ID, yields an empty table. SELECT * across three tables can
        ' return columns with the same name, such as ID, which the DataTable distinguishes by
        ' suffixing the later ones.
        CmdObj.CommandText = "select * from customers  inner join Tbl_Region ON Tbl_Region .ID = customers.RegionID inner join Tax ON Tbl_Region.DeliveryTax = Tax.Tax_ID WHERE customers.Cust_ID =@CustID"
        CmdObj.Parameters.AddWithValue("@CustID", CustID)

        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Returns every customer assigned to the region; an empty table means no customer references
    ''' it.
    ''' </summary>
    Public Shared Function GetCustInfoBy_Region(Region_ID As Integer) As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "select * from customers  WHERE customers.RegionID =@Region_ID"
        CmdObj.Parameters.AddWithValue("@Region_ID", Region_ID)

        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Returns the highest ID in Tbl_ZIPCode over the whole table, or 0 when the table is empty,
    ''' through the same DBNull-to-InvalidCastException path as GetMaxRegiontNo.
    ''' </summary>
    Public Shared Function GetMaxZIPNo(ByVal BranchID) As Integer
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim ID As Integer
        CmdObj.Connection = ConObj

        CmdObj.CommandText = "Select @ID = Max(ID) From dbo.Tbl_ZIPCode "
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        CmdObj.Parameters.AddWithValue("@ID", ID)
        CmdObj.Parameters("@ID").Direction = ParameterDirection.Output

        Try
            ConObj.Open()
            CmdObj.ExecuteScalar()
            ID = CmdObj.Parameters("@ID").Value
            GetMaxZIPNo = ID
        Catch ex As InvalidCastException
        Catch ex As Exception
            Throw
        Finally
            If ConObj.State = ConnectionState.Open Then ConObj.Close()
        End Try
    End Function
    ''' <summary>
    ''' Inserts one ZIP code row with a caller-chosen ID. The Cmd_City argument is stored as
    ''' Region_ID, so callers pass a region ID here. Exceptions propagate to the caller.
    ''' </summary>
    Public Shared Function ZIPCODE_Insert(ByVal txt_No As Integer, ByVal Cmd_City As Integer, ByVal txt_ZIPCODE As String, BranchID As Integer) As Integer
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        CmdObj.Connection = ConObj
        CmdObj.CommandText = " INSERT  INTO    Tbl_ZIPCode (ID ,Region_ID,ZIPCODE,BranchID)   VALUES                      (@ID ,@Region_ID,@ZIPCODE,@BranchID)  "
        CmdObj.Parameters.AddWithValue("@ID", txt_No)
        CmdObj.Parameters.AddWithValue("@Region_ID", Cmd_City)
        CmdObj.Parameters.AddWithValue("@ZIPCODE", txt_ZIPCODE)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        Dim ReturnValue As Integer
        CmdObj.Parameters.AddWithValue("ReturnValue", ReturnValue)
        CmdObj.Parameters.Item("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            ConObj.Open()
            CmdObj.ExecuteNonQuery()
            ReturnValue = CmdObj.Parameters.Item("ReturnValue").Value
        Catch ex As Exception
            Throw
        Finally
            If ConObj.State = ConnectionState.Open Then
                ConObj.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Returns all ZIP codes linked to a region ID, matching Region_ID only.
    ''' </summary>
    Public Shared Function GetZIP_ByRegionID(ID As Integer, BranchID As Integer) As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "select * from Tbl_ZIPCode  WHERE Region_ID =@ID  "
        CmdObj.Parameters.AddWithValue("@ID", ID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Changes the region and ZIP text of the ZIP row with the given ID. The declared Boolean
    ''' return converts the integer ReturnValue, so 0 becomes False and any other value becomes
    ''' True.
    ''' </summary>
    Public Shared Function ZIPCODE_Update(ByVal txt_No As Integer, ByVal Cmd_City As Integer, ByVal txt_ZIPCODE As String, BranchID As Integer) As Boolean
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        CmdObj.Connection = ConObj
        ' ID is set to the same value it is matched on, so the key never changes. The WHERE clause
        ' uses ID alone, so the row is updated whatever branch it belongs to.
        CmdObj.CommandText = " UPDATE    Tbl_ZIPCode  " & _
                            "SET  ID= @ID," & _
                                 "Region_ID=@Region_ID," & _
                                 "ZIPCODE=@ZIPCODE " & _
                                     " WHERE     (ID = @ID) "
        CmdObj.Parameters.AddWithValue("@ID", txt_No)
        CmdObj.Parameters.AddWithValue("@Region_ID", Cmd_City)
        CmdObj.Parameters.AddWithValue("@ZIPCODE", txt_ZIPCODE)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        Dim ReturnValue As Integer
        CmdObj.Parameters.AddWithValue("ReturnValue", ReturnValue)
        CmdObj.Parameters.Item("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            ConObj.Open()
            CmdObj.ExecuteNonQuery()
            ReturnValue = CmdObj.Parameters.Item("ReturnValue").Value
        Catch ex As Exception
            Throw
        Finally
            If ConObj.State = ConnectionState.Open Then
                ConObj.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Deletes the ZIP row by ID alone; a missing ID completes silently and nothing is returned.
    ''' Customers whose ZIP_ID points at it are left as they are.
    ''' </summary>
    Public Shared Function ZIP_Delete(ByVal ID As Integer, BranchID As Integer)
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "  DELETE FROM Tbl_ZIPCode WHERE (ID = @ID)  "
        CmdObj.Parameters.AddWithValue("@ID", ID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            ConObj.Open()
            CmdObj.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If ConObj.State = ConnectionState.Open Then
                ConObj.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the ZIP row with the given ID as a DataTable, which is empty when the ID does not
    ''' exist.
    ''' </summary>
    Public Shared Function GetZIP_ID(ByVal ID As Integer, BranchID As Integer) As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "select * from Tbl_ZIPCode  WHERE ID =@ID  "
        CmdObj.Parameters.AddWithValue("@ID", ID)
        CmdObj.Parameters.AddWithValue("@BranchID", BranchID)
        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Matches a ZIP text and a region exactly. An empty result means that pair is not yet stored,
    ''' and more than one row means it is stored more than once.
    ''' </summary>
    Public Shared Function GetZIPBy_Region_ZIPCode(ByVal ZIPCODE As String, Region_ID As Integer) As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "select * from Tbl_ZIPCode where ZIPCODE= @ZIPCODE and Region_ID=@Region_ID"
        CmdObj.Parameters.AddWithValue("@ZIPCODE", ZIPCODE)
        CmdObj.Parameters.AddWithValue("@Region_ID", Region_ID)
        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
    ''' <summary>
    ''' Returns every customer whose ZIP_ID equals the given ZIP row ID; an empty table means no
    ''' customer uses it.
    ''' </summary>
    Public Shared Function GetCust_ZIPID(ByVal ID As Integer) As DataTable
        Dim ConObj As New SqlConnection(SharedModule.ConStr(False))
        Dim CmdObj As New SqlCommand
        Dim Result As Boolean = False
        Dim DT As New DataTable
        Dim SDA As New SqlDataAdapter
        CmdObj.Connection = ConObj
        CmdObj.CommandText = "select * from Customers where ZIP_ID= @ID"
        CmdObj.Parameters.AddWithValue("@ID", ID)
        SDA.SelectCommand = CmdObj
        SDA.Fill(DT)

        Return DT
    End Function
End Class
