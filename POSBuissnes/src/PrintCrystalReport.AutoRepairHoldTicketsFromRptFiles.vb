' Records the edits to a held auto-repair order in the temporary order tables, then prints hold
' tickets from Crystal Reports .rpt files. GetTable splits the hold into three tables: current
' items, deleted items and added items. The method first writes deletions and additions, or a full
' rewrite when there are neither, to the temp tables. Then, only when PrintHold is 1, it prints up
' to three ticket sections in a fixed order: current items, deletions, additions. Each section
' either prints one report to PrintHoldPrinterName or loops over the installed printers and prints
' only the rows the data layer returns for each one. Layout, language and header parameters come
' from shared settings such as PrintHoldLanguage, TypeOfSystemIsRestaurant and nR_ID, and from the
' _R_ values outside WithOutTimeCounter mode.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports QRCoder
Imports Newtonsoft.Json
Imports System.Net.Http
Imports POSDataAccess

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Writes the hold's changes to the temp order tables and then prints the matching tickets. The
    ''' database writes run whether or not PrintHold is 1; the printing only runs when it is.
    ''' dtInformation holds the full current order and is matched to the delete and add tables by
    ''' item name.
    ''' </summary>
    Public Shared Sub PrintHoldCrystalReporAutoRepairt1111(dtInformation As DataTable, HoldNumber As Integer, CustomerName As String, OrderNo As Integer, LetterInTheHoldBuissnes As String, CarInformation As String)

        ' GetTable fills these three tables, and every later step reads them: current items, items
        ' removed from the hold, and items added to it.
        Dim dtGetItemOfHoldEdit As DataTable
        Dim dtGetItemDeleteOfHoldEdit As DataTable
        Dim dtGetItemAddOfHoldEdit As DataTable
        ' Reset for each deleted row, so that it tells whether that one row found any name match
        ' in dtInformation.
        Dim HasMOficationInTheOrder As Boolean = False
        ' Must run first: every block below reads the three tables it fills, and calling Rows on
        ' them before this would fail.
        Call GetTable(dtGetItemOfHoldEdit, dtGetItemDeleteOfHoldEdit, dtGetItemAddOfHoldEdit, dtInformation, HoldNumber, False)
        If dtInformation.Rows.Count > 0 Then

            ' With no deletions and no additions the hold is treated as unchanged in content and
            ' is rewritten from scratch, rather than having delta rows appended.
            If dtGetItemDeleteOfHoldEdit.Rows.Count = 0 AndAlso dtGetItemAddOfHoldEdit.Rows.Count = 0 Then
                ' Clears the hold's existing temp rows first, so the loop below does not stack a
                ' second copy of every item on top of the old one.
                Call InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                For i = 0 To dtInformation.Rows.Count - 1
                    ' The loop index i is passed as the row's position, and the trailing 1 is used
                    ' here where the delta writes below pass New_OrderNo and a trailing 3 or 2.
                    InvoiceDataAcces.AddNewTempSlaveTableFirstTime(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"), dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"), dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"), dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"), dtInformation.Rows(i)("P_ID"), dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"), dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"), CustomerName, False, 1)
                Next
            End If

        End If

        ' Runs even when dtInformation is empty, because it sits outside the check above; deleted
        ' items still get written.
        If dtGetItemDeleteOfHoldEdit.Rows.Count > 0 Then
            ' One order number is fetched for the whole delete batch, so every deleted-item row
            ' written in this block shares it.
            Dim New_OrderNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i1 = 0 To (dtGetItemDeleteOfHoldEdit.Rows.Count - 1)
                HasMOficationInTheOrder = False
                For i3 = 0 To dtInformation.Rows.Count - 1
                    ' A row is saved when its item name equals the deleted item's Product_Desc.
                    If (dtInformation.Rows(i3)("ItemName") = dtGetItemDeleteOfHoldEdit.Rows(i1)("Product_Desc")) Then
                        ' Every matching row is written, not just the first. Two rows named "Brake
                        ' pad" for one deleted "Brake pad" therefore produce two writes, each
                        ' tagged with New_OrderNo and the trailing 3.
                        InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(i3)("SalePrice"), HoldNumber, dtInformation.Rows(i3)("Barcode"), dtInformation.Rows(i3)("ItemName"), dtInformation.Rows(i3)("G_ID"), dtInformation.Rows(i3)("Unit_No"), dtInformation.Rows(i3)("Quantity"), dtInformation.Rows(i3)("Services"), dtInformation.Rows(i3)("P_Cost"), dtInformation.Rows(i3)("Discount"), dtInformation.Rows(i3)("Tax"), True, dtInformation.Rows(i3)("Price_Type"), dtInformation.Rows(i3)("P_ID"), dtInformation.Rows(i3)("NumberOfPrint"), dtInformation.Rows(i3)("OldHoldNumber"), dtInformation.Rows(i3)("QtyInHold"), i3, dtInformation.Rows(i3)("isFamilyCombo"), CustomerName, False, New_OrderNo, 3)
                        ' Marks that this deleted item has been written, which suppresses the
                        ' placeholder row below.
                        HasMOficationInTheOrder = True

                    End If
                Next i3
                If HasMOficationInTheOrder = False Then
                    ' With no name match, a placeholder row is written using only the deleted
                    ' row's own data: Product_Desc as the name, SubCategorieId in the G_ID
                    ' position and P_Qty as the quantity, with prices, costs and the other numbers
                    ' set to 0. For example, a deleted "Wiper" with P_Qty 2 and no match becomes
                    ' one zero-priced row of quantity 2.
                    InvoiceDataAcces.AddNewTempSlaveTable(0, HoldNumber, 0, dtGetItemDeleteOfHoldEdit.Rows(i1)("Product_Desc"), dtGetItemDeleteOfHoldEdit.Rows(i1)("SubCategorieId"), 0, dtGetItemDeleteOfHoldEdit.Rows(i1)("P_Qty"), 0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, New_OrderNo, 3)
                End If
            Next i1
        End If

        ' Unlike the delete block, an added item with no name match in dtInformation is not
        ' written at all, because there is no placeholder branch here.
        If dtGetItemAddOfHoldEdit.Rows.Count > 0 Then
            ' Queried separately from the delete block, after the deletion rows above have been
            ' written.
            Dim New_OrderNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i1 = 0 To (dtGetItemAddOfHoldEdit.Rows.Count - 1)
                For i4 = 0 To dtInformation.Rows.Count - 1
                    If dtInformation.Rows(i4)("ItemName") = dtGetItemAddOfHoldEdit.Rows(i1)("Product_Desc") Then
                        ' Tagged with the trailing 2, where deletions use 3, so the two kinds of
                        ' delta rows differ in this argument.
                        InvoiceDataAcces.AddNewTempSlaveTable(dtInformation.Rows(i4)("SalePrice"), HoldNumber, dtInformation.Rows(i4)("Barcode"), dtInformation.Rows(i4)("ItemName"), dtInformation.Rows(i4)("G_ID"), dtInformation.Rows(i4)("Unit_No"), dtInformation.Rows(i4)("Quantity"), dtInformation.Rows(i4)("Services"), dtInformation.Rows(i4)("P_Cost"), dtInformation.Rows(i4)("Discount"), dtInformation.Rows(i4)("Tax"), True, dtInformation.Rows(i4)("Price_Type"), dtInformation.Rows(i4)("P_ID"), dtInformation.Rows(i4)("NumberOfPrint"), dtInformation.Rows(i4)("OldHoldNumber"), dtInformation.Rows(i4)("QtyInHold"), i4, dtInformation.Rows(i4)("isFamilyCombo"), CustomerName, False, New_OrderNo, 2)
                    End If
                Next i4
            Next i1
        End If


        ' This single document serves all three sections in the one-printer mode. It is reloaded
        ' for each section and is closed and disposed only once, at the end of the PrintHold
        ' block.
        Dim cryRpt1 As New ReportDocument
        ' Printing is gated only by this shared setting; the temp-table writes above have already
        ' happened either way.
        If PrintHold = 1 Then
            ' The current-items ticket prints only when GetTable returned rows. Each of the three
            ' sections below checks its own table the same way.
            If dtGetItemOfHoldEdit.Rows.Count > 0 Then
                ' When the setting is 1, everything goes to the single hold printer. Any other
                ' value routes each item to its own printer through the per-printer loop.
                If 1 = PrintTypeOfKitchenPrinterName Then
                    ' The layout depends on the mode. WithOutTimeCounter picks the English or
                    ' Arabic layout by PrintHoldLanguage; any other mode uses the customer-name
                    ' layout, with no language choice.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If (PrintHoldLanguage = 1) Then
                            cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                        Else
                            cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If

                    ' If VerifyDatabase throws, the catch still binds the data. If SetDataSource
                    ' itself throws, it is retried once and a second failure escapes the method.
                    Try
                        cryRpt1.VerifyDatabase()
                        cryRpt1.SetDataSource(dtGetItemOfHoldEdit)

                    Catch ex As Exception
                        cryRpt1.SetDataSource(dtGetItemOfHoldEdit)
                    End Try
                    ' StatusOfHold and Cancel are header text; a language of 1 gives English and
                    ' any other value gives Arabic. For current items, Cancel is a blank space.
                    If (PrintHoldLanguage = 1) Then
                        cryRpt1.SetParameterValue("StatusOfHold", " New Order ")
                        cryRpt1.SetParameterValue("Cancel", " ")
                    Else
                        cryRpt1.SetParameterValue("StatusOfHold", " جديد ")
                        cryRpt1.SetParameterValue("Cancel", " ")
                    End If
                    cryRpt1.SetParameterValue("CarInformation", CarInformation)

                    ' A direct assignment is tried first. If the name is rejected, a partial-name
                    ' search over installed Windows printers is tried instead.
                    Try
                        cryRpt1.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            ' WQL string escaping: backslashes are doubled and single quotes get a
                            ' backslash, so \\srv\Kitchen becomes \\\\srv\\Kitchen and Chef's
                            ' becomes Chef\'s. The % wildcards on both sides match any printer
                            ' whose name contains the setting.
                            Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            Dim coll As Management.ManagementObjectCollection = query.[Get]
                            ' Each match overwrites the previous one, so with several matches the
                            ' last printer returned wins. With no match, or a WMI error swallowed
                            ' below, the report keeps whatever printer it already had.
                            For Each printer As Management.ManagementObject In coll
                                cryRpt1.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch exP As Exception
                        End Try

                    End Try
                    ' Outside WithOutTimeCounter mode, the header shows the _R_ table and customer
                    ' instead of the arguments, and CaptionType is not set on this path.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        cryRpt1.SetParameterValue("CustomerName", CustomerName)
                        cryRpt1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                    Else
                        ' The hold name is looked up from _R_TableNumber rather than HoldNumber.
                        cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        cryRpt1.SetParameterValue("CustomerName", _R_CustomerName)
                    End If
                    ' Prints one collated copy of every page.
                    cryRpt1.PrintToPrinter(1, True, 0, 0)
                Else
                    ' Per-printer mode: one report is built, printed and released for each
                    ' installed printer that has items of this hold.
                    Dim dtAllPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim sortedDt As DataTable = New DataTable()
                    For myPrinter = 0 To (dtAllPrinters.Rows.Count() - 1)
                        Dim filteredDt As DataTable = New DataTable()
                        ' Returns the current hold items for this printer name. A printer with no
                        ' rows is skipped, so it gets no ticket.
                        filteredDt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtAllPrinters.Rows(myPrinter)("PrinterNameTex"), HoldNumber)
                        If (filteredDt.Rows.Count > 0) Then
                            Dim index As Integer = 0
                            Dim crystalReport As ReportDocument = New ReportDocument()
                            ' This path picks the layout by nR_ID instead of
                            ' TypeOfSystemIsRestaurant. An nR_ID of -1 gives the English or Arabic
                            ' layout; any other value gives the customer-name layout.
                            If (nR_ID = -1) Then
                                If (PrintHoldLanguage = 1) Then
                                    crystalReport.Load("Rpt\AutoRepair\HoldCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                                Else
                                    crystalReport.Load("Rpt\AutoRepair\HoldCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                crystalReport.Load("Rpt\AutoRepair\HoldCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try
                                crystalReport.VerifyDatabase()
                                crystalReport.SetDataSource(filteredDt)
                            Catch ex As Exception
                                crystalReport.SetDataSource(filteredDt)
                            End Try
                            If (PrintHoldLanguage = 1) Then
                                crystalReport.SetParameterValue("StatusOfHold", " New Order ")
                                crystalReport.SetParameterValue("Cancel", " ")
                            Else
                                crystalReport.SetParameterValue("StatusOfHold", " جديد ")
                                crystalReport.SetParameterValue("Cancel", " ")
                            End If
                            crystalReport.SetParameterValue("CarInformation", CarInformation)
                            ' In this path the non-WithOutTimeCounter branch also sets
                            ' ShortNameOfTheNumbering and CaptionType, which the single-printer
                            ' path does not.
                            If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                                crystalReport.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                crystalReport.SetParameterValue("CustomerName", CustomerName)
                                crystalReport.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                crystalReport.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                crystalReport.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                crystalReport.SetParameterValue("CustomerName", _R_CustomerName)
                                crystalReport.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' The target is the printer row being looped over, not
                            ' PrintHoldPrinterName, so each ticket goes to the printer its items
                            ' were filtered for.
                            Try
                                crystalReport.PrintOptions.PrinterName = dtAllPrinters.Rows(myPrinter)("PrinterNameTex")
                            Catch ex As Exception
                                Dim Found As Boolean = False
                                Try
                                    Dim PrinterName As String = dtAllPrinters.Rows(myPrinter)("PrinterNameTex")
                                    ' Same escaped partial-name WMI search as above, applied to
                                    ' this loop's printer name.
                                    Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterName, "\", "\\"), "'", "\'") & "%'")
                                    Dim coll As Management.ManagementObjectCollection = query.[Get]
                                    ' Found becomes True on the first match, and later matches
                                    ' still overwrite the name, so the last match is the one used.
                                    For Each printer As Management.ManagementObject In coll
                                        crystalReport.PrintOptions.PrinterName = printer("name")
                                        Found = True
                                    Next
                                Catch exP As Exception
                                End Try
                                ' The invoice printer is searched only when no kitchen printer was found.
                                If Not Found Then
                                    Try
                                        Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'")
                                        Dim coll As Management.ManagementObjectCollection = query.[Get]
                                        For Each printer As Management.ManagementObject In coll
                                            crystalReport.PrintOptions.PrinterName = printer("name")
                                        Next
                                    Catch exP As Exception
                                    End Try
                                End If

                            End Try
                            ' Each per-printer report is printed and then closed and disposed
                            ' immediately, so only one report document is open at a time while the
                            ' loop runs.
                            crystalReport.PrintToPrinter(1, True, 0, 0)
                            crystalReport.Close()
                            crystalReport.Dispose()
                            ' Forces a collection after each report is released, so the objects
                            ' just closed are reclaimed before the next printer's report is
                            ' loaded.
                            GC.Collect()
                            filteredDt.Dispose()

                        End If
                    Next
                    ' The printer list is rebuilt from scratch by the deletion and addition
                    ' sections, which each call dtGetAllPrintersInstalledOnComputer again.
                    dtAllPrinters.Dispose()

                End If
            End If
            ' Deletion ticket: same two printing modes as above, with a delete banner and a CANCEL
            ' line in the chosen language.
            If dtGetItemDeleteOfHoldEdit.Rows.Count > 0 Then
                ' In this one-printer path the data source is bound without the VerifyDatabase
                ' attempt, so a binding error is not caught here.
                If 1 = PrintTypeOfKitchenPrinterName Then

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If (PrintHoldLanguage = 1) Then
                            cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                        Else
                            cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If

                    ' Binds the deleted-items table itself, which carries Product_Desc,
                    ' SubCategorieId and P_Qty as GetTable produced them, not the rows written to
                    ' the temp tables above.
                    cryRpt1.SetDataSource(dtGetItemDeleteOfHoldEdit)
                    ' The HoldNumber set further down, after the printer is chosen, replaces this
                    ' value. Outside WithOutTimeCounter mode it becomes the _R_TableNumber name.
                    cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If (PrintHoldLanguage = 1) Then
                        cryRpt1.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                        cryRpt1.SetParameterValue("Cancel", "  CANCEL  ")
                    Else
                        cryRpt1.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        cryRpt1.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    cryRpt1.SetParameterValue("CarInformation", CarInformation)
                    ' Same printer fallback as the current-items section: a direct name first,
                    ' then the escaped WMI partial match, with the last match winning.
                    Try
                        cryRpt1.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            Dim coll As Management.ManagementObjectCollection = query.[Get]
                            For Each printer As Management.ManagementObject In coll
                                cryRpt1.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch exP As Exception
                        End Try
                    End Try

                    ' Unlike the current-items section, CaptionType is not set here in either
                    ' mode.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        cryRpt1.SetParameterValue("CustomerName", CustomerName)
                    Else
                        cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        cryRpt1.SetParameterValue("CustomerName", _R_CustomerName)
                    End If

                    ' Prints one collated copy of every page of the deletion ticket to the chosen
                    ' printer.
                    cryRpt1.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim dtAllPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim sortedDt As DataTable = New DataTable()
                    For myPrinter = 0 To (dtAllPrinters.Rows.Count() - 1)
                        Dim filteredDt As DataTable = New DataTable()
                        ' The deleted-items table is passed in along with the printer name, so the
                        ' data layer filters that table's items down to the ones for this printer.
                        filteredDt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtAllPrinters.Rows(myPrinter)("PrinterNameTex"), HoldNumber, dtGetItemDeleteOfHoldEdit)
                        If (filteredDt.Rows.Count > 0) Then
                            Dim index As Integer = 0
                            Dim crystalReport As ReportDocument = New ReportDocument()
                            If (nR_ID = -1) Then
                                If (PrintHoldLanguage = 1) Then
                                    crystalReport.Load("Rpt\AutoRepair\HoldCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                                Else
                                    crystalReport.Load("Rpt\AutoRepair\HoldCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                crystalReport.Load("Rpt\AutoRepair\HoldCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try
                                crystalReport.VerifyDatabase()
                                crystalReport.SetDataSource(filteredDt)
                            Catch ex As Exception
                                crystalReport.SetDataSource(filteredDt)
                            End Try
                            If (PrintHoldLanguage = 1) Then
                                crystalReport.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                                crystalReport.SetParameterValue("Cancel", "  CANCEL  ")
                            Else
                                crystalReport.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                crystalReport.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If
                            crystalReport.SetParameterValue("CarInformation", CarInformation)
                            If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                                crystalReport.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                crystalReport.SetParameterValue("CustomerName", CustomerName)
                                crystalReport.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                crystalReport.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                crystalReport.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                crystalReport.SetParameterValue("CustomerName", _R_CustomerName)
                                crystalReport.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' Only the loop's own printer is tried here; unlike the current-items
                            ' section, there is no fallback to PrintInvoicePrinterNameWithOutTDS.
                            Try
                                crystalReport.PrintOptions.PrinterName = dtAllPrinters.Rows(myPrinter)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterName As String = dtAllPrinters.Rows(myPrinter)("PrinterNameTex")
                                    Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterName, "\", "\\"), "'", "\'") & "%'")
                                    Dim coll As Management.ManagementObjectCollection = query.[Get]
                                    For Each printer As Management.ManagementObject In coll
                                        crystalReport.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch exP As Exception
                                End Try
                            End Try
                            ' The report is printed, then closed and released, before the loop
                            ' moves to the next printer.
                            crystalReport.PrintToPrinter(1, True, 0, 0)
                            crystalReport.Close()
                            crystalReport.Dispose()
                            GC.Collect()
                            filteredDt.Dispose()

                        End If
                    Next
                    dtAllPrinters.Dispose()

                End If
            End If
            ' Addition ticket: same structure as the deletion section, with an add-item banner and
            ' a blank Cancel value.
            If dtGetItemAddOfHoldEdit.Rows.Count > 0 Then
                If 1 = PrintTypeOfKitchenPrinterName Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If (PrintHoldLanguage = 1) Then
                            cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                        Else
                            cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        cryRpt1.Load("Rpt\AutoRepair\HoldCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If
                    ' Binds the added-items table directly, in the same shape GetTable returned
                    ' it.
                    cryRpt1.SetDataSource(dtGetItemAddOfHoldEdit)
                    ' As in the deletion section, the HoldNumber set after the printer is chosen
                    ' overwrites this one.
                    cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If (PrintHoldLanguage = 1) Then
                        cryRpt1.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                        cryRpt1.SetParameterValue("Cancel", " ")
                    Else
                        cryRpt1.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        cryRpt1.SetParameterValue("Cancel", " ")
                    End If
                    cryRpt1.SetParameterValue("CarInformation", CarInformation)
                    ' Same fallback chain: a direct name first, then the escaped WMI partial
                    ' match, with any error leaving the earlier printer in place.
                    Try
                        cryRpt1.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            Dim coll As Management.ManagementObjectCollection = query.[Get]
                            For Each printer As Management.ManagementObject In coll
                                cryRpt1.PrintOptions.PrinterName = printer("name")
                            Next
                        Catch exP As Exception
                        End Try
                    End Try
                    ' No CaptionType is set here in either mode, matching the deletion ticket.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        cryRpt1.SetParameterValue("CustomerName", CustomerName)
                    Else
                        cryRpt1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        cryRpt1.SetParameterValue("CustomerName", _R_CustomerName)
                    End If

                    cryRpt1.PrintToPrinter(1, True, 0, 0)
                Else
                    ' Per-printer mode for added items, using a fresh printer list.
                    Dim dtAllPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim sortedDt As DataTable = New DataTable()
                    For myPrinter = 0 To (dtAllPrinters.Rows.Count() - 1)
                        Dim filteredDt As DataTable = New DataTable()
                        ' Filters the added-items table to the rows for this printer; a printer
                        ' with none gets no add ticket.
                        filteredDt = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtAllPrinters.Rows(myPrinter)("PrinterNameTex"), HoldNumber, dtGetItemAddOfHoldEdit)
                        If (filteredDt.Rows.Count > 0) Then
                            Dim index As Integer = 0
                            Dim crystalReport As ReportDocument = New ReportDocument()
                            If (nR_ID = -1) Then
                                If (PrintHoldLanguage = 1) Then
                                    crystalReport.Load("Rpt\AutoRepair\HoldCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                                Else
                                    crystalReport.Load("Rpt\AutoRepair\HoldCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                crystalReport.Load("Rpt\AutoRepair\HoldCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try
                                crystalReport.VerifyDatabase()
                                crystalReport.SetDataSource(filteredDt)
                            Catch ex As Exception
                                crystalReport.SetDataSource(filteredDt)
                            End Try
                            If (PrintHoldLanguage = 1) Then
                                crystalReport.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                                crystalReport.SetParameterValue("Cancel", " ")
                            Else
                                crystalReport.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                crystalReport.SetParameterValue("Cancel", " ")
                            End If
                            crystalReport.SetParameterValue("CarInformation", CarInformation)
                            ' This first sets PrintHoldPrinterName and is then overridden by the
                            ' loop's printer further down. The hold printer only remains when that
                            ' later assignment and its WMI search both fail.
                            Try
                                crystalReport.PrintOptions.PrinterName = PrintHoldPrinterName
                            Catch ex As Exception
                                Try
                                    Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    Dim coll As Management.ManagementObjectCollection = query.[Get]
                                    For Each printer As Management.ManagementObject In coll
                                        crystalReport.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch exP As Exception
                                End Try
                            End Try
                            If (TypeOfSystemIsRestaurant = WithOutTimeCounter) Then
                                crystalReport.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                crystalReport.SetParameterValue("CustomerName", CustomerName)
                                crystalReport.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                crystalReport.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                crystalReport.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                crystalReport.SetParameterValue("CustomerName", _R_CustomerName)
                                crystalReport.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' Final printer for this ticket. When it succeeds it replaces the
                            ' PrintHoldPrinterName set above, so each add ticket goes to its own
                            ' printer.
                            Try
                                crystalReport.PrintOptions.PrinterName = dtAllPrinters.Rows(myPrinter)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterName As String = dtAllPrinters.Rows(myPrinter)("PrinterNameTex")
                                    Dim query = New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterName, "\", "\\"), "'", "\'") & "%'")
                                    Dim coll As Management.ManagementObjectCollection = query.[Get]
                                    For Each printer As Management.ManagementObject In coll
                                        crystalReport.PrintOptions.PrinterName = printer("name")
                                    Next
                                Catch exP As Exception
                                End Try
                            End Try
                            ' Prints one collated copy of the add ticket, then releases the report
                            ' before the next printer.
                            crystalReport.PrintToPrinter(1, True, 0, 0)
                            crystalReport.Close()
                            crystalReport.Dispose()
                            GC.Collect()
                            filteredDt.Dispose()
                        End If
                    Next
                    dtAllPrinters.Dispose()
                End If
            End If

            ' Releases the shared one-printer document after all three sections. This happens even
            ' if none of them used it, since it was created before the section checks.
            cryRpt1.Close()
            cryRpt1.Dispose()
            GC.Collect()
            ' The three tables from GetTable are disposed only inside the PrintHold block, after
            ' every section that reads them has run.
            dtGetItemOfHoldEdit.Dispose()
            dtGetItemDeleteOfHoldEdit.Dispose()
            dtGetItemAddOfHoldEdit.Dispose()
        End If
    End Sub

End Class
