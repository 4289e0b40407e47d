' Records the quantity changes of a held order in a temporary slave table through POSDataAccess,
' then prints Crystal Reports kitchen tickets for it. GetTable first splits the incoming rows into
' the full hold, a deletions table and an additions table. Those three tables drive both the
' database writes and the three printing sections: whole hold, removed lines and added lines. Each
' section either prints one ticket on the configured hold printer or loops over installed
' printers, printing each one the rows the data-access layer returns for its name. Layout, labels
' and parameters come from shared settings such as PrintHold, PrintHoldLanguage,
' TypeOfSystemIsRestaurant, nR_ID and the _R_ fields. The shared Deleteorder flag is reset on
' entry and raised when changes are found.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data.SqlClient
Imports POSDataAccess
Imports POSDataAccess.Global_DataAcces
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Partial Public Class PrintCrystalReport

#Region "Print Reports for Maintenance Requesting"
    ''' <summary>
    ''' The code treats QtyInHold as the earlier quantity of a line and Quantity as the current one,
    ''' because their difference is what it writes as added or removed. dtInformation is the
    ''' caller's table and is changed here: when deletions exist, rows whose Quantity is zero are
    ''' deleted from it. CustomerName and LetterInTheHoldBuissnes feed the report parameters, while
    ''' WaterID and TabelSetNo are passed to every temp-table insert.
    ''' </summary>
    Public Shared Sub PrintMaintenanceReports(ByVal dtInformation As DataTable, ByVal HoldNumber As Integer, CustomerName As String, OrderNo As Integer,
                                       LetterInTheHoldBuissnes As String, WaterID As Integer, TabelSetNo As Integer)
        ' Cleared at entry so the flag reflects only this call. The deletion branch, the addition
        ' branch and the single-printer full-hold ticket each set it back to True.
        Deleteorder = False
        Dim dtAllHoldTable As DataTable
        Dim dtDeletedFromOrder As DataTable
        Dim dtAdded As DataTable
        Dim s As String
        Dim newrow As Boolean
        Dim done As Boolean = False
        Static dt As DataTable = dtInformation

        ' GetTable fills dtAllHoldTable, dtDeletedFromOrder, dtAdded and newrow for this hold.
        ' Every later step reads them through .Rows.Count, so all three tables must come back as
        ' objects, even when they are empty.
        GetTable(dtAllHoldTable, dtDeletedFromOrder, dtAdded, dtInformation, HoldNumber, newrow)
        Dim Count As Integer
        If dtInformation.Rows.Count > 0 Then
            ' First save of a hold. With no deletions, no additions and newrow set,
            ' DeleteTempTableOrders clears the hold's temp order rows before the whole order is
            ' written again row by row. If dtInformation is empty, nothing is written at all.
            If dtDeletedFromOrder.Rows.Count = 0 AndAlso dtAdded.Rows.Count = 0 AndAlso newrow Then
                POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                For Count = 0 To dtInformation.Rows.Count - 1
                    ' Each row is written with its full Quantity, and Count passes the row's
                    ' position in dtInformation. Unlike the change inserts below, this call takes
                    ' no order number from GetMaxOrderNo. The literal 1 is passed before WaterID.
                    POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTableFirstTime(dtInformation.Rows(Count)("SalePrice"), HoldNumber,
                                                                   dtInformation.Rows(Count)("Barcode"), dtInformation.Rows(Count)("ItemName"), dtInformation.Rows(Count)("G_ID"), dtInformation.Rows(Count)("Unit_No"),
                                                              dtInformation.Rows(Count)("Quantity"), dtInformation.Rows(Count)("Services"), dtInformation.Rows(Count)("P_Cost"),
                                                              dtInformation.Rows(Count)("Discount"), dtInformation.Rows(Count)("Tax"), True, dtInformation.Rows(Count)("Price_Type"),
                                                              dtInformation.Rows(Count)("P_ID"), dtInformation.Rows(Count)("NumberOfPrint"), dtInformation.Rows(Count)("OldHoldNumber"), dtInformation.Rows(Count)("QtyInHold"), Count, dtInformation.Rows(Count)("isFamilyCombo"), CustomerName, False, 1, WaterID, TabelSetNo)
                Next
            End If

        End If
        ' Deletions branch: lines that were removed or reduced. Each write in this branch passes
        ' the literal 3 where the additions branch passes 2.
        If dtDeletedFromOrder.Rows.Count > 0 Then
            Deleteorder = True

            ' Read once before the loops, so every row written for this batch of deletions carries
            ' the same order number.
            Dim WaterLastNumberOfOrder As Integer = Invoice.GetMaxOrderNo(HoldNumber)
            For Count2 As Integer = 0 To dtDeletedFromOrder.Rows.Count - 1
                For Count = 0 To dtInformation.Rows.Count - 1
                    ' Rows are paired by item name, not by barcode or IndexRow. If two
                    ' dtInformation rows share a name and one deletion row matches them, both rows
                    ' are written.
                    If dtInformation.Rows(Count)("ItemName") = dtDeletedFromOrder.Rows(Count2)("Product_Desc") Then
                        ' Partial decrease: only the amount removed is written. For example,
                        ' QtyInHold 5 and Quantity 2 records 5 - 2 = 3.
                        If dtInformation.Rows(Count)("QtyInHold") > dtInformation.Rows(Count)("Quantity") Then
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(Count)("SalePrice"), HoldNumber,
                                                                        dtInformation.Rows(Count)("Barcode"), dtInformation.Rows(Count)("ItemName"), dtInformation.Rows(Count)("G_ID"), dtInformation.Rows(Count)("Unit_No"),
                                                                    dtInformation.Rows(Count)("QtyInHold") - dtInformation.Rows(Count)("Quantity"), dtInformation.Rows(Count)("Services"), dtInformation.Rows(Count)("P_Cost"),
                                                                       dtInformation.Rows(Count)("Discount"), dtInformation.Rows(Count)("Tax"), True, dtInformation.Rows(Count)("Price_Type"),
                                                                       dtInformation.Rows(Count)("P_ID"), dtInformation.Rows(Count)("NumberOfPrint"), dtInformation.Rows(Count)("OldHoldNumber"), dtInformation.Rows(Count)("QtyInHold"), Count, dtInformation.Rows(Count)("isFamilyCombo"), CustomerName, False, WaterLastNumberOfOrder, 3, WaterID, TabelSetNo)
                        Else
                            ' When QtyInHold is not greater than Quantity, the row's whole current
                            ' Quantity is written rather than a difference. For example, QtyInHold
                            ' 2 and Quantity 2 records 2, not 0.
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(Count)("SalePrice"), HoldNumber,
                                                                      dtInformation.Rows(Count)("Barcode"), dtInformation.Rows(Count)("ItemName"), dtInformation.Rows(Count)("G_ID"), dtInformation.Rows(Count)("Unit_No"),
                                                                 dtInformation.Rows(Count)("Quantity"), dtInformation.Rows(Count)("Services"), dtInformation.Rows(Count)("P_Cost"),
                                                                     dtInformation.Rows(Count)("Discount"), dtInformation.Rows(Count)("Tax"), True, dtInformation.Rows(Count)("Price_Type"),
                                                                     dtInformation.Rows(Count)("P_ID"), dtInformation.Rows(Count)("NumberOfPrint"), dtInformation.Rows(Count)("OldHoldNumber"), dtInformation.Rows(Count)("QtyInHold"), Count, dtInformation.Rows(Count)("isFamilyCombo"), CustomerName, False, WaterLastNumberOfOrder, 3, WaterID, TabelSetNo)

                        End If

                        done = True

                    End If
                Next
            Next

            'remove item with zro qty
            Try
                ' Walks from the last row down, so deleting a row never shifts the index of a row
                ' still to be visited. DataRow.Delete removes a row in Added state outright and
                ' only marks other rows Deleted. Reading a Deleted row's values throws, and
                ' walking downward never revisits one.
                For R = dtInformation.Rows.Count - 1 To 0 Step -1
                    If dtInformation.Rows(R)("Quantity") = 0.0 Then
                        ' Zero-quantity lines are appended to dtDeletedFromOrder so the deletion
                        ' tickets below list them. The four values must follow that table's column
                        ' order. Because Quantity is 0, the quantity written equals QtyInHold, for
                        ' example 4 - 0 = 4. These rows are appended after the insert loop above,
                        ' so that loop wrote no temp slave row for them.
                        dtDeletedFromOrder.Rows.Add(dtInformation.Rows(R)("ItemName"), dtInformation.Rows(R)("QtyInHold") - dtInformation.Rows(R)("Quantity"),
                                        dtInformation.Rows(R)("IndexRow"), dtInformation.Rows(R)("G_ID"))
                        ' The item is removed from the hold's slave table by barcode, then deleted
                        ' from the caller's dtInformation.
                        POSDataAccess.ChangeQuantityDataAcces.DeleteItemFromSlaveTableByHoldNumber(dtInformation.Rows(R)("Barcode"), HoldNumber)
                        dtInformation.Rows(R).Delete()
                    End If
                Next
            Catch ex As Exception
                ' Errors go back to the caller. Rows handled before the failure stay removed from
                ' the slave table and from dtInformation.
                Throw ex
            End Try

        End If
        ' Additions branch: new or increased lines. These writes pass the current GetMaxOrderNo
        ' value and the literal 2.
        If dtAdded.Rows.Count > 0 Then
            Deleteorder = True
            ' As in the deletions branch, one order number is read and shared by every row of this
            ' batch.
            Dim WaterLastNumberOfOrder As Integer = Invoice.GetMaxOrderNo(HoldNumber)

            For Count4 As Integer = 0 To dtAdded.Rows.Count - 1
                For Count = 0 To dtInformation.Rows.Count - 1
                    ' Pairing is again by item name, so rows with the same name are all written
                    ' for each matching addition row.
                    If dtInformation.Rows(Count)("ItemName") = dtAdded.Rows(Count4)("Product_Desc") Then
                        ' A non-null QtyInHold means the line already had a quantity, so only the
                        ' increase is written. For example, QtyInHold 2 and Quantity 5 records 3.
                        If Not IsDBNull(dtInformation.Rows(Count)("QtyInHold")) Then
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(Count)("SalePrice"), HoldNumber,
                                                                    dtInformation.Rows(Count)("Barcode"), dtInformation.Rows(Count)("ItemName"), dtInformation.Rows(Count)("G_ID"), dtInformation.Rows(Count)("Unit_No"),
                                                                dtInformation.Rows(Count)("Quantity") - dtInformation.Rows(Count)("QtyInHold"), dtInformation.Rows(Count)("Services"), dtInformation.Rows(Count)("P_Cost"),
                                                                   dtInformation.Rows(Count)("Discount"), dtInformation.Rows(Count)("Tax"), True, dtInformation.Rows(Count)("Price_Type"),
                                                                   dtInformation.Rows(Count)("P_ID"), dtInformation.Rows(Count)("NumberOfPrint"), dtInformation.Rows(Count)("OldHoldNumber"), dtInformation.Rows(Count)("QtyInHold"), Count, dtInformation.Rows(Count)("isFamilyCombo"), CustomerName, False, WaterLastNumberOfOrder, 2, WaterID, TabelSetNo)

                        Else
                            ' A null QtyInHold marks a line with no earlier quantity, so the whole
                            ' Quantity is written. The DBNull value itself is still passed in the
                            ' QtyInHold argument.
                            POSDataAccess.InvoiceDataAcces.AddNewTempSlaveWaterTable(dtInformation.Rows(Count)("SalePrice"), HoldNumber,
                                                                     dtInformation.Rows(Count)("Barcode"), dtInformation.Rows(Count)("ItemName"), dtInformation.Rows(Count)("G_ID"), dtInformation.Rows(Count)("Unit_No"),
                                                                dtInformation.Rows(Count)("Quantity"), dtInformation.Rows(Count)("Services"), dtInformation.Rows(Count)("P_Cost"),
                                                                  dtInformation.Rows(Count)("Discount"), dtInformation.Rows(Count)("Tax"), True, dtInformation.Rows(Count)("Price_Type"),
                                                                  dtInformation.Rows(Count)("P_ID"), dtInformation.Rows(Count)("NumberOfPrint"), dtInformation.Rows(Count)("OldHoldNumber"), dtInformation.Rows(Count)("QtyInHold"), Count, dtInformation.Rows(Count)("isFamilyCombo"), CustomerName, False, WaterLastNumberOfOrder, 2, WaterID, TabelSetNo)
                        End If

                    End If

                Next
            Next
        End If

        ' These three instances, one per layout, are shared by the three single-printer sections.
        ' doc1 points at whichever one was configured last and starts on the English layout. All
        ' three are disposed at the end of the method, whether or not anything printed.
        Dim daReportCashiering As New HoldCrystalReports
        Dim daReportCashieringArabic As New HoldCrystalReportsArabic
        Dim daReportCashieringWithCustomerName As New HoldCrystalReportsWithCustomerName
        Dim doc1 As CrystalDecisions.CrystalReports.Engine.ReportDocument = daReportCashiering
        ' Tickets print only when the PrintHold setting is 1. The temp-table writes above have
        ' already happened either way.
        If PrintHold = 1 Then
            ' First section: the whole hold. It is skipped when the hold table is empty, but the
            ' deletion and addition sections below still run.
            If dtAllHoldTable.Rows.Count > 0 Then
                ' ByThePrinterOfTheSetting sends one ticket to PrintHoldPrinterName. Any other
                ' value takes the Else branch, which prints per installed printer.
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    ' Outside the time-counter restaurant type, language 1 picks
                    ' HoldCrystalReports with translated labels, and any other language picks the
                    ' Arabic layout with its built-in labels. The restaurant type gets the
                    ' customer-name layout regardless of language.
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            daReportCashiering.SetDataSource(dtAllHoldTable)
                            doc1 = daReportCashiering


                            ' Each label is wrapped in single quotes so Crystal treats the
                            ' ChangeReports text as a string literal. The label text itself
                            ' therefore must not contain a single quote.
                            doc1.DataDefinition.FormulaFields.Item("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        Else
                            daReportCashieringArabic.SetDataSource(dtAllHoldTable)
                            doc1 = daReportCashieringArabic

                        End If
                    Else
                        ' The customer-name layout receives the same translated labels as the
                        ' English one, except lblThash.
                        daReportCashieringWithCustomerName.SetDataSource(dtAllHoldTable)
                        doc1 = daReportCashieringWithCustomerName

                        doc1.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


                    End If
                    If PrintHoldLanguage = 1 Then

                        ' Language 1 takes the status from ChangeReports("ParamStatusOfHold").
                        ' Other languages use a fixed Arabic literal. Cancel is a single space on
                        ' this ticket in both cases.
                        doc1.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                        doc1.SetParameterValue("Cancel", " ")
                    Else
                        doc1.SetParameterValue("StatusOfHold", " جديد ")
                        doc1.SetParameterValue("Cancel", " ")
                    End If

                    Try
                        ' If assigning the printer name throws, WMI is asked for installed
                        ' printers whose name contains PrintHoldPrinterName, and the loop keeps
                        ' the last match. If WMI finds nothing or fails, the error is swallowed
                        ' and the report prints on whatever printer it already had.
                        doc1.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim mycol As ManagementObjectCollection = search.Get()
                            For Each queryObj As ManagementObject In mycol
                                doc1.PrintOptions.PrinterName = queryObj("name")
                            Next

                        Catch exc As Exception
                        End Try
                    End Try

                    ' Printing the full hold on the configured printer also raises Deleteorder,
                    ' even when no line was added or removed.
                    Deleteorder = True
                    'No Restaurant 
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        ' Non-restaurant tickets show the hold's name and the CustomerName
                        ' argument. Restaurant tickets read the shared _R_TableNumber,
                        ' _R_ShortNameOfTheNumbering and _R_CustomerName instead, so those must be
                        ' set before this method runs. Only the restaurant branch sets
                        ' ShortNameOfTheNumbering.
                        doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        doc1.SetParameterValue("CustomerName", CustomerName)
                        doc1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        doc1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        doc1.SetParameterValue("CustomerName", _R_CustomerName)
                        doc1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    End If
                    ' This prints one collated copy of every page.
                    doc1.PrintToPrinter(1, True, 0, 0)

                Else
                    ' Per-printer routing. Each row of dtGetAllPrintersInstalledOnComputer
                    ' supplies a PrinterNameTex value. That value and the hold number fetch the
                    ' rows meant for that printer, and only printers that receive at least one row
                    ' get a ticket.
                    Dim dtAllPrinterInstallOnComputer As DataTable
                    Dim dttemp As DataTable
                    Dim dtOrdersByPrinterName As DataTable
                    dtAllPrinterInstallOnComputer = dtGetAllPrintersInstalledOnComputer()
                    dttemp = New DataTable
                    For CountPrinterName = 0 To dtAllPrinterInstallOnComputer.Rows.Count - 1
                        dtOrdersByPrinterName = New DataTable
                        dtOrdersByPrinterName = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex"), HoldNumber)
                        If dtOrdersByPrinterName.Rows.Count > 0 Then
                            Dim PrintTwice As Integer = 0
                            Dim docForPrinter As CrystalDecisions.CrystalReports.Engine.ReportDocument
                            ' Fresh report instances are built for each printer, so every ticket
                            ' has its own data source and its own printer setting.
                            Dim daReportCashieringForPrinter As New HoldCrystalReports
                            Dim daReportCashieringArabicForPrinter As New HoldCrystalReportsArabic
                            Dim daReportCashieringWithCustomerNameForPrinter As New HoldCrystalReportsWithCustomerName
                            ' Here the layout is chosen by nR_ID = -1 instead of
                            ' TypeOfSystemIsRestaurant. A value of -1 picks the language-dependent
                            ' layouts, and any other value picks the customer-name layout. The
                            ' parameter block below still branches on TypeOfSystemIsRestaurant.
                            If nR_ID = -1 Then

                                If PrintHoldLanguage = 1 Then

                                    daReportCashieringForPrinter.SetDataSource(dtOrdersByPrinterName)
                                    docForPrinter = daReportCashieringForPrinter


                                    docForPrinter.DataDefinition.FormulaFields.Item("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else
                                    daReportCashieringArabicForPrinter.SetDataSource(dtOrdersByPrinterName)
                                    docForPrinter = daReportCashieringArabicForPrinter
                                End If

                            Else
                                daReportCashieringWithCustomerNameForPrinter.SetDataSource(dtOrdersByPrinterName)
                                docForPrinter = daReportCashieringWithCustomerNameForPrinter

                                docForPrinter.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                            End If

                            If PrintHoldLanguage = 1 Then

                                ' Same status and cancel wording as the single-printer ticket for
                                ' the whole hold.
                                docForPrinter.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHold"))
                                docForPrinter.SetParameterValue("Cancel", " ")
                            Else
                                docForPrinter.SetParameterValue("StatusOfHold", " جديد ")
                                docForPrinter.SetParameterValue("Cancel", " ")
                            End If

                            'No Restaurant 
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                docForPrinter.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                docForPrinter.SetParameterValue("CustomerName", CustomerName)
                                docForPrinter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                ' The restaurant branch takes its values from the shared _R_
                                ' fields, as in the single-printer ticket.
                                docForPrinter.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                docForPrinter.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                docForPrinter.SetParameterValue("CustomerName", _R_CustomerName)
                                docForPrinter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            Try
                                ' The ticket goes to the printer this iteration fetched rows for.
                                docForPrinter.PrintOptions.PrinterName = dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex")
                            Catch ex As Exception
                                ' Found becomes True only inside the loop, so a WMI query that
                                ' returns no printers leaves it False.
                                Dim Found As Boolean = False
                                Try
                                    Dim PrinterNameTex As String = dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex")
                                    Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterNameTex & "%'")
                                    Dim mycol As ManagementObjectCollection = search.Get()
                                    For Each queryObj As ManagementObject In mycol
                                        docForPrinter.PrintOptions.PrinterName = queryObj("name")
                                        Found = True
                                    Next

                                Catch exc As Exception

                                End Try

                                ' Second fallback: a printer whose name contains
                                ' PrintInvoicePrinterNameWithOutTDS. If that also fails, the
                                ' ticket prints on the report's existing printer.
                                If Not Found Then
                                    Try
                                        Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintInvoicePrinterNameWithOutTDS & "%'")
                                        Dim mycol As ManagementObjectCollection = search.Get()
                                        For Each queryObj As ManagementObject In mycol
                                            docForPrinter.PrintOptions.PrinterName = queryObj("name")

                                        Next

                                    Catch exc As Exception

                                    End Try
                                End If
                            End Try

                            ' After printing, the document and all three per-printer instances are
                            ' disposed. GC.Collect then forces a collection before the next
                            ' printer is handled.
                            docForPrinter.PrintToPrinter(1, True, 0, 0)
                            docForPrinter.Close()
                            docForPrinter.Dispose()
                            daReportCashieringForPrinter.Dispose()
                            daReportCashieringArabicForPrinter.Dispose()
                            daReportCashieringWithCustomerNameForPrinter.Dispose()
                            GC.Collect()

                            dtOrdersByPrinterName.Dispose()

                        End If

                    Next
                    ' The printer list is disposed once every printer has been visited.
                    dtAllPrinterInstallOnComputer.Dispose()
                End If


            End If

            ' Second section: the cancellation ticket for dtDeletedFromOrder, which by now also
            ' holds the zero-quantity rows appended above. It runs whether or not the full-hold
            ' section printed.
            If dtDeletedFromOrder.Rows.Count > 0 Then
                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            ' Reuses the shared instance, so the hold table bound in the first
                            ' section is replaced by the deleted rows.
                            daReportCashiering.SetDataSource(dtDeletedFromOrder)
                            doc1 = daReportCashiering


                            doc1.DataDefinition.FormulaFields.Item("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        Else
                            daReportCashieringArabic.SetDataSource(dtDeletedFromOrder)
                            doc1 = daReportCashieringArabic

                        End If
                    Else
                        ' With the restaurant type, the customer-name layout is used for the
                        ' deleted rows too.
                        daReportCashieringWithCustomerName.SetDataSource(dtDeletedFromOrder)
                        doc1 = daReportCashieringWithCustomerName

                        doc1.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                    End If

                    ' HoldNumber is set here from the hold and set again by the restaurant-type
                    ' branch below. The later assignment is the one printed.
                    doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then
                        ' Deletion wording: for language 1, ChangeReports("ParamStatusOfHoldDel")
                        ' and ChangeReports("ParamCancel"); for other languages, fixed Arabic
                        ' literals.
                        doc1.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                        doc1.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                    Else
                        doc1.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        doc1.SetParameterValue("Cancel", "  الغاء الطلب  ")
                    End If

                    Try
                        ' Same fallback as the full-hold ticket: a WMI substring match on
                        ' PrintHoldPrinterName, with the last match winning and failures ignored.
                        doc1.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim mycol As ManagementObjectCollection = search.Get()
                            For Each queryObj As ManagementObject In mycol
                                doc1.PrintOptions.PrinterName = queryObj("name")
                            Next

                        Catch exc As Exception
                        End Try
                    End Try

                    'No Restaurant 
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        doc1.SetParameterValue("CustomerName", CustomerName)
                        doc1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        doc1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        doc1.SetParameterValue("CustomerName", _R_CustomerName)
                        doc1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                    End If

                    ' Printed on the shared instance. Closing and disposing happen once, after the
                    ' additions section.
                    doc1.PrintToPrinter(1, True, 0, 0)

                Else
                    Dim dtAllPrinterInstallOnComputer As DataTable
                    Dim dttemp As DataTable
                    Dim dtOrdersByPrinterName As DataTable
                    dtAllPrinterInstallOnComputer = dtGetAllPrintersInstalledOnComputer()
                    dttemp = New DataTable
                    For CountPrinterName = 0 To dtAllPrinterInstallOnComputer.Rows.Count - 1
                        dtOrdersByPrinterName = New DataTable
                        ' The deleted rows are passed in, so each printer's rows come from
                        ' dtDeletedFromOrder rather than from the whole hold.
                        dtOrdersByPrinterName = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex"), HoldNumber, dtDeletedFromOrder)
                        If dtOrdersByPrinterName.Rows.Count > 0 Then
                            Dim PrintTwice As Integer = 0
                            Dim docForPrinter As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            Dim daReportCashieringForPrinter As New HoldCrystalReports
                            Dim daReportCashieringArabicForPrinter As New HoldCrystalReportsArabic
                            Dim daReportCashieringWithCustomerNameForPrinter As New HoldCrystalReportsWithCustomerName
                            ' Layout choice again depends on nR_ID and language, as in the
                            ' full-hold per-printer branch.
                            If nR_ID = -1 Then

                                If PrintHoldLanguage = 1 Then

                                    daReportCashieringForPrinter.SetDataSource(dtOrdersByPrinterName)
                                    docForPrinter = daReportCashieringForPrinter


                                    docForPrinter.DataDefinition.FormulaFields.Item("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                                Else
                                    daReportCashieringArabicForPrinter.SetDataSource(dtOrdersByPrinterName)
                                    docForPrinter = daReportCashieringArabicForPrinter
                                End If

                            Else
                                daReportCashieringWithCustomerNameForPrinter.SetDataSource(dtOrdersByPrinterName)
                                docForPrinter = daReportCashieringWithCustomerNameForPrinter

                                docForPrinter.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            End If

                            If PrintHoldLanguage = 1 Then

                                ' Each printer's copy carries the same deletion wording as the
                                ' single-printer ticket.
                                docForPrinter.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldDel"))
                                docForPrinter.SetParameterValue("Cancel", ChangeReports("ParamCancel"))
                            Else
                                docForPrinter.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                docForPrinter.SetParameterValue("Cancel", "  الغاء الطلب  ")
                            End If


                            'No Restaurant 
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                docForPrinter.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                docForPrinter.SetParameterValue("CustomerName", CustomerName)
                                docForPrinter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                docForPrinter.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                docForPrinter.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                docForPrinter.SetParameterValue("CustomerName", _R_CustomerName)
                                docForPrinter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            End If
                            Try
                                ' In this section, a routed printer name that cannot be set or
                                ' matched has no second fallback to the invoice printer.
                                docForPrinter.PrintOptions.PrinterName = dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterNameTex As String = dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex")
                                    Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterNameTex & "%'")
                                    Dim mycol As ManagementObjectCollection = search.Get()
                                    For Each queryObj As ManagementObject In mycol
                                        docForPrinter.PrintOptions.PrinterName = queryObj("name")
                                    Next

                                Catch exc As Exception

                                End Try


                            End Try

                            ' Only the document is closed and disposed before GC.Collect and the
                            ' next printer.
                            docForPrinter.PrintToPrinter(1, True, 0, 0)
                            docForPrinter.Close()
                            docForPrinter.Dispose()
                            GC.Collect()


                            dtOrdersByPrinterName.Dispose()

                        End If


                    Next
                    ' The printer list is disposed once every printer has been visited.
                    dtAllPrinterInstallOnComputer.Dispose()
                End If

            End If

            ' Third section: the addition ticket for dtAdded. It follows the deletion section step
            ' by step but uses the Add wording.
            If dtAdded.Rows.Count > 0 Then

                If PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        If PrintHoldLanguage = 1 Then
                            ' The shared instance is rebound to the added rows, replacing
                            ' whichever table the earlier sections set.
                            daReportCashiering.SetDataSource(dtAdded)
                            doc1 = daReportCashiering


                            doc1.DataDefinition.FormulaFields.Item("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                            doc1.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                        Else
                            daReportCashieringArabic.SetDataSource(dtAdded)
                            doc1 = daReportCashieringArabic

                        End If
                    Else
                        daReportCashieringWithCustomerName.SetDataSource(dtAdded)
                        doc1 = daReportCashieringWithCustomerName

                        doc1.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                        doc1.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"


                    End If


                    ' As in the deletion section, this HoldNumber value is replaced by the
                    ' restaurant-type branch below.
                    doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If PrintHoldLanguage = 1 Then

                        ' Addition wording: for language 1, ChangeReports("ParamStatusOfHoldAdd")
                        ' with a single-space Cancel; for other languages, a fixed Arabic literal.
                        doc1.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                        doc1.SetParameterValue("Cancel", " ")
                    Else
                        doc1.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        doc1.SetParameterValue("Cancel", " ")
                    End If
                    Try
                        ' Same WMI substring fallback on PrintHoldPrinterName as the other
                        ' single-printer tickets.
                        doc1.PrintOptions.PrinterName = PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                            Dim mycol As ManagementObjectCollection = search.Get()
                            For Each queryObj As ManagementObject In mycol
                                doc1.PrintOptions.PrinterName = queryObj("name")
                            Next

                        Catch exc As Exception
                        End Try
                    End Try
                    'No Restaurant 

                    If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                        doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                        doc1.SetParameterValue("CustomerName", CustomerName)
                        doc1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                    Else
                        doc1.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                        doc1.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                        doc1.SetParameterValue("CustomerName", _R_CustomerName)
                        doc1.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                    End If
                    ' Printed on the shared instance, which is disposed after this section.
                    doc1.PrintToPrinter(1, True, 0, 0)

                Else
                    Dim dtAllPrinterInstallOnComputer As DataTable
                    Dim dttemp As DataTable
                    Dim dtOrdersByPrinterName As DataTable
                    dtAllPrinterInstallOnComputer = dtGetAllPrintersInstalledOnComputer()
                    dttemp = New DataTable
                    For CountPrinterName = 0 To dtAllPrinterInstallOnComputer.Rows.Count - 1
                        dtOrdersByPrinterName = New DataTable
                        ' The added rows are passed in, so each printer's rows come from dtAdded.
                        dtOrdersByPrinterName = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex"), HoldNumber, dtAdded)
                        If dtOrdersByPrinterName.Rows.Count > 0 Then
                            Dim PrintTwice As Integer = 0
                            Dim docForPrinter As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                            Dim daReportCashieringForPrinter As New HoldCrystalReports
                            Dim daReportCashieringArabicForPrinter As New HoldCrystalReportsArabic
                            Dim daReportCashieringWithCustomerNameForPrinter As New HoldCrystalReportsWithCustomerName
                            ' A value of -1 picks the language-dependent layouts, and any other
                            ' value picks the customer-name layout.
                            If nR_ID = -1 Then

                                If PrintHoldLanguage = 1 Then

                                    daReportCashieringForPrinter.SetDataSource(dtOrdersByPrinterName)
                                    docForPrinter = daReportCashieringForPrinter


                                    docForPrinter.DataDefinition.FormulaFields.Item("lblThash").Text = "'" & ChangeReports("lblThash") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                    docForPrinter.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
                                Else
                                    daReportCashieringArabicForPrinter.SetDataSource(dtOrdersByPrinterName)
                                    docForPrinter = daReportCashieringArabicForPrinter
                                End If

                            Else
                                daReportCashieringWithCustomerNameForPrinter.SetDataSource(dtOrdersByPrinterName)
                                docForPrinter = daReportCashieringWithCustomerNameForPrinter

                                docForPrinter.DataDefinition.FormulaFields.Item("lblRequestTime").Text = "'" & ChangeReports("lblRequestTime") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
                                docForPrinter.DataDefinition.FormulaFields.Item("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

                            End If

                            If PrintHoldLanguage = 1 Then

                                docForPrinter.SetParameterValue("StatusOfHold", ChangeReports("ParamStatusOfHoldAdd"))
                                docForPrinter.SetParameterValue("Cancel", " ")
                            Else
                                docForPrinter.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                docForPrinter.SetParameterValue("Cancel", " ")
                            End If
                            ' The configured hold printer is assigned first, and the routed
                            ' assignment below overrides it when that succeeds.
                            ' PrintHoldPrinterName is used only if both the routed assignment and
                            ' its WMI search fail.
                            Try
                                docForPrinter.PrintOptions.PrinterName = PrintHoldPrinterName
                            Catch ex As Exception
                                Try
                                    Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrintHoldPrinterName & "%'")
                                    Dim mycol As ManagementObjectCollection = search.Get()
                                    For Each queryObj As ManagementObject In mycol
                                        docForPrinter.PrintOptions.PrinterName = queryObj("name")
                                    Next

                                Catch exc As Exception
                                End Try
                            End Try


                            'No Restaurant 
                            If TypeOfSystemIsRestaurant = WithOutTimeCounter Then
                                docForPrinter.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                docForPrinter.SetParameterValue("CustomerName", CustomerName)
                                docForPrinter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                            Else
                                docForPrinter.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(_R_TableNumber))
                                docForPrinter.SetParameterValue("ShortNameOfTheNumbering", _R_ShortNameOfTheNumbering)
                                docForPrinter.SetParameterValue("CustomerName", _R_CustomerName)
                                docForPrinter.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)

                            End If
                            ' This assignment decides the target whenever it works or its WMI
                            ' search finds a match.
                            Try
                                docForPrinter.PrintOptions.PrinterName = dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim PrinterNameTex As String = dtAllPrinterInstallOnComputer.Rows(CountPrinterName)("PrinterNameTex")
                                    Dim search As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & PrinterNameTex & "%'")
                                    Dim mycol As ManagementObjectCollection = search.Get()
                                    For Each queryObj As ManagementObject In mycol
                                        docForPrinter.PrintOptions.PrinterName = queryObj("name")
                                    Next

                                Catch exc As Exception

                                End Try


                            End Try
                            ' Per-printer cleanup, as in the deletion section: the document is
                            ' closed and disposed, then GC.Collect runs.
                            docForPrinter.PrintToPrinter(1, True, 0, 0)
                            docForPrinter.Close()
                            docForPrinter.Dispose()
                            GC.Collect()


                            dtOrdersByPrinterName.Dispose()

                        End If


                    Next
                    ' The printer list is disposed once every printer has been visited.
                    dtAllPrinterInstallOnComputer.Dispose()
                End If

            End If

            ' doc1 points at one of the shared instances. It is closed and disposed here together
            ' with the three GetTable tables, and this cleanup runs only when PrintHold is 1.
            doc1.Close()
            doc1.Dispose()
            GC.Collect()
            dtAllHoldTable.Dispose()
            dtDeletedFromOrder.Dispose()
            dtAdded.Dispose()

        End If
        ' The shared report instances are disposed on every path that reaches this point,
        ' including when PrintHold is not 1.
        daReportCashiering.Dispose()
        daReportCashieringArabic.Dispose()
        daReportCashieringWithCustomerName.Dispose()
    End Sub

#End Region

End Class
