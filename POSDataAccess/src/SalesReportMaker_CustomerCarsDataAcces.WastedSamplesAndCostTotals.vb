' Builds and runs parameterized SQL Server queries over the MasterWastedAndSample and
' SlaveWastedAndSample tables, and sums cost and price over MasterInvoice and SlaveInv lines. Each
' result comes back as a DataTable filled by a SqlDataAdapter. The date-range methods share one
' pattern. They start from a base SELECT bounded by Sell_Time, then add one AND clause and its
' parameter for each filter argument that is not its "all" marker: -1, or "Select All" for tax.
' Master and line rows are linked by both Master_No and MasterWS_Type, so any lookup of one
' master's lines needs the same pair. No state is kept between calls, and each call builds its own
' connection, command and adapter.
Imports System.Data.SqlClient
Partial Public Class SalesReportMaker_CustomerCarsDataAcces
    ''' <summary>
    ''' Returns header-level rows (number, type, date, time, point name, cashier) for masters that
    ''' have at least one line passing the line filters. The header filters are cashier, point and
    ''' type. All arguments are untyped Objects compared late-bound, so -1 must be passed to skip a
    ''' numeric filter.
    ''' </summary>
    Public Shared Function dtAllMasterWastedAndSample(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per, ByVal Point_Number, ByVal MasterWS_Type) As DataTable
        Dim ConnectionString As String = SharedModule.ConStr
        Dim MainConnection As New SqlConnection(ConnectionString)
        Dim MainCommand As New SqlCommand
        Dim SqlString As String
        Dim Main_DA As New SqlDataAdapter
        MainCommand.Connection = MainConnection
        ' Joining each master to its lines repeats the master once per line, and DISTINCT over the
        ' selected columns folds those back to one row per distinct combination. Master_No and
        ' MasterWS_Type together link master to lines here, so the line filters match only lines
        ' of the same master and type.
        SqlString = "  SELECT DISTINCT  MasterWastedAndSample.Master_No,MasterWastedAndSample.MasterWS_Type, MasterWastedAndSample.Sell_Date, " _
                    & "CONVERT(nvarchar(15), MasterWastedAndSample.Sell_Time, 8) AS Sell_Time,  MasterWS_Type.Desc_English AS Type, " _
                    & "Points_Informations.Point_AName AS [Point Name], Users.User_Login_Name AS Cashier  FROM         MasterWastedAndSample " _
                    & "INNER JOIN  SlaveWastedAndSample ON MasterWastedAndSample.Master_No = SlaveWastedAndSample.Master_No AND MasterWastedAndSample.MasterWS_Type = SlaveWastedAndSample.MasterWS_Type INNER JOIN  " _
                    & "MasterWS_Type ON MasterWS_Type.MasterWS_ID = MasterWastedAndSample.MasterWS_Type INNER JOIN  Users ON " _
                    & "MasterWastedAndSample.Cashier_No = Users.Users_ID INNER JOIN  Points_Informations ON " _
                    & "Points_Informations.Point_ID = MasterWastedAndSample.point_No  WHERE     (MasterWastedAndSample.Sell_Time >= @Start_Sell_Time) AND " _
                    & "(MasterWastedAndSample.Sell_Time <= @End_Sell_Time) "

        ' A time text that trims to a lone ":" counts as no time given. The range then widens to
        ' the whole first and last day: StartDate 00:00 through EndDate 23:59:59. Otherwise the
        ' date and time strings are joined with a space and parsed by Convert.ToDateTime, so they
        ' must form a parseable date-time together.
        If Not (StarTime.ToString.Trim = ":") Then
            MainCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))

        Else
            MainCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))

        End If
        If Not (EndTime.ToString.Trim = ":") Then
            MainCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            MainCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))

        End If
        ' The tax filter takes a whole percentage and scales it by 0.01 before comparing, so an
        ' argument of 15 matches a stored Tax_Per of 0.15.
        If Tax_Per <> "Select All" Then
            SqlString += " AND (SlaveWastedAndSample.Tax_Per = @Tax_Per) "
            MainCommand.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If
        ' Every filter below is appended with AND after the base WHERE, so the base WHERE clause
        ' must stay in the string first. The GROUP BY is only added once all filters are in place.
        If Sub_Cat_ID <> -1 Then
            SqlString += " AND (SlaveWastedAndSample.Sub_Cat_ID = @Sub_Cat_ID) "
            MainCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If
        ' An Item_Barcode of Nothing also skips the barcode filter, just like -1.
        If Item_Barcode <> -1 And Not (Item_Barcode Is Nothing) Then
            SqlString += " AND (SlaveWastedAndSample.Item_Barcode = @Item_Barcode) "
            MainCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If
        If Cashier_No <> -1 Then
            SqlString += " AND (MasterWastedAndSample.Cashier_No = @Cashier_No) "
            MainCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Point_Number <> -1 Then
            SqlString += " AND (MasterWastedAndSample.point_No = @point_No) "
            MainCommand.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        If MasterWS_Type <> -1 Then
            SqlString += " AND (MasterWastedAndSample.MasterWS_Type = @MasterWS_Type)"
            MainCommand.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
        End If


        ' The GROUP BY lists every selected expression, including the same CONVERT text used for
        ' Sell_Time, as SQL Server requires. It also lists line columns such as Tax_Per and
        ' Item_Barcode, which are not selected. Grouping therefore yields one row per master and
        ' line-attribute mix, and the DISTINCT in the SELECT collapses these back to header rows.
        MainCommand.CommandText = SqlString & " GROUP BY MasterWastedAndSample.Master_No, SlaveWastedAndSample.Master_No, MasterWastedAndSample.Sell_Date, " _
                                  & "CONVERT(nvarchar(15),  MasterWastedAndSample.Sell_Time, 8), MasterWS_Type.Desc_English, Points_Informations.Point_AName, Users.User_Login_Name,  " _
                                  & " SlaveWastedAndSample.Tax_Per, SlaveWastedAndSample.Service_Per, SlaveWastedAndSample.Item_Barcode, MasterWastedAndSample.Cashier_No,  " _
                                  & " MasterWastedAndSample.point_No, MasterWastedAndSample.MasterWS_Type, SlaveWastedAndSample.Sub_Cat_ID "
        ' CommandTimeout is in seconds, so the query may run up to six minutes before ADO.NET
        ' gives up.
        MainCommand.CommandTimeout = 360
        Dim MainSalesOut_DT As New DataTable
        Try
            Main_DA.SelectCommand = MainCommand
            ' Fill opens the closed connection itself and closes it again when done, so no
            ' explicit Open is needed.
            Main_DA.Fill(MainSalesOut_DT)
            Return MainSalesOut_DT
        Catch ex As Exception

        Finally
            MainCommand.Dispose()
            MainConnection.Dispose()
            Main_DA.Dispose()
            MainSalesOut_DT.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Returns the lines of wasted or sample entries, each with a computed TotalPrice. Passing -1
    ''' for Master_No or MasterWS_Type drops that condition. With both at -1, every line in the
    ''' table is returned.
    ''' </summary>
    Public Shared Function dtGetSlaveWastedAndSampleInformation(ByVal Master_No, ByVal MasterWS_Type) As DataTable
        Dim ConnectionString As String = SharedModule.ConStr
        Dim MainConnection As New SqlConnection(ConnectionString)
        Dim MainCommand As New SqlCommand
        Dim SqlString As String
        Dim Main_DA As New SqlDataAdapter
        MainCommand.Connection = MainConnection
        ' TotalPrice applies tax, then discount, to the extended price. For example, Qty 2,
        ' Sell_Price 10, Tax_Per 0.15 and Discount_Per 0.1 give 2 * 10 * 1.15 * 0.9 = 20.7. Both
        ' rates must be stored as fractions for this to hold.
        SqlString = "SELECT     Master_No, Qty, Discount_Per, Tax_Per, Ptoducts_Desc, Sell_Price, Qty * Sell_Price * (1+Tax_Per) * (1-Discount_Per) AS TotalPrice,  " _
                    & " Item_Cost FROM     SlaveWastedAndSample  "
        ' FlagSearch records whether a WHERE has already been written. The type condition then
        ' joins with AND instead of starting a second WHERE, which would be invalid SQL.
        Dim FlagSearch As Boolean = False
        If Master_No <> -1 Then
            SqlString += " WHERE     (Master_No = @Master_No) "
            MainCommand.Parameters.AddWithValue("@Master_No", Master_No)
            FlagSearch = True
        End If
        If MasterWS_Type <> -1 Then
            If FlagSearch Then
                SqlString += " AND   (MasterWS_Type = @MasterWS_Type) "
                MainCommand.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
            Else
                SqlString += " WHERE    (MasterWS_Type = @MasterWS_Type) "
                MainCommand.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
            End If

        End If
        ' ORDER BY must come after all WHERE conditions. Rows are listed from the highest IndexRow
        ' down.
        SqlString += " ORDER BY IndexRow DESC"
        MainCommand.CommandText = SqlString
        MainCommand.CommandTimeout = 360
        Dim MainSalesOut_DT As New DataTable
        Try
            Main_DA.SelectCommand = MainCommand
            Main_DA.Fill(MainSalesOut_DT)
            Return MainSalesOut_DT
        Catch ex As Exception
            Throw

        Finally
            MainCommand.Dispose()
            MainConnection.Dispose()
            Main_DA.Dispose()
            MainSalesOut_DT.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Takes the same filters as dtAllMasterWastedAndSample but returns one row per line, not per
    ''' master. Each row carries the line's values together with its master header and the company
    ''' details, presumably so the report needs no further lookups.
    ''' </summary>
    Public Shared Function dtAllMasterWastedAndSampleInformationForReport(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per, ByVal Point_Number, ByVal MasterWS_Type) As DataTable
        Dim ConnectionString As String = SharedModule.ConStr
        Dim MainConnection As New SqlConnection(ConnectionString)
        Dim MainCommand As New SqlCommand
        Dim SqlString As String
        Dim Main_DA As New SqlDataAdapter
        MainCommand.Connection = MainConnection
        ' The extra INNER JOIN on Company_Informations through Company_No drops any master whose
        ' Company_No has no matching Comp_ID. The company columns, including the logo, repeat on
        ' every line row of the same master.
        SqlString = " SELECT     MasterWastedAndSample.Master_No, MasterWastedAndSample.MasterWS_Type, MasterWastedAndSample.Sell_Date, CONVERT(nvarchar(15),  " _
                    & "   MasterWastedAndSample.Sell_Time, 8) AS Sell_Time, MasterWS_Type.Desc_English AS Type, Points_Informations.Point_AName AS [Point Name], " _
                    & "   Users.User_Login_Name AS Cashier, Company_Informations.Comp_AName, Company_Informations.Comp_EName, Company_Informations.Comp_ShortName, " _
                    & " Company_Informations.Comp_Address, Company_Informations.Comp_Phone, Company_Informations.Comp_Fax, Company_Informations.Comp_Email, " _
                    & " Company_Informations.Tax_Number, Company_Informations.Tax_Date, Company_Informations.Start_WorkDate, Company_Informations.Report_Header, " _
                    & " Company_Informations.Report_Footer, Company_Informations.Service_Percent, SlaveWastedAndSample.Item_Barcode, SlaveWastedAndSample.Qty, " _
                    & " SlaveWastedAndSample.Item_Cost, SlaveWastedAndSample.Discount_Per, SlaveWastedAndSample.Tax_Per, SlaveWastedAndSample.Ptoducts_Desc, " _
                    & " SlaveWastedAndSample.Service_Per, SlaveWastedAndSample.Sell_Price, Company_Informations.Comp_Website , Company_Informations.Comp_Logo " _
                    & " FROM         MasterWastedAndSample INNER JOIN " _
                    & " SlaveWastedAndSample ON MasterWastedAndSample.Master_No = SlaveWastedAndSample.Master_No AND " _
                    & " MasterWastedAndSample.MasterWS_Type = SlaveWastedAndSample.MasterWS_Type INNER JOIN " _
                    & " MasterWS_Type ON MasterWS_Type.MasterWS_ID = MasterWastedAndSample.MasterWS_Type INNER JOIN " _
                    & " Users ON MasterWastedAndSample.Cashier_No = Users.Users_ID INNER JOIN " _
                    & " Points_Informations ON Points_Informations.Point_ID = MasterWastedAndSample.point_No INNER JOIN " _
                    & " Company_Informations ON MasterWastedAndSample.Company_No = Company_Informations.Comp_ID " _
                    & " WHERE     (MasterWastedAndSample.Sell_Time >= @Start_Sell_Time) AND (MasterWastedAndSample.Sell_Time <= @End_Sell_Time) "

        If Not (StarTime.ToString.Trim = ":") Then
            MainCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))

        Else
            MainCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))

        End If
        If Not (EndTime.ToString.Trim = ":") Then
            MainCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            MainCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))

        End If
        If Tax_Per <> "Select All" Then
            SqlString += " AND (SlaveWastedAndSample.Tax_Per = @Tax_Per) "
            MainCommand.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If
        If Sub_Cat_ID <> -1 Then
            SqlString += " AND (SlaveWastedAndSample.Sub_Cat_ID = @Sub_Cat_ID) "
            MainCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If
        If Item_Barcode <> -1 And Not (Item_Barcode Is Nothing) Then
            SqlString += " AND (SlaveWastedAndSample.Item_Barcode = @Item_Barcode) "
            MainCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If
        If Cashier_No <> -1 Then
            SqlString += " AND (MasterWastedAndSample.Cashier_No = @Cashier_No) "
            MainCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        If Point_Number <> -1 Then
            SqlString += " AND (MasterWastedAndSample.point_No = @point_No) "
            MainCommand.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        If MasterWS_Type <> -1 Then
            SqlString += " AND (MasterWastedAndSample.MasterWS_Type = @MasterWS_Type)"
            MainCommand.Parameters.AddWithValue("@MasterWS_Type", MasterWS_Type)
        End If
        ' Nothing is grouped or made distinct here, so a master with five matching lines yields
        ' five rows.
        MainCommand.CommandText = SqlString
        MainCommand.CommandTimeout = 360
        Dim MainSalesOut_DT As New DataTable
        Try
            Main_DA.SelectCommand = MainCommand
            Main_DA.Fill(MainSalesOut_DT)
            Return MainSalesOut_DT
        Catch ex As Exception
            Throw

        Finally
            MainCommand.Dispose()
            MainConnection.Dispose()
            Main_DA.Dispose()
            MainSalesOut_DT.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the total cost and total selling price of sales invoice lines that pass the filters.
    ''' The time range and tax handling work as in the methods above. Discount bounds, payment type,
    ''' customer and order type are added on top.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalPayment(ByVal StartDate, ByVal EndDate, ByVal StarTime, ByVal EndTime, ByVal Cashier_No,
                                                    ByVal Customer_No, ByVal payment_type_No,
                                                    ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per,
                                                    ByVal StartDiscount_Per, ByVal EndDiscount_Per,
                                                    ByVal Point_Number, ByVal Order_Type, ByVal SortType) As DataTable

        Dim ConnectionString As String = SharedModule.ConStr
        Dim MainConnection As New SqlConnection(ConnectionString)
        Dim MainCommand As New SqlCommand
        Dim SqlString As String

        MainCommand.Connection = MainConnection

        ' TotalPrice applies service, then tax, then discount, and multiplies by quantity. For
        ' example, Sell_Price 100, Service_Per 0.1, Tax_Per 0.15, Discount_Per 0.2 and Qty 2 give
        ' 100 * 1.1 = 110, * 1.15 = 126.5, * 0.8 = 101.2, * 2 = 202.4. The WHERE tests
        ' INEER.Sell_Time, so a line with no matching invoice has NULL there and fails the range
        ' despite the RIGHT OUTER JOIN.
        SqlString = " SELECT     SUM(SlaveInv.Item_Cost * SlaveInv.Qty) AS TotalCost, " _
                    & "SUM(((SlaveInv.Sell_Price * (1 + SlaveInv.Service_Per)) * (1 + SlaveInv.Tax_Per)) " _
                    & "                      * (1 - SlaveInv.Discount_Per) * SlaveInv.Qty) AS TotalPrice " _
                    & " FROM         MasterInvoice AS INEER  RIGHT OUTER JOIN " _
                    & "      SlaveInv ON INEER.Invoice_No = SlaveInv.Inv_No " _
                    & " WHERE     (INEER.Sell_Time >= @Start_Sell_Time) AND (INEER.Sell_Time <= @End_Sell_Time) "

        If Not (StarTime.ToString.Trim = ":") Then
            MainCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))

        Else
            MainCommand.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & "00:00"))

        End If

        If Not (EndTime.ToString.Trim = ":") Then
            MainCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            MainCommand.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & "23:59:59"))

        End If

        ' AndAlso makes the DBNull test run first, so the late-bound comparison with -1 is never
        ' tried on DBNull.Value. A DBNull or -1 payment type adds no filter.
        If Not (payment_type_No.Equals(DBNull.Value)) AndAlso payment_type_No <> -1 Then


            ' The Tax_Free payment type is not matched by payment_type_No. Instead, any invoice
            ' that has a Tax_free_Card_No qualifies, and no parameter is added in that branch.
            If payment_type_No <> PaymentsTypes.Tax_Free Then
                SqlString += " AND (INEER.payment_type_No = @payment_type_No) "
                MainCommand.Parameters.AddWithValue("@payment_type_No", payment_type_No)
            Else
                SqlString += " AND (INEER.Tax_free_Card_No IS NOT NULL)"

            End If
        End If
        ' A discount bound applies only when it is positive and not -1, so 0 leaves that side
        ' open. Unlike tax, discount values go in unscaled and must already use the unit stored in
        ' Discount_Per.
        If EndDiscount_Per <> -1 And Not (EndDiscount_Per <= 0) Then
            SqlString += " AND (SlaveInv.Discount_Per <= @EndDiscount_Per) "
            MainCommand.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If

        If StartDiscount_Per <> -1 And Not (StartDiscount_Per <= 0) Then
            SqlString += " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            MainCommand.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
        End If
        ' As with the other queries, a whole-number percentage such as 15 becomes 0.15.
        If Tax_Per <> "Select All" Then
            SqlString += " AND (SlaveInv.Tax_Per = @Tax_Per) "
            MainCommand.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
        End If
        If Sub_Cat_ID <> -1 Then
            SqlString += " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            MainCommand.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If
        If Item_Barcode <> -1 And Not (Item_Barcode Is Nothing) Then
            SqlString += " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            MainCommand.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If
        If Cashier_No <> -1 Then
            SqlString += " AND (INEER.Cashier_No = @Cashier_No)"
            MainCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If

        ' The customer, point and order-type conditions test invoice header columns on INEER, not
        ' line columns.
        If Customer_No <> -1 Then
            SqlString += " AND (INEER.Customer_No= @Customer_No)"
            MainCommand.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If

        If Point_Number <> -1 Then
            SqlString += " AND (INEER.point_No = @point_No)"
            MainCommand.Parameters.AddWithValue("@point_No", Point_Number)
        End If

        If Order_Type <> -1 Then
            SqlString += " AND (INEER.Order_Type_No= @Order_Type)"
            MainCommand.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If
        ' No GROUP BY is used, so the aggregates always produce exactly one row. When no line
        ' matches, both TotalCost and TotalPrice in that row are NULL, not zero.
        MainCommand.CommandText = SqlString
        MainCommand.Connection = MainConnection
        Dim TotalItemsOut_DT As New DataTable
        Dim Total_DA As New SqlDataAdapter
        Try
            Total_DA.SelectCommand = MainCommand
            ' Fill opens and closes the connection around the single aggregate query.
            Total_DA.Fill(TotalItemsOut_DT)
            Return TotalItemsOut_DT
        Catch ex As Exception
            Throw

        Finally
            MainCommand.Dispose()
            MainConnection.Dispose()
            Total_DA.Dispose()
            TotalItemsOut_DT.Dispose()
        End Try

    End Function

End Class
