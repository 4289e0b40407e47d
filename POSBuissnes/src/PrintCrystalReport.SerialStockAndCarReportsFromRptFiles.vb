' Builds Crystal Reports documents for serial movement, store stock quantities, one-store
' quantities, purchase quantities, sub-category quantities and car repair jobs. Each function
' fetches a DataSet or DataTable from a data-access or Product helper and loads an .rpt file from
' the relative Rpt folder, with the file chosen by LanguageOfReportInSalesReportPage. Some
' functions then rewrite row values before the first table is bound as the data source. The shared
' PrinterNameOfReportInSalesReportPage then sets the printer, with a WMI lookup as fallback. The
' document is returned unprinted for the caller to view or print.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Has no As clause, so it returns Object, which holds the ReportDocument; both parameters go
    ''' unchanged to SelectSalesReportSerial.
    ''' </summary>
    Public Shared Function PrinSerial1111(ByVal SreialID As String, ByVal Prodact As String)
        Dim DS As New DataSet
        DS = POSDataAccess.SerialDataAccess.SelectSalesReportSerial(SreialID, Prodact)
        Dim MyRpt As New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            MyRpt.Load("Rpt\MoveSerial.rpt", OpenReportMethod.OpenReportByDefault)
        Else
            MyRpt.Load("Rpt\MoveSerial.rpt", OpenReportMethod.OpenReportByDefault)
        End If
        ' VerifyDatabase can throw for a report designed against another source; both paths still
        ' bind table 0, so binding never depends on verification succeeding.
        Try
            MyRpt.VerifyDatabase()
            MyRpt.SetDataSource(DS.Tables(0))

        Catch ex As Exception
            MyRpt.SetDataSource(DS.Tables(0))

        End Try

        Try

            ' If the exact name is rejected, the catch below searches installed printers by
            ' substring instead.
            MyRpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage

        Catch ex As Exception
            Try
                ' Backslashes are doubled and single quotes escaped so the name stays a valid WQL
                ' string literal, and the surrounding % signs make LIKE match any printer whose
                ' name contains it.
                Dim Query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim Coll As ManagementObjectCollection = Query.Get
                ' Every match is assigned in turn, so the last printer enumerated wins; with no
                ' match the report keeps its own printer, and any WMI error is swallowed so the
                ' report is still returned.
                For Each PrinterR As ManagementObject In Coll
                    MyRpt.PrintOptions.PrinterName = PrinterR.Item("name")
                Next
            Catch ex1 As Exception
            End Try

        End Try
        Return MyRpt
    End Function
    ''' <summary>
    ''' The MasterStore flag is passed to Product.QtyInStore and also decides which store column
    ''' each row supplies to the average lookup below.
    ''' </summary>
    Public Shared Function QtyInStore1111(subCat As String, Main As String, Optional MasterStore As Boolean = False)
        Dim DS As New DataSet
        DS = Product.QtyInStore(subCat, Main, MasterStore)
        Dim MyRpt As New ReportDocument
        Dim con As New SqlConnection(ConStr)
        Dim CMD As New SqlCommand
        CMD.Connection = con
        CMD.CommandType = CommandType.StoredProcedure
        CMD.CommandText = "Get_QtyINStore"
        CMD.Parameters.AddWithValue("@MasterStore", MasterStore)
        If LanguageOfReportInSalesReportPage = 1 Then
            MyRpt.Load("Rpt\QtyInStore.rpt", OpenReportMethod.OpenReportByDefault)
        Else
            MyRpt.Load("Rpt\QtyInStore.rpt", OpenReportMethod.OpenReportByDefault)

        End If

        Dim ds2 As New DataSet
        ' Makes one Product.AvaragP call per stock row, so the cost grows with the row count.
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            If MasterStore = True Then
                ' Master-store rows carry the store in P_Store_No, other rows in StoreNo.
                ds2 = Product.AvaragP(DS.Tables(0).Rows(i)("P_Store_No"), DS.Tables(0).Rows(i)("P_ID"))
            Else
                ds2 = Product.AvaragP(DS.Tables(0).Rows(i)("StoreNo"), DS.Tables(0).Rows(i)("P_ID"))
            End If
            ' Rows with no average-cost result, or with a zero or null SQty, keep the avgNew value
            ' the query returned.
            If ds2.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds2.Tables(0).Rows(0)("SQty")) AndAlso CDec(ds2.Tables(0).Rows(0)("SQty")) <> 0 Then
                ' The average is total cost over quantity, as text with three decimals: SCQTY 250
                ' and SQty 100 give "2.500". The zero and null checks above keep this from
                ' dividing by zero.
                DS.Tables(0).Rows(i)("avgNew") = Format((ds2.Tables(0).Rows(0)("SCQTY") / ds2.Tables(0).Rows(0)("SQty")), "0.000")

            End If
        Next

        Try
            MyRpt.VerifyDatabase()
            MyRpt.SetDataSource(DS.Tables(0))

        Catch ex As Exception
            MyRpt.SetDataSource(DS.Tables(0))

        End Try

        Try

            MyRpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage

        Catch ex As Exception
            Try
                Dim Query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim Coll As ManagementObjectCollection = Query.Get
                For Each PrinterR As ManagementObject In Coll
                    MyRpt.PrintOptions.PrinterName = PrinterR.Item("name")
                Next
            Catch ex1 As Exception
            End Try

        End Try
        ' The document is returned open, neither printed nor closed here.
        Return MyRpt
    End Function
    ''' <summary>
    ''' Branch and the D1 to D2 date range go straight to Product.QtyOneStore, and no row is changed
    ''' before binding.
    ''' </summary>
    Public Shared Function QtyOneStore1111(Branch As Integer, D1 As Date, D2 As Date)
        Dim DS As New DataSet
        DS = Product.QtyOneStore(Branch, D1, D2)
        Dim MyRpt As New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            MyRpt.Load("Rpt\QtyOneStore.rpt", OpenReportMethod.OpenReportByDefault)
        Else
            MyRpt.Load("Rpt\QtyOneStore.rpt", OpenReportMethod.OpenReportByDefault)

        End If
        Try
            MyRpt.VerifyDatabase()
            MyRpt.SetDataSource(DS.Tables(0))

        Catch ex As Exception
            MyRpt.SetDataSource(DS.Tables(0))

        End Try

        Try

            MyRpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage

        Catch ex As Exception
            Try
                Dim Query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim Coll As ManagementObjectCollection = Query.Get
                For Each PrinterR As ManagementObject In Coll
                    MyRpt.PrintOptions.PrinterName = PrinterR.Item("name")
                Next
            Catch ex1 As Exception
            End Try

        End Try
        Return MyRpt
    End Function

    ''' <summary>
    ''' Loads purchase quantities for one branch, then replaces each row's DQty with a per-barcode
    ''' figure before binding.
    ''' </summary>
    Public Shared Function QtyParches1111(Branch As Integer)
        Dim DS As New DataSet
        DS = Product.QtyNew(Branch)
        Dim MyRpt As New ReportDocument
        If LanguageOfReportInSalesReportPage = 1 Then
            MyRpt.Load("Rpt\QtyParchese.rpt", OpenReportMethod.OpenReportByDefault)
        Else
            MyRpt.Load("Rpt\QtyParchese.rpt", OpenReportMethod.OpenReportByDefault)


        End If
        Dim DS2 As New DataSet
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            ' Makes one lookup per row, keyed by the row's Item_Barcode.
            DS2 = Product.QtyNew2(DS.Tables(0).Rows(i)("Item_Barcode"))

            ' A barcode with no result keeps the DQty value from Product.QtyNew.
            If DS2.Tables(0).Rows.Count > 0 Then

                ' Only the first returned row is used; SQty2 of 12.5 becomes "12.500".
                DS.Tables(0).Rows(i)("DQty") = Format(DS2.Tables(0).Rows(0)("SQty2"), "0.000")


            End If

        Next
        Try
            MyRpt.VerifyDatabase()
            MyRpt.SetDataSource(DS.Tables(0))

        Catch ex As Exception
            MyRpt.SetDataSource(DS.Tables(0))

        End Try

        Try

            MyRpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage

        Catch ex As Exception
            Try
                Dim Query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim Coll As ManagementObjectCollection = Query.Get
                For Each PrinterR As ManagementObject In Coll
                    MyRpt.PrintOptions.PrinterName = PrinterR.Item("name")
                Next
            Catch ex1 As Exception
            End Try

        End Try
        Return MyRpt
    End Function


    ''' <summary>
    ''' Unlike the functions above, this one declares ReportDocument as its return type; subc2 is
    ''' untyped and goes unchanged to SalesReportMaker.dtSubQty, whose first table is bound.
    ''' </summary>
    Public Shared Function SubC1111(subc2) As ReportDocument
        Dim DT As New DataTable
        DT = SalesReportMaker.dtSubQty(subc2).Tables(0)

        Dim MyRpt As New ReportDocument

        If LanguageOfReportInSalesReportPage = 1 Then
            MyRpt.Load("Rpt\SubQty.rpt", OpenReportMethod.OpenReportByDefault)
        Else
            MyRpt.Load("Rpt\SubQty.rpt", OpenReportMethod.OpenReportByDefault)
        End If

        Try
            MyRpt.VerifyDatabase()
            MyRpt.SetDataSource(DT)

        Catch ex As Exception
            MyRpt.SetDataSource(DT)

        End Try

        Try

            MyRpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage

        Catch ex As Exception
            Try
                Dim Query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim Coll As ManagementObjectCollection = Query.Get
                For Each PrinterR As ManagementObject In Coll
                    MyRpt.PrintOptions.PrinterName = PrinterR.Item("name")
                Next
            Catch ex1 As Exception
            End Try

        End Try

        Return MyRpt

    End Function
    ''' <summary>
    ''' All nine parameters are untyped and go in the same order to the car data-access query, so
    ''' the date, time, cashier, customer, payment type, point and car number filters are applied
    ''' there.
    ''' </summary>
    Public Shared Function ReportCarsByDateAndCustAndCashierAndPointAndPaymentType1111(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Point_Number, Cust_CarNumber)

        Dim DT As New DataTable
        Dim MyRpt As New ReportDocument

        DT = POSDataAccess.QueryingAboutCarDataAccess.dtDataForReportCarsByDateAndCustAndCashierAndPointAndPaymentType(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Point_Number, Cust_CarNumber)

        ' This is the only function here whose two branches load different files: language 1
        ' selects rbRepairCar_ar.rpt, and any other value selects rbRepairCar.rpt.
        If LanguageOfReportInSalesReportPage = 1 Then
            MyRpt.Load("Rpt\rbRepairCar_ar.rpt", OpenReportMethod.OpenReportByDefault)
        Else
            MyRpt.Load("Rpt\rbRepairCar.rpt", OpenReportMethod.OpenReportByDefault)
        End If

        ' Binds the DataTable directly, since the query already returns a table rather than a
        ' DataSet.
        Try
            MyRpt.VerifyDatabase()
            MyRpt.SetDataSource(DT)

        Catch ex As Exception
            MyRpt.SetDataSource(DT)

        End Try

        Try

            MyRpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage

        Catch ex As Exception
            Try
                Dim Query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                Dim Coll As ManagementObjectCollection = Query.Get
                For Each PrinterR As ManagementObject In Coll
                    MyRpt.PrintOptions.PrinterName = PrinterR.Item("name")
                Next
            Catch ex1 As Exception
            End Try

        End Try
        ' As with the other reports, the printer has been chosen but nothing is sent to it; the
        ' caller decides whether to preview or print.
        Return MyRpt
    End Function

End Class
