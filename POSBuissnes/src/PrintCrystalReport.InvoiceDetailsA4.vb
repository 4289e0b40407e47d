' Prints one sales invoice through Crystal Reports. It loads the invoice's tax and item data into
' a DataTable and picks one of eight report layouts from four choices: whether the company is
' under tax, whether the invoice language is 1, whether A4 output is requested, and whether a
' customized A4 layout is asked for. It then fills that layout's label formulas, parameters and
' printer name, and prints a number of copies set by the order type. Settings come from
' GetAllSettings as a string array read by fixed index. Many other inputs are unqualified shared
' values such as the language, printer names, copy counts and customer card. Every layout object
' is created before the choice and disposed at the end.
Imports POSDataAccess
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Data.SqlClient
Imports POSBuissnes.ProgramSettings
Partial Public Class PrintCrystalReport
      ''' <summary>
      ''' Returns without printing when the tax query gives no rows. Print errors are caught and
      ''' written to debug output, so callers get no sign of failure. Settings are read for the
      ''' shared PointNumber, r_CompID and r_BranchID, not for the point_No, CompID and BranchID
      ''' arguments, which only feed the order-number and tax queries.
      ''' </summary>
      Public Shared Sub PrintDetailsOfInvoiceByInvoiceIDA4(InvoiceID As Integer, PrintToA4 As Boolean, SellTimeAndDate As String, point_No As Integer, CompanyIncludeTax As Boolean, CompID As Integer, BranchID As Integer, Optional Frm_SalesReport As Boolean = False, Optional IsCustomizeA4 As Boolean = False)
    Dim apppath As New DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))

    Dim dtTax As New DataTable
      Dim OrderNumber As Integer = 0

      ' An empty SellTimeAndDate takes the current order number from the shared StartTime. Any
      ' other value looks up the order number for that date string.
      If SellTimeAndDate = "" Then
        OrderNumber = PrintCrystalReportDataAcces.Get_CurrentOrderNumber(StartTime, CompID, BranchID)
        Debug.Print(OrderNumber.ToString)
      Else
        OrderNumber = PrintCrystalReportDataAcces.Get_OrderNumberOnAspecificDate(SellTimeAndDate, CompID, BranchID)
      End If

      Dim arrInfo() As String = programsettings.GetAllSettings(PointNumber, r_CompID, r_BranchID)
    If OrderNumber > CInt(arrInfo(199)) And CInt(arrInfo(199)) <> 0 Then
    End If
    Debug.Print(PointNumber.ToString)

    ' Gets the rows every layout binds to, for this invoice and point. Returning on an empty table
    ' happens before any report object exists, and it is what lets the code below read Rows(0)
    ' freely.
    dtTax = SalesReportMaker.GetAllInformationAboutTax(CompanyIncludeTax, InvoiceID, "-1", "-1", ":", ":", point_No)
    If dtTax.Rows.Count = 0 Then Exit Sub

      ' All layouts are built here whatever the branch, and the one chosen is later assigned to
      ' rptst. Each one not chosen is disposed at the end by DisposeIfUnused, so a new layout
      ' variable added here needs a matching call there.
      Dim rptst As New ReportDocument
      Dim DIV As New DetailsOfInvoice
    Dim DIVNU As New DetailsOfInvoiceNU
    Dim DIVNUA4 As New DetailsOfInvoiceNUA4
    ' These three are typed Object because they can hold different layout classes. Their
    ' SetDataSource calls and their assignment to rptst are late-bound, so a wrong class only
    ' fails at run time.
    Dim DIVA4 As Object
        Dim DIVA4Arabic As New Object
    Dim DIVAr As New DetailsOfInvoiceArabic

    Dim DIVArNU As New DetailsOfInvoiceArabicNU

      Dim DIVNU_ARA4 As New Object

      If IsCustomizeA4 Then
        ' A setting of 0 selects the taxed layout. Any other number selects
        ' DetailsOfInvoiceA4WithoutTax, and that holds for customized and standard A4 alike.
        If CInt(arrInfo(45)) = 0 Then
          DIVA4 = New A4Customized()
        Else
          DIVA4 = New DetailsOfInvoiceA4WithoutTax()
        End If
      Else
        If CInt(arrInfo(45)) = 0 Then
          DIVA4 = New DetailsOfInvoiceA4()
        Else
          DIVA4 = New DetailsOfInvoiceA4WithoutTax()
        End If
      End If


      ' With IsCustomizeA4, the Arabic A4 layouts are also replaced by A4Customized. A customized
      ' print therefore uses the same layout class in every language and tax branch that reaches
      ' A4.
      If IsCustomizeA4 Then
        DIVA4Arabic = New A4Customized()
      Else
        DIVA4Arabic = New DetailsOfInvoiceArabicA4()
      End If

      If IsCustomizeA4 Then
        DIVNU_ARA4 = New A4Customized()
      Else
        DIVNU_ARA4 = New DetailsOfInvoiceArabicNUA4()
      End If
    Debug.Print(dtTax.Rows.Count)
    ' Runs before any SetDataSource call, so whatever ColumnQRProcessing changes in dtTax is what
    ' the chosen report binds. Tables without a QR_Code column skip it.
    If dtTax.Columns.Contains("QR_Code") Then
                ColumnQRProcessing(dtTax, InvoiceID)
            End If
    ' An empty dtTax has returned above, so row 0 is there. Taxed and untaxed invoices use
    ' different layout classes.
    If dtTax.Rows(0).Item("Comp_UnderTax") = True Then
      If PrintInvoiceLanguage = 1 Then
        If PrintToA4 = False Then
            ' Receipt-size taxed English layout. Each caption is wrapped in single quotes so
            ' Crystal reads the formula as a string constant. The names must match formula fields
            ' defined in this layout.
            DIV.SetDataSource(dtTax)
            rptst = DIV
            rptst.DataDefinition.FormulaFields.Item("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblAmount").Text = "'" & ChangeReports("lblAmount") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblAllPricesincludestax").Text = "'" & ChangeReports("lblAllPricesincludestax") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblHAVEANICEDAY").Text = "'" & ChangeReports("lblHAVEANICEDAY") & "'"
            rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
          ' A4 taxed English uses whichever class was put in DIVA4 above. That can be A4Customized
          ' or the tax-free A4 layout, so every formula name set here has to exist in all three
          ' classes.
          DIVA4.SetDataSource(dtTax)
          rptst = DIVA4
          rptst.DataDefinition.FormulaFields.Item("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblService").Text = "'" & ChangeReports("lblService") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblSubTotal").Text = "'" & ChangeReports("lblSubTotal") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblBarcode").Text = "'" & ChangeReports("lblBarcode") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTax").Text = "'" & ChangeReports("lblTax") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPhone").Text = "'" & ChangeReports("lblPhone") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCustPhone").Text = "'" & ChangeReports("lblCustPhone") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCustAddress").Text = "'" & ChangeReports("lblCustAddress") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCustPhone").Text = "'" & ChangeReports("lblCustPhone") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCustAddress").Text = "'" & ChangeReports("lblCustAddress") & "'"
        End If
      Else
        If PrintToA4 = False Then
          DIVAr.SetDataSource(dtTax)
          rptst = DIVAr
          rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
          DIVA4Arabic.SetDataSource(dtTax)
          rptst = DIVA4Arabic
          rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        End If
      End If
    Else
      If PrintInvoiceLanguage = 1 Then
        If PrintToA4 = False Then
          ' Untaxed company, English receipt layout. Its caption set differs from the taxed one,
          ' for example lblTotal in place of lblPrice.
          DIVNU.SetDataSource(dtTax)
          rptst = DIVNU
          rptst.DataDefinition.FormulaFields.Item("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblService").Text = "'" & ChangeReports("lblService") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
          ' Untaxed company, English A4 layout. Unlike DIVA4, this one is not swapped for
          ' A4Customized.
          DIVNUA4.SetDataSource(dtTax)
          rptst = DIVNUA4
          rptst.DataDefinition.FormulaFields.Item("lblInvoiceNumber").Text = "'" & ChangeReports("lblInvoiceNumber") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblP").Text = "'" & ChangeReports("lblP") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblInvoiceDate").Text = "'" & ChangeReports("lblInvoiceDate") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPrice").Text = "'" & ChangeReports("lblPrice") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblNumberofitems").Text = "'" & ChangeReports("lblNumberofitems") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPaid").Text = "'" & ChangeReports("lblPaid") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblAddress").Text = "'" & ChangeReports("lblAddress") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblCh").Text = "'" & ChangeReports("lblCh") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblService").Text = "'" & ChangeReports("lblService") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblPaymentType").Text = "'" & ChangeReports("lblPaymentType") & "'"
          rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        End If
      Else
        If PrintToA4 = False Then
          DIVArNU.SetDataSource(dtTax)
          rptst = DIVArNU
          rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else
          ' May hold A4Customized when IsCustomizeA4 is set, as arranged above.
          DIVNU_ARA4.SetDataSource(dtTax)
          rptst = DIVNU_ARA4
          rptst.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        End If
      End If
    End If
      ' The Rows(0) reads in this block depend on this check.
      If dtTax.Rows.Count > 0 Then


        ' A null or empty tax number becomes a single space, so the parameter always gets a value.
        ' Otherwise it carries a language-specific caption. For example, with language 1 and
        ' number 123 the value is "Tax Number :123".
        If dtTax.Rows(0).Item("Tax_Number").Equals(DBNull.Value) OrElse dtTax.Rows(0).Item("Tax_Number") = "" Then
          rptst.SetParameterValue("TaxNumber", " ")
        Else
          If PrintInvoiceLanguage = 1 Then
            rptst.SetParameterValue("TaxNumber", "Tax Number :" & dtTax.Rows(0).Item("Tax_Number"))
          Else
            rptst.SetParameterValue("TaxNumber", dtTax.Rows(0).Item("Tax_Number") & " : الرقم الضريبي")
          End If
          ' Set after the captioned value, so for customized A4 this call overwrites it with the
          ' bare number.
          If IsCustomizeA4 Then
            rptst.SetParameterValue("TaxNumber", dtTax.Rows(0).Item("Tax_Number"))
          End If
        End If

        ' Only delivery orders pass the shared DeliveryValueInGeneral; every other order type
        ' passes 0.
        If dtTax.Rows(0).Item("Order_Type_No") = OrderType.Delivery Then
          rptst.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)
        Else
          rptst.SetParameterValue("DeliveryValue", 0)
        End If
        rptst.SetParameterValue("TaxValueInGeneral", DeliveryTaxPer)
        ' The OrderNumber parameter receives the InvoiceID argument, not the order number looked
        ' up above.
        rptst.SetParameterValue("OrderNumber", InvoiceID)
        ' Sets the shared TypePrice to 1 on every call, and it keeps that value after this method
        ' returns.
        TypePrice = 1
        If TypePrice <> 1 Then
          If dtTax.Rows(0).Item("Comp_UnderTax") = True Then
            If TypePrice = 2 Then
              rptst.SetParameterValue("PriceType", "عروض خاصة")
            Else
              rptst.SetParameterValue("PriceType", "فاتورة جملة")
            End If
          End If
        End If
        ' Points are fetched only when the shared CustCard is non-empty and CustNo is neither -1
        ' nor 1. Otherwise the report shows "0".
        If CustCard <> "" And CustNo <> -1 And CustNo <> 1 Then
          rptst.SetParameterValue("TotalPoints", GetCustomerPoint(CustCard, CustNo, CompID, BranchID))
        Else
          rptst.SetParameterValue("TotalPoints", "0")
        End If

      If Not IsNothing(arrInfo(206)) Then
        If CBool(arrInfo(206)) = True Then
          rptst.SetParameterValue("ShowCopyRight", True)
        Else
          rptst.SetParameterValue("ShowCopyRight", False)
        End If
      Else
        rptst.SetParameterValue("ShowCopyRight", False)
      End If
      ' #####################  Print on A4 paper ############################
      If PrintToA4 = False Then
        ' Receipts go to PrintInvoicePrinterName and A4 output goes to A4PrinterName. A failure to
        ' set the name is only written to debug output, and printing still goes ahead.
        Try
          rptst.PrintOptions.PrinterName = PrintInvoicePrinterName
        Catch ex As Exception
          Debug.Print(ex.Message)
        End Try
      Else
        Try
          rptst.PrintOptions.PrinterName = A4PrinterName
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
      End If
      ' ######################################################################

      Try
      ' Each PrintToPrinter call prints one collated copy, so the loop bounds set the copy count.
      ' For example, NoOfInvoiceCopys = 2 runs i = 0 to 1 and gives two prints, while 0 gives
      ' none.
      Select Case dtTax.Rows(0).Item("Order_Type_No")
        Case OrderType.TakeAway
          ' When called from the sales report, a take-away invoice prints once whatever
          ' NoOfInvoiceCopys says.
          If Frm_SalesReport = False Then
            For i As Integer = 0 To NoOfInvoiceCopys - 1
              rptst.PrintToPrinter(1, True, 1, 0)
            Next
          Else
            rptst.PrintToPrinter(1, True, 1, 0)
          End If

        Case OrderType.Delivery

          ' Delivery copies come from the shared PrintTowCopys, whatever the caller.
          For i As Integer = 0 To PrintTowCopys - 1
            rptst.PrintToPrinter(1, True, 1, 0)
          Next

        Case Else
          rptst.PrintToPrinter(1, True, 1, 0)
      End Select




        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

      End If
        ' Releases the chosen report first. The DisposeIfUnused calls then skip that same instance
        ' and dispose only the seven layouts that were never used.
        rptst.Refresh()
      rptst.Close()
      rptst.Dispose()
      DisposeIfUnused(DIV, rptst)
      DisposeIfUnused(DIVNU, rptst)
      DisposeIfUnused(DIVNUA4, rptst)
      DisposeIfUnused(DIVA4, rptst)
      DisposeIfUnused(DIVA4Arabic, rptst)
      DisposeIfUnused(DIVAr, rptst)
      DisposeIfUnused(DIVArNU, rptst)
      DisposeIfUnused(DIVNU_ARA4, rptst)
      ' Forces a collection after the report objects are released.
      GC.Collect()
      dtTax.Dispose()
    End Sub

    ''' <summary>
    ''' Compares by reference with IsNot, so only the exact instance held in used is skipped. Each
    ''' report passed in must be a ReportDocument, or the CType cast fails.
    ''' </summary>
    Private Shared Sub DisposeIfUnused(report As Object, used As ReportDocument)
      If report IsNot used Then
        CType(report, ReportDocument).Dispose()
      End If
    End Sub

  End Class
