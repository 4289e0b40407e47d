' Records the item lines of a hold order in temporary order tables and prints kitchen tickets for
' them through Crystal Reports. The method first calls GetTable, then works from three tables:
' lines to print as new, lines removed from the hold, and lines added to it. With no removals and
' no additions, the hold's temp rows are rebuilt from the incoming lines. Otherwise, removed and
' added lines are appended with a MaxId and a trailing marker. When hold printing is on, each
' non-empty table becomes a ticket, sent either to one configured hold printer or, for each
' installed printer, with only the items the data layer returns for that printer. Layout, captions
' and printer choice come from shared settings such as PrintHold, PrintHoldLanguage,
' TypeOfSystemIsRestaurant and nR_ID, and a printer name that cannot be set directly is matched
' through WMI by partial name.
Imports POSBuissnes.CLS
Imports POSDataAccess
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO.Ports

Imports System.Drawing.Printing
Imports System.Management

Partial Public Class PrintCrystalReport
#Region "Region PrintHoldCrystalReporAutoRepairt"
    ''' <summary>
    ''' Takes the current item lines of a hold (dtInformation, one row per line with columns such as
    ''' SalePrice, Barcode, ItemName and Quantity), the hold and order numbers, a customer name, a
    ''' caption letter and a car description. All database writes happen before any ticket is built.
    ''' The writes run even when PrintHold is off, so the temp tables are updated whether or not
    ''' anything prints.
    ''' </summary>
    Public Shared Sub PrintHoldCrystalReporAutoRepairt(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String, ByVal CarInformation As String)
        ' These three tables are declared without instances, so every later use of Rows relies on
        ' GetTable assigning them. They are disposed only inside the PrintHold = 1 block.
        Dim DtInformation_Slave1Add As DataTable
        Dim DtInformation_Slave1Delete As DataTable
        Dim DtInformation_Slave2 As DataTable
        Static TestInformation As DataTable = dtInformation
        Dim IsCopy As Boolean

        ' GetTable receives the incoming lines and the hold number and is relied on to fill the
        ' three tables. The code below reads the Delete table's Product_Desc, SubCategorieId and
        ' P_Qty columns and the second Add table's Product_Desc.
        Call GetTable(DtInformation_Slave1Add, DtInformation_Slave1Delete, DtInformation_Slave2, dtInformation, HoldNumber, IsCopy)
        If dtInformation.Rows.Count > 0 Then
            ' Full rewrite happens only on a save with no removals and no additions: the hold's
            ' temp rows are deleted and every incoming line is inserted again. Example: three
            ' incoming lines with both change tables empty give one delete followed by three
            ' inserts at positions 0, 1 and 2. An empty dtInformation skips this block, and the
            ' Delete section below still runs.
            If DtInformation_Slave1Delete.Rows.Count = 0 AndAlso DtInformation_Slave2.Rows.Count = 0 Then
                '*********************Delete**********************
                InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                ' Each row's loop index i is passed as its position. The trailing 1 is the fixed
                ' value this first-time path writes, where the change paths below pass MaxId and a
                ' marker instead.
                For i As Integer = 0 To dtInformation.Rows.Count - 1
                    InvoiceDataAcces.AddNewTempSlaveTableFirstTime(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"), dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"), dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"), dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"), dtInformation.Rows(i)("P_ID"), dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"), dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"), CustomerName, False, 1)
                Next
            End If
        End If

        '*********************Delete********************** 
        If DtInformation_Slave1Delete.Rows.Count > 0 Then
            Dim C As Boolean = False
            ' The hold's maximum order number is read once, before the loop, so every removal row
            ' written in this pass carries the same MaxId.
            Dim MaxId As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            ' For each removed line J, C records whether any incoming line matched it by name. C
            ' is reset for each J so that a match does not carry over to the next removed line.
            For J As Integer = 0 To DtInformation_Slave1Delete.Rows.Count - 1
                C = False
                For I As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Lines are matched by name, ItemName against Product_Desc, not by barcode or
                    ' id, so two lines with the same name both match.
                    If dtInformation.Rows(I)("ItemName") = DtInformation_Slave1Delete.Rows(J)("Product_Desc") Then
                        ' A matched removal is written with the incoming line's full values
                        ' (price, barcode, cost, tax and so on) and trailing marker 3, where the
                        ' Add section below passes 2.
                        InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(I)("SalePrice"), HoldNumber, dtInformation.Rows(I)("Barcode"), dtInformation.Rows(I)("ItemName"), dtInformation.Rows(I)("G_ID"), dtInformation.Rows(I)("Unit_No"), dtInformation.Rows(I)("Quantity"), dtInformation.Rows(I)("Services"), dtInformation.Rows(I)("P_Cost"), dtInformation.Rows(I)("Discount"), dtInformation.Rows(I)("Tax"), True, dtInformation.Rows(I)("Price_Type"), dtInformation.Rows(I)("P_ID"), dtInformation.Rows(I)("NumberOfPrint"), dtInformation.Rows(I)("OldHoldNumber"), dtInformation.Rows(I)("QtyInHold"), I, dtInformation.Rows(I)("isFamilyCombo"), CustomerName, False, MaxId, 3)
                        C = True
                    End If
                Next
                ' A removed line with no incoming line of the same name still gets a row, keeping
                ' only its name, SubCategorieId and P_Qty, with every price, cost and id argument
                ' set to 0. Example: a removed line Tea with P_Qty 2 and no Tea in dtInformation
                ' gives one row with quantity 2 and price 0.
                If Not C Then
                    InvoiceDataAcces.AddNewTempSlaveTable(0, HoldNumber, 0, DtInformation_Slave1Delete.Rows(J)("Product_Desc"), DtInformation_Slave1Delete.Rows(J)("SubCategorieId"), 0, DtInformation_Slave1Delete.Rows(J)("P_Qty"), 0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, MaxId, 3)
                End If
            Next
        End If
        '************************************************* 

        '*********************Add********************** 
        If DtInformation_Slave2.Rows.Count > 0 Then
            ' MaxId is read again here, after the removal rows have been written, rather than
            ' reusing the value from the Delete section.
            Dim MaxId As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            ' Unlike the Delete section, this section has no fallback. An added line whose
            ' Product_Desc matches no ItemName writes nothing, and a name that matches several
            ' incoming lines writes one row per match.
            For J As Integer = 0 To DtInformation_Slave2.Rows.Count - 1
                For I As Integer = 0 To dtInformation.Rows.Count - 1
                    If dtInformation.Rows(I)("ItemName") = DtInformation_Slave2.Rows(J)("Product_Desc") Then
                        InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(I)("SalePrice"), HoldNumber, dtInformation.Rows(I)("Barcode"), dtInformation.Rows(I)("ItemName"), dtInformation.Rows(I)("G_ID"), dtInformation.Rows(I)("Unit_No"), dtInformation.Rows(I)("Quantity"), dtInformation.Rows(I)("Services"), dtInformation.Rows(I)("P_Cost"), dtInformation.Rows(I)("Discount"), dtInformation.Rows(I)("Tax"), True, dtInformation.Rows(I)("Price_Type"), dtInformation.Rows(I)("P_ID"), dtInformation.Rows(I)("NumberOfPrint"), dtInformation.Rows(I)("OldHoldNumber"), dtInformation.Rows(I)("QtyInHold"), I, dtInformation.Rows(I)("isFamilyCombo"), CustomerName, False, MaxId, 2)
                    End If
                Next
            Next
        End If
        '*********************Add********************** 


        '************************************************* 

        Dim report As New ReportDocument
        ' One instance of each of the three layouts is created up front. The single-printer branch
        ' of the first section picks one of them and assigns it to report, the object closed at
        ' the end.
        Dim ObjpocReportEnglish As New AutoHoldCrystalReports
        Dim ObjpocReportEnglish_CustomerName As New AutoHoldCrystalReportsWithCustomerName
        Dim ObjpocReportArabic As New AutoHoldCrystalReportsArabic

        ' All printing depends on PrintHold being 1. With any other value the method ends after
        ' the database writes above, and neither the report objects nor the three tables are
        ' closed or disposed here.
        If PrintHold = 1 Then

            '***************1*****Add  *****************
            If DtInformation_Slave1Add.Rows.Count > 0 Then
                ' PrintTypeOfKitchenPrinterName chooses the routing. When it is 1, the whole table
                ' prints as one ticket on PrintHoldPrinterName. Any other value goes to the
                ' per-printer loop further down, which prints only the items the data layer
                ' assigns to each installed printer.
                If 1 = PrintTypeOfKitchenPrinterName Then 'change location
                    ' In the single-printer path the layout depends on TypeOfSystemIsRestaurant.
                    ' When it equals WithOutTimeCounter, PrintHoldLanguage selects the English or
                    ' Arabic layout; any other value selects the layout with a customer name. The
                    ' per-printer path makes the same choice by nR_ID instead.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            ObjpocReportEnglish.SetDataSource(DtInformation_Slave1Add)
                            report = ObjpocReportEnglish
                            '*********************Arabic  language*******************************************               
                            report.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            report.DataDefinition.FormulaFields("lblCostumerName").Text = "'" & ChangeReports("lblCostumerName") & "'"
                            report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            ObjpocReportArabic.SetDataSource(DtInformation_Slave1Add)
                            report = ObjpocReportArabic
                            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        End If
                    Else
                        ' The customer-name layout gets four labels here; lblThash and
                        ' lblCostumerName are not set for it.
                        ObjpocReportEnglish_CustomerName.SetDataSource(DtInformation_Slave1Add)
                        report = ObjpocReportEnglish_CustomerName
                        '*********************Arabic  language*******************************************   
                        report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If
                    ' When PrintHoldLanguage is 1, the status text comes from ChangeReports; any
                    ' other value uses a fixed Arabic caption meaning new. Cancel is a single
                    ' space on a new-items ticket, so that field prints blank.
                    If PrintHoldLanguage = 1 Then
                        report.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                        report.SetParameterValue("Cancel", " ")

                    Else
                        report.SetParameterValue("StatusOfHold", " جديد ")
                        report.SetParameterValue("Cancel", " ")
                    End If
                    ' CarInformation is passed on every ticket, in both routing modes and in all
                    ' three sections.
                    report.SetParameterValue("CarInformation", CarInformation)
                    ' If setting PrinterName throws, the fallback asks WMI for Win32_Printer
                    ' entries whose name contains PrintHoldPrinterName and assigns each match in
                    ' turn, so the last match enumerated wins. Example: a setting of Kitchen with
                    ' printers Kitchen 1 and Kitchen 2 ends on whichever one WMI returns last.
                    ' With no match, or a failed query, the report keeps its existing printer
                    ' setting.
                    Try
                        report.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim col As ManagementObjectCollection = query.Get()
                            Dim printer As ManagementObject
                            For Each printer In col
                                report.PrintOptions.PrinterName = printer("name")
                            Next printer
                        Catch exp As Exception
                        End Try
                    End Try
                    ' Caption parameters differ by system type. With WithOutTimeCounter, the hold
                    ' name comes from HoldNumber and the customer and caption come from the
                    ' arguments. Otherwise, the hold name is looked up from the shared
                    ' _R_TableNumber, the customer comes from _R_CustomerName, and CaptionType is
                    ' not set in this branch.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        report.SetParameterValue("CustomerName", CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        report.SetParameterValue("CustomerName", _R_CustomerName)
                    End If
                    ' The arguments mean one copy, collated, every page.
                    report.PrintToPrinter(1, True, 0, 0)

                Else

                    ' Per-printer routing walks the shared list of installed printers. For each
                    ' entry's PrinterNameTex, the data layer returns this hold's items for that
                    ' printer. Example: three printers with items routed to two of them print two
                    ' tickets; a printer with no rows prints nothing.
                    Dim dtGetAllPrintersInstalledOnComputer As DataTable = SharedModule.dtGetAllPrintersInstalledOnComputer()
                    Dim DtInformation_Slave As New DataTable

                    For l As Integer = 0 To dtGetAllPrintersInstalledOnComputer.Rows.Count - 1


                        Dim dtGet_ItemOfHoldOrderByPrinterName As New DataTable
                        dtGet_ItemOfHoldOrderByPrinterName = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex"), HoldNumber)
                        ' Only printers with at least one item get a report. Each one gets its own
                        ' fresh set of layout objects, so no data source is shared across
                        ' printers.
                        If dtGet_ItemOfHoldOrderByPrinterName.Rows.Count > 0 Then


                            Dim r1 As Integer = 0
                            '*********************Arabic  language*******************************************

                            Dim report1 As New ReportDocument
                            Dim ObjpocReportEnglish1 As New AutoHoldCrystalReports
                            Dim ObjpocReportEnglish_CustomerName1 As New AutoHoldCrystalReportsWithCustomerName
                            Dim Objpoc_AutoInvoice_Restuarant1 As New AutoHoldCrystalReportsArabic
                            ' An nR_ID of -1 picks the English or Arabic layout by
                            ' PrintHoldLanguage; any other nR_ID picks the customer-name layout.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    ObjpocReportEnglish1.SetDataSource(dtGet_ItemOfHoldOrderByPrinterName)
                                    report1 = ObjpocReportEnglish1
                                    report1.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    report1.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    report1.DataDefinition.FormulaFields("lblCostumerName").Text = "'" & ChangeReports("lblCostumerName") & "'"
                                    report1.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    report1.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    report1.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else
                                    Objpoc_AutoInvoice_Restuarant1.SetDataSource(dtGet_ItemOfHoldOrderByPrinterName)
                                    report1 = Objpoc_AutoInvoice_Restuarant1
                                    report1.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                End If
                            Else
                                ObjpocReportEnglish_CustomerName1.SetDataSource(dtGet_ItemOfHoldOrderByPrinterName)
                                report1 = ObjpocReportEnglish_CustomerName1
                                report1.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                report1.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                report1.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                report1.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If
                            If PrintHoldLanguage = 1 Then
                                report1.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                                report1.SetParameterValue("Cancel", " ")
                            Else
                                report1.SetParameterValue("StatusOfHold", " جديد ")
                                report1.SetParameterValue("Cancel", " ")
                            End If
                            report1.SetParameterValue("CarInformation", CarInformation)
                            ' In the non-WithOutTimeCounter case this path also sets
                            ' ShortNameOfTheNumbering and CaptionType, which the single-printer
                            ' branch does not set.
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                report1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                report1.SetParameterValue("CustomerName", CustomerName)
                                report1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                report1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                report1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                report1.SetParameterValue("CustomerName", _R_CustomerName)
                                report1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            Try
                                ' The ticket goes to the printer it was built for. If that name
                                ' cannot be set directly, the WMI partial-name search below is
                                ' tried, and Found records whether the search assigned any
                                ' printer.
                                report1.PrintOptions.PrinterName = dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex")
                            Catch ex As Exception
                                Dim Found As Boolean = False
                                Try
                                    Dim printerName As String = dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex")
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & printerName & "%'")
                                    Dim col As ManagementObjectCollection = query.Get()
                                    Dim printer As ManagementObject
                                    For Each printer In col
                                        report1.PrintOptions.PrinterName = printer("name")
                                        Found = True
                                    Next printer
                                Catch exp As Exception
                                End Try
                                ' This second lookup runs only when the item-printer lookup found
                                ' no printer. If PrintInvoicePrinterNameWithOutTDS matches any
                                ' printer, that printer is used.
                                If Not Found Then
                                    Try
                                        Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintInvoicePrinterNameWithOutTDS & "%'")
                                        Dim col As ManagementObjectCollection = query.Get()
                                        Dim printer As ManagementObject
                                        For Each printer In col
                                            report1.PrintOptions.PrinterName = printer("name")
                                        Next printer
                                    Catch exp2 As Exception
                                    End Try
                                End If


                            End Try


                            ' After printing, the report is closed and disposed and this printer's
                            ' item table is released before the next printer is handled, so each
                            ' pass holds only its own report. GC.Collect then forces a full
                            ' collection.
                            report1.PrintToPrinter(1, True, 0, 0)
                            report1.Close()
                            report1.Dispose()
                            GC.Collect()
                            dtGet_ItemOfHoldOrderByPrinterName.Dispose()

                        End If

                    Next
                    ' The printer list is disposed once the loop ends. Each section that uses
                    ' per-printer routing fetches the list again.
                    dtGetAllPrintersInstalledOnComputer.Dispose()


                End If


            End If

            '***************2***** Delete*****************
            If DtInformation_Slave1Delete.Rows.Count > 0 Then

                ' New layout instances are made for the removal ticket, so it is not built on
                ' objects already bound to the new-items table. The report variable is then
                ' reassigned to one of them.
                ObjpocReportEnglish = New AutoHoldCrystalReports
                ObjpocReportEnglish_CustomerName = New AutoHoldCrystalReportsWithCustomerName
                ObjpocReportArabic = New AutoHoldCrystalReportsArabic

                If 1 = PrintTypeOfKitchenPrinterName Then 'change location

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then

                            ObjpocReportEnglish.SetDataSource(DtInformation_Slave1Delete)
                            report = ObjpocReportEnglish
                            '*********************Arabic  language*******************************************
                            report.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            report.DataDefinition.FormulaFields("lblCostumerName").Text = "'" & ChangeReports("lblCostumerName") & "'"
                            report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            ObjpocReportArabic.SetDataSource(DtInformation_Slave1Delete)
                            report = ObjpocReportArabic

                            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        End If
                    Else
                        ObjpocReportEnglish_CustomerName.SetDataSource(DtInformation_Slave1Delete)
                        report = ObjpocReportEnglish_CustomerName
                        '*********************Arabic  language*******************************************

                        report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If

                    ' HoldNumber is set here from the hold argument and set again below by system
                    ' type; the later call replaces this value. In the non-WithOutTimeCounter
                    ' case, the ticket therefore gets the name for _R_TableNumber.
                    report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        ' Removal tickets use the ParamStatusOfHoldDel and ParamCancel texts, or
                        ' fixed Arabic captions meaning removed from the order and cancel the
                        ' order. Unlike the new-items ticket, the Cancel field here is not blank.
                        report.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                        report.SetParameterValue("Cancel", ChangeReports("ParamCancel"))

                    Else
                        report.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        report.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    report.SetParameterValue("CarInformation", CarInformation)
                    Try
                        ' Printer choice works as on the new-items ticket: PrintHoldPrinterName is
                        ' tried first, then a WMI partial-name match in which the last match wins.
                        report.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception

                        Try
                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim col As ManagementObjectCollection = query.Get()
                            Dim printer As ManagementObject
                            For Each printer In col
                                report.PrintOptions.PrinterName = printer("name")
                            Next printer
                        Catch exp As Exception
                        End Try

                    End Try
                    ' As on the new-items ticket, the removal ticket sets CaptionType here.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        report.SetParameterValue("CustomerName", CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                    Else
                        report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber)) 'i made data in _R_TableNumber
                        report.SetParameterValue("CustomerName", _R_CustomerName)
                    End If
                    report.PrintToPrinter(1, True, 0, 0)
                Else
                    ' Per-printer removal tickets differ from the new-items lookup: the data-layer
                    ' query here also receives the removed-lines table, so its rows can depend on
                    ' that table as well as on printer and hold.
                    Dim dtGetAllPrintersInstalledOnComputer As DataTable = SharedModule.dtGetAllPrintersInstalledOnComputer()
                    Dim DtInformation_Slave As New DataTable

                    For l As Integer = 0 To dtGetAllPrintersInstalledOnComputer.Rows.Count - 1
                        Dim dtGet_ItemOfHoldOrderDeleteByPrinterName As New DataTable
                        dtGet_ItemOfHoldOrderDeleteByPrinterName = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex"), HoldNumber, DtInformation_Slave1Delete)
                        If dtGet_ItemOfHoldOrderDeleteByPrinterName.Rows.Count > 0 Then
                            Dim r1 As Integer = 0

                            '*********************Arabic  language*******************************************

                            Dim report1 As New ReportDocument
                            Dim ObjpocReportEnglish1 As New AutoHoldCrystalReports
                            Dim ObjpocReportEnglish_CustomerName1 As New AutoHoldCrystalReportsWithCustomerName
                            Dim Objpoc_AutoInvoice_Restuarant1 As New AutoHoldCrystalReportsArabic
                            ' Layout is chosen by nR_ID and PrintHoldLanguage as in the new-items
                            ' loop; the data source is this printer's removed items.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    ObjpocReportEnglish1.SetDataSource(dtGet_ItemOfHoldOrderDeleteByPrinterName)
                                    report1 = ObjpocReportEnglish1
                                    '*********************Arabic  language*******************************************
                                    report1.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    report1.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    report1.DataDefinition.FormulaFields("lblCostumerName").Text = "'" & ChangeReports("lblCostumerName") & "'"
                                    report1.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    report1.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    report1.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else

                                    Objpoc_AutoInvoice_Restuarant1.SetDataSource(dtGet_ItemOfHoldOrderDeleteByPrinterName)
                                    report1 = Objpoc_AutoInvoice_Restuarant1
                                    report1.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                End If
                            Else
                                ObjpocReportEnglish_CustomerName1.SetDataSource(dtGet_ItemOfHoldOrderDeleteByPrinterName)
                                report1 = ObjpocReportEnglish_CustomerName1
                                '*********************Arabic  language*******************************************
                                report1.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                report1.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                report1.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                report1.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If
                            If PrintHoldLanguage = 1 Then
                                report1.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                                report1.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                            Else
                                report1.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                report1.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If

                            report1.SetParameterValue("CarInformation", CarInformation)
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                report1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                report1.SetParameterValue("CustomerName", CustomerName)
                                report1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                report1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                report1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                report1.SetParameterValue("CustomerName", _R_CustomerName)
                                report1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            Try
                                ' A printer name that cannot be set here gets only the per-printer
                                ' WMI search. There is no second search by
                                ' PrintInvoicePrinterNameWithOutTDS as in the new-items loop.
                                report1.PrintOptions.PrinterName = dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim printerName As String = dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex")
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & printerName & "%'")
                                    Dim col As ManagementObjectCollection = query.Get()
                                    Dim printer As ManagementObject
                                    For Each printer In col
                                        report1.PrintOptions.PrinterName = printer("name")
                                    Next printer
                                Catch exp As Exception
                                End Try

                            End Try


                            ' As in the new-items loop, each printer's report is printed as one
                            ' collated copy, then closed and disposed, and its table released
                            ' within the same pass.
                            report1.PrintToPrinter(1, True, 0, 0)
                            report1.Close()
                            report1.Dispose()
                            GC.Collect()
                            dtGet_ItemOfHoldOrderDeleteByPrinterName.Dispose()

                        End If

                    Next
                    dtGetAllPrintersInstalledOnComputer.Dispose()
                End If


            End If

            '***************3*****Add*****************
            If DtInformation_Slave2.Rows.Count > 0 Then
                ' The third section prints further additions from the second Add table. These
                ' tickets use the ParamStatusOfHoldAdd text, or a fixed Arabic caption meaning
                ' added to the order, with a blank Cancel field.
                ObjpocReportEnglish = New AutoHoldCrystalReports
                ObjpocReportEnglish_CustomerName = New AutoHoldCrystalReportsWithCustomerName
                ObjpocReportArabic = New AutoHoldCrystalReportsArabic
                If 1 = PrintTypeOfKitchenPrinterName Then 'change location
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then

                            ObjpocReportEnglish.SetDataSource(DtInformation_Slave2)
                            report = ObjpocReportEnglish
                            '*********************Arabic  language*******************************************
                            report.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            report.DataDefinition.FormulaFields("lblCostumerName").Text = "'" & ChangeReports("lblCostumerName") & "'"
                            report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            ObjpocReportArabic.SetDataSource(DtInformation_Slave2)
                            report = ObjpocReportArabic
                            report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        End If
                    Else
                        ObjpocReportEnglish_CustomerName.SetDataSource(DtInformation_Slave2)
                        report = ObjpocReportEnglish_CustomerName
                        '*********************Arabic  language*******************************************
                        report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If
                    ' HoldNumber is set here and again below by system type; the later call
                    ' replaces this value.
                    report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        report.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                        report.SetParameterValue("Cancel", " ")

                    Else
                        report.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        report.SetParameterValue("Cancel", " ")

                    End If
                    report.SetParameterValue("CarInformation", CarInformation)
                    Try
                        report.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim col As ManagementObjectCollection = query.Get()
                            Dim printer As ManagementObject
                            For Each printer In col
                                report.PrintOptions.PrinterName = printer("name")
                            Next printer
                        Catch exp As Exception
                        End Try

                    End Try

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        report.SetParameterValue("CustomerName", CustomerName)
                        report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        report.SetParameterValue("CustomerName", _R_CustomerName)
                    End If
                    report.PrintToPrinter(1, True, 0, 0)
                Else
                    ' Per-printer addition tickets pass the added-lines table to the lookup, along
                    ' with the printer name and hold number.
                    Dim dtGetAllPrintersInstalledOnComputer As DataTable = SharedModule.dtGetAllPrintersInstalledOnComputer()
                    Dim DtInformation_Slave As New DataTable
                    For l As Integer = 0 To dtGetAllPrintersInstalledOnComputer.Rows.Count - 1
                        Dim dtGet_ItemOfHoldOrderAddByPrinterName As New DataTable
                        dtGet_ItemOfHoldOrderAddByPrinterName = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex"), HoldNumber, DtInformation_Slave2)
                        If dtGet_ItemOfHoldOrderAddByPrinterName.Rows.Count > 0 Then
                            Dim r1 As Integer = 0
                            Dim report_Slave2 As New ReportDocument
                            Dim ObjpocReportEnglish_Slave2 As New AutoHoldCrystalReports
                            Dim ObjpocReportEnglish_CustomerName_Slave2 As New AutoHoldCrystalReportsWithCustomerName
                            Dim ObjpocReportArabic_Slave2 As New AutoHoldCrystalReportsArabic

                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    ObjpocReportEnglish_Slave2.SetDataSource(dtGet_ItemOfHoldOrderAddByPrinterName)
                                    report_Slave2 = ObjpocReportEnglish_Slave2
                                    '*********************Arabic  language*******************************************
                                    report_Slave2.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    report_Slave2.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    report_Slave2.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    report_Slave2.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    report_Slave2.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else
                                    ObjpocReportArabic_Slave2.SetDataSource(dtGet_ItemOfHoldOrderAddByPrinterName)
                                    report_Slave2 = ObjpocReportArabic_Slave2

                                End If
                            Else
                                ObjpocReportEnglish_CustomerName_Slave2.SetDataSource(dtGet_ItemOfHoldOrderAddByPrinterName)
                                report_Slave2 = ObjpocReportEnglish_CustomerName_Slave2
                                '*********************Arabic  language*******************************************

                                report_Slave2.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                report_Slave2.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                report_Slave2.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                report_Slave2.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If
                            If PrintHoldLanguage = 1 Then
                                report_Slave2.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                                report_Slave2.SetParameterValue("Cancel", " ")

                            Else
                                report_Slave2.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                report_Slave2.SetParameterValue("Cancel", " ")
                            End If
                            report_Slave2.SetParameterValue("CarInformation", CarInformation)
                            ' The printer is set twice in this loop: first to PrintHoldPrinterName
                            ' with its WMI fallback, then to this entry's PrinterNameTex. The
                            ' second assignment replaces the first whenever it succeeds or its WMI
                            ' search finds a match; otherwise the ticket stays on the hold
                            ' printer.
                            Try
                                report_Slave2.PrintOptions.PrinterName = PrintHoldPrinterName
                            Catch ex As Exception
                                Try
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                                    Dim col As ManagementObjectCollection = query.Get()
                                    Dim printer As ManagementObject
                                    For Each printer In col
                                        report_Slave2.PrintOptions.PrinterName = printer("name")
                                    Next printer
                                Catch exp As Exception
                                End Try

                            End Try

                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                report_Slave2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                report_Slave2.SetParameterValue("CustomerName", CustomerName)
                                report_Slave2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                report_Slave2.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                report_Slave2.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                report_Slave2.SetParameterValue("CustomerName", _R_CustomerName)
                                report_Slave2.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            Try
                                report_Slave2.PrintOptions.PrinterName = dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim printerName As String = dtGetAllPrintersInstalledOnComputer.Rows(l)("PrinterNameTex")
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & printerName & "%'")
                                    Dim col As ManagementObjectCollection = query.Get()
                                    Dim printer As ManagementObject
                                    For Each printer In col
                                        report_Slave2.PrintOptions.PrinterName = printer("name")
                                    Next printer
                                Catch exp As Exception

                                End Try

                            End Try


                            ' Same page range as the other tickets: one collated copy, every page.
                            report_Slave2.PrintToPrinter(1, True, 0, 0)
                            ' As in the other loops, the report is closed and disposed and this
                            ' printer's table released inside the loop, so nothing from one
                            ' printer outlives its pass.
                            report_Slave2.Close()
                            report_Slave2.Dispose()
                            GC.Collect()
                            dtGet_ItemOfHoldOrderAddByPrinterName.Dispose()
                        End If

                    Next
                    dtGetAllPrintersInstalledOnComputer.Dispose()
                End If

            End If

            ' This closes and disposes whichever layout object a single-printer branch last
            ' assigned to report, or the ReportDocument created at the start if none was assigned.
            ' The three tables from GetTable are disposed after it.
            report.Close()
            report.Dispose()
            GC.Collect()
            DtInformation_Slave1Add.Dispose()
            DtInformation_Slave1Delete.Dispose()
            DtInformation_Slave2.Dispose()
        End If


    End Sub
#End Region

End Class
