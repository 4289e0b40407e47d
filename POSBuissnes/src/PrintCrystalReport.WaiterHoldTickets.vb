' Records the changes to a held table order in temporary order tables, then prints kitchen tickets
' for those changes with Crystal Reports. GetTable splits the caller's held items into three sets:
' new, removed and added lines. On a first save every line is written into the temporary table
' again. On later saves only the removed and added quantities are recorded, under the hold's
' highest order number. When printing is on, each non-empty set is printed either as one ticket on
' the configured hold printer or as one ticket per installed printer carrying that printer's
' items, and printer names that cannot be assigned directly are resolved through a Win32_Printer
' name search escaped by EscapeWqlValue.
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports POSDataAccess
Imports System.Management
Partial Public Class PrintCrystalReport


    ''' <summary>
    ''' Writes the removal and addition records before any ticket is printed. DtHoldPrinting must
    ''' carry every column read below: Quantity is the current amount and QtyInHold the amount
    ''' already held, and their difference drives what is recorded. TypePrice is read only for the
    ''' Arabic new-order ticket on the configured printer. When removals exist, rows whose Quantity
    ''' is 0 are deleted from the caller's own table.
    ''' </summary>
    Public Shared Sub PrintHoldWaterCrystalReport(ByVal DtHoldPrinting As DataTable, ByVal HoldNumber As Integer,
                                                  ByVal CustomerName As String, ByVal OrderNo As Integer,
                                                  ByVal LetterInTheHoldBuissnes As String, ByVal WaterID As Integer, ByVal TabelSetNo As Integer, Optional ByVal TypePrice As Integer = 0)

        ' The shared Deleteorder flag starts False on each call. It becomes True when a removal or
        ' addition set has rows, or when a new-order ticket is printed on the configured printer.
        Deleteorder = False
        Dim dtOrderNew, dtDeleteOrder, dtAddOrder As DataTable
        Dim IsEmptydeleteorder As Boolean
        Dim isam As Boolean = False
        Static dtPrintHold As DataTable = DtHoldPrinting
        ' GetTable fills the new, removed and added tables and sets IsEmptydeleteorder. All three
        ' tables are read below without a Nothing check, so GetTable must leave each one set.
        GetTable(dtOrderNew, dtDeleteOrder, dtAddOrder, DtHoldPrinting, HoldNumber, IsEmptydeleteorder)
        ' The branch's point record supplies pointName, which is printed as the ComputerName
        ' parameter on tickets for the WithOutTimeCounter system type.
        stPoint = clsShared.Get_PointInfo(r_BranchID)
        Dim pointName As String = stPoint.pointName

        If DtHoldPrinting.Rows.Count > 0 Then
            ' This branch runs only when there are no removed or added lines and the flag is True.
            ' In that case the whole held list is stored as the order.
            If dtDeleteOrder.Rows.Count = 0 AndAlso dtAddOrder.Rows.Count = 0 AndAlso IsEmptydeleteorder = True Then
                ' The hold's existing temporary lines are cleared first, so writing every row
                ' again below does not leave duplicates from an earlier call.
                POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                For a As Integer = 0 To DtHoldPrinting.Rows.Count - 1

                    ' Each row is stored with its loop position a as the row index and order
                    ' number 1, together with the waiter and table set passed in.
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTableFirstTime(DtHoldPrinting.Rows(a)("SalePrice"), HoldNumber, DtHoldPrinting.Rows(a)("Barcode"), DtHoldPrinting.Rows(a)("ItemName"), DtHoldPrinting.Rows(a)("G_ID"), DtHoldPrinting.Rows(a)("Unit_No"), DtHoldPrinting.Rows(a)("Quantity"), DtHoldPrinting.Rows(a)("Services"), DtHoldPrinting.Rows(a)("P_Cost"), DtHoldPrinting.Rows(a)("Discount"), DtHoldPrinting.Rows(a)("Tax"), True, DtHoldPrinting.Rows(a)("Price_Type"), DtHoldPrinting.Rows(a)("P_ID"), DtHoldPrinting.Rows(a)("NumberOfPrint"), DtHoldPrinting.Rows(a)("OldHoldNumber"), DtHoldPrinting.Rows(a)("QtyInHold"), a, DtHoldPrinting.Rows(a)("isFamilyCombo"), CustomerName, False, 1, WaterID, TabelSetNo)
                Next
            End If

        End If

        ' Removed lines are recorded as type 3 entries under the hold's current highest order
        ' number. Afterwards, rows set to quantity 0 are moved into the removal set.
        If dtDeleteOrder.Rows.Count > 0 Then
            Deleteorder = True

            ' Read once before the loop, so every removal record written in this pass shares one
            ' order number.
            Dim maxOrdeerNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i As Integer = 0 To dtDeleteOrder.Rows.Count - 1

                For ib As Integer = 0 To DtHoldPrinting.Rows.Count - 1

                    ' Rows are matched by item name only. Two held rows with the same name both
                    ' match a single removal row, and each one writes its own record.
                    If DtHoldPrinting.Rows(ib)("ItemName") = dtDeleteOrder.Rows(i)("Product_Desc") Then
                        ' When less remains than was held, the recorded quantity is the amount
                        ' taken away; for example QtyInHold 5 and Quantity 2 records 3.
                        If DtHoldPrinting.Rows(ib)("QtyInHold") > DtHoldPrinting.Rows(ib)("Quantity") Then
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(DtHoldPrinting.Rows(ib)("SalePrice"), HoldNumber, DtHoldPrinting.Rows(ib)("Barcode"), DtHoldPrinting.Rows(ib)("ItemName"), DtHoldPrinting.Rows(ib)("G_ID"), DtHoldPrinting.Rows(ib)("Unit_No"), DtHoldPrinting.Rows(ib)("QtyInHold") - DtHoldPrinting.Rows(ib)("Quantity"), DtHoldPrinting.Rows(ib)("Services"), DtHoldPrinting.Rows(ib)("P_Cost"), DtHoldPrinting.Rows(ib)("Discount"), DtHoldPrinting.Rows(ib)("Tax"), True, DtHoldPrinting.Rows(ib)("Price_Type"), DtHoldPrinting.Rows(ib)("P_ID"), DtHoldPrinting.Rows(ib)("NumberOfPrint"), DtHoldPrinting.Rows(ib)("OldHoldNumber"), DtHoldPrinting.Rows(ib)("QtyInHold"), ib, DtHoldPrinting.Rows(ib)("isFamilyCombo"), CustomerName, False, maxOrdeerNo, 3, WaterID, TabelSetNo)

                        Else
                            ' Reached when Quantity is equal to or above QtyInHold; the current
                            ' Quantity is recorded unchanged.
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(DtHoldPrinting.Rows(ib)("SalePrice"), HoldNumber, DtHoldPrinting.Rows(ib)("Barcode"), DtHoldPrinting.Rows(ib)("ItemName"), DtHoldPrinting.Rows(ib)("G_ID"), DtHoldPrinting.Rows(ib)("Unit_No"), DtHoldPrinting.Rows(ib)("Quantity"), DtHoldPrinting.Rows(ib)("Services"), DtHoldPrinting.Rows(ib)("P_Cost"), DtHoldPrinting.Rows(ib)("Discount"), DtHoldPrinting.Rows(ib)("Tax"), True, DtHoldPrinting.Rows(ib)("Price_Type"), DtHoldPrinting.Rows(ib)("P_ID"), DtHoldPrinting.Rows(ib)("NumberOfPrint"), DtHoldPrinting.Rows(ib)("OldHoldNumber"), DtHoldPrinting.Rows(ib)("QtyInHold"), ib, DtHoldPrinting.Rows(ib)("isFamilyCombo"), CustomerName, False, maxOrdeerNo, 3, WaterID, TabelSetNo)
                        End If
                        isam = True

                    End If

                Next

            Next

            Try
                ' Walks backwards, so a row that Delete removes outright does not shift the rows
                ' still to be visited.
                For z As Integer = DtHoldPrinting.Rows.Count - 1 To 0 Step -1
                    If DtHoldPrinting.Rows(z)("Quantity") = 0 Then
                        ' The four values fill the removal set's columns in order: name, quantity
                        ' taken away, row index and G_ID. Because Quantity is 0, the quantity is
                        ' the full held amount, so QtyInHold 4 gives 4. These rows are appended
                        ' after the record loop, so they get no type 3 entry but do appear on the
                        ' removal ticket.
                        dtDeleteOrder.Rows.Add(DtHoldPrinting.Rows(z)("ItemName"), DtHoldPrinting.Rows(z)("QtyInHold") - DtHoldPrinting.Rows(z)("Quantity"), DtHoldPrinting.Rows(z)("IndexRow"), DtHoldPrinting.Rows(z)("G_ID"))
                        ' The item is removed from this hold's slave table by its barcode, then
                        ' its row is deleted from the caller's table.
                        POSDataAccess.ChangeQuantityDataAcces.DeleteItemFromSlaveTableByHoldNumber(DtHoldPrinting.Rows(z)("Barcode"), HoldNumber)
                        DtHoldPrinting.Rows(z).Delete()
                    End If
                Next

            Catch ex As Exception
                Throw ex
            End Try

        End If

        ' Added lines are recorded as type 2 entries under the current highest order number. They
        ' are matched to held rows by item name, as in the removal loop.
        If dtAddOrder.Rows.Count > 0 Then
            Deleteorder = True

            Dim maxOrdeerNo As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For i As Integer = 0 To dtAddOrder.Rows.Count - 1

                For ib As Integer = 0 To DtHoldPrinting.Rows.Count - 1

                    If DtHoldPrinting.Rows(ib)("ItemName") = dtAddOrder.Rows(i)("Product_Desc") Then
                        ' A row with a held amount records only the increase; for example Quantity
                        ' 5 and QtyInHold 2 records 3. A row whose QtyInHold is DBNull records its
                        ' whole Quantity.
                        If Not IsDBNull(DtHoldPrinting.Rows(ib)("QtyInHold")) Then
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(DtHoldPrinting.Rows(ib)("SalePrice"), HoldNumber, DtHoldPrinting.Rows(ib)("Barcode"), DtHoldPrinting.Rows(ib)("ItemName"), DtHoldPrinting.Rows(ib)("G_ID"), DtHoldPrinting.Rows(ib)("Unit_No"), DtHoldPrinting.Rows(ib)("Quantity") - DtHoldPrinting.Rows(ib)("QtyInHold"), DtHoldPrinting.Rows(ib)("Services"), DtHoldPrinting.Rows(ib)("P_Cost"), DtHoldPrinting.Rows(ib)("Discount"), DtHoldPrinting.Rows(ib)("Tax"), True, DtHoldPrinting.Rows(ib)("Price_Type"), DtHoldPrinting.Rows(ib)("P_ID"), DtHoldPrinting.Rows(ib)("NumberOfPrint"), DtHoldPrinting.Rows(ib)("OldHoldNumber"), DtHoldPrinting.Rows(ib)("QtyInHold"), ib, DtHoldPrinting.Rows(ib)("isFamilyCombo"), CustomerName, False, maxOrdeerNo, 2, WaterID, TabelSetNo)
                        Else

                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(DtHoldPrinting.Rows(ib)("SalePrice"), HoldNumber, DtHoldPrinting.Rows(ib)("Barcode"), DtHoldPrinting.Rows(ib)("ItemName"), DtHoldPrinting.Rows(ib)("G_ID"), DtHoldPrinting.Rows(ib)("Unit_No"), DtHoldPrinting.Rows(ib)("Quantity"), DtHoldPrinting.Rows(ib)("Services"), DtHoldPrinting.Rows(ib)("P_Cost"), DtHoldPrinting.Rows(ib)("Discount"), DtHoldPrinting.Rows(ib)("Tax"), True, DtHoldPrinting.Rows(ib)("Price_Type"), DtHoldPrinting.Rows(ib)("P_ID"), DtHoldPrinting.Rows(ib)("NumberOfPrint"), DtHoldPrinting.Rows(ib)("OldHoldNumber"), DtHoldPrinting.Rows(ib)("QtyInHold"), ib, DtHoldPrinting.Rows(ib)("isFamilyCombo"), CustomerName, False, maxOrdeerNo, 2, WaterID, TabelSetNo)

                        End If

                    End If

                Next

            Next

        End If

        ' A plain document is created first so that ReportHold is never Nothing when it is closed
        ' below. ReportHoldFirst keeps this object, because ReportHold is later pointed at one of
        ' the typed templates and the finally block must still close the original.
        Dim ReportHold = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim ReportHoldFirst As CrystalDecisions.CrystalReports.Engine.ReportDocument = ReportHold
        ' The three typed templates are shared by the new, removal and addition tickets on the
        ' configured-printer path. Each ticket calls SetDataSource again, replacing the earlier
        ' set. All three templates are closed in the finally block.
        Dim CrystalNewOrder As New HoldCrystalReports
        Dim cryDeleteOrder As New HoldCrystalReportsWithCustomerName
        Dim CryAddOrderArabic As New HoldCrystalReportsArabic

        ' The finally block releases the shared templates even when a removal or addition ticket
        ' throws, since those prints have no catch of their own.
        Try
        ' When PrintHold is not 1, the order is still recorded above but nothing is printed; only
        ' the finally block runs.
        If PrintHold = 1 Then
            If dtOrderNew.Rows.Count > 0 Then
                ' ByThePrinterOfTheSetting prints one ticket for the whole set on
                ' PrintHoldPrinterName. Any other value prints, on each installed printer, the
                ' items returned for that printer.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then

                    ' The template follows the system type and language. For WithOutTimeCounter,
                    ' language 1 uses CrystalNewOrder and any other language uses
                    ' CryAddOrderArabic. Every other system type uses cryDeleteOrder.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then

                        If PrintHoldLanguage = 1 Then
                            CrystalNewOrder.SetDataSource(dtOrderNew)
                            ReportHold = CrystalNewOrder
                            ' Each formula text is wrapped in single quotes so Crystal evaluates
                            ' it as a string literal. The label texts from ChangeReports must
                            ' therefore contain no single quote.
                            ReportHold.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            CryAddOrderArabic.SetDataSource(dtOrderNew)
                            ReportHold = CryAddOrderArabic
                            ' The price type from GetPriceType(TypePrice) appears only on this
                            ' Arabic ticket. TypePrice is 0 when the caller omits it.
                            ReportHold.DataDefinition.FormulaFields("TypePrice").Text = "'" & GetPriceType(TypePrice) & "'"
                        End If
                    Else
                        ' Other system types get the same label formulas, except lblThash.
                        cryDeleteOrder.SetDataSource(dtOrderNew)
                        ReportHold = cryDeleteOrder
                        ReportHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        ReportHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        ReportHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        ReportHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                    End If

                    ' For language 1 the status text comes from ChangeReports; any other language
                    ' uses a fixed Arabic text. On new-order tickets Cancel is a single space.
                    If PrintHoldLanguage = 1 Then
                        ReportHold.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                        ReportHold.SetParameterValue("Cancel", " ")
                    Else
                        ReportHold.SetParameterValue("StatusOfHold", " جديد ")
                        ReportHold.SetParameterValue("Cancel", " ")
                    End If

                    Try
                        ' If the print engine rejects the name, the assignment throws and the code
                        ' falls through to a search of the installed printers.
                        ReportHold.PrintOptions.PrinterName = PrintHoldPrinterName

                    Catch ex As Exception
                        Try
                            ' The LIKE pattern has % on both sides, so it matches any installed
                            ' printer whose name contains the configured name, such as a shared
                            ' name with a server prefix.
                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(PrintHoldPrinterName) & "%'")

                            Dim queryCollection As ManagementObjectCollection = query.Get

                            For Each mo As ManagementObject In queryCollection

                                ' Each match overwrites the previous one, so the last printer
                                ' returned wins. With no match, or a failed query, the report
                                ' keeps whatever printer it already had.
                                ReportHold.PrintOptions.PrinterName = mo("name")
                            Next
                        Catch exp As Exception

                        End Try
                    End Try

                    Deleteorder = True

                    Try
                        ' The parameter set follows the system type. WithOutTimeCounter prints the
                        ' hold's name, the customer passed in, the caption letter and the computer
                        ' name. Other types print the name looked up for _R_TableNumber, plus
                        ' _R_ShortNameOfTheNumbering and _R_CustomerName.
                        If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                            ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                            ReportHold.SetParameterValue("CustomerName", CustomerName)
                            ReportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            ReportHold.SetParameterValue("ComputerName", pointName)

                        Else
                            ' CInt throws on a non-numeric _R_TableNumber. Here that exception is
                            ' caught along with print failures, so this ticket is silently
                            ' skipped.
                            ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber)))
                            ReportHold.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                            ReportHold.SetParameterValue("CustomerName", _R_CustomerName)
                            ReportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                        End If

                        ' The arguments mean one copy, collated, every page.
                        ReportHold.PrintToPrinter(1, True, 0, 0)
                    Catch ex As Exception

                    End Try

                Else
                    ' One ticket per installed printer. dtGetAllPrintersInstalledOnComputer lists
                    ' the names in PrinterNameTex, and a printer for which the query returns no
                    ' rows gets nothing.
                    Dim stPointsPrinter As DataTable
                    stPointsPrinter = dtGetAllPrintersInstalledOnComputer()
                    Dim dtAllHold As DataTable = New DataTable
                    For r As Integer = 0 To stPointsPrinter.Rows.Count - 1
                        Dim dtHold As DataTable = New DataTable
                        dtHold = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(stPointsPrinter.Rows(r)("PrinterNameTex"), HoldNumber)
                        If dtHold.Rows.Count > 0 Then

                            Dim intj As Integer = 0
                            ' ReportHoldFacFirst keeps this plain document so the finally block
                            ' can close it after ReportHoldFac is pointed at a template.
                            Dim ReportHoldFac = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                            Dim ReportHoldFacFirst As CrystalDecisions.CrystalReports.Engine.ReportDocument = ReportHoldFac
                            Dim holdReport As New HoldCrystalReports
                            Dim holdReportArabic As New HoldCrystalReportsArabic
                            Dim holdReportWithCustomerName As New HoldCrystalReportsWithCustomerName
                            Try
                            ' On this path the template is chosen by nR_ID, not by the system
                            ' type. A value of -1 selects by language; any other value uses the
                            ' customer-name template. The parameters below still follow the system
                            ' type.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    holdReport.SetDataSource(dtHold)
                                    ReportHoldFac = holdReport
                                    ReportHoldFac.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                Else
                                    ' On this path the Arabic template gets no label formulas and
                                    ' no price type.
                                    holdReportArabic.SetDataSource(dtHold)
                                    ReportHoldFac = holdReportArabic
                                End If
                            Else

                                holdReportWithCustomerName.SetDataSource(dtHold)
                                ReportHoldFac = holdReportWithCustomerName

                                ReportHoldFac.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            End If

                            If PrintHoldLanguage = 1 Then
                                ReportHoldFac.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))

                                ReportHoldFac.SetParameterValue("Cancel", " ")

                            Else
                                ReportHoldFac.SetParameterValue("StatusOfHold", " جديد ")
                                ReportHoldFac.SetParameterValue("Cancel", " ")
                            End If
                            ' Same parameter sets as on the configured-printer path, chosen by
                            ' system type.
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                ReportHoldFac.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                ReportHoldFac.SetParameterValue("CustomerName", CustomerName)
                                ReportHoldFac.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                ReportHoldFac.SetParameterValue("ComputerName", pointName)

                            Else
                                ReportHoldFac.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber)))
                                ReportHoldFac.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                ReportHoldFac.SetParameterValue("CustomerName", _R_CustomerName)
                                ReportHoldFac.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            Try
                                ' The current row's own printer name is tried first.
                                ReportHoldFac.PrintOptions.PrinterName = stPointsPrinter.Rows(r)("PrinterNameTex")

                            Catch ex As Exception
                                ' Found becomes True only when the name search matches at least
                                ' one installed printer. A True value skips the third choice
                                ' below.
                                Dim Found As Boolean = False
                                Try
                                    Dim printerName As String = stPointsPrinter.Rows(r)("PrinterNameTex")
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(printerName) & "%'")

                                    Dim queryCollection As ManagementObjectCollection = query.Get

                                    For Each mo As ManagementObject In queryCollection
                                        ReportHoldFac.PrintOptions.PrinterName = mo("name")
                                        Found = True

                                    Next
                                Catch exp As Exception

                                End Try

                                ' With no match, the ticket goes to the printer found for
                                ' PrintInvoicePrinterNameWithOutTDS by the same containment
                                ' search. If that search also fails, the report keeps its current
                                ' printer.
                                If Not Found Then
                                    Try
                                        Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(PrintInvoicePrinterNameWithOutTDS) & "%'")

                                        Dim queryCollection As ManagementObjectCollection = query.Get

                                        For Each mo As ManagementObject In queryCollection
                                            ReportHoldFac.PrintOptions.PrinterName = mo("name")


                                        Next
                                    Catch exp As Exception

                                    End Try
                                End If
                            End Try

                            ' A print failure here is not caught. The finally block releases this
                            ' printer's templates, the exception then leaves the method, and
                            ' printers later in the list get no ticket.
                            ReportHoldFac.PrintToPrinter(1, True, 0, 0)
                            ReportHoldFac.Close()
                            ReportHoldFac.Dispose()
                            Finally
                                ' Runs for every printer that has items, whether or not printing
                                ' succeeded.
                                ReportHoldFacFirst.Close()
                                ReportHoldFacFirst.Dispose()
                                holdReport.Close()
                                holdReport.Dispose()
                                holdReportArabic.Close()
                                holdReportArabic.Dispose()
                                holdReportWithCustomerName.Close()
                                holdReportWithCustomerName.Dispose()
                            End Try
                            ' A forced collection after each printer lets the released report
                            ' objects and table be reclaimed before the next ticket is built.
                            GC.Collect()
                            dtHold.Dispose()
                        End If

                    Next
                    stPointsPrinter.Dispose()
                End If
            End If
            ' The removal set also holds the zero-quantity rows appended earlier. So a line set to
            ' 0 prints here even though it got no type 3 record.
            If dtDeleteOrder.Rows.Count > 0 Then

                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            CrystalNewOrder.SetDataSource(dtDeleteOrder)
                            ReportHold = CrystalNewOrder
                            ReportHold.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            ' The Arabic removal ticket gets no formula fields.
                            CryAddOrderArabic.SetDataSource(dtDeleteOrder)
                            ReportHold = CryAddOrderArabic

                        End If
                    Else
                        cryDeleteOrder.SetDataSource(dtDeleteOrder)
                        ReportHold = cryDeleteOrder


                        ReportHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        ReportHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        ReportHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        ReportHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                    End If
                    ' Set here for every system type and set again below. For types other than
                    ' WithOutTimeCounter, the table's name replaces this value.
                    ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))

                    If PrintHoldLanguage = 1 Then
                        ' Unlike on new-order tickets, Cancel is filled here. Language 1 takes
                        ' both texts from ChangeReports; other languages use fixed Arabic texts.
                        ReportHold.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                        ReportHold.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                    Else
                        ReportHold.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        ReportHold.SetParameterValue("Cancel", "  الغاء الطلب  ")

                    End If

                    ' Printer resolution matches the new-order ticket: the direct name first, then
                    ' the last installed printer whose name contains it.
                    Try
                        ReportHold.PrintOptions.PrinterName = PrintHoldPrinterName

                    Catch ex As Exception
                        Try
                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(PrintHoldPrinterName) & "%'")

                            Dim queryCollection As ManagementObjectCollection = query.Get

                            For Each mo As ManagementObject In queryCollection

                                ReportHold.PrintOptions.PrinterName = mo("name")
                            Next
                        Catch exp As Exception

                        End Try
                    End Try
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        ReportHold.SetParameterValue("CustomerName", CustomerName)
                        ReportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        ReportHold.SetParameterValue("ComputerName", pointName)

                    Else
                        ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber)))
                        ReportHold.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        ReportHold.SetParameterValue("CustomerName", _R_CustomerName)
                        ReportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                    End If

                    ' No catch surrounds this call. A print or parameter failure leaves the method
                    ' and skips the addition ticket, though the finally block still releases the
                    ' templates.
                    ReportHold.PrintToPrinter(1, True, 0, 0)


                Else
                    ' Per-printer removal tickets. The removal set is passed to the query along
                    ' with the printer name and hold number, and a printer with no returned rows
                    ' gets no ticket.
                    Dim stPointsPrinter As DataTable
                    stPointsPrinter = dtGetAllPrintersInstalledOnComputer()
                    Dim dtAllHold As DataTable = New DataTable
                    For r As Integer = 0 To stPointsPrinter.Rows.Count - 1
                        Dim dtHold As DataTable = New DataTable
                        dtHold = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(stPointsPrinter.Rows(r)("PrinterNameTex"), HoldNumber, dtDeleteOrder)
                        If dtHold.Rows.Count > 0 Then

                            Dim intk As Integer = 0
                            Dim ReportHoldFac = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                            Dim holdReport As New HoldCrystalReports
                            Dim holdReportArabic As New HoldCrystalReportsArabic
                            Dim holdReportWithCustomerName As New HoldCrystalReportsWithCustomerName
                            ' The template is chosen by nR_ID and language, as in the new-order
                            ' loop.
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    holdReport.SetDataSource(dtHold)
                                    ReportHoldFac = holdReport
                                    ReportHoldFac.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                Else
                                    holdReportArabic.SetDataSource(dtHold)
                                    ReportHoldFac = holdReportArabic
                                End If
                            Else

                                holdReportWithCustomerName.SetDataSource(dtHold)
                                ReportHoldFac = holdReportWithCustomerName
                                ReportHoldFac.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            End If
                            If PrintHoldLanguage = 1 Then
                                ReportHoldFac.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                                ReportHoldFac.SetParameterValue("Cancel", ChangeReports("ParamCancel"))

                            Else
                                ReportHoldFac.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                ReportHoldFac.SetParameterValue("Cancel", "  الغاء الطلب  ")

                            End If
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                ReportHoldFac.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                ReportHoldFac.SetParameterValue("CustomerName", CustomerName)
                                ReportHoldFac.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                ReportHoldFac.SetParameterValue("ComputerName", pointName)

                            Else
                                ReportHoldFac.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber)))
                                ReportHoldFac.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                ReportHoldFac.SetParameterValue("CustomerName", _R_CustomerName)
                                ReportHoldFac.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If

                            ' The direct name is tried first, then the containment search. Unlike
                            ' the new-order loop, there is no fallback to the invoice printer.
                            Try
                                ReportHoldFac.PrintOptions.PrinterName = stPointsPrinter.Rows(r)("PrinterNameTex")

                            Catch ex As Exception
                                Try
                                    Dim printerName As String = stPointsPrinter.Rows(r)("PrinterNameTex")
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(printerName) & "%'")

                                    Dim queryCollection As ManagementObjectCollection = query.Get

                                    For Each mo As ManagementObject In queryCollection
                                        ReportHoldFac.PrintOptions.PrinterName = mo("name")

                                    Next
                                Catch exp As Exception

                                End Try

                            End Try


                            ' A print failure here leaves the method, so later printers in the
                            ' list get no removal ticket.
                            ReportHoldFac.PrintToPrinter(1, True, 0, 0)
                            ReportHoldFac.Close()
                            ReportHoldFac.Dispose()
                            GC.Collect()
                            dtHold.Dispose()
                        End If
                    Next
                    stPointsPrinter.Dispose()

                End If
            End If
            ' The addition ticket has the same structure as the removal ticket but carries the
            ' addition status.
            If dtAddOrder.Rows.Count > 0 Then

                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            CrystalNewOrder.SetDataSource(dtAddOrder)
                            ReportHold = CrystalNewOrder
                            ReportHold.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            ReportHold.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                        Else
                            CryAddOrderArabic.SetDataSource(dtAddOrder)
                            ReportHold = CryAddOrderArabic
                        End If

                    Else

                        ' On this path cryDeleteOrder gets no label formulas set here, unlike on
                        ' the new-order and removal tickets.
                        cryDeleteOrder.SetDataSource(dtAddOrder)
                        ReportHold = cryDeleteOrder

                    End If
                    ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))

                    If PrintHoldLanguage = 1 Then
                        ' The status comes from ParamStatusOfHoldAdd or a fixed Arabic text.
                        ' Cancel stays blank, as on new-order tickets.
                        ReportHold.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                        ReportHold.SetParameterValue("Cancel", " ")
                    Else
                        ReportHold.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        ReportHold.SetParameterValue("Cancel", " ")
                    End If
                    Try
                        ReportHold.PrintOptions.PrinterName = PrintHoldPrinterName

                    Catch ex As Exception
                        Try
                            Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(PrintHoldPrinterName) & "%'")

                            Dim queryCollection As ManagementObjectCollection = query.Get

                            For Each mo As ManagementObject In queryCollection

                                ReportHold.PrintOptions.PrinterName = mo("name")
                            Next
                        Catch exp As Exception

                        End Try
                    End Try

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        ReportHold.SetParameterValue("CustomerName", CustomerName)
                        ReportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        ReportHold.SetParameterValue("ComputerName", pointName)

                    Else
                        ReportHold.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber)))
                        ReportHold.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        ReportHold.SetParameterValue("CustomerName", _R_CustomerName)
                        ReportHold.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                    End If

                    ' No catch surrounds this call, as with the removal ticket; the finally block
                    ' still releases the templates.
                    ReportHold.PrintToPrinter(1, True, 0, 0)

                Else

                    Dim stPointsPrinter As DataTable
                    stPointsPrinter = dtGetAllPrintersInstalledOnComputer()
                    Dim dtAllHold As DataTable = New DataTable
                    For r As Integer = 0 To stPointsPrinter.Rows.Count - 1
                        Dim dtHold As DataTable = New DataTable
                        ' The addition set is passed with the printer name and hold number. A
                        ' printer for which the query returns no rows gets no ticket.
                        dtHold = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(stPointsPrinter.Rows(r)("PrinterNameTex"), HoldNumber, dtAddOrder)
                        If dtHold.Rows.Count > 0 Then

                            Dim intk As Integer = 0
                            Dim ReportHoldFac = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                            Dim holdReport As New HoldCrystalReports
                            Dim holdReportArabic As New HoldCrystalReportsArabic
                            Dim holdReportWithCustomerName As New HoldCrystalReportsWithCustomerName
                            If nR_ID = -1 Then
                                If PrintHoldLanguage = 1 Then
                                    holdReport.SetDataSource(dtHold)
                                    ReportHoldFac = holdReport
                                    ReportHoldFac.DataDefinition.FormulaFields("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    ReportHoldFac.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                Else
                                    holdReportArabic.SetDataSource(dtHold)
                                    ReportHoldFac = holdReportArabic
                                End If
                            Else

                                holdReportWithCustomerName.SetDataSource(dtHold)
                                ReportHoldFac = holdReportWithCustomerName
                                ReportHoldFac.DataDefinition.FormulaFields("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                ReportHoldFac.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            End If
                            If PrintHoldLanguage = 1 Then
                                ReportHoldFac.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                                ReportHoldFac.SetParameterValue("Cancel", " ")
                            Else
                                ReportHoldFac.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                ReportHoldFac.SetParameterValue("Cancel", " ")
                            End If
                            Try
                                ' The configured hold printer is assigned first. The later
                                ' assignment of this row's printer replaces it when that succeeds
                                ' or the search finds a match; otherwise this ticket prints on the
                                ' hold printer.
                                ReportHoldFac.PrintOptions.PrinterName = PrintHoldPrinterName

                            Catch ex As Exception
                                Try
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(PrintHoldPrinterName) & "%'")

                                    Dim queryCollection As ManagementObjectCollection = query.Get

                                    For Each mo As ManagementObject In queryCollection

                                        ReportHoldFac.PrintOptions.PrinterName = mo("name")
                                    Next
                                Catch exp As Exception

                                End Try
                            End Try

                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                ReportHoldFac.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                ReportHoldFac.SetParameterValue("CustomerName", CustomerName)
                                ReportHoldFac.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                ReportHoldFac.SetParameterValue("ComputerName", pointName)

                            Else

                                ReportHoldFac.SetParameterValue("HoldNumber", POSDataAccess.Hold_Table_DataAcces.GetHoldName(CInt(_R_TableNumber)))
                                ReportHoldFac.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                ReportHoldFac.SetParameterValue("CustomerName", _R_CustomerName)
                                ReportHoldFac.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            ' This second assignment takes precedence over the one above because
                            ' it comes last.
                            Try
                                ReportHoldFac.PrintOptions.PrinterName = stPointsPrinter.Rows(r)("PrinterNameTex")

                            Catch ex As Exception
                                Try
                                    Dim printerName As String = stPointsPrinter.Rows(r)("PrinterNameTex")
                                    Dim query As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & EscapeWqlValue(printerName) & "%'")

                                    Dim queryCollection As ManagementObjectCollection = query.Get

                                    For Each mo As ManagementObject In queryCollection
                                        ReportHoldFac.PrintOptions.PrinterName = mo("name")

                                    Next
                                Catch exp As Exception

                                End Try

                            End Try
                            ' The arguments are the same as for the other tickets: one copy,
                            ' collated, every page.
                            ReportHoldFac.PrintToPrinter(1, True, 0, 0)
                            ' Each printer's report is closed right after printing, before the
                            ' next printer's ticket is built.
                            ReportHoldFac.Close()
                            ReportHoldFac.Dispose()
                            GC.Collect()
                            dtHold.Dispose()
                        End If
                    Next
                    stPointsPrinter.Dispose()
                End If
            End If


            ' This cleanup runs only when PrintHold is 1 and no ticket threw. ReportHold is the
            ' last template used, or the plain document if nothing was printed.
            ReportHold.Close()
            ReportHold.Dispose()
            GC.Collect()
            dtOrderNew.Dispose()
            dtDeleteOrder.Dispose()
            dtAddOrder.Dispose()

        End If
        Finally
            ' Runs whether or not PrintHold is 1 and whether or not printing failed. It closes the
            ' plain document and the three shared templates.
            ReportHoldFirst.Close()
            ReportHoldFirst.Dispose()
            CrystalNewOrder.Close()
            CrystalNewOrder.Dispose()
            cryDeleteOrder.Close()
            cryDeleteOrder.Dispose()
            CryAddOrderArabic.Close()
            CryAddOrderArabic.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Makes a printer name fit inside the quoted WQL LIKE string: each backslash is doubled and
    ''' each single quote gets a backslash. For example, \\srv\Bar's becomes \\\\srv\\Bar\'s.
    ''' </summary>
    Private Shared Function EscapeWqlValue(ByVal value As String) As String
        ' Nothing is returned unchanged instead of raising on Replace.
        If value Is Nothing Then Return value
        ' Backslashes are replaced first, so the backslashes added before quotes are not doubled
        ' again.
        Return value.Replace("\", "\\").Replace("'", "\'")
    End Function


End Class
