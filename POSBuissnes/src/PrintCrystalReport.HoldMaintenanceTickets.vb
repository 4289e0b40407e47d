' Records a hold's lines into the temporary hold tables, then prints its maintenance slips through
' Crystal Reports. The one method first has GetTable split the incoming lines into whole-order,
' updated and added tables. It writes those lines with the InvoiceDataAcces temp-table calls, and
' only afterwards reads the program settings to decide whether and where to print. Printing runs
' three sections of the same shape in a fixed order: main order, updated lines, then added lines.
' Each section goes either to one configured printer or to every installed printer that has lines
' routed to it. Shared values such as PrintTypeOfKitchenPrinterName, nR_ID,
' TypeOfSystemIsRestaurant and the _R_ fields pick the template and captions, so their values at
' call time shape every slip.
Imports POSDataAccess
Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' dtInformation holds the hold's current lines, each read by column name. HoldNumber keys
    ''' every temp-table write and every per-printer lookup. CompID and BranchID are used for the
    ''' customer lookup and passed on to MaintenanceBarcode, while the program settings are read
    ''' with r_CompID and r_BranchID. OrderNo is used only to call MaintenanceBarcode. The database
    ''' writes come before the print switch is checked, so they take effect even when printing is
    ''' off.
    ''' </summary>
    Public Shared Sub PrintHoldMaintenanceCrystalReport(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, ByVal CustomerName As String, ByVal OrderNo As Integer, ByVal LetterInTheHoldBuissnes As String, ByVal WaterID As Integer, ByVal TabelSetNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        ' GetTable fills these three tables. dtMainOrder feeds the main-order slip. dtslaveupdate
        ' drives the update write pass and the updated-lines slip. dtslaveadd drives the
        ' added-lines write pass and its slip. Every later section reads their Rows, so all three
        ' must be set before the code below runs.
        Dim dtMainOrder As DataTable
        Dim Print_DataSet As DataSet
        Dim dtslaveupdate As DataTable
        Dim dtslaveadd As DataTable
        Dim NumberOfPrint As String
        Dim IsDelItem As Boolean
        Dim customerData As DataSet
        Dim IsSave As Boolean = False
        ' Every slip reads phone, short name, header and footer from the first row of this
        ' dataset's first table. Printing therefore needs at least one company row, or those reads
        ' throw when the first slip is built.
        Print_DataSet = Company.GetAll_CompanyInformations()

        ' The lookup runs even when CustomerName is empty. Cust_Phone is read from its first row
        ' only when a name was given and a main-order or updated-lines slip is built in
        ' single-printer mode. A non-empty name with no matching customer throws at that read.
        customerData = Customer.GetCustomerTreeInformations_ByName(CustomerName, CompID, BranchID)
        Static dtLocal As DataTable = dtInformation
        '------------------------------------------------------
        GetTable(dtMainOrder, dtslaveupdate, dtslaveadd, dtInformation, HoldNumber, IsDelItem)

        ' GetTable has just split the lines. With no current lines at all, both the rewrite below
        ' and the name-matching passes find nothing to write for current lines.
        If dtInformation.Rows.Count > 0 Then

            ' When neither updated nor added lines exist, the hold is treated as a first write.
            ' Its temp rows are deleted and every current line is written again in row order.
            ' Running this twice with the same lines therefore replaces the rows instead of
            ' doubling them.
            If dtslaveupdate.Rows.Count = 0 AndAlso dtslaveadd.Rows.Count = 0 Then
                ' Deleting first keeps this hold's temp rows equal to dtInformation. Without it,
                ' each fresh print would append another full copy of the order.
                POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)

                For i As Integer = 0 To dtInformation.Rows.Count - 1
                    ' The row index i is passed with each line, so three lines are written with
                    ' indexes 0, 1 and 2. The fixed 1 sits where the later passes put MaxOrderNo.
                    ' Every column is read by name, so a missing column throws partway through and
                    ' leaves the hold with only the lines written before it.
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTableFirstTime(dtInformation.Rows(i)("SalePrice"), HoldNumber, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"), dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"), dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"), dtInformation.Rows(i)("Tax"), True, dtInformation.Rows(i)("Price_Type"), dtInformation.Rows(i)("P_ID"), dtInformation.Rows(i)("NumberOfPrint"), dtInformation.Rows(i)("OldHoldNumber"), dtInformation.Rows(i)("QtyInHold"), i, dtInformation.Rows(i)("isFamilyCombo"), CustomerName, False, 1, WaterID, TabelSetNo)
                Next
            End If
        End If

        'UpdateCallItemFromDtInformation To Mainorder

        If dtslaveupdate.Rows.Count > 0 Then

            ' One order number is read before the loop and shared by every write in this pass, so
            ' all updated lines get the same MaxOrderNo. The added-lines pass reads it again after
            ' these writes.
            Dim MaxOrderNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)

            'Update All Exict QTY OR Desc By Spasfic  HoldNumber 
            For k As Integer = 0 To dtslaveupdate.Rows.Count - 1
                IsSave = False

                ' Every current line is scanned for each update row, so the work is update rows
                ' times lines. With 4 update rows and 10 lines that is 40 name comparisons. Two
                ' current lines with the same name each produce their own write for one update
                ' row.
                For j As Integer = 0 To dtInformation.Rows.Count - 1
                    ' A line matches by name only, so a zero-quantity line is written once, by
                    ' its own update row.
                    If dtInformation.Rows(j)("ItemName") = dtslaveupdate.Rows(k)("Product_Desc") Then
                        ' The code 3 goes in the slot after MaxOrderNo, where the added-lines pass
                        ' puts 2. The line's index j among the current lines goes where the
                        ' first-time rewrite passes i.
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(j)("SalePrice"), HoldNumber, dtInformation.Rows(j)("Barcode"), dtInformation.Rows(j)("ItemName"), dtInformation.Rows(j)("G_ID"), dtInformation.Rows(j)("Unit_No"), dtInformation.Rows(j)("Quantity"), dtInformation.Rows(j)("Services"), dtInformation.Rows(j)("P_Cost"), dtInformation.Rows(j)("Discount"), dtInformation.Rows(j)("Tax"), True, dtInformation.Rows(j)("Price_Type"), dtInformation.Rows(j)("P_ID"), dtInformation.Rows(j)("NumberOfPrint"), dtInformation.Rows(j)("OldHoldNumber"), dtInformation.Rows(j)("QtyInHold"), j, dtInformation.Rows(j)("isFamilyCombo"), CustomerName, False, MaxOrderNo, 3, WaterID, TabelSetNo)
                        IsSave = True

                    End If

                Next
                ' IsSave is reset to False for each update row.
                If Not IsSave Then
                    ' An update row whose Product_Desc matches no current line is still recorded.
                    ' Price, barcode, unit, costs and the numeric codes are written as zeros, and
                    ' only Product_Desc, SubCategorieId and P_Qty come from the update row. For
                    ' example, an update row with P_Qty 2 and no matching line is written once
                    ' with quantity 2 and price 0.
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(0, HoldNumber, 0, dtslaveupdate.Rows(k)("Product_Desc"), dtslaveupdate.Rows(k)("SubCategorieId"), 0, dtslaveupdate.Rows(k)("P_Qty"), 0, 0, 0, 0, True, 0, 0, 0, 0, 0, 0, 0, CustomerName, False, MaxOrderNo, 3, WaterID, TabelSetNo)


                End If
            Next

        End If
        'AddNewRowAndItem
        If dtslaveadd.Rows.Count > 0 Then
            ' This is read again after the update pass has written its rows. When both passes run,
            ' the added lines therefore get a number taken after the update rows exist.
            Dim MaxOrderNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)

            ' Unlike the update pass, an added row that matches no current line writes nothing,
            ' because there is no fallback write after the inner loop.
            For k As Integer = 0 To dtslaveadd.Rows.Count - 1

                For j As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Matching is by item name only. Two current lines sharing a name are both
                    ' written for a single added row, each with its own index j.
                    If dtInformation.Rows(j)("ItemName") = dtslaveadd.Rows(k)("Product_Desc") Then
                        POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(j)("SalePrice"), HoldNumber, dtInformation.Rows(j)("Barcode"), dtInformation.Rows(j)("ItemName"), dtInformation.Rows(j)("G_ID"), dtInformation.Rows(j)("Unit_No"), dtInformation.Rows(j)("Quantity"), dtInformation.Rows(j)("Services"), dtInformation.Rows(j)("P_Cost"), dtInformation.Rows(j)("Discount"), dtInformation.Rows(j)("Tax"), True, dtInformation.Rows(j)("Price_Type"), dtInformation.Rows(j)("P_ID"), dtInformation.Rows(j)("NumberOfPrint"), dtInformation.Rows(j)("OldHoldNumber"), dtInformation.Rows(j)("QtyInHold"), j, dtInformation.Rows(j)("isFamilyCombo"), CustomerName, False, MaxOrderNo, 2, WaterID, TabelSetNo)

                    End If
                Next
            Next

        End If
        '------------------------------



        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' All three templates are created up front, and each single-printer section points Report
        ' at one of them. A template already used for the main order can be given a new data
        ' source and reused by the update or add section.
        Dim RepHoldMaintenance As New MaintenanceCrystalReports
        Dim RepHoldMaintenanceWithCustomer As New MaintenanceCrystalReportsWithCustomerName
        Dim RepHoldMaintenanceArabic As New MaintenanceCrystalReportsArabic
        Dim ComputerProgramsetting() As String
        Dim RepHoldOrderPrinterName As String
        Dim StatusOfHold As Integer
        '---Setting Printer Name-----
        ComputerProgramsetting = programsettings.GetAllSettings(1, r_CompID, r_BranchID)
        RepHoldOrderPrinterName = ComputerProgramsetting(215)
        ' StatusOfHold is an Integer, so the setting text is converted implicitly. Text that does
        ' not convert throws here, after the temp tables have already been written.
        StatusOfHold = ComputerProgramsetting(213)
        ' With the print switch at 0, the report objects are disposed and the method returns, and
        ' the temp-table writes above stay in place. Any value other than 0 or 1 passes this check
        ' but also fails the next one, so nothing prints and the closing cleanup is skipped.
        If CInt(ComputerProgramsetting(211)) = 0 Then
            Report.Dispose()
            RepHoldMaintenance.Dispose()
            RepHoldMaintenanceWithCustomer.Dispose()
            RepHoldMaintenanceArabic.Dispose()
            Exit Sub
        End If

        '--------------------------
        If CInt(ComputerProgramsetting(211)) = 1 Then
            '-------OrderMaintenance
            If dtMainOrder.Rows.Count > 0 Then
                ' With ByThePrinterOfTheSetting, one slip holding all main-order lines goes to the
                ' configured hold printer. Otherwise each installed printer gets its own slip with
                ' only the lines the database routes to it.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then   ' print all item and order in groub screen
                    ' In single-printer mode the template depends on the system type. With
                    ' WithOutTimeCounter, StatusOfHold picks between the standard template with
                    ' translated labels and the Arabic template. Any other system type uses the
                    ' customer-name template. The per-printer branches make the same choice on
                    ' nR_ID = -1 instead.
                    If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If StatusOfHold = 1 Then
                            RepHoldMaintenance.SetDataSource(dtMainOrder)
                            Report = RepHoldMaintenance
                            ' Each label text is wrapped in single quotes so the Crystal formula
                            ' reads it as a string literal. A translation Customer becomes the
                            ' formula 'Customer' and prints as that text.
                            Report.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                            Report.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"
                            Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"

                            Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"




                        Else
                            RepHoldMaintenanceArabic.SetDataSource(dtMainOrder)
                            Report = RepHoldMaintenanceArabic
                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        End If


                    Else
                        RepHoldMaintenanceWithCustomer.SetDataSource(dtMainOrder)
                        Report = RepHoldMaintenanceWithCustomer
                        Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If
                    ' These parameters are set only after a template is chosen, because Report
                    ' refers to that template from its assignment on. The same four company values
                    ' are set in every section.
                    Report.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                    Report.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                    Report.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                    Report.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))

                    ' This section passes the raw number, and the Try below sets it again to the
                    ' raw number. The update and add sections instead pass the hold name that
                    ' GetHoldName returns.
                    Report.SetParameterValue("HoldNumber", HoldNumber)
                    ' An empty customer name prints the text Cash and leaves customerData unread.
                    ' Any other name takes the phone from the first customer row found.
                    If CustomerName = "" Then
                        Report.SetParameterValue("CusTPhone", "Cash")
                    Else
                        Report.SetParameterValue("CusTPhone", customerData.Tables(0).Rows(0).Item("Cust_Phone"))
                    End If

                    ' With StatusOfHold 1 the caption is translated through ChangeReports;
                    ' otherwise a fixed Arabic literal is used. On the main-order slip Cancel is a
                    ' single space either way, so that field prints blank.
                    If StatusOfHold = 1 Then
                        Report.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                        Report.SetParameterValue("Cancel", " ")
                    Else
                        Report.SetParameterValue("StatusOfHold", " جديد ")
                        Report.SetParameterValue("Cancel", " ")
                    End If

                    ' If the configured printer name is refused, WMI is searched for printers
                    ' whose name contains PrintHoldPrinterName. Each match overwrites the last, so
                    ' the last one returned wins; for example, Kitchen 1 and Kitchen 2 both match
                    ' Kitchen and the later one is kept. If nothing matches or the search throws,
                    ' the printer stays as it was.
                    Try
                        Report.PrintOptions.PrinterName = RepHoldOrderPrinterName
                    Catch ex As Exception
                        Try
                            Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim lst As Management.ManagementObjectCollection = searcher.Get()

                            For Each queryObj As Management.ManagementObject In lst
                                Report.PrintOptions.PrinterName = queryObj("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try

                    Try
                        ' Outside WithOutTimeCounter the numbering short name and the customer
                        ' name come from the shared _R_ fields, not from the CustomerName
                        ' parameter. The caption letter comes from the parameter in both cases.
                        If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                            Report.SetParameterValue("HoldNumber", HoldNumber)
                            Dim HoldName = Hold_Table_DataAcces.GetHoldName(HoldNumber)
                            Report.SetParameterValue("CustomerName", CustomerName)
                            Report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                        Else

                            Report.SetParameterValue("HoldNumber", HoldNumber)
                            Report.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                            Report.SetParameterValue("CustomerName", _R_CustomerName)
                            Report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        End If
                        ' The arguments are copies, collated, start page and end page. This prints
                        ' one copy of every page.
                        Report.PrintToPrinter(1, True, 0, 0)
                        ' This runs only if the print above returned. An exception from either
                        ' call is shown to the user in a message box.
                        MaintenanceBarcode(dtInformation, HoldNumber, CustomerName, OrderNo, LetterInTheHoldBuissnes, WaterID, TabelSetNo, CompID, BranchID)

                    Catch ex As Exception
                        ' The message box waits for the user. After it closes, the method goes on
                        ' to the update and add sections, so one failed slip does not stop the
                        ' others.
                        MsgBox(ex.Message)
                    End Try
                Else
                    'AllItem In One or Orderpaner
                    Dim dtAllPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItemWithoutPrinters As New DataTable
                    ' Each row's PrinterNameTex is passed to the per-printer query. Printers with
                    ' no main-order lines for this hold get no slip, so three installed printers
                    ' with lines on only two of them give two slips.
                    For i1 As Integer = 0 To dtAllPrinters.Rows.Count - 1
                        Dim DtOrderSentToPrinters As New DataTable
                        ' The lines come from a database query by printer name and HoldNumber, not
                        ' from dtMainOrder. What this slip shows therefore depends on what is
                        ' stored for the hold when this runs.
                        DtOrderSentToPrinters = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtAllPrinters.Rows(i1).Item("PrinterNameTex"), HoldNumber)
                        If DtOrderSentToPrinters.Rows.Count > 0 Then

                            Dim j As Integer = 0
                            Dim Reports As CrystalDecisions.CrystalReports.Engine.ReportDocument
                            ' New templates are made for each printer, so one printer's data
                            ' source, labels and parameters never carry over to the next printer's
                            ' slip.
                            Dim RepHoldMaintenances As New MaintenanceCrystalReports
                            Dim RepHoldMaintenanceArabics As New MaintenanceCrystalReportsArabic
                            Dim RepHoldMaintenanceWithCustomers As New MaintenanceCrystalReportsWithCustomerName
                            ' nR_ID = -1 takes the place of the system-type test used in
                            ' single-printer mode. Within it, StatusOfHold again picks between the
                            ' standard and Arabic templates.
                            If nR_ID = -1 Then

                                If StatusOfHold = 1 Then
                                    RepHoldMaintenances.SetDataSource(DtOrderSentToPrinters)
                                    Reports = RepHoldMaintenances

                                    Reports.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                                    Reports.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"

                                    Reports.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"

                                    Reports.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    Reports.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

                                    Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


                                Else
                                    RepHoldMaintenanceArabics.SetDataSource(DtOrderSentToPrinters)
                                    Reports = RepHoldMaintenanceArabics
                                    Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                End If

                            Else

                                RepHoldMaintenanceWithCustomers.SetDataSource(DtOrderSentToPrinters)
                                Reports = RepHoldMaintenanceWithCustomers

                                Reports.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                Reports.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                Reports.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If
                            Reports.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                            Reports.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                            Reports.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                            Reports.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))

                            ' The per-printer main-order slip uses the same captions as the
                            ' single-printer one, with Cancel left as a single space.
                            If StatusOfHold = 1 Then
                                Reports.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                                Reports.SetParameterValue("Cancel", " ")
                            Else
                                Reports.SetParameterValue("StatusOfHold", " جديد ")
                                Reports.SetParameterValue("Cancel", " ")
                            End If

                            ' Under WithOutTimeCounter the hold name comes from HoldNumber.
                            ' Otherwise it comes from _R_TableNumber through CInt, which throws if
                            ' that value cannot convert.
                            If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                Dim HoldName = Hold_Table_DataAcces.GetHoldName(HoldNumber)
                                Reports.SetParameterValue("HoldNumber", HoldName)

                                Reports.SetParameterValue("CustomerName", CustomerName)
                                Reports.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                            Else

                                ' This conversion sits outside any Try in the loop, so a failure
                                ' ends the method before the remaining printers get their slips.
                                Dim HoldName = Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber))
                                Reports.SetParameterValue("HoldNumber", HoldName)
                                Reports.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                Reports.SetParameterValue("CustomerName", _R_CustomerName)
                                Reports.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If


                            ' Each slip goes to the printer of its row of dtAllPrinters. When that
                            ' name is refused, a printer whose name contains it is looked for.
                            Try
                                Reports.PrintOptions.PrinterName = dtAllPrinters.Rows(i1).Item("PrinterNameTex")
                            Catch ex As Exception
                                Dim RowPrinterFound As Boolean = False
                                Try
                                    Dim PrinterName As String = dtAllPrinters.Rows(i1).Item("PrinterNameTex")
                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                                    Dim matchingPrinters As Management.ManagementObjectCollection = searcher.Get()

                                    For Each queryObj As Management.ManagementObject In matchingPrinters
                                        Reports.PrintOptions.PrinterName = queryObj("name")
                                        RowPrinterFound = True
                                    Next
                                Catch ex2 As Exception
                                End Try
                                ' This second search runs only when the row's own printer was
                                ' not found.
                                If Not RowPrinterFound Then
                                    Try
                                        ' When the row's own name finds nothing, any printer whose
                                        ' name contains PrintInvoicePrinterNameWithOutTDS is used,
                                        ' and the last match wins. If this search also finds
                                        ' nothing, the slip goes to whatever printer the template
                                        ' already had.
                                        Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintInvoicePrinterNameWithOutTDS & "%'")
                                        Dim matchingPrinters As Management.ManagementObjectCollection = searcher.Get()

                                        For Each queryObj As Management.ManagementObject In matchingPrinters
                                            Reports.PrintOptions.PrinterName = queryObj("name")
                                        Next
                                    Catch ex2 As Exception
                                    End Try
                                End If
                            End Try

                            ' A print error is shown and the loop goes on to the next printer.
                            Try
                                Reports.PrintToPrinter(1, True, 0, 0)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                            ' The slip is closed and disposed and a collection is forced before
                            ' the next printer's templates load, so engine resources from one slip
                            ' are released before the next is built.
                            Reports.Close()
                            Reports.Dispose()
                            RepHoldMaintenances.Dispose()
                            RepHoldMaintenanceArabics.Dispose()
                            RepHoldMaintenanceWithCustomers.Dispose()
                            GC.Collect()
                            DtOrderSentToPrinters.Dispose()
                        End If
                    Next
                    ' The printers table is created for this section only, so it is disposed here.
                    ' The update and add sections each fetch their own list.
                    dtAllPrinters.Dispose()

                End If


            End If
            '---------------maintenanceslave Update
            '-------OrderMaintenance
            If dtslaveupdate.Rows.Count > 0 Then
                ' The updated-lines section prints dtslaveupdate with deletion captions and a
                ' non-empty Cancel text. It uses the same routing rule and the same template
                ' choice as the main-order section.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then   ' print all item and order in groub screen
                    If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If StatusOfHold = 1 Then
                            ' RepHoldMaintenance may already hold the main-order data. Setting the
                            ' data source again replaces it, so this slip shows only the updated
                            ' lines.
                            RepHoldMaintenance.SetDataSource(dtslaveupdate)
                            Report = RepHoldMaintenance

                            Report.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                            Report.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"
                            Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"

                            Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        Else
                            RepHoldMaintenanceArabic.SetDataSource(dtslaveupdate)
                            Report = RepHoldMaintenanceArabic
                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        End If

                    Else
                        RepHoldMaintenanceWithCustomer.SetDataSource(dtslaveupdate)
                        Report = RepHoldMaintenanceWithCustomer
                        Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If
                    Report.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                    Report.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                    Report.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                    Report.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))
                    ' The hold name set here is set again below. For non-WithOutTimeCounter
                    ' systems the later value, taken from _R_TableNumber, is the one printed.
                    Report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))

                    If StatusOfHold = 1 Then
                        ' StatusOfHold 1 takes the ParamStatusOfHoldDel and ParamCancel
                        ' translations; otherwise fixed Arabic literals are used. Here both
                        ' StatusOfHold and Cancel carry text.
                        Report.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                        Report.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                    Else
                        Report.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        Report.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If
                    ' The fallback is the same as the main-order section's: a search by
                    ' PrintHoldPrinterName in which the last match wins, and the printer is left
                    ' unchanged when nothing is found.
                    Try
                        Report.PrintOptions.PrinterName = RepHoldOrderPrinterName
                    Catch ex As Exception
                        Try
                            Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim matchingPrinters As Management.ManagementObjectCollection = searcher.Get()

                            For Each queryObj As Management.ManagementObject In matchingPrinters
                                Report.PrintOptions.PrinterName = queryObj("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try
                    If CustomerName = "" Then
                        Report.SetParameterValue("CusTPhone", "Cash")
                    Else
                        Report.SetParameterValue("CusTPhone", customerData.Tables(0).Rows(0).Item("Cust_Phone"))
                    End If
                    ' These repeat the company values set above. Later SetParameterValue calls
                    ' overwrite earlier ones, so the slip shows these.
                    Report.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                    Report.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                    Report.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                    Report.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))

                    If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        Dim HoldName = Hold_Table_DataAcces.GetHoldName(HoldNumber)
                        Report.SetParameterValue("HoldNumber", HoldName)

                        Report.SetParameterValue("CustomerName", CustomerName)
                        Report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                    Else
                        Dim HoldName = Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber))
                        Report.SetParameterValue("HoldNumber", HoldName)
                        Report.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        Report.SetParameterValue("CustomerName", _R_CustomerName)
                        Report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If
                    ' This call is not in a Try. A print failure leaves the method here, skipping
                    ' the added-lines section, MaintenanceBarcode and the closing disposal.
                    Report.PrintToPrinter(1, True, 0, 0)

                Else

                    'AllItem In One or Orderpaner
                    Dim dtAllPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItemWithoutPrinters As New DataTable
                    ' Per-printer mode for updated lines, following the same loop as the
                    ' main-order section but with its own query and without the invoice-printer
                    ' fallback.
                    For i1 As Integer = 0 To dtAllPrinters.Rows.Count - 1
                        Dim DtOrderSentToPrinters As New DataTable
                        ' The query gets dtslaveupdate along with the printer name and hold
                        ' number, so it does not depend on dtMainOrder. Printers for which it
                        ' returns no rows are skipped.
                        DtOrderSentToPrinters = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtAllPrinters.Rows(i1).Item("PrinterNameTex"), HoldNumber, dtslaveupdate)
                        If DtOrderSentToPrinters.Rows.Count > 0 Then

                            Dim j As Integer = 0
                            Dim Reports As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            Dim RepHoldMaintenances As New MaintenanceCrystalReports
                            Dim RepHoldMaintenanceArabics As New MaintenanceCrystalReportsArabic
                            Dim RepHoldMaintenanceWithCustomers As New MaintenanceCrystalReportsWithCustomerName
                            ' The same nR_ID and StatusOfHold choice as the main-order loop
                            ' applies here, with deletion captions set below.
                            If nR_ID = -1 Then


                                If StatusOfHold = 1 Then
                                    RepHoldMaintenances.SetDataSource(DtOrderSentToPrinters)
                                    Reports = RepHoldMaintenances

                                    Reports.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                                    Reports.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"
                                    Reports.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"

                                    Reports.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    Reports.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

                                    Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                Else
                                    RepHoldMaintenanceArabics.SetDataSource(DtOrderSentToPrinters)
                                    Reports = RepHoldMaintenanceArabics
                                    Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                End If

                            Else
                                RepHoldMaintenanceWithCustomers.SetDataSource(DtOrderSentToPrinters)
                                Reports = RepHoldMaintenanceWithCustomers

                                Reports.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                Reports.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                Reports.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If

                            Reports.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                            Reports.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                            Reports.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                            Reports.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))

                            If StatusOfHold = 1 Then
                                Reports.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                                Reports.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                            Else
                                Reports.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                Reports.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If

                            ' As in the main-order loop, _R_TableNumber is converted here outside
                            ' any Try, so a bad value stops the remaining printers.
                            If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                Dim HoldName = Hold_Table_DataAcces.GetHoldName(HoldNumber)
                                Reports.SetParameterValue("HoldNumber", HoldName)

                                Reports.SetParameterValue("CustomerName", CustomerName)
                                Reports.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                Dim HoldName = Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber))
                                Reports.SetParameterValue("HoldNumber", HoldName)
                                Reports.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                Reports.SetParameterValue("CustomerName", _R_CustomerName)
                                Reports.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' When the row's printer is refused, only its own name is searched.
                            ' The invoice-printer search from the main-order loop is not repeated
                            ' here.
                            Try
                                Reports.PrintOptions.PrinterName = dtAllPrinters.Rows(i1).Item("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterName As String = dtAllPrinters.Rows(i1).Item("PrinterNameTex")
                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                                    Dim matchingPrinters As Management.ManagementObjectCollection = searcher.Get()

                                    For Each queryObj As Management.ManagementObject In matchingPrinters
                                        Reports.PrintOptions.PrinterName = queryObj("name")
                                    Next
                                Catch ex2 As Exception
                                End Try

                            End Try


                            ' No Try surrounds this print. An error leaves the method and skips
                            ' the remaining printers, the added-lines section and the closing
                            ' cleanup.
                            Reports.PrintToPrinter(1, True, 0, 0)

                            ' Only the slip actually used is closed and disposed here, followed by
                            ' a forced collection and disposal of its data table.
                            Reports.Close()
                            Reports.Dispose()
                            GC.Collect()
                            DtOrderSentToPrinters.Dispose()
                        End If
                    Next
                    dtAllPrinters.Dispose()
                End If


            End If
            '---------- Element Aded in Order
            If dtslaveadd.Rows.Count > 0 Then
                '-------OrderMaintenance


                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then   ' print all item and order in groub screen
                    ' The added-lines section prints dtslaveadd with the add caption and a blank
                    ' Cancel, following the same routing and template rules as the other two
                    ' sections.
                    If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If StatusOfHold = 1 Then
                            ' Setting the data source replaces whatever an earlier section left on
                            ' this shared template, so the slip lists only added lines.
                            RepHoldMaintenance.SetDataSource(dtslaveadd)
                            Report = RepHoldMaintenance

                            Report.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                            Report.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"
                            Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"

                            Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        Else
                            RepHoldMaintenanceArabic.SetDataSource(dtslaveadd)
                            Report = RepHoldMaintenanceArabic
                            Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        End If

                    Else
                        RepHoldMaintenanceWithCustomer.SetDataSource(dtslaveadd)
                        Report = RepHoldMaintenanceWithCustomer
                        Report.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        Report.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        Report.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        Report.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If
                    Report.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                    Report.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                    Report.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                    Report.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))
                    ' The name set here is overwritten below, and for non-WithOutTimeCounter
                    ' systems the _R_TableNumber name is the one printed.
                    Report.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If StatusOfHold = 1 Then
                        ' StatusOfHold 1 takes the ParamStatusOfHoldAdd translation; otherwise a
                        ' fixed Arabic literal is used. Cancel stays a single space.
                        Report.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                        Report.SetParameterValue("Cancel", " ")
                    Else
                        Report.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        Report.SetParameterValue("Cancel", " ")
                    End If


                    ' The fallback is the same as in the other single-printer sections: a
                    ' PrintHoldPrinterName search in which the last match wins.
                    Try
                        Report.PrintOptions.PrinterName = RepHoldOrderPrinterName
                    Catch ex As Exception
                        Try
                            Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim matchingPrinters As Management.ManagementObjectCollection = searcher.Get()

                            For Each queryObj As Management.ManagementObject In matchingPrinters
                                Report.PrintOptions.PrinterName = queryObj("name")
                            Next
                        Catch ex2 As Exception
                        End Try
                    End Try
                    Report.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                    Report.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                    Report.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                    Report.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))
                    ' This slip sets CustPhone to empty text instead of looking up the customer's
                    ' phone, so the added-lines section never reads customerData.
                    Report.SetParameterValue("CustPhone", "")
                    If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        Dim HoldName = Hold_Table_DataAcces.GetHoldName(HoldNumber)
                        Report.SetParameterValue("HoldNumber", HoldName)

                        Report.SetParameterValue("CustomerName", CustomerName)
                        Report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        Dim HoldName = Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber))
                        Report.SetParameterValue("HoldNumber", HoldName)
                        Report.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        Report.SetParameterValue("CustomerName", _R_CustomerName)
                        Report.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If
                    ' Uncaught like the update print. A failure here skips MaintenanceBarcode and
                    ' the closing disposal.
                    Report.PrintToPrinter(1, True, 0, 0)
                    ' MaintenanceBarcode also runs after a single-printer main-order slip. When
                    ' both the main order and added lines print in this mode, it is called twice
                    ' with the same arguments.
                    MaintenanceBarcode(dtInformation, HoldNumber, CustomerName, OrderNo, LetterInTheHoldBuissnes, WaterID, TabelSetNo, CompID, BranchID)

                Else

                    'AllItem In One or Orderpaner
                    Dim dtAllPrinters As DataTable = dtGetAllPrintersInstalledOnComputer()
                    Dim dtItemWithoutPrinters As New DataTable
                    For i1 As Integer = 0 To dtAllPrinters.Rows.Count - 1
                        Dim DtOrderSentToPrinters As New DataTable
                        ' The add query gets dtslaveadd along with the printer name and hold
                        ' number; printers with no rows returned are skipped.
                        DtOrderSentToPrinters = PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtAllPrinters.Rows(i1).Item("PrinterNameTex"), HoldNumber, dtslaveadd)
                        If DtOrderSentToPrinters.Rows.Count > 0 Then

                            Dim j As Integer = 0
                            Dim Reports As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            Dim RepHoldMaintenances As New MaintenanceCrystalReports
                            Dim RepHoldMaintenanceArabics As New MaintenanceCrystalReportsArabic
                            Dim RepHoldMaintenanceWithCustomers As New MaintenanceCrystalReportsWithCustomerName
                            ' The same template choice applies as in the other per-printer loops:
                            ' nR_ID = -1 allows the standard or Arabic template, and any other
                            ' value takes the customer-name template.
                            If nR_ID = -1 Then

                                If StatusOfHold = 1 Then
                                    RepHoldMaintenances.SetDataSource(DtOrderSentToPrinters)
                                    Reports = RepHoldMaintenances

                                    Reports.DataDefinition.FormulaFields("lblCustomerName").Text = "'" & ChangeReports("lblCustomerName") & "'"
                                    Reports.DataDefinition.FormulaFields("lblCustomerPhone").Text = "'" & ChangeReports("lblCustomerPhone") & "'"
                                    Reports.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"

                                    Reports.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    Reports.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"

                                    Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                Else
                                    RepHoldMaintenanceArabics.SetDataSource(DtOrderSentToPrinters)
                                    Reports = RepHoldMaintenanceArabics
                                    Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                End If

                            Else
                                RepHoldMaintenanceWithCustomers.SetDataSource(DtOrderSentToPrinters)
                                Reports = RepHoldMaintenanceWithCustomers

                                Reports.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                Reports.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                Reports.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                Reports.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If
                            Reports.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                            Reports.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                            Reports.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                            Reports.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))

                            If StatusOfHold = 1 Then
                                Reports.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                                Reports.SetParameterValue("Cancel", " ")
                            Else
                                Reports.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                Reports.SetParameterValue("Cancel", " ")
                            End If


                            ' The printer is set twice in this loop. This first pass falls back to
                            ' PrintHoldPrinterName. The second pass sets the row's own printer, or
                            ' searches for it when refused and overwrites on a match, so the row's
                            ' printer wins.
                            Try
                                Reports.PrintOptions.PrinterName = RepHoldOrderPrinterName
                            Catch ex As Exception
                                Try
                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                                    Dim matchingPrinters As Management.ManagementObjectCollection = searcher.Get()

                                    For Each queryObj As Management.ManagementObject In matchingPrinters
                                        Reports.PrintOptions.PrinterName = queryObj("name")
                                    Next
                                Catch ex2 As Exception
                                End Try

                            End Try
                            Reports.SetParameterValue("Phone", Print_DataSet.Tables(0).Rows(0).Item("Comp_Phone"))
                            Reports.SetParameterValue("Comp_ShortName", Print_DataSet.Tables(0).Rows(0).Item("Comp_ShortName"))
                            Reports.SetParameterValue("Report_Header", Print_DataSet.Tables(0).Rows(0).Item("Report_Header"))
                            Reports.SetParameterValue("Report_Footer", Print_DataSet.Tables(0).Rows(0).Item("Report_Footer"))
                            ' CustPhone is blank on per-printer added-lines slips as well,
                            ' matching the single-printer add slip.
                            Reports.SetParameterValue("CustPhone", "")

                            If SharedModule.TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                Dim HoldName = Hold_Table_DataAcces.GetHoldName(HoldNumber)
                                Reports.SetParameterValue("HoldNumber", HoldName)

                                Reports.SetParameterValue("CustomerName", CustomerName)
                                Reports.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                ' The hold name comes from _R_TableNumber for
                                ' non-WithOutTimeCounter systems, and a value that cannot convert
                                ' throws outside any Try.
                                Dim HoldName = Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber))
                                Reports.SetParameterValue("HoldNumber", HoldName)
                                Reports.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                Reports.SetParameterValue("CustomerName", _R_CustomerName)
                                Reports.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If


                            Try
                                Reports.PrintOptions.PrinterName = dtAllPrinters.Rows(i1).Item("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterName As String = dtAllPrinters.Rows(i1).Item("PrinterNameTex")
                                    Dim searcher As New Management.ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterName & "%'")
                                    Dim matchingPrinters As Management.ManagementObjectCollection = searcher.Get()

                                    For Each queryObj As Management.ManagementObject In matchingPrinters
                                        Reports.PrintOptions.PrinterName = queryObj("name")
                                    Next
                                Catch ex2 As Exception
                                End Try

                            End Try

                            ' No Try surrounds this print, so an error ends the method and leaves
                            ' the later printers without slips.
                            Reports.PrintToPrinter(1, True, 0, 0)

                            Reports.Close()
                            Reports.Dispose()
                            GC.Collect()
                            DtOrderSentToPrinters.Dispose()
                        End If
                    Next
                    ' This disposes the printer list fetched for this section only.
                    dtAllPrinters.Dispose()
                End If

            End If
            ' Report is the template the last single-printer section chose, or the initial
            ' ReportDocument if only per-printer mode ran. This cleanup runs only when all three
            ' sections finished without an uncaught exception.
            Report.Close()
            Report.Dispose()
            GC.Collect()


            ' Only the three tables from GetTable are disposed. dtInformation belongs to the
            ' caller and is left untouched.
            dtMainOrder.Dispose()
            dtslaveupdate.Dispose()
            dtslaveadd.Dispose()

        End If

    End Sub

End Class
