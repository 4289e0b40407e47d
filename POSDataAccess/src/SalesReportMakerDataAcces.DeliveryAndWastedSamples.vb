' Builds and runs parameterised SQL Server queries for sales reports: delivery counts and totals,
' a per-point delivery cost setting, and wasted-and-sample documents at both document and line
' level. Each Function creates its own connection from ConStr() and starts from a fixed SELECT.
' Each SELECT limits results to one company and one branch. For every optional filter not set to
' its "all" value (-1, "-1" or "Select All"), the function appends an AND clause and a matching
' parameter. Start and end moments are built from separate date and time arguments, and a bare ":"
' time means the start or end of the day. No state is kept between calls, and rows from the
' document-level list lead into dtGetSlaveWastedAndSampleInformation through Master_No and
' MasterWS_Type.
Imports System.Data.SqlClient
Imports POSBuissnes
Imports POSDataAccess.SharedModule


Partial Public Class SalesReportMakerDataAcces
    ''' <summary>
    ''' Returns a one-row table with CountOfDelivary and SumDelivery. When CasherID is -1, the
    ''' figures come from DriverDispatch and sum NetTotal. Any other cashier switches to
    ''' MasterInvoice rows with Order_Type_No 2, summed by Paid_Value for that cashier. A
    ''' Point_Number of -1 leaves the point unfiltered.
    ''' </summary>
    Public Shared Function CountOfDeliveryOrder(StartDate As Object, EndDate As Object, CasherID As Object, Point_Number As Object, StartTime As Object, EndTime As Object, CompID As Object, BranchID As Object) As DataTable
        Dim sqlconn As New SqlClient.SqlConnection(ConStr())
        Dim sqlcomm As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        Dim masterDt As New DataTable
        sqlcomm.Connection = sqlconn
        Dim sqlstr As String
        ' Used only when no cashier is chosen. COUNT and SUM are wrapped in isnull, so an empty
        ' range still yields 0 and 0.
        sqlstr = "   SELECT isnull( COUNT(ID),0) AS CountOfDelivary , isnull(sum(NetTotal),0) as SumDelivery " &
                 " FROM DriverDispatch " &
                 " Where( D_Date  >= @StartTime And D_Date <= @EndTime )" _
                 & " and CompID=@CompID and BranchID=@BranchID "
        ' Replaces the DriverDispatch query entirely rather than extending it. As a result, the
        ' Cashier_No clause appended below always lands on this MasterInvoice query.
        If CasherID <> -1 Then sqlstr = " SELECT COUNT(Invoice_No) AS CountOfDelivary , isnull(sum(Paid_Value),0) as SumDelivery " & _
                                        " FROM MasterInvoice " & _
                                        " Where (Order_Type_No = 2) And  (Sell_Time >= @StartTime) And (Sell_Time <= @EndTime) " &
                                        " and Company_No=@CompID and Branch_No=@BranchID  "
        ' Both query shapes reference @CompID and @BranchID, so these two are bound
        ' unconditionally.
        sqlcomm.Parameters.AddWithValue("@CompID", CompID)
        sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)

        ' Without a cashier, StartDate and EndDate are converted as they are and StartTime/EndTime
        ' are ignored. A date value with no time part converts to midnight of that day.
        If CasherID = -1 Then
            sqlcomm.Parameters.AddWithValue("@StartTime", CDate(StartDate))
            sqlcomm.Parameters.AddWithValue("@EndTime", CDate(EndDate))
        End If

        If CasherID <> -1 Then
            ' The date and time are joined with a space and parsed by Convert.ToDateTime. A time
            ' that trims to ":" counts as unset, so the range starts at 00:00 of StartDate.
            If StartTime.ToString.Trim <> ":" Then
                sqlcomm.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " " & StartTime))
            Else
                sqlcomm.Parameters.AddWithValue("@StartTime", Convert.ToDateTime(StartDate & " 00:00"))
            End If
            If EndTime.ToString.Trim <> ":" Then
                ' Likewise, an unset end time stretches the range to 23:59:59 of EndDate, and the
                ' <= comparison keeps that second inclusive.
                sqlcomm.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " " & EndTime))
            Else
                sqlcomm.Parameters.AddWithValue("@EndTime", Convert.ToDateTime(EndDate & " 23:59:59"))
            End If
        End If

        ' This is appended after the query was chosen, so it always filters the MasterInvoice
        ' query by cashier.
        If CasherID <> -1 Then
            sqlstr &= " AND (Cashier_No = @Users_ID)"
            sqlcomm.Parameters.AddWithValue("@Users_ID", CasherID)

        End If
        ' The point filter is added to whichever of the two queries was chosen.
        If (Point_Number <> -1) Then
            sqlstr &= " AND (point_No = @point_No) "
            sqlcomm.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        ' Fill opens and closes the closed connection itself. The empty Catch discards any error,
        ' so a failed query returns masterDt with no columns or rows instead of throwing, and
        ' callers receive an empty table.
        Try
            sqlcomm.CommandTimeout = 360
            sqlcomm.CommandText = sqlstr
            SDA.SelectCommand = sqlcomm
            Call SDA.Fill(masterDt)
        Catch ex As Exception

        Finally
            Call sqlconn.Close()
            Call sqlcomm.Dispose()
            Call sqlconn.Dispose()
            Call SDA.Dispose()
        End Try

        Return masterDt
    End Function
    ''' <summary>
    ''' Reads the Status of settings row ID 37 for the given point, company and branch, and returns
    ''' it as a Double.
    ''' </summary>
    Public Shared Function GetTheCostOfDelivery(pointNo As Object, CompID As Object, BranchID As Object) As Double
        Dim sqlconn As New SqlClient.SqlConnection(ConStr())
        Dim sqlcomm As New SqlClient.SqlCommand
        sqlcomm.CommandText = "SELECT    Status" &
        " FROM SettingsProgram " &
        " WHERE  PointNumber = @PointNumber AND ID = 37 and CompID=@CompID and BranchID=@BranchID " &
        " ORDER BY ID "
        sqlcomm.Parameters.AddWithValue("@PointNumber", pointNo)
        sqlcomm.Parameters.AddWithValue("@CompID", CompID)
        sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)
        sqlcomm.Connection = sqlconn
        Dim rdr As SqlClient.SqlDataReader = Nothing
        ' Starts at 0, so a point with no matching row yields 0.
        Dim Status As Double = 0
        ' Opened before the Try, so a connection failure propagates without running the Finally
        ' block.
        sqlconn.Open()
        Try
            rdr = sqlcomm.ExecuteReader
            If rdr.HasRows Then
                While rdr.Read
                    ' The string is converted implicitly to Double, so an empty or non-numeric
                    ' Status throws InvalidCastException after the Finally closes the reader and
                    ' connection. If several rows match, the last one read is kept.
                    Status = rdr("Status").ToString
                End While
            End If
        Finally
            If rdr IsNot Nothing Then rdr.Close()
            sqlconn.Close()
        End Try
        Return Status
    End Function

    ''' <summary>
    ''' Returns one row per wasted-or-sample document (Master_No plus MasterWS_Type) in the time
    ''' range, with its type description, point name and cashier login. The tax, sub-category and
    ''' barcode filters test the line rows, so a document is listed when at least one of its lines
    ''' matches.
    ''' </summary>
    Public Shared Function dtAllMasterWastedAndSample(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, Point_Number As Object, MasterWS_Type As Object, CompID As Object, BranchID As Object) As DataTable
        Dim sqlconn As New SqlClient.SqlConnection(ConStr())
        Dim sqlcomm As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        sqlcomm.Connection = sqlconn
        Dim sqlstr As String

        ' Users and Points_Informations are matched within the same company and branch as the
        ' document. CONVERT style 8 renders Sell_Time as hh:mm:ss text.
        sqlstr = "  SELECT DISTINCT " &
                    " MasterWastedAndSample.Master_No,MasterWastedAndSample.MasterWS_Type, MasterWastedAndSample.Sell_Date, CONVERT(nvarchar(15), MasterWastedAndSample.Sell_Time, 8) AS Sell_Time, " &
                    " MasterWS_Type.Desc_English AS Type, Points_Informations.Point_AName AS [Point Name], Users.User_Login_Name AS Cashier " &
                    " FROM MasterWastedAndSample  " & vbCrLf &
                    "INNER JOIN  SlaveWastedAndSample ON MasterWastedAndSample.Master_No = SlaveWastedAndSample.Master_No AND MasterWastedAndSample.MasterWS_Type = SlaveWastedAndSample.MasterWS_Type " & vbCrLf &
                    "INNER JOIN  MasterWS_Type ON MasterWS_Type.MasterWS_ID = MasterWastedAndSample.MasterWS_Type " & vbCrLf &
                    "INNER JOIN  Users ON MasterWastedAndSample.Cashier_No = Users.Users_ID and MasterWastedAndSample.Company_No=Users.CompID and MasterWastedAndSample.Branch_No=Users.BranchID" & vbCrLf &
                    "INNER JOIN  Points_Informations ON Points_Informations.Point_ID = MasterWastedAndSample.point_No " & vbCrLf &
                    "and MasterWastedAndSample.Company_No=Points_Informations.CompID and MasterWastedAndSample.Branch_No=Points_Informations.BranchID " &
                    " WHERE (MasterWastedAndSample.Sell_Time >= @Start_Sell_Time) AND (MasterWastedAndSample.Sell_Time <= @End_Sell_Time) " & vbCrLf &
                    "and MasterWastedAndSample.Company_No = @CompID and MasterWastedAndSample.Branch_No = @BranchID  "

        sqlcomm.Parameters.AddWithValue("@CompID", CompID)
        sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)

        If StarTime.ToString.Trim <> ":" Then
            sqlcomm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            sqlcomm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            sqlcomm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            sqlcomm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' Tax_Per arrives as a whole percentage and is scaled to the stored fraction, so 15
        ' becomes 0.15. The literal "Select All" skips the filter.
        If Tax_Per <> "Select All" Then
            sqlstr &= " AND (SlaveWastedAndSample.Tax_Per = @Tax_Per) "
            sqlcomm.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If

        If Sub_Cat_ID <> -1 Then
            sqlstr &= " AND (SlaveWastedAndSample.Sub_Cat_ID = @Sub_Cat_ID) "
            sqlcomm.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If

        ' Both "-1" and Nothing skip the filter. And evaluates both sides, and Nothing compared
        ' with a string acts as an empty string, so the test does not throw on Nothing.
        If (Item_Barcode <> "-1") And (Item_Barcode IsNot Nothing) Then
            sqlstr &= " AND (SlaveWastedAndSample.Item_Barcode = @Item_Barcode) "
            sqlcomm.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Cashier_No <> -1 Then
            sqlstr &= " AND (MasterWastedAndSample.Cashier_No = @Cashier_No) "
            sqlcomm.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Point_Number <> -1 Then
            sqlstr &= " AND (MasterWastedAndSample.point_No = @point_No) "
            sqlcomm.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If MasterWS_Type <> -1 Then
            sqlstr &= " AND (MasterWastedAndSample.MasterWS_Type = @MasterWS_Type)"
            sqlcomm.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
        End If

        ' The grouping also lists line-level columns, which can split one document into several
        ' groups. SELECT DISTINCT over the document-level output columns collapses those back into
        ' one row per document.
        sqlcomm.CommandText = sqlstr & " GROUP BY MasterWastedAndSample.Master_No, SlaveWastedAndSample.Master_No, MasterWastedAndSample.Sell_Date, CONVERT(nvarchar(15), " &
                    " MasterWastedAndSample.Sell_Time, 8), MasterWS_Type.Desc_English, Points_Informations.Point_AName, Users.User_Login_Name,  " &
                    " SlaveWastedAndSample.Tax_Per, SlaveWastedAndSample.Service_Per, SlaveWastedAndSample.Item_Barcode, MasterWastedAndSample.Cashier_No,  " &
                    " MasterWastedAndSample.point_No, MasterWastedAndSample.MasterWS_Type, SlaveWastedAndSample.Sub_Cat_ID "

        sqlcomm.CommandTimeout = 360
        Dim dt As New DataTable
        ' Unlike CountOfDeliveryOrder, this rethrows errors to the caller.
        Try
            SDA.SelectCommand = sqlcomm
            Call SDA.Fill(dt)
            dtAllMasterWastedAndSample = dt
        Catch ex As Exception
            Throw
        Finally
            ' Disposing the DataTable does not clear its rows, so the table assigned to the
            ' function name is still returned filled. Fill already opened and closed the
            ' connection itself.
            Call sqlcomm.Dispose()
            Call sqlconn.Dispose()
            Call SDA.Dispose()
            Call dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Lists the lines of wasted or sample documents, ordered by descending IndexRow. A Master_No
    ''' or MasterWS_Type of -1 drops that filter, while the company and branch filter always
    ''' applies.
    ''' </summary>
    Public Shared Function dtGetSlaveWastedAndSampleInformation(Master_No As Object, MasterWS_Type As Object, CompID As Object, BranchID As Object) As DataTable
        Dim sqlconn As New SqlClient.SqlConnection(ConStr())
        Dim sqlcomm As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        sqlcomm.Connection = sqlconn
        Dim sqlstr As String
        ' TotalPrice treats tax and discount as fractions. For example, Qty 2, Sell_Price 10,
        ' Tax_Per 0.15 and Discount_Per 0.1 give 2 × 10 × 1.15 × 0.9 = 20.7.
        sqlstr = "SELECT Master_No, Qty, Discount_Per, Tax_Per, Ptoducts_Desc, Sell_Price, Qty * Sell_Price * (1+Tax_Per) * (1-Discount_Per) AS TotalPrice,  " & vbCrLf &
                 "Item_Cost FROM     SlaveWastedAndSample  "
        ' Tracks whether WHERE has already been written, so the next condition is joined with AND
        ' instead.
        Dim Where_Clause As Boolean = False
        If Master_No <> -1 Then
            sqlstr = sqlstr & " WHERE     (Master_No = @Master_No) "
            sqlcomm.Parameters.AddWithValue("@Master_No", Master_No)
            Where_Clause = True
        End If
        If MasterWS_Type <> -1 Then
            If Where_Clause = True Then
                sqlstr = sqlstr & " AND   (MasterWS_Type = @MasterWS_Type) "
                sqlcomm.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
            Else
                sqlstr = sqlstr & " WHERE    (MasterWS_Type = @MasterWS_Type) "
                sqlcomm.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
            End If
        End If
        ' Any earlier filter means a WHERE already exists. When both are -1, the company and
        ' branch condition opens the WHERE itself.
        If Master_No <> -1 Or MasterWS_Type <> -1 Then
            sqlstr = sqlstr & " AND CompID = @CompID And BranchID = @BranchID  "
        Else
            sqlstr = sqlstr & " WHERE CompID = @CompID And BranchID = @BranchID  "
        End If
        sqlcomm.Parameters.AddWithValue("@CompID", CompID)
        sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)

        sqlstr = sqlstr & " ORDER BY IndexRow DESC"
        sqlcomm.CommandText = sqlstr
        sqlcomm.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            SDA.SelectCommand = sqlcomm
            Call SDA.Fill(dt)
            dtGetSlaveWastedAndSampleInformation = dt
        Catch ex As Exception
            Throw
        Finally
            Call sqlcomm.Dispose()
            Call sqlconn.Dispose()
            Call SDA.Dispose()
            Call dt.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Takes the same time range and filters as dtAllMasterWastedAndSample but uses no DISTINCT or
    ''' grouping. It therefore returns one row per matching line. Each row carries its document
    ''' header, the item values and the company's report details such as name, address, tax number,
    ''' header, footer and logo.
    ''' </summary>
    Public Shared Function dtAllMasterWastedAndSampleInformationForReport(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, Point_Number As Object, MasterWS_Type As Object, CompID As Object, BranchID As Object) As DataTable
        Dim sqlconn As New SqlClient.SqlConnection(ConStr())
        Dim sqlcomm As New SqlClient.SqlCommand
        Dim SDA As New SqlClient.SqlDataAdapter
        sqlcomm.Connection = sqlconn
        Dim sqlstr As String

        ' Company_Informations is joined on Company_No only, and the branch is limited by the
        ' WHERE clause. The trailing vbCrLf starts each appended filter on a new line of the
        ' statement.
        sqlstr = " SELECT MasterWastedAndSample.Master_No, MasterWastedAndSample.MasterWS_Type, MasterWastedAndSample.Sell_Date, CONVERT(nvarchar(15), " &
                    "    MasterWastedAndSample.Sell_Time, 8) AS Sell_Time, MasterWS_Type.Desc_English AS Type, Points_Informations.Point_AName AS [Point Name],  " &
                    "  Users.User_Login_Name AS Cashier, Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, " &
                    " Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, " &
                    " Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, Company_Informations.Report_Header, " &
                    " Company_Informations.Report_Footer, Company_Informations.Service_Percent, SlaveWastedAndSample.Item_Barcode, SlaveWastedAndSample.Qty, " &
                    " SlaveWastedAndSample.Item_Cost, SlaveWastedAndSample.Discount_Per, SlaveWastedAndSample.Tax_Per, SlaveWastedAndSample.Ptoducts_Desc, " &
                    " SlaveWastedAndSample.Service_Per, SlaveWastedAndSample.Sell_Price, Company_Informations.Comp_Website , Company_Informations.Comp_Logo " &
                    " FROM         MasterWastedAndSample " & vbCrLf &
                    "INNER JOIN  SlaveWastedAndSample ON MasterWastedAndSample.Master_No = SlaveWastedAndSample.Master_No AND  " & vbCrLf &
                    "MasterWastedAndSample.MasterWS_Type = SlaveWastedAndSample.MasterWS_Type " & vbCrLf &
                    "INNER JOIN  MasterWS_Type ON MasterWS_Type.MasterWS_ID = MasterWastedAndSample.MasterWS_Type  " & vbCrLf &
                    "INNER JOIN  Users ON MasterWastedAndSample.Cashier_No = Users.Users_ID and MasterWastedAndSample.Company_No=Users.CompID and MasterWastedAndSample.Branch_No=Users.BranchID " & vbCrLf &
                    "INNER JOIN Points_Informations ON Points_Informations.Point_ID = MasterWastedAndSample.point_No  " & vbCrLf &
                    "and MasterWastedAndSample.Company_No=Points_Informations.CompID and MasterWastedAndSample.Branch_No=Points_Informations.BranchID " & vbCrLf &
                    "INNER JOIN  Company_Informations ON MasterWastedAndSample.Company_No = Company_Informations.Comp_ID " & vbCrLf &
                    " WHERE(MasterWastedAndSample.Sell_Time >= @Start_Sell_Time) And (MasterWastedAndSample.Sell_Time <= @End_Sell_Time) " & vbCrLf &
                    "and MasterWastedAndSample.Company_No= @CompID and MasterWastedAndSample.Branch_No = @BranchID  " & vbCrLf

        sqlcomm.Parameters.AddWithValue("@CompID", CompID)
        sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)

        If StarTime.ToString.Trim <> ":" Then
            sqlcomm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            sqlcomm.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If

        If EndTime.ToString.Trim <> ":" Then
            sqlcomm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            sqlcomm.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' Uses the same scaling from whole percent to fraction as the document list, so 5 becomes
        ' 0.05.
        If Tax_Per <> "Select All" Then
            sqlstr &= " AND (SlaveWastedAndSample.Tax_Per = @Tax_Per) "
            sqlcomm.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If

        If Sub_Cat_ID <> -1 Then
            sqlstr &= " AND (SlaveWastedAndSample.Sub_Cat_ID = @Sub_Cat_ID) "
            sqlcomm.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If

        If (Item_Barcode <> "-1") And (Item_Barcode IsNot Nothing) Then
            sqlstr &= " AND (SlaveWastedAndSample.Item_Barcode = @Item_Barcode) "
            sqlcomm.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        If Cashier_No <> -1 Then
            sqlstr &= " AND (MasterWastedAndSample.Cashier_No = @Cashier_No) "
            sqlcomm.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Point_Number <> -1 Then
            sqlstr &= " AND (MasterWastedAndSample.point_No = @point_No) "
            sqlcomm.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If MasterWS_Type <> -1 Then
            sqlstr &= " AND (MasterWastedAndSample.MasterWS_Type = @MasterWS_Type)"
            sqlcomm.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
        End If

        ' No ORDER BY is added, so rows come back in whatever order the server returns them.
        sqlcomm.CommandText = sqlstr
        sqlcomm.CommandTimeout = 360
        Dim dt As New DataTable
        Try
            SDA.SelectCommand = sqlcomm
            Call SDA.Fill(dt)
            dtAllMasterWastedAndSampleInformationForReport = dt
        Catch ex As Exception
            Throw
        Finally
            ' As in the document list, the disposed DataTable still holds its rows when it is
            ' returned.
            Call sqlcomm.Dispose()
            Call sqlconn.Dispose()
            Call SDA.Dispose()
            Call dt.Dispose()
        End Try
    End Function

End Class
