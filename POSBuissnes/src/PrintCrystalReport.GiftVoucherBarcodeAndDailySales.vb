' Prints a gift voucher and product barcode labels, and builds a daily product-sales report, all
' with Crystal Reports. Each routine loads a DataTable from a data-access call and binds it to a
' compiled report. LanguageOfReportInSalesReportPage picks the layout: 1 is the layout whose label
' formulas are filled from ChangeReports. Printers are set the same way everywhere: assign the
' configured name, and if that throws, search Win32_Printer over WMI with a LIKE match on the name
' escaped by WqlEscape. The voucher and barcode routines print and then dispose, while the daily
' report routine returns its document unprinted.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Markup
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Web
Imports POSDataAccess
Imports System.Management
Imports Newtonsoft.Json
Imports System.Net.Http.Headers
Imports System.Net.Http
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports QRCoder
Partial Public Class PrintCrystalReport


  ''' <summary>
  ''' Prints one copy of the latest voucher from GiftVoucher.dtGetLastGiftVoucher on the cash
  ''' printer. Only language 1 fills label formulas; the other layout keeps its built-in text.
  ''' </summary>
  Public Shared Sub PrintGiftVoucher()
    Dim dtReportData As New DataTable
    dtReportData = GiftVoucher.dtGetLastGiftVoucher()
    Dim cryRpt As New ReportDocument
    Dim ReportINCRYStal As New GiftVoucherCR()
    Dim ReportINCRYStalArabic As New GiftVoucherCRArabic()

    If LanguageOfReportInSalesReportPage = 1 Then
      ReportINCRYStal.SetDataSource(dtReportData)
      cryRpt = ReportINCRYStal
      ' Each translated label is wrapped in single quotes so the formula field holds a Crystal
      ' string literal rather than an expression.
      cryRpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
      cryRpt.DataDefinition.FormulaFields("lblGiftVoucher").Text = "'" & ChangeReports("lblGiftVoucher") & "'"
      cryRpt.DataDefinition.FormulaFields("lblJD").Text = "'" & ChangeReports("lblJD") & "'"
      cryRpt.DataDefinition.FormulaFields("lblPhone").Text = "'" & ChangeReports("lblPhone") & "'"
      cryRpt.DataDefinition.FormulaFields("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
      cryRpt.DataDefinition.FormulaFields("lblFor").Text = "'" & ChangeReports("lblFor") & "'"
      cryRpt.DataDefinition.FormulaFields("lblExpiredin").Text = "'" & ChangeReports("lblExpiredin") & "'"
      cryRpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

    Else
      ReportINCRYStalArabic.SetDataSource(dtReportData)
      cryRpt = ReportINCRYStalArabic
    End If
    ' Date.Now.Date drops the time, so with ValidDate = 30 the expiry is midnight 30 days from
    ' today.
    cryRpt.SetParameterValue("EndDate", Date.Now.Date.AddDays(ValidDate))
    Try
      ' Any exception from assigning the name, not only an unknown printer, sends control to the
      ' WMI search.
      cryRpt.PrintOptions.PrinterName = CashPrinterName
    Catch ex As Exception
      Try
        Dim objMngmntObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & WqlEscape(CashPrinterName) & "%'")
        Dim colPrinters As ManagementObjectCollection = objMngmntObjectSearcher.Get()

        ' Each match overwrites the last, so the final printer WMI returns wins; with no match or
        ' a failed query the earlier printer setting stays and the error is swallowed.
        For Each objManagementObject As ManagementObject In colPrinters
          cryRpt.PrintOptions.PrinterName = CStr(objManagementObject("name"))

        Next
      Catch ex2 As Exception

      End Try
    End Try
    ' One copy, collated, every page.
    cryRpt.PrintToPrinter(1, True, 0, 0)
    ' The document is closed and disposed after printing, and the DataTable is disposed with it.
    cryRpt.Close()
    cryRpt.Dispose()
    dtReportData.Dispose()
  End Sub

  ''' <summary>
  ''' Prints NOC copies of the barcode label for product P_ID, choosing an A10 or A4 layout from the
  ''' printer settings and a 13 or 8 variant from BarcodeLength.
  ''' </summary>
  Public Shared Sub ProductBarcodeCR(P_ID, company, phoneNo, note, NOC, BarcodeLength, CompID, BranchID)
    ' A non-empty A10 replaces the configured A10 printer name before it is used further down.
    If A10 <> "" Then BarcodePrintOption_PrinterA10Name = A10
    Dim dsBarcodeCurrency As DataSet
    Dim dtReportData As New DataTable
    dtReportData = Product.dtGetProductBarcodeByID(P_ID, CompID, BranchID)

    Dim cryRpt As New ReportDocument
    Dim ReportINCRYStal13 As New PrintProductBarcodeCR13
    Dim ReportINCRYStal8 As New PrintProductBarcodeCR8

    Dim ReportINCRYStalA416 As New PrintProductBarcodeCRA416
    Dim ReportINCRYStalA48 As New PrintProductBarcodeCRA48

    ' Flags in this array are compared with the exact string "T"; any other value counts as off.
    Dim Print As String() = Product.GetAllPrinterSettings()
    ' 0=>Company
    ' 1=>Barcode
    ' 2=>BarcodeNumber
    ' 3=>EngDesc
    ' 4=>ArbDesc
    ' 5=>ItemNumber
    ' 6=>Price
    ' 7=>Edesc
    ' 8=>a10
    ' 9=>A4x16
    If Print(8).ToString() = "T" Then
      ' Both language branches pick the same layouts, so only the length matters: 13 selects
      ' PrintProductBarcodeCR13, while 9 or 8 select PrintProductBarcodeCR8.
      If LanguageOfReportInSalesReportPage = 1 Then
        If BarcodeLength > 9 Then
          ReportINCRYStal13.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStal13
        Else
          ReportINCRYStal8.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStal8
        End If
      Else
        If BarcodeLength > 9 Then
          ReportINCRYStal13.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStal13
        Else
          ReportINCRYStal8.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStal8
        End If
      End If
    End If

    ' If both flags are "T", the A10 report set up above is kept, matching the A10 printer chosen
    ' further down.
    If Print(9).ToString() = "T" AndAlso Print(8).ToString() <> "T" Then
      ' As in the A10 block, language does not change the choice: a length above 9 selects
      ' PrintProductBarcodeCRA416, otherwise PrintProductBarcodeCRA48.
      If LanguageOfReportInSalesReportPage = 1 Then
        If BarcodeLength > 9 Then
          ReportINCRYStalA416.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStalA416
        Else
          ReportINCRYStalA48.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStalA48
        End If
      Else
        If BarcodeLength > 9 Then
          ReportINCRYStalA416.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStalA416
        Else
          ReportINCRYStalA48.SetDataSource(dtReportData)
          cryRpt = ReportINCRYStalA48
        End If
      End If
    End If

    ' The on/off flags are passed to the report as trimmed strings, not booleans.
    cryRpt.SetParameterValue("companyName", company)
    cryRpt.SetParameterValue("PhoneNo", phoneNo)
    cryRpt.SetParameterValue("Note", note)
    cryRpt.SetParameterValue("PrintBarcodeNumber", Print(2).ToString().Trim())
    cryRpt.SetParameterValue("PrintBarcode", Print(1).ToString().Trim())
    cryRpt.SetParameterValue("PrintPrice", Print(6).ToString().Trim())
    cryRpt.SetParameterValue("PrintEDesc", Print(7).ToString().Trim())
    cryRpt.SetParameterValue("PrintCompany", Print(0).ToString().Trim())
    dsBarcodeCurrency = CurrencySetting.GetCurrencyInformation()
    Dim CurCode As String = ""
    ' The currency code stays empty unless price printing is on. It then defaults to "JD" and is
    ' replaced by CurrencyCode from the first currency row when that row exists and the value is
    ' not DBNull.
    If Print(6).ToString().Trim() = "T" Then
      CurCode = "JD"
      If dsBarcodeCurrency.Tables(0).Rows.Count <> 0 Then
        CurCode = IIf(IsDBNull(dsBarcodeCurrency.Tables(0).Rows(0)("CurrencyCode")), CurCode, dsBarcodeCurrency.Tables(0).Rows(0)("CurrencyCode"))
      End If

    End If
    cryRpt.SetParameterValue("Cur_Code", CurCode)
    ' Printer choice follows the same order as the layout: the A10 flag wins over the A4 flag.
    If Print(8).ToString() = "T" Then
      Try
        cryRpt.PrintOptions.PrinterName = BarcodePrintOption_PrinterA10Name
      Catch ex As Exception
        Try
          Dim objMngmntObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & WqlEscape(BarcodePrintOption_PrinterA10Name) & "%'")
          Dim colPrinters As ManagementObjectCollection = objMngmntObjectSearcher.Get()

          For Each objManagementObject As ManagementObject In colPrinters
            cryRpt.PrintOptions.PrinterName = CStr(objManagementObject("name"))

          Next
        Catch ex2 As Exception

        End Try
      End Try

      ' NOC is the number of copies, printed collated, every page.
      cryRpt.PrintToPrinter(NOC, True, 0, 0)
    ElseIf Print(9).ToString() = "T" Then
      Try
        ' The A4 layout first tries a printer named "Lable"; the fallback search below matches on
        ' the A4 printer name.
        cryRpt.PrintOptions.PrinterName = "Lable"
      Catch ex As Exception
        Try
          Dim objMngmntObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & WqlEscape(BarcodePrintOption_PrinterA4Name) & "%'")
          Dim colPrinters As ManagementObjectCollection = objMngmntObjectSearcher.Get()

          For Each objManagementObject As ManagementObject In colPrinters
            cryRpt.PrintOptions.PrinterName = CStr(objManagementObject("name"))

          Next
        Catch ex2 As Exception

        End Try
      End Try
      cryRpt.PrintToPrinter(NOC, True, 0, 0)
    End If


    cryRpt.Close()
    GC.Collect()
    cryRpt.Dispose()
    dtReportData.Dispose()
  End Sub

  ''' <summary>
  ''' Builds the daily product-sales report for the given date, time, cashier and point filters. It
  ''' sets its printer but neither prints nor disposes, so the caller owns the returned document.
  ''' </summary>
  Public Shared Function PrintDailyReportToSalesProducts(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo)
    Dim dtReportData As New DataTable
    dtReportData = SalesReportMaker.Get_ReportOfAllSalesByDate(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, BranchNo)

    Dim cryRpt As New ReportDocument
    Dim ReportINCRYStal As New DailyReportToSalesProducts()
    Dim ReportINCRYStalArabic As New DailyReportToSalesProductsArabic()

    If LanguageOfReportInSalesReportPage = 1 Then

      ReportINCRYStal.SetDataSource(dtReportData)
      cryRpt = ReportINCRYStal

      cryRpt.DataDefinition.FormulaFields("lblReportsalesofproducts").Text = "'" & ChangeReports("lblReportsalesofproducts") & "'"
      cryRpt.DataDefinition.FormulaFields("lblPointHash").Text = "'" & ChangeReports("lblPointHash") & "'"
      cryRpt.DataDefinition.FormulaFields("lblFromDate").Text = "'" & ChangeReports("lblFromDate") & "'"
      cryRpt.DataDefinition.FormulaFields("lblToDate").Text = "'" & ChangeReports("lblToDate") & "'"
      cryRpt.DataDefinition.FormulaFields("lblFromTime").Text = "'" & ChangeReports("lblFromTime") & "'"
      cryRpt.DataDefinition.FormulaFields("lblToTime").Text = "'" & ChangeReports("lblToTime") & "'"
      cryRpt.DataDefinition.FormulaFields("lblCQty").Text = "'" & ChangeReports("lblCQty") & "'"
      cryRpt.DataDefinition.FormulaFields("lblSoldQty").Text = "'" & ChangeReports("lblSoldQty") & "'"
      cryRpt.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
      cryRpt.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
      cryRpt.DataDefinition.FormulaFields("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
      cryRpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
    Else

      ReportINCRYStalArabic.SetDataSource(dtReportData)
      cryRpt = ReportINCRYStalArabic
      cryRpt.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
    End If

    ' -1 means all cashiers. For one cashier the name comes from the first data row, and is left
    ' blank when there are no rows.
    If CasherID <> -1 Then
      cryRpt.SetParameterValue("Cashier", ChangeReports("lblCashier") & If(dtReportData.Rows.Count > 0, dtReportData.Rows(0)("User_Full_Name"), ""))
    Else
      cryRpt.SetParameterValue("Cashier", ChangeReports("lblCashierAllUser"))
    End If

    ' A bare ":" is treated as no start time and shown as 00:00.
    If StartTime.ToString.Trim <> ":" Then
      cryRpt.SetParameterValue("FromTime", StartTime)
    Else
      cryRpt.SetParameterValue("FromTime", "00:00")
    End If
    If EndTime.ToString.Trim <> ":" Then
      cryRpt.SetParameterValue("ToTime", EndTime)
    Else

      ' StartDate is compared with the current date and time. A start date of today at midnight is
      ' already earlier than now and gets 23:59; only a start later than now shows the current
      ' time of day.
      If StartDate < System.DateTime.Now Then
        cryRpt.SetParameterValue("ToTime", "23:59")
      Else
        cryRpt.SetParameterValue("ToTime", System.DateTime.Now.TimeOfDay)
      End If
    End If

    cryRpt.SetParameterValue("PointNumber", PointNumber)
    cryRpt.SetParameterValue("FromDate", StartDate)

    ' Cash in drawer and the delivery totals are filtered by r_CompID and r_BranchID, not by the
    ' BranchNo argument used for the sales rows.
    cryRpt.SetParameterValue("CashInDrawer", SalesReportMakerDataAcces.GetCashInDrawer(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID))

    cryRpt.SetParameterValue("ToDate", EndDate)
    ' The delivery query must return at least one row, since only Rows(0) is read for the sum and
    ' the count.
    Dim dt As DataTable = SalesReportMakerDataAcces.CountOfDeliveryOrder(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)
    cryRpt.SetParameterValue("TheCostOfDelivery", dt.Rows(0)("SumDelivery"))
    cryRpt.SetParameterValue("CountOfDileveryOrder", dt.Rows(0)("CountOfDelivary"))

    Try
      ' Only the printer is set here; printing is left to whoever receives the returned report.
      cryRpt.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
    Catch ex As Exception
      Try
        Dim objMngmntObjectSearcher As ManagementObjectSearcher = New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & WqlEscape(PrinterNameOfReportInSalesReportPage) & "%'")
        Dim colPrinters As ManagementObjectCollection = objMngmntObjectSearcher.Get()

        For Each objManagementObject As ManagementObject In colPrinters
          cryRpt.PrintOptions.PrinterName = CStr(objManagementObject("name"))

        Next
      Catch ex2 As Exception

      End Try
    End Try

    Return cryRpt
  End Function

  ''' <summary>
  ''' Escapes a printer name for the single-quoted WQL LIKE literal. Backslashes are doubled before
  ''' quotes are escaped, because reversing the order would double the backslash that escaping a
  ''' quote adds. For example, Front's\HP becomes Front\'s\\HP. Nothing is returned as Nothing.
  ''' </summary>
  Private Shared Function WqlEscape(value As String) As String
    If value Is Nothing Then Return value
    Return value.Replace("\", "\\").Replace("'", "\'")
  End Function

End Class
