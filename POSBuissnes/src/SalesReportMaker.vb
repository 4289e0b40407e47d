Imports POSDataAccess
Imports System.Windows.Forms
Imports System.Drawing

''' <summary>
''' Static entry point for the report screens. Every member except GetCompNote passes its work to
''' SalesReportMakerDataAcces. Nothing here checks input or catches exceptions, so data-layer errors
''' reach the calling form unchanged. Parameters declared without a type are Object, so type
''' mismatches only show up at run time.
''' </summary>
Public Class SalesReportMaker
    ''' <summary>
    ''' HoldNo is Object and passes through as given.
    ''' </summary>
    Public Shared Function GetSlave(HoldNo) As DataTable
        ' PrintCrystalReport.r_CompID and r_BranchID are read each time this call runs, so
        ' whatever values they hold at that moment apply. Every member below that appends them
        ' behaves the same way.
        Return SalesReportMakerDataAcces.GetSlave(HoldNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' The optional filters default to -1 and are forwarded unchanged. HoldOrder takes the same
    ''' parameters in the same order.
    ''' </summary>
    Public Shared Function GetMaster(FromDate As Date, ToDate As Date, StarTime As String, EndTime As String, Optional BranchNo1 As Integer = -1, Optional CasherID As Integer = -1, Optional PointNumber As Integer = -1, Optional CustID As Integer = -1 _
                                    ) As DataTable
        ' FromDate and ToDate are already Date, but StarTime and EndTime are Strings that pass
        ' through as typed, so only the times depend on the caller's text format.
        Return SalesReportMakerDataAcces.GetMaster(FromDate, ToDate, StarTime, EndTime, BranchNo1, CasherID, PointNumber, CustID)
    End Function


    Public Shared Function dtGroupItemInformation() As DataTable
        ' Takes no filter, so the result depends only on the PrintCrystalReport.r_CompID and
        ' r_BranchID values at call time.
        Return SalesReportMakerDataAcces.dtGroupItemInformation(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' CompID and BranchID are Int16. A caller converting a larger value such as 40000 gets an
    ''' OverflowException before the data layer is reached.
    ''' </summary>
    Public Shared Function dtAllCashiersInformation(CompID As Int16, BranchID As Int16) As DataTable
        ' Unlike dtAllEmplyInformation, the caller supplies both ids here rather than
        ' PrintCrystalReport's values.
        Return SalesReportMakerDataAcces.dtAllCashiersInformation(CompID, BranchID)
    End Function
    ''' <summary>
    ''' The connection string comes from the caller, as in the other server members below. For
    ''' example, GetCompnyServer(cs) sends cs with the default empty CompNote.
    ''' </summary>
    Public Shared Function GetCompnyServer(ByVal _ConstrServer As String, Optional CompNote As String = "") As DataTable
        Return SalesReportMakerDataAcces.GetCompnyServer(_ConstrServer, CompNote)
    End Function
    Public Shared Function DT_TransSaleServerMostSales(ByVal _conStrServer As String, ByVal OutletID As String, ByVal BranchID As String, ByVal DateFrom As Date, ByVal DateTo As Date, Barcode As String) As DataTable
        ' The last data-layer argument is always False from this entry point.
        ' DT_TransSaleServerMostSalesByData passes Itemcode in that position instead.
        Return SalesReportMakerDataAcces.DT_TransSaleServerMostSales(_conStrServer, OutletID, BranchID, DateFrom, DateTo, Barcode, False)
    End Function
    ''' <summary>
    ''' All seven arguments go on in signature order. DateFrom and DateTo arrive already typed as
    ''' Date, unlike GetServerSales, which converts strings.
    ''' </summary>
    Public Shared Function DT_TransSaleServerMostSalesByData(ByVal _conStrServer As String, ByVal OutletID As String, ByVal BranchID As String, ByVal DateFrom As Date, ByVal DateTo As Date, Barcode As String, Itemcode As String) As DataTable
        Return SalesReportMakerDataAcces.DT_TransSaleServerMostSalesByData(_conStrServer, OutletID, BranchID, DateFrom, DateTo, Barcode, Itemcode)
    End Function
    Public Shared Function GetServerSales(ByVal _ConstrServer As String, ByVal OutletID As String, ByVal BranchID As String, ByVal DateFrom As String, ByVal DateTo As String, Barcode As String, Itemcode As String) As DataTable
        ' CDate parses both strings with the current thread culture, so the same text can give a
        ' different day and month on a machine with other regional settings. A string that is not
        ' a date throws InvalidCastException here, before any query runs.
        Return SalesReportMakerDataAcces.GetServerSales(_ConstrServer, OutletID, BranchID, CDate(DateFrom), CDate(DateTo), Barcode, Itemcode)
    End Function
    Public Shared Function dtAllEmplyInformation() As DataTable
        ' Like dtGroupItemInformation, this takes no filter, and PrintCrystalReport supplies both
        ' ids.
        Return SalesReportMakerDataAcces.dtAllEmplyInformation(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtAllCustomersInformation() As DataTable
        ' Takes nothing and passes nothing. Unlike dtAllEmplyInformation, no PrintCrystalReport
        ' ids are added.
        Return SalesReportMakerDataAcces.dtAllCustomersInformation()
    End Function
    Public Shared Function dtAllPaymentsTypesInformation() As DataTable
        ' No arguments in either direction besides the returned table, and no PrintCrystalReport
        ' ids.
        Return SalesReportMakerDataAcces.dtAllPaymentsTypesInformation()
    End Function
    Public Shared Function dtAllPointInformation() As DataTable
        ' Reads through SalesReportMaker_CustomerCarsDataAcces, as dtGetSlaveInvInformationItem
        ' also does, not through SalesReportMakerDataAcces.
        Return SalesReportMaker_CustomerCarsDataAcces.dtAllPointInformation()
    End Function
    ''' <summary>
    ''' The caller passes CompID and BranchID instead of PrintCrystalReport's values. GroupID
    ''' defaults to -1, so dtAllProductsInformation(1, 2) sends 1, 2 and -1.
    ''' </summary>
    Public Shared Function dtAllProductsInformation(ByVal CompID As Integer, ByVal BranchID As Integer, Optional GroupID As Integer = -1) As DataTable
        Return SalesReportMakerDataAcces.dtAllProductsInformation(CompID, BranchID, GroupID)
    End Function
    Public Shared Function dtAllProductsInformation2(ByVal CompID As Integer, ByVal BranchID As Integer, Optional GroupID As Integer = -1) As DataTable
        ' Takes the same three arguments and default as dtAllProductsInformation, sent to a
        ' separate data-layer method.
        Return SalesReportMakerDataAcces.dtAllProductsInformation2(CompID, BranchID, GroupID)
    End Function
    Public Shared Function dtAllTaxInformation() As DataTable
        ' This and the two tax lookups below take no arguments and add no PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.dtAllTaxInformation()
    End Function
    Public Shared Function dtAllTaxValueInformation() As DataTable
        Return SalesReportMakerDataAcces.dtAllTaxValueInformation()
    End Function
    Public Shared Function dtAllActiveTaxValueInformation() As DataTable
        ' Because nothing is passed, which rows come back is decided entirely on the data-layer
        ' side.
        Return SalesReportMakerDataAcces.dtAllActiveTaxValueInformation()
    End Function
    '###############################
    Public Property sStartDate As DateTime
    ''' <summary>
    ''' sEndDate, like sStartDate above and the five below, belongs to an instance, not to the
    ''' class, unlike the Shared members around it. Each SalesReportMaker object keeps its own
    ''' values, and unassigned ones read as DateTime.MinValue or 0.
    ''' </summary>
    Public Property sEndDate As DateTime
    ''' <summary>
    ''' sStarTime and sEndTime are full DateTime values too, so a time stored here also carries a
    ''' date part.
    ''' </summary>
    Public Property sStarTime As DateTime
    Public Property sEndTime As DateTime
    Public Property spayment_type_No As Integer
    Public Property sCustomer_No As Integer
    Public Property sCashier_No As Integer
    ' للمرتجعات
    Public Shared Function dtAllMasterInvoicesReturns(IsFullSearch As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object,
                                                Emply_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object,
                                                StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object,
                               Optional Order_Type As Object = -1, Optional SortType As Object = "Invoice_No", Optional CarNumber As Object = "",
                               Optional sup_ID As Object = 0, Optional CustomerGroups As Object = -1, Optional CustomerID As Object = -1,
                               Optional BranchNo As Object = -1) As DataTable


        ' Both values are pushed before the query call so the data layer holds the caller's
        ' current settings when it runs. They are Shared, so two searches started close together
        ' both see whatever was assigned last.
        SalesReportMakerDataAcces.CustInfo = CustInfo
        SalesReportMakerDataAcces.BarcodeInfo = BarcodeInfo
        ' IsFullSearch is Object and is compared late-bound. True or the string "True" takes the
        ' full search. False and Nothing take the quick search.
        If IsFullSearch = True Then
            ' All twenty-one arguments after IsFullSearch go across in signature order, so unlike
            ' dtAllMasterInvoices there is no reordering to keep track of.
            Return SalesReportMakerDataAcces.dtAllMasterInvoicesFullSearchReturns(StartDate, EndDate, StarTime, EndTime, Cashier_No, Emply_No, Customer_No,
                                                                        payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType, CarNumber, sup_ID, CustomerGroups, CustomerID, BranchNo)
        Else
            ' The quick path calls the same quick search as dtAllMasterInvoices and does not
            ' forward Emply_No, Item_Barcode, Sub_Cat_ID, Tax_Per or either discount bound. Those
            ' filters only take effect when IsFullSearch is True.
            Return SalesReportMakerDataAcces.dtAllMasterInvoicesQuickSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No,
                                                            payment_type_No, point_No, Order_Type, SortType, CarNumber, sup_ID, CustomerGroups, CustomerID, BranchNo)

        End If

    End Function

    ''' <summary>
    ''' Bypass is required and comes before the optional filters. CustomerGroups defaults to 0 here
    ''' but to -1 in dtAllMasterInvoicesReturns, so the two searches send different values when the
    ''' caller leaves it out.
    ''' </summary>
    Public Shared Function dtAllMasterInvoices(IsFullSearch As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object,
                                               Emply_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object,
                                               StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Bypass As Object,
                                              Optional Order_Type As Object = -1, Optional SortType As Object = "Invoice_No", Optional CarNumber As Object = "",
                                               Optional driver As Object = 0, Optional DriverEmp As Object = 0,
                                               Optional Sup_ID As Object = 0, Optional CustomerGroups As Object = 0,
                                               Optional BranchID As Object = -1, Optional CatGroup As Object = -1, Optional InvNo As Object = 0) As DataTable
        ' This method does not push CustInfo or BarcodeInfo into the data layer, so the query runs
        ' with whatever values an earlier call left there.
        If IsFullSearch = True Then
            ' Bypass is passed after CatGroup, not in this signature's order. Keep the data
            ' layer's order when adding or moving arguments.
            Return SalesReportMakerDataAcces.dtAllMasterInvoicesFullSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Emply_No, Customer_No,
                                                            payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType, CarNumber, driver, DriverEmp, Sup_ID, CustomerGroups, BranchID, CatGroup, Bypass, InvNo)
        Else
            ' On the quick path, BranchID, Emply_No, Item_Barcode, Sub_Cat_ID, Tax_Per, the
            ' discount bounds, Bypass, driver and DriverEmp are not forwarded. A fixed -1 fills
            ' the slot where the returns search passes its CustomerID.
            Return SalesReportMakerDataAcces.dtAllMasterInvoicesQuickSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No,
                                                            payment_type_No, point_No, Order_Type, SortType, CarNumber, Sup_ID, CustomerGroups, -1, CatGroup, InvNo)

        End If

    End Function

    ''' <summary>
    ''' This is a process-wide setting, not a per-call argument. It stays set until a caller changes
    ''' it. dtAllMasterInvoicesReturns, FillMasterInvoices and FillMasterInvoicesFullSearchBlack
    ''' copy it into the data layer, so a value left by an earlier screen is reused by the next
    ''' search.
    ''' </summary>
    Public Shared Property CustInfo As String
    ''' <summary>
    ''' Only dtAllMasterInvoicesReturns copies this into the data layer. The other invoice searches
    ''' leave the data layer's BarcodeInfo as it was.
    ''' </summary>
    Public Shared Property BarcodeInfo As String
    ''' <summary>
    ''' This Shared flag goes to both FillMasterInvoices paths and to
    ''' FillMasterInvoicesFullSearchBlack. It starts as False, and a change affects every later call
    ''' in the process.
    ''' </summary>
    Public Shared Property ViewAllPoints As Boolean = False
    ''' <summary>
    ''' Unlike dtAllMasterInvoices, this takes no employee, car, driver or supplier filter.
    ''' TopInvoice comes before IsFullSearch, and the Shared ViewAllPoints is sent instead of a
    ''' per-call flag.
    ''' </summary>
    Public Shared Function FillMasterInvoices(TopInvoice As Object, IsFullSearch As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, BranchID As Object,
                                     Optional Order_Type As Object = -1, Optional SortType As Object = "Invoice_No", Optional NoinvoicePrinted As Object = "") As DataTable
        ' Only CustInfo is set here. The data layer's BarcodeInfo keeps its earlier value.
        SalesReportMakerDataAcces.CustInfo = CustInfo
        ' The full path takes TopInvoice and NoinvoicePrinted but not BranchID. The quick path
        ' takes BranchID but not TopInvoice, NoinvoicePrinted, or the barcode, group, tax and
        ' discount filters.
        If IsFullSearch = True Then
            ' TopInvoice leads the data-layer call, and ViewAllPoints sits between SortType and
            ' NoinvoicePrinted.
            Return SalesReportMakerDataAcces.FillMasterInvoicesFullSearch(TopInvoice, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType, ViewAllPoints, NoinvoicePrinted)
        Else
            Return SalesReportMakerDataAcces.FillMasterInvoicesQuickSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type, SortType, ViewAllPoints, BranchID, BranchID)
        End If

    End Function
    Public Shared Function GetLastInvoice(PointNo As Integer) As DataTable
        ' PointNo is the only caller input, and both ids come from PrintCrystalReport.
        ' GetLastInvoiceBlack below takes them from the caller instead, along with BlackStart.
        Return SalesReportMakerDataAcces.GetLastInvoice(PointNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetLastInvoiceBlack(PointNo As Integer, BranchID As Integer, CompID As Integer, BlackStart As Integer) As DataTable
        ' The four Integers go in the order received, with BranchID before CompID.
        Return SalesReportMakerDataAcces.GetLastInvoiceBlack(PointNo, BranchID, CompID, BlackStart)
    End Function
    Public Shared Function FillMasterInvoicesFullSearchBlack(TopInvoice As Object, IsFullSearch As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, BlackStart As Object, BranchID As Object, CompID As Object,
                                     Optional Order_Type As Object = -1, Optional SortType As Object = "Invoice_No", Optional NoinvoicePrinted As Object = "") As DataTable
        SalesReportMakerDataAcces.CustInfo = CustInfo
        If IsFullSearch = True Then
            ' BlackStart, BranchID and CompID go after ViewAllPoints and before NoinvoicePrinted
            ' in the data-layer call.
            Return SalesReportMakerDataAcces.FillMasterInvoicesFullSearchBlack(TopInvoice, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType, ViewAllPoints, BlackStart, BranchID, CompID, NoinvoicePrinted)
        Else
        End If

    End Function
    Public Shared Function dtGetSumData(Invoice_No) As DataSet
        ' The result is a DataSet. The caller supplies Invoice_No, and PrintCrystalReport supplies
        ' both ids.
        Return SalesReportMakerDataAcces.dtGetSumData(Invoice_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetISSelectSlaveTable(StartDate, EndDate) As DataSet
        ' StartDate and EndDate are untyped and pass through as given, followed by the
        ' PrintCrystalReport ids. Like dtGetSumData, the result is a DataSet.
        Return SalesReportMakerDataAcces.GetISSelectSlaveTable(StartDate, EndDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtGetSlaveInvInformation(Invoice_No As Object, point_No As Object, Optional sConditionTax As Object = "Select All", Optional sConditionItemBarcode As Object = "-1", Optional cbxAllInvoiceStatus As Object = False, Optional Sub_Cat_ID As Object = -1) As DataTable
        ' point_No moves after cbxAllInvoiceStatus in the data-layer call. Sub_Cat_ID is passed by
        ' name, so renaming that data-layer parameter breaks this call.
        Return SalesReportMakerDataAcces.dtGetSlaveInvInformation(Invoice_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, point_No, PrinterName:="", ScreenNo:="", Sub_Cat_ID:=Sub_Cat_ID, CompID:=PrintCrystalReport.r_CompID, BranchID:=PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtGetSlaveInvInformation2(Invoice_No As Object, point_No As Object, Optional sConditionTax As Object = "Select All", Optional sConditionItemBarcode As Object = "-1", Optional cbxAllInvoiceStatus As Object = False, Optional Sub_Cat_ID As Object = -1) As DataTable
        ' The same reordering applies as in dtGetSlaveInvInformation: point_No follows
        ' cbxAllInvoiceStatus, and PrinterName and ScreenNo go by name as empty strings. No CompID
        ' or BranchID is sent here.
        Return SalesReportMakerDataAcces.dtGetSlaveInvInformation2(Invoice_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, point_No, PrinterName:="", ScreenNo:="", Sub_Cat_ID:=Sub_Cat_ID)
    End Function
    ''' <summary>
    ''' The data-layer order differs from this signature: WithTax, Salepricetype and point_No follow
    ''' cbxAllInvoiceStatus. Sub_Cat_ID defaults to the string "-1" here, where the other two slave
    ''' queries use the integer -1.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformationRpt(Invoice_No As Object, WithTax As Object, Salepricetype As Object, point_No As Object, Optional sConditionTax As Object = "Select All", Optional sConditionItemBarcode As Object = "-1", Optional cbxAllInvoiceStatus As Object = False, Optional Sub_Cat_ID As Object = "-1") As DataTable
        Return SalesReportMakerDataAcces.dtGetSlaveInvInformationRpt(Invoice_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, WithTax, Salepricetype, point_No, Sub_Cat_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtGetSlaveInvInformationItem(Invoice_No) As DataTable
        ' Reads through SalesReportMaker_CustomerCarsDataAcces, the same class
        ' dtAllPointInformation uses, and adds no PrintCrystalReport ids.
        Return SalesReportMaker_CustomerCarsDataAcces.dtGetSlaveInvInformationItem(Invoice_No)
    End Function

    Public Shared Function dtMasterInvoicesInformationByInvoiceNumber(Invoice_No, Invoice_No2) As DataTable
        ' Both invoice numbers are Object and go in the order given, followed by the
        ' PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.dtMasterInvoicesInformationByInvoiceNumber(Invoice_No, Invoice_No2, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Assigning the function name and then calling Exit Function returns that value, the same as
    ''' Return. The other members written this way behave alike.
    ''' </summary>
    Public Shared Function Get_ReportOfAllSalesByDate(StartDate, EndDate, CasherID, Point_Number, StarTime, EndTime, BranchNo) As DataTable
        ' CasherID and Point_Number come before the times in the data-layer call, the same order
        ' as the signature, with BranchNo last and no PrintCrystalReport ids.
        Get_ReportOfAllSalesByDate = SalesReportMakerDataAcces.Get_ReportOfAllSalesByDate(StartDate, EndDate, CasherID, Point_Number, StarTime, EndTime, BranchNo)
        Exit Function
    End Function
    Public Shared Function SP_Select_InvoicesItems(SalePriceType As Object, CasherID As Object, PointNumber As Object, FromDate As Object, ToDate As Object, StarTime As Object, EndTime As Object, CompanyIncludeTax As Object, BranchNo As Object) As DataTable
        ' The nine filters go across in signature order, and BranchNo comes from the caller rather
        ' than from PrintCrystalReport.
        Return SalesReportMakerDataAcces.SP_Select_InvoicesItems(SalePriceType, CasherID, PointNumber, FromDate, ToDate, StarTime, EndTime, CompanyIncludeTax, BranchNo)
    End Function
    ''' <summary>
    ''' CompanyIncludeTax comes first here but last in the data-layer call. The defaults are
    ''' strings, "-1" for the invoice and dates and ":" for the times, while point_No defaults to 0
    ''' rather than -1.
    ''' </summary>
    Public Shared Function GetAllInformationAboutTax(CompanyIncludeTax As Boolean, Optional ByVal InvoiceID As String = "-1", Optional ByVal StartDate As String = "-1", Optional ByVal EndDate As String = "-1", Optional ByVal StarTime As String = ":", Optional ByVal EndTime As String = ":", Optional ByVal point_No As Integer = 0) As DataTable
        Return SalesReportMakerDataAcces.GetAllInformationAboutTax(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID, InvoiceID, StartDate, EndDate, StarTime, EndTime, point_No, CompanyIncludeTax)
    End Function
    Public Shared Function GetAllInformationAboutMulti(InvoiceID As Integer) As DataTable
        ' InvoiceID is an Integer, so a value that cannot convert fails at the caller, before this
        ' line runs.
        Return SalesReportMakerDataAcces.GetAllInformationAboutMulti(InvoiceID)
    End Function
    Public Shared Function dtGetOrderType() As DataTable
        ' Takes no arguments and adds no PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.dtGetOrderType()
    End Function
    Public Shared Function dtallGroupsItemInformation() As DataTable
        ' Unlike dtGetOrderType, both PrintCrystalReport ids are passed.
        Return SalesReportMakerDataAcces.dtallGroupsItemInformation(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtGetAllMasterWSInformation() As DataTable
        ' No filter and no ids.
        Return SalesReportMakerDataAcces.dtGetAllMasterWSInformation()
    End Function
    Public Shared Function dtAllMasterWastedAndSample(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, Point_Number As Object, MasterWS_Type As Object) As DataTable
        ' The ten filters keep signature order, with the PrintCrystalReport ids appended.
        ' dtAllMasterWastedAndSampleInformationForReport below takes the identical list.
        Return SalesReportMakerDataAcces.dtAllMasterWastedAndSample(StartDate, EndDate, StarTime, EndTime, Cashier_No, Item_Barcode, Sub_Cat_ID, Tax_Per, Point_Number, MasterWS_Type, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtGetSlaveWastedAndSampleInformation(Optional ByVal Master_No As Object = -1, Optional MasterWS_Type As Object = -1) As DataTable
        ' Both arguments are optional at -1, so a call with none sends -1, -1, r_CompID and
        ' r_BranchID.
        Return SalesReportMakerDataAcces.dtGetSlaveWastedAndSampleInformation(Master_No, MasterWS_Type, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtAllCostAndTotalPayment(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Optional Order_Type As Object = -1, Optional SortType As Object = "Invoice_No") As DataTable
        ' The thirteen required filters and the two optionals go across in order. The
        ' twenty-one-argument dtAllCostAndTotalPayment overload lands here after dropping its
        ' extra arguments.
        Return SalesReportMakerDataAcces.dtAllCostAndTotalPayment(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType)
    End Function
    Public Shared Function dtAllMasterWastedAndSampleInformationForReport(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, Point_Number As Object, MasterWS_Type As Object) As DataTable
        ' Takes the same ten filters and ids as dtAllMasterWastedAndSample, sent to a separate
        ' data-layer method.
        Return SalesReportMakerDataAcces.dtAllMasterWastedAndSampleInformationForReport(StartDate, EndDate, StarTime, EndTime, Cashier_No, Item_Barcode, Sub_Cat_ID, Tax_Per, Point_Number, MasterWS_Type, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' The four totals come back through the ByRef arguments. Pass variables: a literal or other
    ''' expression receives the result in a temporary copy that is discarded. Optional filters
    ''' default to -1, and InvNo defaults to 0.
    ''' </summary>
    Public Shared Sub dtAllCostAndTotalValueOfReturnProduct(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, ByRef TotalRetuensProfit As Object, ByRef TotalReturnsValue As Object, ByRef TotalReturnsValueWithTax As Object, ByRef TotalReturnCost As Object, CashierID As Object, WithTax As Object, SalePriceType As Object, Optional ByVal StoreNo As Object = -1, Optional ByVal CmbBranchNo As Object = -1, Optional ByVal CmbCustomer As Object = -1, Optional ByVal PointNo As Object = -1, Optional ByVal GroupItem As Object = -1, Optional ByVal ProductID As Object = -1, Optional ByVal PaymentID As Object = -1, Optional ByVal InvNo As Object = 0)
        ' The four ByRef totals sit in positions five to eight on both sides, and the
        ' PrintCrystalReport ids go after InvNo.
        SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProduct(StartDate, EndDate, StarTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, CashierID, WithTax, SalePriceType, StoreNo, CmbBranchNo, CmbCustomer, PointNo, GroupItem, ProductID, PaymentID, InvNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Sub
    ''' <summary>
    ''' The totals come back through the four ByRef arguments, as in
    ''' dtAllCostAndTotalValueOfReturnProduct. This variant bounds the search by Inv1 and Inv2
    ''' instead of dates and has no InvNo filter.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductBetweenInv(Inv1 As Object, Inv2 As Object, StarTime As Object, EndTime As Object, ByRef TotalRetuensProfit As Object, ByRef TotalReturnsValue As Object, ByRef TotalReturnsValueWithTax As Object, ByRef TotalReturnCost As Object, CashierID As Object, WithTax As Object, SalePriceType As Object, Optional ByVal StoreNo As Object = -1, Optional ByVal CmbBranchNo As Object = -1, Optional ByVal CmbCustomer As Object = -1, Optional ByVal PointNO As Object = -1, Optional ByVal GroupItem As Object = -1, Optional ByVal ProductID As Object = -1, Optional ByVal PaymentID As Object = -1)
        ' Inv1 and Inv2 fill the slots where the date version sends StartDate and EndDate, and no
        ' PrintCrystalReport ids are appended.
        SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProductBetweenInv(Inv1, Inv2, StarTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, CashierID, WithTax, SalePriceType, StoreNo, CmbBranchNo, CmbCustomer, PointNO, GroupItem, ProductID, PaymentID)
    End Function
    ''' <summary>
    ''' The result is a single Double rather than a table. The other customer return totals below
    ''' also return Double.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalValueOfReturnProductFoCustomers(CustNo As Object) As Double
        ' CustNo is the only filter, and the PrintCrystalReport ids follow it.
        Return SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProductFoCustomers(CustNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function Get_SlaveInvoiceInfo(InvoiceNo As Object) As DataTable
        ' Sends InvoiceNo plus the PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.Get_SlaveInvoiceInfo(InvoiceNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function TotalValueOfReturnProductForCustomerWithoutTax(CustNo As Object) As Double
        ' Unlike its neighbours, this total gets only CustNo, with no PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.TotalValueOfReturnProductForCustomerWithoutTax(CustNo)
    End Function
    Public Shared Function dtAllCostAndTotalValueOfReturnProductFoCustomersFromProducts(CustNo As Object) As Double
        ' Adds the PrintCrystalReport ids after CustNo, like
        ' dtAllCostAndTotalValueOfReturnProductFoCustomers.
        Return SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProductFoCustomersFromProducts(CustNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtAllCostAndTotalValueOfReturnProductFoCustomersByDatetime(CustNo As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object) As Double
        ' This total adds a period and times after CustNo, but no PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProductFoCustomersByDatetime(CustNo, StartDate, EndDate, StarTime, EndTime)
    End Function
    Public Shared Function dtAllMasterStaffMeals(StartDate As Object, EndDate As Object, Point_ID As Object, UserID As Object) As DataTable
        ' Point_ID and UserID go after the two dates. No times and no PrintCrystalReport ids are
        ' sent.
        Return SalesReportMakerDataAcces.dtAllMasterStaffMeals(StartDate, EndDate, Point_ID, UserID)
    End Function
    Public Shared Function dtAllSlaveStaffMeals2(Master_No As Object, UserID As Object) As DataTable
        ' Sends Master_No and UserID only.
        Return SalesReportMakerDataAcces.dtAllSlaveStaffMeals2(Master_No, UserID)
    End Function
    ''' <summary>
    ''' This forwards to dtAllMasterReturnProducts in the data layer. The return type is undeclared,
    ''' so callers receive Object.
    ''' </summary>
    Public Shared Function dtAllMasterReturnProducts1(StartDate As Object, EndDate As Object, PointName As Object, CashName As Object, StartTime As Object, EndTime As Object, GroupId As Object,
                                            ItemId As Object, CompanyIncludeTax As Object, SalePriceType As Object, Customer As Object)
        Return SalesReportMakerDataAcces.dtAllMasterReturnProducts(StartDate, EndDate, PointName, CashName, StartTime, EndTime, GroupId, ItemId, CompanyIncludeTax, SalePriceType, Customer, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' No return type is declared, so callers receive Object. Master_No, point_No,
    ''' CompanyIncludeTax and PriceType are followed by the PrintCrystalReport ids.
    ''' </summary>
    Public Shared Function dtAllSlaveReturnProducts(Master_No As Object, point_No As Object, CompanyIncludeTax As Object, PriceType As Object)
        Return SalesReportMakerDataAcces.dtAllSlaveReturnProducts(Master_No, point_No, CompanyIncludeTax, PriceType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function PrintAlternativeItema() As DataTable
        ' Takes no filter, so only the PrintCrystalReport ids are passed.
        Return SalesReportMakerDataAcces.PrintAlternativeItema(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtAllInformationForAntieAnnes(StartDate As Object, EndDate As Object, StartTime As Object, EndTime As Object)
        ' This makes the same data-layer call, dtAllInformationForSolleLix, as the member of that
        ' name below, with the same arguments and an undeclared Object return.
        Return SalesReportMakerDataAcces.dtAllInformationForSolleLix(StartDate, EndDate, StartTime, EndTime, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function Get_ReportOfGropSales(StartDate, EndDate, StarTime, EndTime, SubCate, StoreNo, BranchNo) As DataTable
        ' The data-layer method carries a Select prefix. The seven arguments go in signature
        ' order, and no PrintCrystalReport ids are added.
        Get_ReportOfGropSales = SalesReportMakerDataAcces.SelectGet_ReportOfGropSales(StartDate, EndDate, StarTime, EndTime, SubCate, StoreNo, BranchNo)
        Exit Function
    End Function
    Public Shared Function Get_ReportOfBarcodAltrativ(StartDate, EndDate, CasherID, Point_Number, StarTime, EndTime, Sup_ID) As DataTable
        ' Unlike Get_ReportOfGropSales, the PrintCrystalReport ids are appended after Sup_ID.
        Get_ReportOfBarcodAltrativ = SalesReportMakerDataAcces.SelectGet_ReportOfBarcodAltrativ(StartDate, EndDate, CasherID, Point_Number, StarTime, EndTime, Sup_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
        Exit Function
    End Function
    ''' <summary>
    ''' This uses the same string defaults as GetAllInformationAboutTax. Both flags go last, with
    ''' CompanyIncludeTax before CustomerTaxFree.
    ''' </summary>
    Public Shared Function PreGetAllInformationAboutTax(CompanyIncludeTax As Boolean, CustomerTaxFree As Boolean, Optional ByVal InvoiceID As String = "-1", Optional ByVal StartDate As String = "-1", Optional ByVal EndDate As String = "-1", Optional ByVal StarTime As String = ":", Optional ByVal EndTime As String = ":") As DataTable
        PreGetAllInformationAboutTax = SalesReportMakerDataAcces.PreGetAllInformationAboutTax(InvoiceID, StartDate, EndDate, StarTime, EndTime, CompanyIncludeTax, CustomerTaxFree, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
        Exit Function
    End Function
    Public Shared Function SelectGet_ReportOfProduct(StartDate, EndDate, Quantity, Sup_ID) As DataTable
        ' Quantity and Sup_ID follow the dates, then the PrintCrystalReport ids. All four inputs
        ' are Object.
        SelectGet_ReportOfProduct = SalesReportMakerDataAcces.SelectGet_ReportOfProduct(StartDate, EndDate, Quantity, Sup_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
        Exit Function
    End Function
    Public Shared Function dtGetDifferPrice() As DataTable
        ' The data-layer method has a different name, and no arguments are passed.
        Return SalesReportMakerDataAcces.dtGetDifferantPrice()
    End Function
    ''' <summary>
    ''' IsFullSearch works as in dtAllMasterInvoices, and CS goes first on both paths. The quick
    ''' path drops Item_Barcode, Sub_Cat_ID, Tax_Per and the discount bounds.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesBranchs(CS As Object, IsFullSearch As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Optional Order_Type As Object = -1, Optional SortType As Object = "Invoice_No") As DataTable
        If IsFullSearch = True Then
            Return SalesReportMakerDataAcces.dtAllMasterInvoicesFullSearchBranchs(CS, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType)
        Else
            ' After CS, payment_type_No, point_No, Order_Type and SortType still reach the quick
            ' branch search.
            Return SalesReportMakerDataAcces.dtAllMasterInvoicesQuickSearchBranchs(CS, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type, SortType)
        End If

    End Function
    ''' <summary>
    ''' This branch variant passes CS first and offers only the date, time, cashier, tax and
    ''' price-type filters. Totals come back through the ByRef arguments.
    ''' </summary>
    Public Shared Sub dtAllCostAndTotalValueOfReturnProductBranchs(CS As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, ByRef TotalRetuensProfit As Object, ByRef TotalReturnsValue As Object, ByRef TotalReturnsValueWithTax As Object, ByRef TotalReturnCost As Object, CashierID As Object, WithTax As Object, SalePriceType As Object)
        SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnProductBranchs(CS, StartDate, EndDate, StarTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, CashierID, WithTax, SalePriceType)
    End Sub
    Public Shared Function SP_StatmentOfAccount(FromDate As Date, ToDate As Date, CustomerNo As Integer, BranchNo As Integer, ReportLang As Integer, AllPaymentTypes As Boolean) As Data.DataTable
        ' All six arguments are typed, so a value that cannot convert fails at the call, before
        ' this line. They go on in signature order, with no PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.SP_StatmentOfAccount(FromDate, ToDate, CustomerNo, BranchNo, ReportLang, AllPaymentTypes)
    End Function
    Public Shared Function ZReading(ReceiptNo As Integer) As DataTable
        ' ReceiptNo is the only input.
        Return SalesReportMakerDataAcces.ZReading(ReceiptNo)
    End Function
    Public Shared Function printtaxreport(StartDate As Object, EndDate As Object, StartTime As Object, EndTime As Object, BranchNo As Object) As DataTable
        ' printtaxreport takes Object dates and times, while printtaxreportnew below takes typed
        ' dates and no times.
        Return SalesReportMakerDataAcces.printtaxreport(StartDate, EndDate, StartTime, EndTime, BranchNo)
    End Function
    Public Shared Function printtaxreportnew(StartDate As Date, EndDate As Date, BranchNo As Integer) As DataTable
        ' The data-layer name differs in the capital N, and BranchNo comes from the caller.
        Return SalesReportMakerDataAcces.printtaxreportNew(StartDate, EndDate, BranchNo)
    End Function
    Public Shared Function printPurchasestaxreportnew(StartDate As Date, EndDate As Date) As DataTable
        ' Unlike printtaxreportnew, the caller gives no branch, and the PrintCrystalReport ids are
        ' appended instead.
        Return SalesReportMakerDataAcces.printPurchasestaxreportNew(StartDate, EndDate, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function printZ2report(StartDate As Object, EndDate As Object, StartTime As Object, EndTime As Object, Capten_No As Object, Pno As Object) As DataTable
        ' Capten_No and Pno follow the times. No ids are added, unlike printZDiscountreport.
        Return SalesReportMakerDataAcces.printZ2report(StartDate, EndDate, StartTime, EndTime, Capten_No, Pno)
    End Function
    Public Shared Function printZDiscountreport(StartDate As Object, EndDate As Object, StartTime As Object, EndTime As Object, Capten_No As Object, Pno As Object) As DataTable
        ' Takes the same six inputs as printZ2report, with the PrintCrystalReport ids appended.
        Return SalesReportMakerDataAcces.printZDiscountreport(StartDate, EndDate, StartTime, EndTime, Capten_No, Pno, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function SP_SupplierStatmentOfAccount(FromDate As Date, ToDate As Date, SupplierNo As Integer) As Data.DataTable
        ' Only r_BranchID is appended here, not r_CompID.
        Return SalesReportMakerDataAcces.SP_SupplierStatmentOfAccount(FromDate, ToDate, SupplierNo, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function ZReadingAll(ByVal FromDate As Date, ByVal Todate As Date) As DataTable
        ' Takes dates only: no times, branch or ids.
        Return SalesReportMakerDataAcces.ZReadingAll(FromDate, Todate)
    End Function
    Public Shared Function SalesReport(ByVal FromDate As Object, ByVal Todate As Object, ByVal StarTime As Object, ByVal EndTime As Object) As DataTable
        ' The four bounds pass as given, then the PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.SalesReport(FromDate, Todate, StarTime, EndTime, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Shared Function dtAllMasterInvoicesSalesMan(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Order_Type As Object, WaterID As Object, SubCatID As Object, BranchNo As Object, Optional SortType As Object = "Invoice_No") As DataTable
        ' SubCatID and BranchNo sit between WaterID and SortType.
        ' dtAllMasterInvoicesSalesManReport below lacks both.
        Return SalesReportMakerDataAcces.dtAllMasterInvoicesSalesMan(StartDate, EndDate, StarTime, EndTime, Order_Type, WaterID, SubCatID, BranchNo, SortType)
    End Function
    Public Shared Function dtAllMasterInvoicesSalesManReport(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Order_Type As Object, WaterID As Object, Optional SortType As Object = "Invoice_No") As DataTable
        ' The same call shape as dtAllMasterInvoicesSalesMan, without SubCatID and BranchNo.
        Return SalesReportMakerDataAcces.dtAllMasterInvoicesSalesManReport(StartDate, EndDate, StarTime, EndTime, Order_Type, WaterID, SortType)
    End Function
    Public Shared Function GetTestReport() As DataTable
        Return SalesReportMakerDataAcces.GetTestReport()
    End Function
    Public Shared Function dtGroupsInformation() As DataTable
        ' No filter, just the PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.dtGroupsInformation(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function dtProducts(Barcode As Object) As DataTable
        ' Here r_BranchID goes before r_CompID, the reverse of the other members that append both,
        ' so any change to this call has to keep that order.
        Return SalesReportMakerDataAcces.dtProducts(Barcode, PrintCrystalReport.r_BranchID, PrintCrystalReport.r_CompID)
    End Function
    Public Shared Function dtSubQty(SubC) As DataSet
        ' SubC is untyped, and the result is a DataSet.
        Return SalesReportMakerDataAcces.dtSubQty(SubC)
    End Function
    Public Shared Function SP_InvoicCust(ByVal date1 As Date, ByVal date12 As Date, ByVal Cust As Integer, BranchNo As Integer, PaymentType As Integer) As DataTable
        Return SalesReportMakerDataAcces.SP_InvoicCust(date1, date12, Cust, BranchNo, PaymentType)
    End Function
    Public Shared Function SP_InvoicCust2(ByVal date1 As Date, ByVal date12 As Date, ByVal Cust As Integer, ByVal Type As Integer, ByVal CustomerGroups As Integer, BranchNo As Integer) As DataTable
        ' SP_InvoicCust2 adds Type and CustomerGroups before BranchNo and has no PaymentType,
        ' unlike SP_InvoicCust.
        Return SalesReportMakerDataAcces.SP_InvoicCust2(date1, date12, Cust, Type, CustomerGroups, BranchNo)
    End Function
    Public Shared Function SP_prodectWithSuppler(ByVal Main As Integer, ByVal Sub1 As Integer) As DataTable
        ' Main and Sub1 are followed by the PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.SP_prodectWithSuppler(Main, Sub1, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function UpdatePaymentByCustomers()
        ' No arguments. The return type is undeclared, so callers receive the data layer's result
        ' as Object.
        Return SalesReportMakerDataAcces.UpdatePaymentByCustomers()

    End Function
    Public Shared Function UpdatePayType(Invoice_No, PayType) As DataSet
        ' Invoice_No and PayType are untyped and are followed by the PrintCrystalReport ids. The
        ' result is a DataSet.
        Return SalesReportMakerDataAcces.UpdatePayType(Invoice_No, PayType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    '###########################################################
    '########## check point active before Open Connection#######
    '############################################################
    Public Shared Function GetPointStatus(ID) As Double
        ' ID is untyped and passed as given, and the data layer's result is returned as Double.
        GetPointStatus = SalesReportMakerDataAcces.GetPointStatus(ID)
        Exit Function
    End Function
    Public Shared Function GetPurPayments() As DataTable
        Return SalesReportMakerDataAcces.GetPurPayments()
    End Function
    Public Shared Function UpdatePaidValue() As Boolean
        ' The data-layer method is spelled UpdatePaidValeu. No arguments are passed, and its
        ' Boolean result comes straight back.
        Return SalesReportMakerDataAcces.UpdatePaidValeu()
    End Function
    Public Shared Function GetFrequant(BranchNo As Integer) As DataTable
        ' BranchNo is the only input.
        Return SalesReportMakerDataAcces.GetFrequant(BranchNo)
    End Function
    Public Shared Function DeleteAccournce(Inv As Integer, BranchNo As Integer) As Boolean
        ' Inv and BranchNo are both Integer and go in that order, and the Boolean result is the
        ' data layer's.
        Return SalesReportMakerDataAcces.DeleteAccournce(Inv, BranchNo)
    End Function
    Public Shared Function RemoveZeroValues() As Boolean
        Return SalesReportMakerDataAcces.RemoveZeroValues()
    End Function
    Public Shared Function SelectSequanceByBranch() As DataTable
        Return SalesReportMakerDataAcces.SelectSequanceByBranch()
    End Function
    Public Shared Function GetAllInvoice(StartDate, End_Sell_Time, BranchNo, startTime, endTime) As DataTable
        ' BranchNo sits between End_Sell_Time and the two times, in signature order. All five
        ' inputs are untyped.
        Return SalesReportMakerDataAcces.GetAllInvoice(StartDate, End_Sell_Time, BranchNo, startTime, endTime)
    End Function
    Public Shared Function GetBeforeInvoice(Inv) As DataTable
        Return SalesReportMakerDataAcces.GetBeforeInvoice(Inv)
    End Function
    Public Shared Function UpdateInvoiceNo(Invoice_No As Integer, NewInvoice_No As Integer, BranchNo As Integer)
        ' No return type is declared, so the data layer's result comes back as Object. The old
        ' number comes before the new one, then BranchNo.
        Return SalesReportMakerDataAcces.UpdateInvoiceNo(Invoice_No, NewInvoice_No, BranchNo)
    End Function
    Public Shared Function GetCompNote() As String
        ' This reads from RestDataAcces, not SalesReportMakerDataAcces, unlike every other member
        ' here.
        Return RestDataAcces.GetBrunchNote()
    End Function
    ''' <summary>
    ''' The two totals are ByRef, so whatever the data layer assigns reaches the caller's variables.
    ''' The function's own result is the data layer's return value, typed Object. The master-card
    ''' and American Express variants below work the same way.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalVisaValueOfReturnProduct(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, ByRef TotalReturnsVisaValue As Object, ByRef TotalReturnsVisaValueWithTax As Object, CashierID As Object, WithTax As Object, SalePriceType As Object, Optional StoreNo As Object = -1)
        Return SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnVisaProduct(StartDate, EndDate, StarTime, EndTime, TotalReturnsVisaValue, TotalReturnsVisaValueWithTax, CashierID, WithTax, SalePriceType, StoreNo)

    End Function
    Public Shared Function dtAllCostAndTotalMasterValueOfReturnProduct(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, ByRef TotalReturnsMasterValue As Object, ByRef TotalReturnsMasterValueWithTax As Object, CashierID As Object, WithTax As Object, SalePriceType As Object, Optional StoreNo As Object = -1)
        Return SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnMasterProduct(StartDate, EndDate, StarTime, EndTime, TotalReturnsMasterValue, TotalReturnsMasterValueWithTax, CashierID, WithTax, SalePriceType, StoreNo)

    End Function
    ''' <summary>
    ''' Nocash, NoVisa, NoMaster and NoAmerican are ByRef, so values assigned by the data layer
    ''' reach the caller's variables.
    ''' </summary>
    Public Shared Function dtAllReturnsByPayType(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, ByRef Nocash As Object, ByRef NoVisa As Object, ByRef NoMaster As Object, ByRef NoAmerican As Object)
        Return SalesReportMakerDataAcces.dtAllReturnsByPayType(StartDate, EndDate, StarTime, EndTime, Nocash, NoVisa, NoMaster, NoAmerican)

    End Function
    Public Shared Function printtaxReturn(StartDate As Object, EndDate As Object, StartTime As Object, EndTime As Object, BranchNo As Object)
        ' The return type is undeclared, so callers receive Object. The five inputs match
        ' printtaxreport's and go to printtaxreportReturn.
        Return SalesReportMakerDataAcces.printtaxreportReturn(StartDate, EndDate, StartTime, EndTime, BranchNo)
    End Function
    ''' <summary>
    ''' Get_CashMulti, Get_MixPayment and Get_SumCashMixPayment take the same filter list in the
    ''' same order. InvNo defaults to 0 here, not -1 like most other filters.
    ''' </summary>
    Public Shared Function Get_CashMulti(StartDate As Object, EndDate As Object, CasherID As Object, Point_Number As Object, StartTime As Object, EndTime As Object, BranchNo As Object, CustomerNo As Object, TaxPer As Object, PaymentType As Object, Optional InvNo As Object = 0) As DataTable
        Return SalesReportMakerDataAcces.Get_CashMulti(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo, CustomerNo, TaxPer, PaymentType, InvNo)
    End Function
    Public Shared Function Get_MixPayment(StartDate As Object, EndDate As Object, CasherID As Object, Point_Number As Object, StartTime As Object, EndTime As Object, BranchNo As Object, CustomerNo As Object, TaxPer As Object, PaymentType As Object, Optional InvNo As Object = 0) As Double
        ' Returns a single Double, unlike Get_CashMulti's table.
        Return SalesReportMakerDataAcces.Get_MixPayment(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo, CustomerNo, TaxPer, PaymentType, InvNo)
    End Function
    Public Shared Function Get_SumCashMixPayment(StartDate As Object, EndDate As Object, CasherID As Object, Point_Number As Object, StartTime As Object, EndTime As Object, BranchNo As Object, CustomerNo As Object, TaxPer As Object, PaymentType As Object, Optional InvNo As Object = 0) As Double
        ' Also a Double, from the same eleven inputs.
        Return SalesReportMakerDataAcces.Get_SumCashMixPayment(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo, CustomerNo, TaxPer, PaymentType, InvNo)
    End Function

    Public Shared Function dtAllCostAndTotalValueOfReturnEmericanExpress(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, ByRef TotalReturnsAmericanValue As Object, ByRef TotalReturnsAmericanValueWithTax As Object, CashierID As Object, WithTax As Object, SalePriceType As Object, Optional StoreNo As Object = -1)
        Return SalesReportMakerDataAcces.dtAllCostAndTotalValueOfReturnEmericanExpress(StartDate, EndDate, StarTime, EndTime, TotalReturnsAmericanValue, TotalReturnsAmericanValueWithTax, CashierID, WithTax, SalePriceType, StoreNo)
    End Function

    Public Shared Function Get_ReportOfGropSalesNew(StartDate, EndDate, StarTime, EndTime, SubCate, StoreNo, BranchNo, Tax_Per, ChkSalesGroup) As DataTable
        ' Takes the same nine arguments as Get_ReportOfGropSalesSummary below. The two differ only
        ' in the data-layer method called.
        Get_ReportOfGropSalesNew = SalesReportMakerDataAcces.SelectGet_ReportOfGropSalesNew(StartDate, EndDate, StarTime, EndTime, SubCate, StoreNo, BranchNo, Tax_Per, ChkSalesGroup)
        Exit Function
    End Function
    Public Shared Function Get_ReportOfGropSalesSummary(StartDate, EndDate, StarTime, EndTime, SubCate, StoreNo, BranchNo, Tax_Per, ChkSalesGroup) As DataTable
        Get_ReportOfGropSalesSummary = SalesReportMakerDataAcces.SelectGet_ReportOfGropSalesSummary(StartDate, EndDate, StarTime, EndTime, SubCate, StoreNo, BranchNo, Tax_Per, ChkSalesGroup)
        Exit Function
    End Function
    Public Shared Function HoldOrder(FromDate As Date, ToDate As Date, StarTime As String, EndTime As String, Optional BranchNo1 As Integer = -1,
                            Optional CasherID As Integer = -1, Optional PointNumber As Integer = -1,
                            Optional CustID As Integer = -1) As DataTable


        Return SalesReportMakerDataAcces.HoldOrder(FromDate, ToDate, StarTime, EndTime, BranchNo1, CasherID, PointNumber, CustID)


    End Function
    Public Shared Function dtAllCustomersInformationByName(str As String) As DataTable
        ' str is a String passed as given.
        Return SalesReportMakerDataAcces.dtAllCustomersInformationByName(str)
    End Function
    '##########################################################
    Public Shared Function GetDelayTime(ByVal InvoiceID As String) As String
        ' InvoiceID is a String here, and the result is a String rather than a table.
        Return SalesReportMakerDataAcces.GetDelayTime(InvoiceID)
    End Function
    Public Shared Function ProcessingType() As DataTable
        Return SalesReportMakerDataAcces.ProcessingType()
    End Function
    Public Shared Function PaymentProcessing(PaymentProcess_ID As Integer) As DataTable
        ' PaymentProcess_ID is an Integer and the only input.
        Return SalesReportMakerDataAcces.PaymentProcessing(PaymentProcess_ID)
    End Function
    Public Shared Function dtGetSlaveInvInfoByID(WithTax As Object, Salepricetype As Object, sConditionItemBarcode As Object, Invoice_No As Object, point_No As Object) As DataTable
        ' Invoice_No is fourth here, after the tax, price-type and barcode arguments, where the
        ' other slave queries put it first.
        Return SalesReportMakerDataAcces.dtGetSlaveInvInfoByID(WithTax, Salepricetype, sConditionItemBarcode, Invoice_No, point_No)
    End Function

    Public Shared Function PrintCheck(Pymnt_Vouch_ID As Integer) As DataTable
        ' Pymnt_Vouch_ID is followed by the PrintCrystalReport ids.
        Return SalesReportMakerDataAcces.PrintCheck(Pymnt_Vouch_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetBranches() As DataTable
        Return SalesReportMakerDataAcces.GetBranches()
    End Function
    Public Shared Function UpdateBranches(Branch_No As Integer, dtpStartDate As String, dtpEndDate As String, mtbStartTime As String, mtbEndTime As String)
        ' The dates and times go as Strings, so their format is whatever the caller's text holds.
        SalesReportMakerDataAcces.UpdateBranches(Branch_No, dtpStartDate, dtpEndDate, mtbStartTime, mtbEndTime)
    End Function

    '############################### Select Data from Server Dec 2018
    Public Shared Function DT_TransSale_Server(_conStrServer As String) As DataTable
        ' The server connection string is the only argument.
        Return SalesReportMakerDataAcces.DT_TransSale_Server(_conStrServer)
    End Function
    Public Shared Function DT_TransSaleServerDetails(_conStrServer As String, OutLetID As String) As DataTable
        Return SalesReportMakerDataAcces.DT_TransSaleServerDetails(_conStrServer, OutLetID)
    End Function

    Public Shared Function DT_CustInfo_Server(ConstrServer As String, Optional OutLetId As String = "", Optional BranchID As String = "") As DataTable
        ' OutLetId and BranchID default to empty strings, so DT_CustInfo_Server(cs) sends cs
        ' followed by two empty strings.
        Return SalesReportMakerDataAcces.DT_CustInfo_Server(ConstrServer, OutLetId, BranchID)
    End Function
    '##################################################################
    Public Shared Function dtAllInformationForSolleLix(StartDate As Object, EndDate As Object, StartTime As Object, EndTime As Object)
        ' Makes the same data-layer call as dtAllInformationForAntieAnnes. The return type is
        ' undeclared, so callers receive Object.
        Return SalesReportMakerDataAcces.dtAllInformationForSolleLix(StartDate, EndDate, StartTime, EndTime, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function UpdateCost(Date1, Date2) As Boolean
        ' Date1 and Date2 are untyped, and the data layer's Boolean comes straight back.
        Return SalesReportMakerDataAcces.UpdateCost(Date1, Date2)
    End Function
    Public Shared Function UpdateCostByInv(INV) As Boolean
        ' INV is the only input and is untyped.
        Return SalesReportMakerDataAcces.UpdateCostByInv(INV)
    End Function
    Public Shared Function Get_InvoiceNotTransToServer(OutLetID) As DataTable
        ' OutLetID is untyped. Get_InvoiceDatesNotTransToServer below takes the same single
        ' argument.
        Return SalesReportMakerDataAcces.Get_InvoiceNotTransToServer(OutLetID)
    End Function
    Public Shared Function PrintReturndIvoice(Inv_No) As DataTable
        Return SalesReportMakerDataAcces.PrintReturndIvoice(Inv_No)
    End Function
    Public Shared Function UpdatePaymentTypeIfMulti()
        ' No arguments. The return type is undeclared, so callers receive Object.
        Return SalesReportMakerDataAcces.UpdatePaymentTypeIfMulti()
    End Function
    ''' <summary>
    ''' This overloads Get_IntegrationReport below. A positional call with exactly an Integer and a
    ''' String binds here, because Visual Basic prefers the candidate that needs no optional
    ''' defaults, and this overload returns Object. A call with InvNo alone, with a third or fourth
    ''' argument, or with ReferenceId:= by name goes to the DataTable overload.
    ''' </summary>
    Public Shared Function Get_IntegrationReport(TransactionID As Integer, RefrenceID As String)
        Return SalesReportMakerDataAcces.Get_IntegrationReport(TransactionID, RefrenceID)
    End Function

    Public Shared Function DeleteDuplicateRecords(date1, date2, StarTime, EndTime) As DataTable
        ' The four bounds go in the order date1, date2, StarTime, EndTime, and a table comes back.
        Return SalesReportMakerDataAcces.DeleteDuplicateRecords(date1, date2, StarTime, EndTime)
    End Function
    Public Shared Function Get_ChangeDatet() As DataTable
        Return SalesReportMakerDataAcces.Get_ChangeDatet()
    End Function
    Public Shared Function Get_InvoiceDatesNotTransToServer(OutLetID) As DataTable
        Return SalesReportMakerDataAcces.Get_InvoiceDatesNotTransToServer(OutLetID)
    End Function
    Public Shared Function MonthSales_MonthDay(_conStrServer As String) As DataTable
        MonthSales_MonthDay = SalesReportMakerDataAcces.MonthSales_MonthDay(_conStrServer)
        Exit Function
    End Function
    Public Shared Function DetailsMonthSales_MonthDay(_conStrServer As String, MonthSale As Integer, YearSale As Integer) As DataTable
        ' MonthSale and YearSale are Integers and follow the connection string.
        DetailsMonthSales_MonthDay = SalesReportMakerDataAcces.DetailsMonthSales_MonthDay(_conStrServer, MonthSale, YearSale)
        Exit Function
    End Function
    ''' <summary>
    ''' The elements are typed Object, so callers reach their members late-bound.
    ''' </summary>
    Public Shared Function GroupDataTableByMonthAndYear(MydataTable As DataTable, dateColumnName As String) As IEnumerable(Of Object)
        Return SalesReportMakerDataAcces.GroupDataTableByMonthAndYear(MydataTable, dateColumnName)
    End Function
    Public Shared Function AddPredectedData_ToSever(_ConServer As String, dt As DataTable) As Boolean
        ' The DataTable goes to the data layer with the server connection string, and the Boolean
        ' result is returned as received.
        Return SalesReportMakerDataAcces.AddPredectedData_ToSever(_ConServer, dt)
    End Function
    Public Shared Function MonthYearSales_Predected(_conStrServer As String) As DataTable
        Return SalesReportMakerDataAcces.MonthYearSales_Predected(_conStrServer)
    End Function
    Public Shared Function DetailsMonthSales_Predected(_conStrServer As String, MonthSale As Integer, YearSale As Integer) As DataTable
        ' Takes the same arguments as DetailsMonthSales_MonthDay, sent to
        ' DetailsMonthSales_Predected.
        Return SalesReportMakerDataAcces.DetailsMonthSales_Predected(_conStrServer, MonthSale, YearSale)

    End Function
    Public Shared Function GetAllMonthYearSales_Predected(_conStrServer As String) As DataTable
        Return SalesReportMakerDataAcces.GetAllMonthYearSales_Predected(_conStrServer)
    End Function
    Public Shared Function Get_ReturnIntegration(StartDate As Object, EndDate As Object, CasherID As Object, Point_Number As Object, StartTime As Object, EndTime As Object, BranchNo As Object, Optional Multi As Object = False, Optional DriverID As Object = -1) As DataTable
        ' There is no Exit Function here. End Function returns the value assigned to the function
        ' name just the same.
        Get_ReturnIntegration = SalesReportMakerDataAcces.Get_ReturnIntegration(StartDate, EndDate, CasherID, Point_Number, StartTime, EndTime, BranchNo, Multi, DriverID)
    End Function
    ''' <summary>
    ''' This overload is reached with one argument, with three or four, or by the ReferenceId name.
    ''' A positional Integer-and-String call goes to the other overload.
    ''' </summary>
    Public Shared Function Get_IntegrationReport(InvNo As Integer, Optional ReferenceId As String = "", Optional Inv_NoIntegration As String = "", Optional ImageIntegration As Image = Nothing) As DataTable
        ' ImageIntegration defaults to Nothing, and Image resolves to System.Drawing.Image through
        ' the imports above. All four values are forwarded in order.
        Return SalesReportMakerDataAcces.Get_IntegrationReport(InvNo, ReferenceId, Inv_NoIntegration, ImageIntegration)
    End Function
    '##########################################################
End Class
