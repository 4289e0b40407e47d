' Builds Crystal Reports documents for a set of sales, credit, deposit, expense, receipt-voucher
' and invoice printouts. Each shared function gets a DataTable, either from a data-access call or
' from the caller, and loads an English or Arabic .rpt template from the Rpt folder based on
' SharedModule.LanguageOfReportInSalesReportPage. It then binds the table, fills report parameters
' and points the print options at SharedModule.PrinterNameOfReportInSalesReportPage. Some
' functions send the document to the printer before returning it, while others only return the
' configured document. When the configured printer name is rejected, several functions search the
' installed printers through WMI for a name containing it.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports POSDataAccess
Imports System.Drawing.Printing
Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' Loads the alternative-barcode template and binds the rows returned for the date, time,
    ''' cashier, point and Sup_ID filters. The header parameters are filled from the arguments. The
    ''' parameters are untyped, so they reach the data call and SetParameterValue as Object. The
    ''' document is configured but not printed here.
    ''' </summary>
    Public Shared Function PrintReportOfBarcodAltrativ1111(ByVal StartDate, ByVal EndDate, ByVal CasherID, ByVal PointNumber, ByVal StartTime, ByVal EndTime, ByVal Sup_ID) As ReportDocument
        Dim dtsAllTable As New DataTable
        dtsAllTable = SalesReportMaker.Get_ReportOfBarcodAltrativ(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, Sup_ID)
        Dim objReportDocument As New ReportDocument
        ' A language setting of 1 selects the En template, and every other value selects the Ar
        ' template.
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\alternativeBarcodeCRProductEn.rpt")
        Else
            objReportDocument.Load("Rpt\alternativeBarcodeCRProductAr.rpt")
        End If
        ' VerifyDatabase failures are swallowed so that a template whose stored database cannot be
        ' verified still gets the DataTable bound in the next step.
        Try
            objReportDocument.VerifyDatabase()
        Catch ex As Exception
        End Try
        objReportDocument.SetDataSource(dtsAllTable)
        ' Row 0 is read for the cashier name. An empty result table leaves the name blank.
        If dtsAllTable.Rows.Count > 0 Then
            ' User_Full_Name must be a column of the returned table, or Item throws.
            objReportDocument.SetParameterValue("Cashier", dtsAllTable.Rows(0).Item("User_Full_Name"))
        Else
            objReportDocument.SetParameterValue("Cashier", "")
        End If
        objReportDocument.SetParameterValue("PointNumber", PointNumber)
        ' The dates and times are shown exactly as passed; unlike the expense reports, no ':'
        ' placeholder is replaced here.
        objReportDocument.SetParameterValue("FromDate", StartDate)
        objReportDocument.SetParameterValue("ToDate", EndDate)
        objReportDocument.SetParameterValue("StartTime", StartTime)
        objReportDocument.SetParameterValue("EndTime", EndTime)
        ' Assigning the printer name throws when the name is rejected, and the catch then falls
        ' back to searching the installed printers by name.
        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            'this case to when default print diffrent with choosed printer
            Try
                Dim Searcher As System.Management.ManagementObjectSearcher
                Dim PrinterCollection As System.Management.ManagementObjectCollection
                Dim Printer As System.Management.ManagementObject
                ' The WQL query matches any printer whose name contains the configured name.
                ' Backslashes are doubled and single quotes are escaped so the value fits inside
                ' the quoted literal; for example, a configured name of \\srv\P1 is sent as
                ' \\\\srv\\P1.
                Searcher = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                PrinterCollection = Searcher.Get()
                ' Each match overwrites PrinterName, so the last printer enumerated wins. With no
                ' match, or if WMI throws, the print options keep whatever printer they already
                ' had.
                For Each Printer In PrinterCollection
                    objReportDocument.PrintOptions.PrinterName = Printer.GetPropertyValue("name")
                Next Printer
            Catch ex1 As Exception
            End Try
        End Try

        dtsAllTable.Dispose()
        Return objReportDocument
    End Function
    ''' <summary>
    ''' Declared without an As clause, so it returns Object. Fetches credit rows for UserNames
    ''' within the date range, scoped by r_CompID and r_BranchID, and prints before returning, so
    ''' the document handed back has already been sent to the printer.
    ''' </summary>
    Public Shared Function PrintCreditReport1111(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date)
        Dim dtsAllTable As New DataTable
        dtsAllTable = ReceiptVoucherData.ReturnCreditInformationprint(UserNames, StartDat, EndDat, r_CompID, r_BranchID)
        Dim objReportDocument As New ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\TotalCreditReprtEn.rpt")
        Else
            objReportDocument.Load("Rpt\TotalCreditReprtAr.rpt")
        End If


        Try
            objReportDocument.VerifyDatabase()
        Catch ex As Exception
        End Try
        objReportDocument.SetDataSource(dtsAllTable)

        ' -1 means no single user was chosen. The report then shows a language-specific 'all'
        ' label instead of the numeric ID, so the UserNames parameter receives either an Integer
        ' or a String.
        If UserNames <> -1 Then
            objReportDocument.SetParameterValue("UserNames", UserNames)
        Else
            If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
                objReportDocument.SetParameterValue("UserNames", "All_Customer")
            Else
                objReportDocument.SetParameterValue("UserNames", "جميع الزبائن")
            End If

        End If
        objReportDocument.SetParameterValue("FromDate", StartDat)
        objReportDocument.SetParameterValue("ToDate", EndDat)


        ' Unlike the barcode report, a rejected printer name is simply ignored here, leaving
        ' PrintOptions unchanged before printing.
        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception

        End Try

        ' Prints one collated copy of every page.
        objReportDocument.PrintToPrinter(1, True, 0, 0)
        Return objReportDocument


    End Function
    ''' <summary>
    ''' Same flow as the credit report but with the customer-credit query and templates. UserNames
    ''' only filters the data and is not passed to the report as a parameter.
    ''' </summary>
    Public Shared Function PrintCustomerReport1111(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date)
        Dim dtsAllTable As New DataTable
        dtsAllTable = ReceiptVoucherData.ReturnCustomerCreditInformationprint(UserNames, StartDat, EndDat, r_CompID, r_BranchID)
        Dim objReportDocument As New ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\CustomerCreditReprtEn.rpt")
        Else
            objReportDocument.Load("Rpt\CustomerCreditReprtAr.rpt")
        End If


        Try
            objReportDocument.VerifyDatabase()
        Catch ex As Exception
        End Try
        objReportDocument.SetDataSource(dtsAllTable)


        objReportDocument.SetParameterValue("FromDate", StartDat)
        objReportDocument.SetParameterValue("ToDate", EndDat)


        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception

        End Try

        ' Sends the document to the printer before returning, so callers get an already-printed
        ' document.
        objReportDocument.PrintToPrinter(1, True, 0, 0)

        Return objReportDocument
    End Function
    ''' <summary>
    ''' Lists receipts for UserNames in the date range. The deposit total is not computed here; the
    ''' caller supplies it and it goes straight into the TDeposite parameter. Unlike the two credit
    ''' reports, this query takes no r_CompID or r_BranchID.
    ''' </summary>
    Public Shared Function PrintDepositeReport1111(ByVal UserNames As Integer, ByVal StartDat As Date, ByVal EndDat As Date, ByVal TotalDeposite As Double)
        Dim dtsAllTable As New DataTable
        dtsAllTable = ReceiptVoucherData.ReturnReceiptInformationByDate(UserNames, StartDat, EndDat)
        Dim objReportDocument As New ReportDocument
        ' Both language branches load CRCredit.rpt, so the language setting here only affects the
        ' 'all' label chosen below.
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\CRCredit.rpt")
        Else
            objReportDocument.Load("Rpt\CRCredit.rpt")
        End If

        Try
            objReportDocument.VerifyDatabase()
        Catch ex As Exception
        End Try
        objReportDocument.SetDataSource(dtsAllTable)

        If UserNames <> -1 Then
            objReportDocument.SetParameterValue("UserNames", UserNames)
        Else
            If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
                objReportDocument.SetParameterValue("UserNames", "All_Customer")
            Else
                objReportDocument.SetParameterValue("UserNames", "جميع الزبائن")
            End If

        End If
        objReportDocument.SetParameterValue("FromDate", StartDat)
        objReportDocument.SetParameterValue("ToDate", EndDat)
        objReportDocument.SetParameterValue("TDeposite", TotalDeposite)

        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception

        End Try

        objReportDocument.PrintToPrinter(1, True, 0, 0)
        Return objReportDocument


    End Function
    ''' <summary>
    ''' Returns, without printing, a document bound to the rows from getLessLimitOfRequestOfProduct
    ''' for Sup_ID, scoped by r_CompID and r_BranchID. No report parameters are set.
    ''' </summary>
    Public Shared Function getLessLimitOfRequestOfProduct1111(ByVal Sup_ID As Integer)
        Dim dtsAllTable As New DataTable
        dtsAllTable = SalesReportMakerDataAcces.getLessLimitOfRequestOfProduct(Sup_ID, r_CompID, r_BranchID)
        Dim objReportDocument As New ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\LessLimitOfRequestOfProduct.rpt")
        Else
            objReportDocument.Load("Rpt\LessLimitOfRequestOfProductAr.rpt")
        End If
        Try
            objReportDocument.VerifyDatabase()

        Catch ex As Exception
        End Try

        objReportDocument.SetDataSource(dtsAllTable)

        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception

        End Try


        Return objReportDocument

    End Function
    ''' <summary>
    ''' Prints the expense values for the date, time and point filters and the expense type passed
    ''' as cmbExpenseType. TotalReturnsValue is not used in the query; it is only shown as a report
    ''' parameter.
    ''' </summary>
    Public Shared Function FillTheCrystal_TotalExpenseType1111(ByVal StartDate, ByVal EndDate, ByVal PointNumber, ByVal StartTime, ByVal EndTime, ByVal TotalReturnsValue, ByVal cmbExpenseType)
        Dim dtsAllTable As New DataTable
        dtsAllTable = ExpenseReport.Get_VlaueOfExpense(StartDate, EndDate, StartTime, EndTime, PointNumber, cmbExpenseType)
        Dim objReportDocument As New ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\TotalExpensesReportByType.rpt")
        Else
            objReportDocument.Load("Rpt\TotalExpensesReportByTypeArabic.rpt")
        End If

        ' SetDataSource runs in both the try and the catch, so the table is bound whether or not
        ' VerifyDatabase throws. If VerifyDatabase succeeds but binding fails, binding is simply
        ' tried once more.
        Try
            objReportDocument.VerifyDatabase()
            objReportDocument.SetDataSource(dtsAllTable)
        Catch ex As Exception
            objReportDocument.SetDataSource(dtsAllTable)

        End Try

        objReportDocument.SetParameterValue("FromDate", StartDate)
        objReportDocument.SetParameterValue("ToDate", EndDate)
        ' A time that trims to just ':' counts as no start time and is shown as 00:00.
        If StartTime.ToString.Trim <> ":" Then
            objReportDocument.SetParameterValue("FromTime", StartTime)
        Else
            objReportDocument.SetParameterValue("FromTime", "00:00 ")
        End If
        ' With no end time, the shown end depends on StartDate: a start before the present moment
        ' gives 23:59, and otherwise the current time of day is used. For example, a StartDate of
        ' today at 00:00 is earlier than Now and gives 23:59. Only a StartDate later than now
        ' gives the current clock time, which is passed as a TimeSpan rather than a string.
        If EndTime.ToString.Trim <> ":" Then
            objReportDocument.SetParameterValue("ToTime", EndTime)
        Else
            If StartDate < Date.Now Then
                objReportDocument.SetParameterValue("ToTime", "23:59")
            Else
                objReportDocument.SetParameterValue("ToTime", Date.Now.TimeOfDay)
            End If

        End If

        ' -1 means every point of sale, and the parameter then takes the language-specific 'all
        ' points' label.
        If PointNumber <> -1 Then
            objReportDocument.SetParameterValue("PointNumber", PointNumber)
        Else
            If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
                objReportDocument.SetParameterValue("PointNumber", "All_Point")
            Else
                objReportDocument.SetParameterValue("PointNumber", "جميع نقاط البيع")
            End If

        End If
        objReportDocument.SetParameterValue("TotalReturnsValue", TotalReturnsValue)

        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            'this case to when default print diffrent with choosed printer
            Try
                Dim Searcher As System.Management.ManagementObjectSearcher
                Dim PrinterCollection As System.Management.ManagementObjectCollection
                Dim Printer As System.Management.ManagementObject
                Searcher = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                PrinterCollection = Searcher.Get()
                For Each Printer In PrinterCollection
                    objReportDocument.PrintOptions.PrinterName = Printer.GetPropertyValue("name")
                Next Printer
            Catch ex1 As Exception
            End Try
        End Try
        objReportDocument.PrintToPrinter(1, True, 0, 0)

        Return objReportDocument
    End Function
    ''' <summary>
    ''' Uses the same query and the same time and point rules as
    ''' FillTheCrystal_TotalExpenseType1111, but with the detail templates and no TotalReturnsValue
    ''' parameter. It does not print; the configured document is only returned.
    ''' </summary>
    Public Shared Function FillTheCrystal_TotalExpenseTypeByGroup1111(ByVal StartDate, ByVal EndDate, ByVal PointNumber, ByVal StartTime, ByVal EndTime, ByVal cmbExpenseType)
        Dim dtsAllTable As New DataTable
        dtsAllTable = ExpenseReport.Get_VlaueOfExpense(StartDate, EndDate, StartTime, EndTime, PointNumber, cmbExpenseType)
        Dim objReportDocument As New ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\DetalisExpensesReportByType.rpt")
        Else
            objReportDocument.Load("Rpt\DetailsExpensesReportByTypeArabic.rpt")
        End If

        Try
            objReportDocument.VerifyDatabase()
            objReportDocument.SetDataSource(dtsAllTable)
        Catch ex As Exception
            objReportDocument.SetDataSource(dtsAllTable)

        End Try

        objReportDocument.SetParameterValue("FromDate", StartDate)
        objReportDocument.SetParameterValue("ToDate", EndDate)
        If StartTime.ToString.Trim <> ":" Then
            objReportDocument.SetParameterValue("FromTime", StartTime)
        Else
            objReportDocument.SetParameterValue("FromTime", "00:00 ")
        End If
        If EndTime.ToString.Trim <> ":" Then
            objReportDocument.SetParameterValue("ToTime", EndTime)
        Else
            If StartDate < Date.Now Then
                objReportDocument.SetParameterValue("ToTime", "23:59")
            Else
                objReportDocument.SetParameterValue("ToTime", Date.Now.TimeOfDay)
            End If

        End If

        If PointNumber <> -1 Then
            objReportDocument.SetParameterValue("PointNumber", PointNumber)
        Else
            If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
                objReportDocument.SetParameterValue("PointNumber", "All_Point")
            Else
                objReportDocument.SetParameterValue("PointNumber", "جميع نقاط البيع")
            End If

        End If


        ' This is the same printer fallback as the other functions, and the returned document
        ' carries whichever printer name was accepted.
        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            'this case to when default print diffrent with choosed printer
            Try
                Dim Searcher As System.Management.ManagementObjectSearcher
                Dim PrinterCollection As System.Management.ManagementObjectCollection
                Dim Printer As System.Management.ManagementObject
                Searcher = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                PrinterCollection = Searcher.Get()
                For Each Printer In PrinterCollection
                    objReportDocument.PrintOptions.PrinterName = Printer.GetPropertyValue("name")
                Next Printer
            Catch ex1 As Exception
            End Try
        End Try
        Return objReportDocument
    End Function
    ''' <summary>
    ''' Prints one receipt voucher by ID. The statement text, bank name, customer name and check
    ''' flag come from the caller, not from the fetched row, and go straight into report parameters.
    ''' </summary>
    Public Shared Function PrintReceiptVoucherByID1111(ByVal ReceiptVoucherByID, ByVal ReceiptVouchValStmt, ByVal BankName, ByVal CustName, ByVal ShowSheck)
        Dim dtsAllTable As New DataTable
        dtsAllTable = ReceiptVoucherData.ReturnReceiptVoucherByID(ReceiptVoucherByID)
        Dim objReportDocument As New ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\ReceiptVoucherEn.rpt")
        Else
            objReportDocument.Load("Rpt\ReceiptVoucherAr.rpt")
        End If

        Try
            objReportDocument.VerifyDatabase()
            objReportDocument.SetDataSource(dtsAllTable)
        Catch ex As Exception
            objReportDocument.SetDataSource(dtsAllTable)
        End Try

        objReportDocument.SetParameterValue("ReceiptVouchValStmt", ReceiptVouchValStmt)
        objReportDocument.SetParameterValue("BankName", BankName)
        objReportDocument.SetParameterValue("CustName", CustName)
        ' The argument ShowSheck feeds the report parameter named ShowCheck.
        objReportDocument.SetParameterValue("ShowCheck", ShowSheck)

        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            'this case to when default print diffrent with choosed printer
            Try
                Dim Searcher As System.Management.ManagementObjectSearcher
                Dim PrinterCollection As System.Management.ManagementObjectCollection
                Dim Printer As System.Management.ManagementObject
                Searcher = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                PrinterCollection = Searcher.Get()
                For Each Printer In PrinterCollection
                    objReportDocument.PrintOptions.PrinterName = Printer.GetPropertyValue("name")
                Next Printer
            Catch ex1 As Exception
            End Try
        End Try

        objReportDocument.PrintToPrinter(1, True, 0, 0)
        Return objReportDocument
    End Function
    ''' <summary>
    ''' Takes an already built table instead of querying, binds it to the pre-sales invoice template
    ''' and prints it. The table is declared ByRef but is never reassigned here.
    ''' </summary>
    Public Shared Function Print1111(ByRef dtsAllTable)
        Dim objReportDocument As New ReportDocument
        If SharedModule.LanguageOfReportInSalesReportPage = 1 Then
            objReportDocument.Load("Rpt\PreSalesInvoice.rpt")
        Else
            objReportDocument.Load("Rpt\PreSalesInvoiceAR.rpt")
        End If

        Try

            objReportDocument.VerifyDatabase()
            objReportDocument.SetDataSource(dtsAllTable)

        Catch ex As Exception
            objReportDocument.SetDataSource(dtsAllTable)
        End Try

        Try
            objReportDocument.PrintOptions.PrinterName = SharedModule.PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            'this case to when default print diffrent with choosed printer
            Try
                Dim Searcher As System.Management.ManagementObjectSearcher
                Dim PrinterCollection As System.Management.ManagementObjectCollection
                Dim Printer As System.Management.ManagementObject
                Searcher = New System.Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                PrinterCollection = Searcher.Get()
                For Each Printer In PrinterCollection
                    objReportDocument.PrintOptions.PrinterName = Printer.GetPropertyValue("name")
                Next Printer
            Catch ex1 As Exception
            End Try
        End Try
        ' Printing comes after the printer lookup, so the configured name or the fallback match is
        ' the one in effect.
        objReportDocument.PrintToPrinter(1, True, 0, 0)
        Return objReportDocument
    End Function
End Class
