' Each shared function opens a SQL Server connection from ConStr, runs one SELECT through a
' SqlDataAdapter and returns the rows as a new DataTable, so the functions share no state and can
' be called in any order. Most of them load fixed lookup lists such as categories, order types,
' users, customers, taxes, payment types, products and points. The last function builds a filtered
' invoice search by appending one WHERE clause and one bound parameter for each filter that is not
' -1, then adds a validated ORDER BY. Fill opens and closes the connection itself, so no function
' calls Open.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class SalesReportMaker_CustomerCarsDataAcces

  ''' <summary>
  ''' Returns the subcategories whose IsCombo flag is 0, with their ID and both descriptions.
  ''' </summary>
  Public Shared Function dtGroupItemInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            .CommandText = "SELECT    Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc" & _
                           " FROM  SubCategories Where(IsCombo = 0)"
            ' A CommandTimeout of 360 seconds replaces the SqlCommand default of 30 seconds.
            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim GroupItem As DataTable = New DataTable

        DataAdapater.Fill(GroupItem)
        ' These Dispose calls run only when Fill returns; the table is built before them and stays
        ' usable.
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return GroupItem

  End Function 'Function : dtGroupItemInformation
    ''' <summary>
    ''' Loads every MasterWS_Type row with its ID and both descriptions, with no filter.
    ''' </summary>
    Public Shared Function dtGetAllMasterWSInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            .CommandText = "SELECT MasterWS_ID, Desc_Arabic, Desc_English " &
                           "FROM   MasterWS_Type"
            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim dtMasterWS_Type As DataTable = New DataTable

        DataAdapater.Fill(dtMasterWS_Type)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return dtMasterWS_Type

    End Function 'Function : dtGetAllMasterWSInformation
    ''' <summary>
    ''' Loads every MainCategories row; unlike its neighbours it sets no CommandTimeout, so the
    ''' 30-second default applies.
    ''' </summary>
    Public Shared Function dtGroupsInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            .CommandText = "SELECT Cat_ID,Cat_ADesc,Cat_EDesc " & _
                           " FROM MainCategories"
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim Groups As DataTable = New DataTable

        DataAdapater.Fill(Groups)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return Groups

    End Function 'Function : dtGroupsInformation
    ''' <summary>
    ''' Same IsCombo = 0 filter as dtGroupItemInformation, but with the full column set (image,
    ''' printers, visibility, print count), and with no CommandTimeout set.
    ''' </summary>
    Public Shared Function dtallGroupsItemInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            .CommandText = "SELECT      Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, " & _
            "IsCombo, MainCategory_ID, IsVisible,  NumberOfPrint FROM   SubCategories Where(IsCombo = 0)"

        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim GroupItem As DataTable = New DataTable

        DataAdapater.Fill(GroupItem)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return GroupItem

    End Function 'Function : dtallGroupsItemInformation
    ''' <summary>
    ''' Loads the OrderType lookup (No plus both descriptions) with no filter.
    ''' </summary>
    Public Shared Function dtGetOrderType() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
                .CommandText = "SELECT No, ADesc, EDesc FROM  OrderType"
            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim dtMasterOrderType As DataTable = New DataTable

        DataAdapater.Fill(dtMasterOrderType)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
            Return dtMasterOrderType

    End Function 'Function : dtGetOrderType
    Public Shared Function dtAllCashiersInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection

            ' The WHERE keeps users whose User_Group_No equals either bound parameter, and the
            ' join adds the group's two descriptions to each user row.
            .CommandText = "SELECT     Users.User_Full_Name, UserGroups.UserGroup_EDesc," & _
                           " UserGroups.UserGroup_ADesc, Users.Users_ID FROM Users INNER JOIN" & _
                           " UserGroups ON Users.User_Group_No = UserGroups.UserGroup_ID WHERE" & _
                           "     (Users.User_Group_No = @User_Group_No_Admin) OR (Users.User_Group_No" & _
                           " = @User_Group_No_Cashier)"

                ' The parameters are bound by name, so the order of these two calls does not
                ' matter; the values 2 and 1 fill the two group slots of the OR.
                .Parameters.AddWithValue("@User_Group_No_Cashier", 2)
                .Parameters.AddWithValue("@User_Group_No_Admin", 1)
            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim Cashier As DataTable = New DataTable

        DataAdapater.Fill(Cashier)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return Cashier

    End Function 'Function : dtAllCashiersInformation
    Public Shared Function dtAllEmplyInformation() As DataTable
            Dim objConnection As SqlConnection = New SqlConnection(ConStr)
            Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
            Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

            With Cmd_Data
                .Connection = objConnection

                ' Same join and group test as dtAllCashiersInformation, with the OR wrapped in
                ' brackets so that the extra Phone_No condition applies to both groups.
                .CommandText = "SELECT     Users.User_Full_Name, UserGroups.UserGroup_EDesc," &
                           " UserGroups.UserGroup_ADesc, Users.Users_ID FROM Users INNER JOIN" &
                           " UserGroups ON Users.User_Group_No = UserGroups.UserGroup_ID WHERE" &
                               "    ((Users.User_Group_No = @User_Group_No_Admin) OR (Users.User_Group_No" &
                               " = @User_Group_No_Cashier)) AND (Users.Phone_No = N'w')"

                ' Here the group values are 5 and 2, so this list overlaps the cashier list only
                ' in users of group 2 who also meet the Phone_No condition.
                .Parameters.AddWithValue("@User_Group_No_Cashier", 5)
                .Parameters.AddWithValue("@User_Group_No_Admin", 2)
                .CommandTimeout = 360
            End With

            DataAdapater.SelectCommand = Cmd_Data

            Dim Cashier As DataTable = New DataTable

            DataAdapater.Fill(Cashier)
            Cmd_Data.Dispose()
            objConnection.Dispose()
            DataAdapater.Dispose()
            Return Cashier

        End Function 'Function : dtAllEmplyInformation
        ''' <summary>
        ''' Loads only the customer ID and name, which is enough for a pick list.
        ''' </summary>
        Public Shared Function dtAllCustomersInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection

            .CommandText = "SELECT     Cust_ID, Cust_Name FROM   Customers"

            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim Customer As DataTable = New DataTable

        DataAdapater.Fill(Customer)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return Customer

    End Function 'Function : dtAllCustomersInformation
    Public Shared Function dtAllTaxInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            ' Tax_Value is converted to nvarchar(30), so the column comes back as text and not as
            ' a number.
            .CommandText = "SELECT CONVERT(nvarchar(30), Tax_Value) AS Tax_Value, Tax_ID FROM Tax"
            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim Tax As DataTable = New DataTable

        DataAdapater.Fill(Tax)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return Tax

    End Function 'Function : dtAllTaxInformation
    Public Shared Function dtAllTaxValueInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            ' Both columns hold the same text form of Tax_Value, so a list bound to this table
            ' gets a key equal to its display value.
            .CommandText = "SELECT CONVERT(nvarchar(30), Tax_Value) AS Tax_Value,CONVERT(nvarchar(30), Tax_Value) AS Tax_ID FROM Tax"
            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim TaxValue As DataTable = New DataTable

        DataAdapater.Fill(TaxValue)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return TaxValue

    End Function 'Function : dtAllTaxValueInformation
    ''' <summary>
    ''' Loads every PaymentsTypes row with its ID and both descriptions.
    ''' </summary>
    Public Shared Function dtAllPaymentsTypesInformation() As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            .CommandText = "SELECT Pymnt_Type_ID, EDesc, ADesc" & _
                           " FROM   PaymentsTypes"
            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim PaymentsTypes As DataTable = New DataTable

        DataAdapater.Fill(PaymentsTypes)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return PaymentsTypes

    End Function 'Function : dtAllPaymentsTypesInformation
    ''' <summary>
    ''' GroupID is declared without a type, so it is an Object and the comparison with -1 is
    ''' late-bound.
    ''' </summary>
    Public Shared Function dtAllProductsInformation(ByVal GroupID) As DataTable
        Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        With Cmd_Data
            .Connection = objConnection
            ' -1 selects every product; any other value filters on P_SubCat_No, so for example 7
            ' returns only products of subcategory 7.
            If GroupID = -1 Then
                .CommandText = "SELECT P_Barcode, P_ADesc, P_EDesc" & _
                   " FROM   Products"

            Else
                .CommandText = "SELECT P_Barcode, P_ADesc, P_EDesc" & _
               " FROM   Products WHERE     (P_SubCat_No = @P_SubCat_No)"
                ' The parameter is added only in this branch, because the unfiltered query has no
                ' placeholder for it.
                .Parameters.AddWithValue("@P_SubCat_No", GroupID)
            End If

            .CommandTimeout = 360
        End With

        DataAdapater.SelectCommand = Cmd_Data

        Dim Products As DataTable = New DataTable

        DataAdapater.Fill(Products)
        Cmd_Data.Dispose()
        objConnection.Dispose()
        DataAdapater.Dispose()
        Return Products

    End Function 'Function : dtAllProductsInformation
    ''' <summary>
    ''' Loads every Points_Informations row with its ID and both names.
    ''' </summary>
    Public Shared Function dtAllPointInformation() As DataTable
            Dim objConnection As SqlConnection = New SqlConnection(ConStr)
            Dim Cmd_Data As SqlCommand = New SqlCommand 'OK
            Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

            With Cmd_Data
                .Connection = objConnection
                .CommandText = "SELECT      Point_ID, Point_AName, Point_EName" &
                               " FROM         Points_Informations"
                .CommandTimeout = 360
            End With

            DataAdapater.SelectCommand = Cmd_Data

            Dim Points As DataTable = New DataTable

            DataAdapater.Fill(Points)
            Cmd_Data.Dispose()
            objConnection.Dispose()
            DataAdapater.Dispose()
            Return Points

        End Function 'Function : dtAllPointInformation
        ''' <summary>
        ''' Returns one row per matching invoice; every filter argument except the dates, times,
        ''' SortType and CarNumber uses -1 to mean no filter.
        ''' </summary>
        Public Shared Function dtAllMasterInvoicesFullSearchReturns(StartDate, EndDate, StarTime, EndTime, ByVal Cashier_No, ByVal Customer_No,
                                              ByVal payment_type_No, ByVal Item_Barcode, ByVal Sub_Cat_ID, ByVal Tax_Per, ByVal StartDiscount_Per,
                                              ByVal EndDiscount_Per, ByVal Point_Number, ByVal Order_Type, ByVal SortType, ByVal CarNumber) As DataTable

            Dim objConnection As SqlConnection = New SqlConnection(ConStr)
        Dim Cmd_Data As SqlCommand = New SqlCommand
        Dim DataAdapater As SqlDataAdapter = New SqlDataAdapter

        Cmd_Data.Connection = objConnection

            ' SlaveInv holds the invoice lines, so one invoice can match several times; DISTINCT
            ' folds those copies into one row. The Sell_Time test in WHERE drops outer-join rows
            ' that have no MasterInvoice side.
            Dim StrSQL As String = "    Select DISTINCT   MasterInvoice.Invoice_No, MasterInvoice.Cust_CarNumber , MasterInvoice.Sell_Date,CONVERT(nvarchar(15), MasterInvoice.Sell_Time, 8)" &
               " AS Sell_Time, Users.User_Full_Name, Customers.Cust_Name, MasterInvoice.Paid_Value,point_No,CardType,payment_type_No" &
                " FROM         MasterInvoice INNER JOIN " &
                " Users ON MasterInvoice.Cashier_No = Users.Users_ID INNER JOIN " &
               " Customers ON MasterInvoice.Customer_No = Customers.Cust_ID FULL OUTER JOIN " &
                " SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No WHERE     (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time)"

            ' A trimmed time of exactly ":" means no start time was given, and the start falls
            ' back to midnight of StartDate; a time of 08:30, for example, gives StartDate
            ' followed by " 08:30". Convert.ToDateTime throws if the joined text cannot be parsed.
            If StarTime.ToString.Trim <> ":" Then
            Cmd_Data.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
        Else
            Cmd_Data.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
        End If
        ' When no end time is given, the end becomes 23:59:59 of EndDate, so the whole last day is
        ' included by the <= test.
        If EndTime.ToString.Trim <> ":" Then
            Cmd_Data.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
        Else
            Cmd_Data.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
        End If

        ' Equals is checked first, so a DBNull payment type never reaches the late-bound <>
        ' comparison.
        If (Not payment_type_No.Equals(DBNull.Value) AndAlso payment_type_No <> -1) Then '-1 means ALL
                ' The Tax_Free value does not filter on payment_type_No; instead it keeps invoices
                ' that have a Tax_free_Card_No, and it binds no parameter.
                If payment_type_No <> PaymentsTypes.Tax_Free Then
                    StrSQL = StrSQL & " AND (MasterInvoice.payment_type_No = @payment_type_No) "
                    Cmd_Data.Parameters.AddWithValue("@payment_type_No", payment_type_No)
                Else
                    StrSQL = StrSQL & "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
                End If


        End If
        ' Both -1 and any value of 0 or below skip the filter, so an upper bound of 0 does not
        ' limit discounts; a value of 10, for example, keeps invoices that have a line with
        ' Discount_Per <= 10.
        If (EndDiscount_Per <> -1 And Not EndDiscount_Per <= 0) Then '-1 means ALL
            StrSQL = StrSQL & " AND (SlaveInv.Discount_Per <= @EndDiscount_Per)"
            Cmd_Data.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
        End If
        ' Uses the same rule as the upper bound, so a start of 0 adds no lower limit; a line
        ' matches only if it passes both discount bounds.
        If (StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0) Then '-1 means ALL
            StrSQL = StrSQL & " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
            Cmd_Data.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
        End If

        ' A car number is matched exactly, not by pattern.
        If CarNumber <> "" Then
            StrSQL = StrSQL & " AND (MasterInvoice.Cust_CarNumber = @Cust_CarNumber) "
            Cmd_Data.Parameters.AddWithValue("@Cust_CarNumber", CarNumber)
        End If

        ' Any exception raised inside this block is caught and ignored, and the search continues
        ' with the remaining filters.
        Try

            If Tax_Per <> -1 Then
                StrSQL = StrSQL & " AND (SlaveInv.Tax_Per = @Tax_Per) "
                ' The percentage is scaled to a fraction before binding, because SlaveInv.Tax_Per
                ' is compared as a fraction: 15 becomes 0.15.
                Cmd_Data.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
            End If

        Catch ex As Exception

        End Try
        ' Like the other SlaveInv filters, this keeps an invoice when any of its lines has the
        ' given subcategory.
        If Sub_Cat_ID <> -1 Then

            StrSQL = StrSQL & " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
            Cmd_Data.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        End If
        ' And does not short-circuit, so both comparisons are evaluated; the filter is added only
        ' when the barcode is neither -1 nor Nothing.
        If Item_Barcode <> -1 And Item_Barcode IsNot Nothing Then
            StrSQL = StrSQL & " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
            Cmd_Data.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        End If

        ' The -1 convention lets the caller pass the ID straight from a selector whose "all" entry
        ' has the value -1.
        If (Cashier_No <> -1) Then '-1 means ALL
            StrSQL = StrSQL & " AND (MasterInvoice.Cashier_No = @Cashier_No)"
            Cmd_Data.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        End If


        '' Customer_No
        If (Customer_No <> -1) Then '-1 means ALL
            StrSQL = StrSQL & " AND (MasterInvoice.Customer_No= @Customer_No)"
            Cmd_Data.Parameters.AddWithValue("@Customer_No", Customer_No)
        End If


        '' point_No
        If (Point_Number <> -1) Then '-1 means ALL
            StrSQL = StrSQL & " AND (MasterInvoice.point_No = @point_No)"
            Cmd_Data.Parameters.AddWithValue("@point_No", Point_Number)
        End If
        '' Order_Type
        If (Order_Type <> -1) Then '-1 means ALL
            StrSQL = StrSQL & " AND (MasterInvoice.Order_Type_No= @Order_Type)"
            Cmd_Data.Parameters.AddWithValue("@Order_Type", Order_Type)
        End If

        ' A Nothing SortType becomes text that the pattern below rejects, so it falls back to the
        ' default column.
        Dim SortColumn As String = If(SortType Is Nothing, "", SortType.ToString())
        ' Only identifiers built from letters, digits, underscore, dot and brackets are accepted,
        ' optionally separated by commas; Users.User_Full_Name passes, but Sell_Date ASC fails
        ' because of the space, and the invoice number is used instead.
        If Not Regex.IsMatch(SortColumn, "^[A-Za-z0-9_\.\[\]]+(\s*,\s*[A-Za-z0-9_\.\[\]]+)*$") Then SortColumn = "MasterInvoice.Invoice_No"
        ' Every sort runs in descending order, because DESC is always appended to the validated
        ' column list.
        Cmd_Data.CommandText = StrSQL + " ORDER BY  " + SortColumn & " DESC"
        Cmd_Data.CommandTimeout = 360
        Dim AllMasterInvoicesTable As DataTable = New DataTable

            ' The Finally block disposes the command, connection and adapter whether Fill succeeds
            ' or throws, and Throw passes the original exception on unchanged.
            Try
                DataAdapater.SelectCommand = Cmd_Data
                DataAdapater.Fill(AllMasterInvoicesTable)

                ' If the query throws, the exception is passed on to the caller.
                Return AllMasterInvoicesTable
            Catch ex As Exception
                Throw
            Finally
                Cmd_Data.Dispose()
                objConnection.Dispose()
                DataAdapater.Dispose()
                AllMasterInvoicesTable.Dispose()
            End Try


    End Function 'Function : dtAllMasterInvoicesFullSearchReturns


End Class
