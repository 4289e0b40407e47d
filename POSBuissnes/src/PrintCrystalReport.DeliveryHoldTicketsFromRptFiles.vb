Imports POSDataAccess
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Web.Mail
Imports QRCoder
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Management
Partial Public Class PrintCrystalReport
#Region "Print And Preview Crystal Report"
    ''' <summary>
    ''' Records the hold's lines in the temp order tables. If hold printing is on, it then prints up
    ''' to three ticket kinds in this order: new order from dtdbkan, cancellations from dtsyaraa and
    ''' additions from dtintOrderMaster. Each kind goes either to one printer or to every printer
    ''' that owns some of its items.
    ''' </summary>
    Public Shared Sub PrintDCrystalReport1111(dtInformation As DataTable, HoldNumber As Integer, CustomerName As String, OrderNo As Integer, LetterInTheHoldBuissnes As String, Cphone As String,
                                              Cphone2 As String, Dadress As String, Ddate As Date, Dtime As Date, Dinssuer As String, Dnote As String)
        Static DirectData As DataTable = dtInformation

        Dim dtintOrderMaster As DataTable
        Dim dtdbkan As DataTable
        Dim dtsyaraa As DataTable
        Dim nameBuissnes As String
        Dim _IsPhone3 As Boolean
        Dim IsKanAdded As Boolean = False

        ' GetTable must leave all three tables set. Each one is read through Rows below, and a
        ' Nothing table throws at the first access.
        GetTable(dtdbkan, dtsyaraa, dtintOrderMaster, dtInformation, HoldNumber, _IsPhone3)

        ' An empty current list skips the whole rewrite, so this hold's existing temp rows are not
        ' deleted and nothing is inserted for it here.
        If dtInformation.Rows.Count > 0 Then
            ' This is the first save. Only when nothing is cancelled and nothing is added are this
            ' hold's temp rows deleted and every current line inserted again, with its row index
            ' as position and 1 as the last argument. Once either change table has rows, the
            ' existing temp rows stay and only the changes below are appended.
            If dtsyaraa.Rows.Count = 0 AndAlso dtintOrderMaster.Rows.Count = 0 Then
                ' The delete runs before the insert loop, so the rewritten rows replace the
                ' earlier save for this hold number instead of being added beside it.
                POSDataAccess.InvoiceDataAcces.DeleteTempTableOrders(HoldNumber)
                ' Example: three current lines get positions 0, 1 and 2, so after this rewrite the
                ' temp rows follow the row order of dtInformation.
                For kn As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Every argument is read from a named column of dtInformation, so each of
                    ' these columns must exist in it. The literal True, False and trailing 1 are
                    ' the same for every row.
                    POSDataAccess.InvoiceDataAcces.AddNewTempDSlaveTableFirstTime(dtInformation.Rows(kn)("SalePrice"), HoldNumber,
                                                              dtInformation.Rows(kn)("Barcode"), dtInformation.Rows(kn)("ItemName"),
                                                              dtInformation.Rows(kn)("G_ID"), dtInformation.Rows(kn)("Unit_No"),
                                                              dtInformation.Rows(kn)("Quantity"), dtInformation.Rows(kn)("Services"), dtInformation.Rows(kn)("P_Cost"),
                                                              dtInformation.Rows(kn)("Discount"), dtInformation.Rows(kn)("Tax"), True, dtInformation.Rows(kn)("Price_Type"), dtInformation.Rows(kn)("P_ID"),
                                                              dtInformation.Rows(kn)("NumberOfPrint"), dtInformation.Rows(kn)("OldHoldNumber"), dtInformation.Rows(kn)("QtyInHold"), kn, dtInformation.Rows(kn)("isFamilyCombo"), CustomerName, False, 1)
                Next
            End If
        End If


        ' With an empty dtInformation the inner loop writes nothing, so only the zero-priced rows
        ' from the cancelled data are recorded.
        If dtsyaraa.Rows.Count > 0 Then
            ' The order number is fetched once before the loop, so every row written for this
            ' batch of cancellations carries the same number. The trailing argument is 3 on this
            ' path and 2 on the additions path.
            Dim MaxDOrderNo As Integer = Invoice.GetMaxDOrderNo(HoldNumber)
            ' Example: current lines Tea and Coffee with cancelled Tea and Juice. Tea is written
            ' once with its full current data. Juice has no current line of that name, so it is
            ' written once as a zero row carrying its own description, SubCategorieId and P_Qty.
            For dd As Integer = 0 To dtsyaraa.Rows.Count - 1
                ' The flag is reset for each cancelled row, so a match found for one row never
                ' suppresses the zero-price fallback of the next.
                IsKanAdded = False
                ' Every current line is scanned, so a cancelled description that matches two
                ' current lines writes two rows, both under the same MaxDOrderNo.
                For kn As Integer = 0 To dtInformation.Rows.Count - 1
                    ' A current line is recorded when its name equals the cancelled description.
                    If dtInformation.Rows(kn)("ItemName") = dtsyaraa.Rows(dd)("Product_Desc") Then
                        ' The position passed is kn, the index within dtInformation and not within
                        ' dtsyaraa. The batch number is the MaxDOrderNo read once before the outer
                        ' loop.
                        POSDataAccess.InvoiceDataAcces.AddNewDTempSlaveTable(dtInformation.Rows(kn)("SalePrice"), HoldNumber,
                                                              dtInformation.Rows(kn)("Barcode"), dtInformation.Rows(kn)("ItemName"),
                                                              dtInformation.Rows(kn)("G_ID"), dtInformation.Rows(kn)("Unit_No"),
                                                              dtInformation.Rows(kn)("Quantity"), dtInformation.Rows(kn)("Services"), dtInformation.Rows(kn)("P_Cost"),
                                                              dtInformation.Rows(kn)("Discount"), dtInformation.Rows(kn)("Tax"), True, dtInformation.Rows(kn)("Price_Type"), dtInformation.Rows(kn)("P_ID"),
                                                              dtInformation.Rows(kn)("NumberOfPrint"), dtInformation.Rows(kn)("OldHoldNumber"), dtInformation.Rows(kn)("QtyInHold"), kn, dtInformation.Rows(kn)("isFamilyCombo"), CustomerName, False, MaxDOrderNo, 3)
                        ' The flag is set after the write and never cleared inside the inner loop,
                        ' so one match is enough to skip the zero-price fallback for this
                        ' cancelled row.
                        IsKanAdded = True
                    End If
                Next
                ' This runs while IsKanAdded is still False. It records the cancelled row itself
                ' with zero price, cost and codes, taking only its description, category id and
                ' quantity.
                If IsKanAdded = False Then
                    POSDataAccess.InvoiceDataAcces.AddNewDTempSlaveTable(0, HoldNumber,
                                          0, dtsyaraa.Rows(dd)("Product_Desc"),
                                          dtsyaraa.Rows(dd)("SubCategorieId"), 0,
                                          dtsyaraa.Rows(dd)("P_Qty"), 0, 0, 0,
                                          0, True, 0, 0,
                                          0, 0, 0, 0, 0, CustomerName, False, MaxDOrderNo, 3)
                End If

            Next
        End If

        ' This block runs after the cancellation records are written. Unlike that block, an added
        ' description with no current line of the same name writes nothing at all.
        If dtintOrderMaster.Rows.Count > 0 Then
            ' The order number is read again here, after any cancellation rows were written,
            ' rather than reusing the earlier value.
            Dim MaxDOrderNo As Integer = Invoice.GetMaxDOrderNo(HoldNumber)
            For dd As Integer = 0 To dtintOrderMaster.Rows.Count - 1
                For kn As Integer = 0 To dtInformation.Rows.Count - 1
                    ' Matching is by exact item name. A name that appears twice in dtInformation
                    ' writes two rows. Each duplicate description in dtintOrderMaster repeats the
                    ' whole match.
                    If dtInformation.Rows(kn)("ItemName") = dtintOrderMaster.Rows(dd)("Product_Desc") Then
                        ' Every row written in this batch shares the MaxDOrderNo read just above,
                        ' and kn again gives the position within dtInformation.
                        POSDataAccess.InvoiceDataAcces.AddNewDTempSlaveTable(dtInformation.Rows(kn)("SalePrice"), HoldNumber,
                                                                  dtInformation.Rows(kn)("Barcode"), dtInformation.Rows(kn)("ItemName"),
                                                                  dtInformation.Rows(kn)("G_ID"), dtInformation.Rows(kn)("Unit_No"),
                                                                  dtInformation.Rows(kn)("Quantity"), dtInformation.Rows(kn)("Services"), dtInformation.Rows(kn)("P_Cost"),
                                                                  dtInformation.Rows(kn)("Discount"), dtInformation.Rows(kn)("Tax"), True, dtInformation.Rows(kn)("Price_Type"), dtInformation.Rows(kn)("P_ID"),
                                                                  dtInformation.Rows(kn)("NumberOfPrint"), dtInformation.Rows(kn)("OldHoldNumber"), dtInformation.Rows(kn)("QtyInHold"), kn, dtInformation.Rows(kn)("isFamilyCombo"), CustomerName, False, MaxDOrderNo, 2)
                    End If
                Next
            Next
        End If

        ' The document is created before the Try so the Finally block can always close it. That
        ' includes the case where PrintHold is not 1 and no layout is ever loaded into it.
        Dim crReportDocument As ReportDocument = New ReportDocument
        ' This Try has no Catch. An error while loading, binding or printing any ticket skips the
        ' remaining tickets, runs the Finally cleanup and then reaches the caller. Errors in the
        ' recording steps above happen before this Try is entered, so they leave the method
        ' without reaching the cleanup.
        Try
        ' Ticket printing happens only when PrintHold is 1, and the closing disposal runs either
        ' way. The temp-table recording above runs either way.
        If SharedModule.PrintHold = 1 Then
            ' A hold with no new-order lines prints no new-order ticket on either route. The
            ' cancel and add blocks below are tested separately, so any combination of the three
            ' kinds can print in one call.
            If dtdbkan.Rows.Count > 0 Then
                ' With 1, the whole list goes to the single hold printer. Otherwise every
                ' installed printer is visited and gets only the items routed to it.
                If SharedModule.PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    ' On the single-printer route, counter mode picks the English or the Arabic
                    ' layout by PrintHoldLanguage. Every other mode uses the WithCustomerName
                    ' layout, whatever the language.
                    If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                        If SharedModule.PrintHoldLanguage = 1 Then
                            ' The report path is relative, so the Rpt folder is looked up from the
                            ' process's current directory.
                            crReportDocument.Load("Rpt\DeliveryCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                        Else
                            crReportDocument.Load("Rpt\DeliveryCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        crReportDocument.Load("Rpt\DeliveryCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If
                    ' If VerifyDatabase throws, the data source is still set in the Catch, so the
                    ' ticket prints either way.
                    Try

                        crReportDocument.VerifyDatabase()
                        ' dtdbkan is bound as it stands, so its column names must match the fields
                        ' the layout reads.
                        crReportDocument.SetDataSource(dtdbkan)
                    Catch ex As Exception

                        crReportDocument.SetDataSource(dtdbkan)
                    End Try

                    ' The Cancel parameter is a blank space on new-order and add tickets and
                    ' carries the cancel caption only on delete tickets. Every layout receives
                    ' both parameters on every ticket.
                    If SharedModule.PrintHoldLanguage = 1 Then
                        ' The English status text goes with PrintHoldLanguage 1, the same flag
                        ' that picked the English layout in counter mode. In other modes the
                        ' WithCustomerName layout receives the English or the Arabic strings by
                        ' the same flag.
                        crReportDocument.SetParameterValue("StatusOfHold", " New Order ")
                        crReportDocument.SetParameterValue("Cancel", " ")
                    Else
                        ' These are the Arabic counterparts of the English status text, used when
                        ' PrintHoldLanguage is not 1.
                        crReportDocument.SetParameterValue("StatusOfHold", " جديد ")
                        crReportDocument.SetParameterValue("Cancel", " ")
                    End If


                    Try
                        crReportDocument.PrintOptions.PrinterName = SharedModule.PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            ' When the configured name is rejected, WMI is asked for installed
                            ' printers whose name contains it. Backslashes are doubled and single
                            ' quotes escaped for the WQL string literal, so \\srv\Kitchen is
                            ' searched as %\\\\srv\\Kitchen%. With several matches the last one
                            ' enumerated is kept. Any error in the search is swallowed and the
                            ' printer setting stays as it was.
                            Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            ' Get runs the WQL query. When no printer matches, the loop body never
                            ' runs, and the printer setting stays as it was before the failed
                            ' assignment.
                            Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                            Dim oReturn As ManagementObject
                            For Each oReturn In oReturnCollection
                                ' Every match overwrites the one before it. For example, a setting
                                ' of Kitchen matches both Kitchen Printer and Kitchen2, and
                                ' whichever WMI lists later is the one used.
                                crReportDocument.PrintOptions.PrinterName = oReturn("name")
                            Next
                        Catch ex1 As Exception

                        End Try
                    End Try
                    ' In the counter mode the ticket header uses the hold number and the caller's
                    ' customer data. Otherwise the table number and customer name come from
                    ' SharedModule. ShortNameOfTheNumbering is set only there, matching the
                    ' WithCustomerName layout loaded for that mode.
                    If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                        ' GetDName turns the hold number into the header label. The single-printer
                        ' route uses GetDName, while the per-printer new-order tickets further
                        ' down use GetHoldName for the same parameter.
                        crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(HoldNumber))
                        crReportDocument.SetParameterValue("CustomerName", CustomerName)
                        crReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        crReportDocument.SetParameterValue("CustomerPhone", Cphone)
                        crReportDocument.SetParameterValue("CustomerAdress", Dadress)
                    Else
                        ' In this branch the caller's HoldNumber and CustomerName are not shown.
                        ' SharedModule's table number, numbering short name and customer name must
                        ' therefore be set before this method runs.
                        crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(SharedModule._R_TableNumber))
                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", SharedModule._R_ShortNameOfTheNumbering)
                        crReportDocument.SetParameterValue("CustomerName", SharedModule._R_CustomerName)
                        crReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        crReportDocument.SetParameterValue("CustomerPhone", Cphone)
                        crReportDocument.SetParameterValue("CustomerAdress", Dadress)
                    End If

                    ' PrintToPrinter(1, True, 0, 0) prints one collated copy of every page.
                    crReportDocument.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim PrintersData As DataTable
                    ' Printers with no items for this hold get no ticket. This path chooses its
                    ' layout by nR_ID rather than by TypeOfSystemIsRestaurant.
                    PrintersData = SharedModule.dtGetAllPrintersInstalledOnComputer()

                    Dim COMDKanData As New DataTable

                    ' Example: with Bar, Grill and Office installed and this hold's items routed
                    ' only to Bar and Grill, two tickets print. Bar prints first, then Grill,
                    ' following the row order of PrintersData.
                    For jj As Integer = 0 To PrintersData.Rows.Count - 1
                        Dim COM1Data As New DataTable
                        ' Only the printer name and hold number are passed, not dtdbkan. On this
                        ' route dtdbkan only decides whether the block runs, and its own rows are
                        ' not what gets printed.
                        COM1Data = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderByPrinterName(PrintersData.Rows(jj)("PrinterNameTex"), HoldNumber)
                        If COM1Data.Rows.Count > 0 Then


                            Dim ctColorCopies As Integer = 0
                            ' A new ReportDocument is made for each printer and closed and
                            ' disposed after its job. No data source or parameter carries over to
                            ' the next printer.
                            Dim cReportDocument As ReportDocument = New ReportDocument
                            ' nR_ID of -1 selects the English or Arabic layout by
                            ' PrintHoldLanguage, and any other value selects WithCustomerName. The
                            ' parameter block below still branches on TypeOfSystemIsRestaurant, so
                            ' layout and header data are picked by different settings.
                            If SharedModule.nR_ID = -1 Then
                                If SharedModule.PrintHoldLanguage = 1 Then
                                    cReportDocument.Load("Rpt\DeliveryCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                                Else

                                    cReportDocument.Load("Rpt\DeliveryCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                cReportDocument.Load("Rpt\DeliveryCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try

                                cReportDocument.VerifyDatabase()
                                ' COM1Data holds only this printer's rows, so each ticket lists
                                ' just the lines that printer owns.
                                cReportDocument.SetDataSource(COM1Data)
                            Catch ex As Exception

                                cReportDocument.SetDataSource(COM1Data)
                            End Try

                            If SharedModule.PrintHoldLanguage = 1 Then
                                ' The status text and the blank Cancel value are the same as on
                                ' the single-printer new-order ticket.
                                cReportDocument.SetParameterValue("StatusOfHold", " New Order ")
                                cReportDocument.SetParameterValue("Cancel", " ")
                            Else

                                cReportDocument.SetParameterValue("StatusOfHold", " جديد ")
                                cReportDocument.SetParameterValue("Cancel", " ")

                            End If
                            If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                                cReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                                cReportDocument.SetParameterValue("CustomerName", CustomerName)
                                cReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                cReportDocument.SetParameterValue("CustomerPhone", Cphone)
                                cReportDocument.SetParameterValue("CustomerAdress", Dadress)
                            Else
                                cReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(SharedModule._R_TableNumber))
                                cReportDocument.SetParameterValue("ShortNameOfTheNumbering", SharedModule._R_ShortNameOfTheNumbering)
                                cReportDocument.SetParameterValue("CustomerName", SharedModule._R_CustomerName)
                                cReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                cReportDocument.SetParameterValue("CustomerPhone", Cphone)
                                cReportDocument.SetParameterValue("CustomerAdress", Dadress)
                            End If
                            Try
                                ' The printer name is taken exactly as listed by
                                ' dtGetAllPrintersInstalledOnComputer. The WMI search below is
                                ' only the fallback when it is rejected.
                                cReportDocument.PrintOptions.PrinterName = PrintersData.Rows(jj)("PrinterNameTex")
                            Catch ex As Exception
                                ' Found records whether the WMI search by this printer's own name
                                ' gave at least one match. It stays False when that search throws
                                ' or returns nothing.
                                Dim Found As Boolean = False
                                Try
                                    Dim nameOfPrinter As String = PrintersData.Rows(jj)("PrinterNameTex")
                                    ' The escaping is the same as for the hold printer. A listed
                                    ' name such as Bar's Printer is searched as %Bar\'s Printer%.
                                    Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(nameOfPrinter, "\", "\\"), "'", "\'") & "%'")
                                    Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                                    Dim oReturn As ManagementObject
                                    For Each oReturn In oReturnCollection
                                        cReportDocument.PrintOptions.PrinterName = oReturn("name")
                                        Found = True
                                    Next
                                Catch ex1 As Exception

                                End Try

                                ' The invoice printer is searched only when no kitchen printer was found.
                                If Not Found Then
                                    Try
                                        ' The fallback target is the invoice printer named by
                                        ' PrintInvoicePrinterNameWithOutTDS, matched with the same
                                        ' escaping and last-match rule. If this search also finds
                                        ' nothing, the document keeps its previous printer
                                        ' setting.
                                        Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintInvoicePrinterNameWithOutTDS, "\", "\\"), "'", "\'") & "%'")
                                        Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                                        Dim oReturn As ManagementObject
                                        For Each oReturn In oReturnCollection
                                            cReportDocument.PrintOptions.PrinterName = oReturn("name")
                                        Next
                                    Catch ex1 As Exception

                                    End Try
                                End If

                            End Try

                            ' Printing goes ahead even when every printer-name attempt failed. The
                            ' ticket then uses whatever printer setting the document already had.
                            cReportDocument.PrintToPrinter(1, True, 0, 0)
                            ' Close and Dispose release this printer's document before the next
                            ' printer is visited. COM1Data is disposed only after printing because
                            ' it was that document's data source.
                            cReportDocument.Close()
                            cReportDocument.Dispose()
                            GC.Collect()
                            COM1Data.Dispose()
                        End If
                    Next
                    ' The printer list is disposed only after the loop, since every pass reads its
                    ' PrinterNameTex column.
                    PrintersData.Dispose()
                End If
            End If
            ' The cancel ticket reuses crReportDocument and loads the layout again over the
            ' new-order one. Its data source and all parameters are therefore set afresh below.
            If dtsyaraa.Rows.Count > 0 Then
                ' The cancel block runs whenever dtsyaraa has rows, whether or not a new-order
                ' ticket was printed just before.
                If SharedModule.PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    ' The layout rule is the same as for the single-printer new-order ticket:
                    ' counter mode picks by language, and other modes use WithCustomerName.
                    If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                        If SharedModule.PrintHoldLanguage = 1 Then
                            crReportDocument.Load("Rpt\DeliveryCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                        Else
                            crReportDocument.Load("Rpt\DeliveryCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        crReportDocument.Load("Rpt\DeliveryCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If

                    ' Unlike the new-order ticket, VerifyDatabase is not called before binding the
                    ' cancelled rows.
                    crReportDocument.SetDataSource(dtsyaraa)
                    ' HoldNumber is set here with GetHoldName. The parameter block further down
                    ' sets HoldNumber again with GetDName in both branches, and the later value is
                    ' the one printed.
                    crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetHoldName(HoldNumber))
                    If SharedModule.PrintHoldLanguage = 1 Then
                        ' The asterisk-framed status text is used only on cancel tickets. Add
                        ' tickets use ampersand framing, and new-order tickets use neither.
                        crReportDocument.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                        crReportDocument.SetParameterValue("Cancel", "  CANCEL  ")
                    Else

                        crReportDocument.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                        crReportDocument.SetParameterValue("Cancel", "  الغاء الطلب  ")

                    End If
                    Try
                        crReportDocument.PrintOptions.PrinterName = SharedModule.PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            ' This is the same WQL LIKE search as on the new-order ticket. It
                            ' keeps the last match, and on error it leaves the printer setting
                            ' unchanged.
                            Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                            Dim oReturn As ManagementObject
                            For Each oReturn In oReturnCollection
                                crReportDocument.PrintOptions.PrinterName = oReturn("name")
                            Next
                        Catch ex1 As Exception

                        End Try
                    End Try
                    If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                        crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(HoldNumber))
                        crReportDocument.SetParameterValue("CustomerName", CustomerName)
                        crReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        crReportDocument.SetParameterValue("CustomerPhone", Cphone)
                        crReportDocument.SetParameterValue("CustomerAdress", Dadress)
                    Else
                        crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(SharedModule._R_TableNumber))
                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", SharedModule._R_ShortNameOfTheNumbering)
                        crReportDocument.SetParameterValue("CustomerName", SharedModule._R_CustomerName)
                        crReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        crReportDocument.SetParameterValue("CustomerPhone", Cphone)
                        crReportDocument.SetParameterValue("CustomerAdress", Dadress)
                    End If

                    ' The document is not closed after this job. It is reloaded for the add ticket
                    ' and closed only in the Finally block.
                    crReportDocument.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim PrintersData As DataTable
                    PrintersData = SharedModule.dtGetAllPrintersInstalledOnComputer()

                    Dim COMDKanData As New DataTable

                    ' Example: cancelling a drink routed to Bar and a dish routed to Grill gives
                    ' one cancel ticket on each printer. Each ticket lists only its own line, and
                    ' a printer owning none of the cancelled items prints nothing.
                    For jj As Integer = 0 To PrintersData.Rows.Count - 1
                        Dim COM1Data As New DataTable
                        ' dtsyaraa is passed in, so only cancelled lines owned by this printer are
                        ' returned.
                        COM1Data = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderDeleteByPrinterName(PrintersData.Rows(jj)("PrinterNameTex"), HoldNumber, dtsyaraa)
                        If COM1Data.Rows.Count > 0 Then


                            Dim ctColorCopies As Integer = 0
                            Dim cReportDocument As ReportDocument = New ReportDocument
                            ' The layout again follows nR_ID, as on the per-printer new-order
                            ' ticket, while the header parameters follow TypeOfSystemIsRestaurant.
                            If SharedModule.nR_ID = -1 Then
                                If SharedModule.PrintHoldLanguage = 1 Then
                                    cReportDocument.Load("Rpt\DeliveryCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                                Else

                                    cReportDocument.Load("Rpt\DeliveryCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                cReportDocument.Load("Rpt\DeliveryCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try

                                cReportDocument.VerifyDatabase()
                                cReportDocument.SetDataSource(COM1Data)
                            Catch ex As Exception

                                cReportDocument.SetDataSource(COM1Data)
                            End Try

                            If SharedModule.PrintHoldLanguage = 1 Then
                                cReportDocument.SetParameterValue("StatusOfHold", " *****__Delete Order__***** ")
                                cReportDocument.SetParameterValue("Cancel", "  CANCEL  ")
                            Else

                                cReportDocument.SetParameterValue("StatusOfHold", "*****__ حذف من الطلب__***** ")
                                cReportDocument.SetParameterValue("Cancel", "  الغاء الطلب  ")

                            End If
                            If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                                ' Cancel tickets on this route use GetDName for the header, unlike
                                ' the per-printer new-order tickets, which use GetHoldName.
                                cReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(HoldNumber))
                                cReportDocument.SetParameterValue("CustomerName", CustomerName)
                                cReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                cReportDocument.SetParameterValue("CustomerPhone", Cphone)
                                cReportDocument.SetParameterValue("CustomerAdress", Dadress)
                            Else
                                cReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(SharedModule._R_TableNumber))
                                cReportDocument.SetParameterValue("ShortNameOfTheNumbering", SharedModule._R_ShortNameOfTheNumbering)
                                cReportDocument.SetParameterValue("CustomerName", SharedModule._R_CustomerName)
                                cReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                cReportDocument.SetParameterValue("CustomerPhone", Cphone)
                                cReportDocument.SetParameterValue("CustomerAdress", Dadress)
                            End If
                            Try
                                ' The printer name is taken from the list row. Unlike the
                                ' per-printer new-order ticket, a failed lookup here has no
                                ' fallback to the invoice printer.
                                cReportDocument.PrintOptions.PrinterName = PrintersData.Rows(jj)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim nameOfPrinter As String = PrintersData.Rows(jj)("PrinterNameTex")
                                    Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(nameOfPrinter, "\", "\\"), "'", "\'") & "%'")
                                    Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                                    Dim oReturn As ManagementObject
                                    For Each oReturn In oReturnCollection
                                        cReportDocument.PrintOptions.PrinterName = oReturn("name")
                                    Next
                                Catch ex1 As Exception

                                End Try
                            End Try

                            ' Each printer's cancel ticket is printed, and then its document and
                            ' rows are released before the next printer, as on the new-order
                            ' route.
                            cReportDocument.PrintToPrinter(1, True, 0, 0)
                            cReportDocument.Close()
                            cReportDocument.Dispose()
                            GC.Collect()
                            COM1Data.Dispose()
                        End If
                    Next
                    PrintersData.Dispose()
                End If
            End If
            ' Additions print last, after the new-order and cancel tickets. On a single printer
            ' they come out in that order.
            If dtintOrderMaster.Rows.Count > 0 Then
                If SharedModule.PrintTypeOfKitchenPrinterName = TypeOfKitchenPrinterName.ByThePrinterOfTheSetting Then
                    ' This is the third reload of the shared document. SetDataSource below
                    ' replaces whatever new-order or cancel data it held before.
                    If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                        If SharedModule.PrintHoldLanguage = 1 Then
                            crReportDocument.Load("Rpt\DeliveryCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                        Else
                            crReportDocument.Load("Rpt\DeliveryCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                        End If
                    Else
                        crReportDocument.Load("Rpt\DeliveryCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                    End If

                    ' The rows are bound without a VerifyDatabase call, like the cancel ticket.
                    ' The ticket prints dtintOrderMaster's own rows, not the dtInformation lines
                    ' that were recorded for them.
                    crReportDocument.SetDataSource(dtintOrderMaster)
                    ' HoldNumber is set again further down in both branches. In counter mode it
                    ' gets the same GetDName value; otherwise it is replaced by the label for
                    ' SharedModule._R_TableNumber.
                    crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(HoldNumber))
                    If SharedModule.PrintHoldLanguage = 1 Then
                        ' Ampersand framing marks add tickets, and the Cancel parameter stays a
                        ' single blank space.
                        crReportDocument.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                        crReportDocument.SetParameterValue("Cancel", " ")

                    Else
                        crReportDocument.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                        crReportDocument.SetParameterValue("Cancel", " ")
                    End If
                    Try
                        crReportDocument.PrintOptions.PrinterName = SharedModule.PrintHoldPrinterName
                    Catch ex As Exception
                        Try
                            Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                            Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                            Dim oReturn As ManagementObject
                            For Each oReturn In oReturnCollection
                                crReportDocument.PrintOptions.PrinterName = oReturn("name")
                            Next
                        Catch ex1 As Exception

                        End Try
                    End Try
                    If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                        crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(HoldNumber))
                        crReportDocument.SetParameterValue("CustomerName", CustomerName)
                        crReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        crReportDocument.SetParameterValue("CustomerPhone", Cphone)
                        crReportDocument.SetParameterValue("CustomerAdress", Dadress)
                    Else
                        crReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(SharedModule._R_TableNumber))
                        crReportDocument.SetParameterValue("ShortNameOfTheNumbering", SharedModule._R_ShortNameOfTheNumbering)
                        crReportDocument.SetParameterValue("CustomerName", SharedModule._R_CustomerName)
                        crReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                        crReportDocument.SetParameterValue("CustomerPhone", Cphone)
                        crReportDocument.SetParameterValue("CustomerAdress", Dadress)
                    End If

                    ' This is the last single-printer job. The shared document stays open until
                    ' the Finally block.
                    crReportDocument.PrintToPrinter(1, True, 0, 0)
                Else
                    Dim PrintersData As DataTable
                    PrintersData = SharedModule.dtGetAllPrintersInstalledOnComputer()

                    Dim COMDKanData As New DataTable

                    ' Example: adding a dessert routed to Grill, while Bar owns none of the added
                    ' items, prints one add ticket on Grill only.
                    For jj As Integer = 0 To PrintersData.Rows.Count - 1
                        Dim COM1Data As New DataTable
                        ' dtintOrderMaster is passed in, so only added lines owned by this printer
                        ' are returned.
                        COM1Data = POSDataAccess.PrintCrystalReportDataAcces.Get_ItemOfHoldOrderAddByPrinterName(PrintersData.Rows(jj)("PrinterNameTex"), HoldNumber, dtintOrderMaster)
                        If COM1Data.Rows.Count > 0 Then


                            Dim ctColorCopies As Integer = 0
                            ' Each add ticket gets a fresh document, so no cancel caption or data
                            ' source from an earlier ticket is carried into it.
                            Dim cReportDocument As ReportDocument = New ReportDocument
                            If SharedModule.nR_ID = -1 Then
                                If SharedModule.PrintHoldLanguage = 1 Then
                                    cReportDocument.Load("Rpt\DeliveryCrystalReports.rpt", OpenReportMethod.OpenReportByDefault)
                                Else

                                    cReportDocument.Load("Rpt\DeliveryCrystalReportsArabic.rpt", OpenReportMethod.OpenReportByDefault)
                                End If
                            Else
                                cReportDocument.Load("Rpt\DeliveryCrystalReportsWithCustomerName.rpt", OpenReportMethod.OpenReportByDefault)
                            End If
                            Try

                                cReportDocument.VerifyDatabase()
                                cReportDocument.SetDataSource(COM1Data)
                            Catch ex As Exception

                                cReportDocument.SetDataSource(COM1Data)
                            End Try

                            If SharedModule.PrintHoldLanguage = 1 Then
                                cReportDocument.SetParameterValue("StatusOfHold", "&&& Add new item &&&")
                                cReportDocument.SetParameterValue("Cancel", " ")
                            Else

                                cReportDocument.SetParameterValue("StatusOfHold", "&&& اضافة الى الطلب &&&")
                                cReportDocument.SetParameterValue("Cancel", " ")

                            End If
                            Try
                                ' This assignment is replaced by the visited printer's own name
                                ' further down whenever that later assignment succeeds.
                                cReportDocument.PrintOptions.PrinterName = SharedModule.PrintHoldPrinterName
                            Catch ex As Exception
                                Try
                                    Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(SharedModule.PrintHoldPrinterName, "\", "\\"), "'", "\'") & "%'")
                                    Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                                    Dim oReturn As ManagementObject
                                    For Each oReturn In oReturnCollection
                                        cReportDocument.PrintOptions.PrinterName = oReturn("name")
                                    Next
                                Catch ex1 As Exception

                                End Try
                            End Try
                            If SharedModule.TypeOfSystemIsRestaurant = SharedModule.WithOutTimeCounter Then
                                cReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(HoldNumber))
                                cReportDocument.SetParameterValue("CustomerName", CustomerName)
                                cReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                cReportDocument.SetParameterValue("CustomerPhone", Cphone)
                                cReportDocument.SetParameterValue("CustomerAdress", Dadress)
                            Else
                                cReportDocument.SetParameterValue("HoldNumber", Hold_Table_DataAcces.GetDName(SharedModule._R_TableNumber))
                                cReportDocument.SetParameterValue("ShortNameOfTheNumbering", SharedModule._R_ShortNameOfTheNumbering)
                                cReportDocument.SetParameterValue("CustomerName", SharedModule._R_CustomerName)
                                cReportDocument.SetParameterValue("CaptionType", LetterInTheHoldBuissnes)
                                cReportDocument.SetParameterValue("CustomerPhone", Cphone)
                                cReportDocument.SetParameterValue("CustomerAdress", Dadress)
                            End If
                            Try
                                ' If this assignment throws and the WMI search by this name finds
                                ' nothing, the ticket goes to the hold printer chosen above. This
                                ' route has no invoice-printer fallback.
                                cReportDocument.PrintOptions.PrinterName = PrintersData.Rows(jj)("PrinterNameTex")
                            Catch ex As Exception
                                Try
                                    Dim nameOfPrinter As String = PrintersData.Rows(jj)("PrinterNameTex")
                                    Dim oMs As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(nameOfPrinter, "\", "\\"), "'", "\'") & "%'")
                                    Dim oReturnCollection As ManagementObjectCollection = oMs.Get()
                                    Dim oReturn As ManagementObject
                                    For Each oReturn In oReturnCollection
                                        cReportDocument.PrintOptions.PrinterName = oReturn("name")
                                    Next
                                Catch ex1 As Exception

                                End Try
                            End Try

                            ' The ticket is printed, and then the document and rows are released
                            ' per printer, as on the other per-printer routes.
                            cReportDocument.PrintToPrinter(1, True, 0, 0)
                            cReportDocument.Close()
                            cReportDocument.Dispose()
                            GC.Collect()
                            COM1Data.Dispose()
                        End If
                    Next
                    PrintersData.Dispose()
                End If
            End If
        End If
        Finally
            ' The document is closed only after all three ticket kinds, since the new, cancel and
            ' add tickets share it. The tables are disposed last because they served as its data
            ' sources.
            crReportDocument.Close()
            crReportDocument.Dispose()
            ' The forced collection runs after the shared report is released and before the tables
            ' are disposed, matching the per-printer cleanup.
            GC.Collect()
            ' The three tables filled by GetTable are disposed here on every path that enters the
            ' Try, so the caller cannot use them once the method returns.
            dtdbkan.Dispose()
            dtsyaraa.Dispose()
            dtintOrderMaster.Dispose()
        End Try
    End Sub

#End Region

End Class
