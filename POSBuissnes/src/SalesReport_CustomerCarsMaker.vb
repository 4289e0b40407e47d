' Provides a Shared pass-through layer over SalesReportMaker_CustomerCarsDataAcces for invoice
' listings, invoice line details, tax, returns, wasted-and-sample, staff-meal,
' statement-of-account and Z-reading reports. Each Shared method hands its arguments to a
' data-access method with the same or a similar name and returns that result without changing it.
' Data flows one way, from the caller's filter values through this class to the data layer, and no
' Shared method keeps state between calls. The only branching is in the invoice-listing methods:
' an IsFullSearch flag chooses between a full-search query and a quick-search query, and the quick
' path forwards fewer filters. Some methods also add values the caller does not pass, such as
' PrintCrystalReport.r_CompID, r_BranchID or fixed arguments, while the instance properties are
' never read by the Shared methods.
Imports POSDataAccess
Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Combines per-instance filter properties with Shared methods, so every report method can be
''' called without creating an instance.
''' </summary>
Public Class SalesReport_CustomerCarsMaker


    ''' <summary>
    ''' Backing field for the start-date filter. Like any Date field it holds Date.MinValue until
    ''' assigned, so a caller that never sets it gets that value rather than Nothing.
    ''' </summary>
    Private _sStartDate As Date
    Public Property sStartDate() As Date
        Get
            Return _sStartDate
        End Get
        Set(ByVal Value As Date)
            _sStartDate = Value
        End Set
    End Property

    Private _sEndDate As Date
    Public Property sEndDate() As Date
        Get
            Return _sEndDate
        End Get
        Set(ByVal Value As Date)
            _sEndDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The start time is stored as a full Date, the same type as the date fields, so the property
    ''' alone does not mark which part of the value is meant.
    ''' </summary>
    Private _sStarTime As Date
    Public Property sStarTime() As Date
        Get
            Return _sStarTime
        End Get
        Set(ByVal Value As Date)
            _sStarTime = Value
        End Set
    End Property

    Private _sEndTime As Date
    Public Property sEndTime() As Date
        Get
            Return _sEndTime
        End Get
        Set(ByVal Value As Date)
            _sEndTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer filter fields default to 0 when unassigned, unlike the -1 that several Shared
    ''' methods below use as their optional default.
    ''' </summary>
    Private _spayment_type_No As Integer
    Public Property spayment_type_No() As Integer
        Get
            Return _spayment_type_No
        End Get
        Set(ByVal Value As Integer)
            _spayment_type_No = Value
        End Set
    End Property

    Private _sCustomer_No As Integer
    Public Property sCustomer_No() As Integer
        Get
            Return _sCustomer_No
        End Get
        Set(ByVal Value As Integer)
            _sCustomer_No = Value
        End Set
    End Property
    ''' <summary>
    ''' Same plain get/set pattern as the other filter properties, with no validation on assignment.
    ''' </summary>
    Private _sCashier_No As Integer
    Public Property sCashier_No() As Integer
        Get
            Return _sCashier_No
        End Get
        Set(ByVal Value As Integer)
            _sCashier_No = Value
        End Set
    End Property


    ''' <summary>
    ''' Parameterless lookup that returns the data layer's DataTable directly. Nothing here filters,
    ''' copies or catches exceptions, so any failure in the query reaches the caller.
    ''' </summary>
    Public Shared Function dtGroupItemInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtGroupItemInformation

    End Function

    ''' <summary>
    ''' This method and the parameterless dtAll... lookups after it follow the same pattern: one
    ''' call, the result returned as is, and no error handling in this class.
    ''' </summary>
    Public Shared Function dtAllCashiersInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllCashiersInformation

    End Function
    Public Shared Function dtAllEmplyInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllEmplyInformation

    End Function
    Public Shared Function dtAllCustomersInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllCustomersInformation

    End Function

    Public Shared Function dtAllPaymentsTypesInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllPaymentsTypesInformation

    End Function

    Public Shared Function dtAllPointInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllPointInformation

    End Function

    ''' <summary>
    ''' GroupID is typed Object and defaults to -1 when omitted. It is forwarded without conversion,
    ''' so any meaning of -1 is decided by the data layer.
    ''' </summary>
    Public Shared Function dtAllProductsInformation(Optional ByVal GroupID As Object = -1) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllProductsInformation(GroupID)

    End Function

    Public Shared Function dtAllTaxInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllTaxInformation

    End Function

    Public Shared Function dtAllTaxValueInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllTaxValueInformation

    End Function



    ''' <summary>
    ''' Invoice listing used for returns. It takes the same seventeen parameters as
    ''' dtAllMasterInvoices and differs from it only in the query the full-search branch calls.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesReturn(ByVal IsFullSearch As Object, ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Customer_No As Object, ByVal payment_type_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object, ByVal EndDiscount_Per As Object, ByVal point_No As Object, Optional ByVal Order_Type As Object = -1, Optional ByVal SortType As Object = "Invoice_No", Optional ByVal CarNumber As Object = "") As DataTable


        ' IsFullSearch is Object, so this comparison is late-bound. True, or a value that converts
        ' to True, takes the full branch. False or Nothing takes the quick branch. A value that
        ' cannot convert to Boolean raises an exception here.
        If IsFullSearch = True Then

            ' The full path forwards every filter, including barcode, sub-category, tax percentage
            ' and the discount range, to the returns-specific full-search query.
            Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesFullSearchReturns(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType, CarNumber)
        Else


            ' The quick path drops Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per and
            ' EndDiscount_Per. It calls the same quick-search method as dtAllMasterInvoices, so
            ' when IsFullSearch is False both methods give the same result for the same arguments.
            Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesQuickSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type, SortType, CarNumber)


        End If


    End Function
    ''' <summary>
    ''' Same signature and branching as dtAllMasterInvoicesReturn. Only the full branch targets a
    ''' different data-access method.
    ''' </summary>
    Public Shared Function dtAllMasterInvoices(ByVal IsFullSearch As Object, ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Customer_No As Object, ByVal payment_type_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object, ByVal EndDiscount_Per As Object, ByVal point_No As Object, Optional ByVal Order_Type As Object = -1, Optional ByVal SortType As Object = "Invoice_No", Optional ByVal CarNumber As Object = "") As DataTable


        ' Same late-bound test as above: anything that does not compare equal to True takes the
        ' quick-search branch.
        If IsFullSearch = True Then

            Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesFullSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType, CarNumber)
        Else


            ' Item_Barcode, Sub_Cat_ID, Tax_Per and the discount range are accepted but not
            ' forwarded on this path.
            Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesQuickSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type, SortType, CarNumber)


        End If


    End Function
    ''' <summary>
    ''' Takes an extra leading TopInvoice argument and has no CarNumber parameter. Apart from that,
    ''' it takes the same filters as dtAllMasterInvoices.
    ''' </summary>
    Public Shared Function FillMasterInvoices(ByVal TopInvoice As Object, ByVal IsFullSearch As Object, ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Customer_No As Object, ByVal payment_type_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object, ByVal EndDiscount_Per As Object, ByVal point_No As Object, Optional ByVal Order_Type As Object = -1, Optional ByVal SortType As Object = "Invoice_No") As DataTable


        If IsFullSearch = True Then

            ' TopInvoice reaches only the full-search query. It is passed first, ahead of the date
            ' filters.
            Return SalesReportMaker_CustomerCarsDataAcces.FillMasterInvoicesFullSearch(TopInvoice, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType)
        Else


            ' The quick path ignores TopInvoice and the item, tax and discount filters. It appends
            ' PrintCrystalReport.r_CompID and r_BranchID, using whatever values those shared
            ' members hold at the moment of the call.
            Return SalesReportMaker_CustomerCarsDataAcces.FillMasterInvoicesQuickSearch(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type, SortType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)


        End If


    End Function

    ''' <summary>
    ''' The data-access call expects a different argument order from this signature. For example,
    ''' calling with only Invoice_No and point_No sends Invoice_No, "Select All", "-1", False,
    ''' point_No, two fixed empty strings, -1, then the two PrintCrystalReport values.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformation(ByVal Invoice_No As Object, ByVal point_No As Object, Optional ByVal sConditionTax As Object = "Select All", Optional ByVal sConditionItemBarcode As Object = "-1", Optional ByVal cbxAllInvoiceStatus As Object = False, Optional ByVal Sub_Cat_ID As Object = -1) As DataTable


        ' point_No moves from second place to fifth. The two literal empty strings occupy the
        ' slots before Sub_Cat_ID.
        Return SalesReportMaker_CustomerCarsDataAcces.dtGetSlaveInvInformation(Invoice_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, point_No, "", "", Sub_Cat_ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    ''' <summary>
    ''' Same defaults and argument reordering as dtGetSlaveInvInformation, but the
    ''' PrintCrystalReport company and branch values are not appended.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformation2(ByVal Invoice_No As Object, ByVal point_No As Object, Optional ByVal sConditionTax As Object = "Select All", Optional ByVal sConditionItemBarcode As Object = "-1", Optional ByVal cbxAllInvoiceStatus As Object = False, Optional ByVal Sub_Cat_ID As Object = -1) As DataTable


        Return SalesReportMaker_CustomerCarsDataAcces.dtGetSlaveInvInformation2(Invoice_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, point_No, "", "", Sub_Cat_ID)

    End Function
    ''' <summary>
    ''' WithTax and Salepricetype are inserted between cbxAllInvoiceStatus and point_No. Sub_Cat_ID
    ''' defaults to the string "-1" rather than the integer -1 used by the two methods above, so an
    ''' omitted value reaches the data layer as a String.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformationRpt(ByVal Invoice_No As Object, ByVal WithTax As Object, ByVal Salepricetype As Object, ByVal point_No As Object, Optional ByVal sConditionTax As Object = "Select All", Optional ByVal sConditionItemBarcode As Object = "-1", Optional ByVal cbxAllInvoiceStatus As Object = False, Optional ByVal Sub_Cat_ID As Object = "-1") As DataTable


        Return SalesReportMaker_CustomerCarsDataAcces.dtGetSlaveInvInformationRpt(Invoice_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, WithTax, Salepricetype, point_No, Sub_Cat_ID)

    End Function
    ''' <summary>
    ''' Single-argument pass-through with no optional filters.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformationItem(ByVal Invoice_No As Object) As DataTable
        Return SalesReportMaker_CustomerCarsDataAcces.dtGetSlaveInvInformationItem(Invoice_No)
    End Function

    ''' <summary>
    ''' Both invoice numbers are forwarded in the order given. How the pair is applied is left to
    ''' the data layer.
    ''' </summary>
    Public Shared Function dtMasterInvoicesInformationByInvoiceNumber(ByVal Invoice_No As Object, ByVal Invoice_No2 As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtMasterInvoicesInformationByInvoiceNumber(Invoice_No, Invoice_No2)

    End Function

    ''' <summary>
    ''' Arguments are forwarded in declaration order, with cashier and point ahead of the two time
    ''' values. This differs from most methods here, which place times directly after dates.
    ''' </summary>
    Public Shared Function Get_ReportOfAllSalesByDate(ByVal StartDate As Object,
                                                      ByVal EndDate As Object,
                                                      ByVal CasherID As Object,
                                                      ByVal Point_Number As Object,
                                                      ByVal StarTime As Object,
                                                      ByVal EndTime As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.Get_ReportOfAllSalesByDate(StartDate, EndDate, CasherID, Point_Number, StarTime, EndTime)

    End Function

    ''' <summary>
    ''' The eight arguments keep their order. CompanyIncludeTax stays last, as in the data-access
    ''' call.
    ''' </summary>
    Public Shared Function SP_Select_InvoicesItems(ByVal SalePriceType As Object, ByVal CasherID As Object, ByVal PointNumber As Object, ByVal FromDate As Object, ByVal ToDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal CompanyIncludeTax As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.SP_Select_InvoicesItems(SalePriceType, CasherID, PointNumber, FromDate, ToDate, StarTime, EndTime, CompanyIncludeTax)

    End Function

    ''' <summary>
    ''' CompanyIncludeTax is required and comes first here, but it moves to the end of the
    ''' data-access call, after point_No. For example, GetAllInformationAboutTax(True) forwards
    ''' "-1", "-1", "-1", ":", ":", 0, True.
    ''' </summary>
    Public Shared Function GetAllInformationAboutTax(ByVal CompanyIncludeTax As Boolean, Optional ByVal InvoiceID As String = "-1", Optional ByVal StartDate As String = "-1", Optional ByVal EndDate As String = "-1", Optional ByVal StarTime As String = ":", Optional ByVal EndTime As String = ":", Optional ByVal point_No As Integer = 0) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.GetAllInformationAboutTax(InvoiceID, StartDate, EndDate, StarTime, EndTime, point_No, CompanyIncludeTax)

    End Function



    ''' <summary>
    ''' Parameterless lookup returned unchanged.
    ''' </summary>
    Public Shared Function dtGetOrderType() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtGetOrderType

    End Function
    Public Shared Function dtallGroupsItemInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtallGroupsItemInformation

    End Function

    ''' <summary>
    ''' Parameterless lookup for the wasted-and-sample master data, returned unchanged.
    ''' </summary>
    Public Shared Function dtGetAllMasterWSInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtGetAllMasterWSInformation

    End Function
    ''' <summary>
    ''' Unlike the invoice listings, there is no IsFullSearch switch. All ten filters always reach
    ''' one query, in the same order they are declared.
    ''' </summary>
    Public Shared Function dtAllMasterWastedAndSample(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal Point_Number As Object, ByVal MasterWS_Type As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterWastedAndSample(StartDate, EndDate, StarTime, EndTime, Cashier_No, Item_Barcode, Sub_Cat_ID, Tax_Per, Point_Number, MasterWS_Type)

    End Function

    ''' <summary>
    ''' Both parameters are optional. Calling with no arguments forwards -1 and -1.
    ''' </summary>
    Public Shared Function dtGetSlaveWastedAndSampleInformation(Optional ByVal Master_No As Object = -1, Optional MasterWS_Type As Object = -1) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtGetSlaveWastedAndSampleInformation(Master_No, MasterWS_Type)

    End Function

    ''' <summary>
    ''' Takes the full filter set of the invoice listings except IsFullSearch and CarNumber, and
    ''' always calls the single cost-and-payment query.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalPayment(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Customer_No As Object, ByVal payment_type_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object, ByVal EndDiscount_Per As Object, ByVal point_No As Object, Optional ByVal Order_Type As Object = -1, Optional ByVal SortType As Object = "Invoice_No") As DataTable


        Return SalesReportMaker_CustomerCarsDataAcces.dtAllCostAndTotalPayment(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType)


    End Function


    ''' <summary>
    ''' Same ten parameters, in the same order, as dtAllMasterWastedAndSample, but sent to the
    ''' report-oriented query.
    ''' </summary>
    Public Shared Function dtAllMasterWastedAndSampleInformationForReport(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal Point_Number As Object, ByVal MasterWS_Type As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterWastedAndSampleInformationForReport(StartDate, EndDate, StarTime, EndTime, Cashier_No, Item_Barcode, Sub_Cat_ID, Tax_Per, Point_Number, MasterWS_Type)

    End Function

    ''' <summary>
    ''' A Sub, so there is no return value. The four Total arguments are ByRef and are passed
    ''' straight into the data-access call, so any values come back to the caller only through them.
    ''' </summary>
    Public Shared Sub dtAllCostAndTotalValueOfReturnProduct(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByRef TotalRetuensProfit As Object, ByRef TotalReturnsValue As Object, ByRef TotalReturnsValueWithTax As Object, ByRef TotalReturnCost As Object, ByVal CashierID As Object, ByVal WithTax As Object, ByVal SalePriceType As Object)

        Call SalesReportMaker_CustomerCarsDataAcces.dtAllCostAndTotalValueOfReturnProduct(StartDate, EndDate, StarTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, CashierID, WithTax, SalePriceType)

    End Sub

    ''' <summary>
    ''' Date range, point and user are forwarded in declaration order.
    ''' </summary>
    Public Shared Function dtAllMasterStaffMeals(ByVal StartDate As Object, ByVal EndDate As Object, ByVal Point_ID As Object, ByVal UserID As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterStaffMeals(StartDate, EndDate, Point_ID, UserID)

    End Function

    ''' <summary>
    ''' Forwards the master number together with the user id.
    ''' </summary>
    Public Shared Function dtAllSlaveStaffMeals2(ByVal Master_No As Object, ByVal UserID As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllSlaveStaffMeals2(Master_No, UserID)

    End Function

    ''' <summary>
    ''' Calls dtAllMasterReturnProducts; the trailing 1 in this name is not part of the target's
    ''' name. No As clause is declared, so callers receive the result typed as Object.
    ''' </summary>
    Public Shared Function dtAllMasterReturnProducts1(ByVal StartDate As Object, ByVal EndDate As Object, ByVal PointName As Object, ByVal CashName As Object, ByVal StartTime As Object, ByVal EndTime As Object, ByVal GroupId As Object, ByVal ItemId As Object, ByVal CompanyIncludeTax As Object, ByVal SalePriceType As Object)

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterReturnProducts(StartDate, EndDate, PointName, CashName, StartTime, EndTime, GroupId, ItemId, CompanyIncludeTax, SalePriceType)

    End Function

    ''' <summary>
    ''' Also declared without an As clause, so the result reaches callers typed as Object.
    ''' </summary>
    Public Shared Function dtAllSlaveReturnProducts(ByVal Master_No As Object, ByVal point_No As Object, ByVal CompanyIncludeTax As Object, ByVal PriceType As Object)

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllSlaveReturnProducts(Master_No, point_No, CompanyIncludeTax, PriceType)

    End Function

    ''' <summary>
    ''' Parameterless pass-through.
    ''' </summary>
    Public Shared Function PrintAlternativeItema() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.PrintAlternativeItema()

    End Function

    ''' <summary>
    ''' Declared without a return type, so the result is typed as Object. It takes only a date and
    ''' time range.
    ''' </summary>
    Public Shared Function dtAllInformationForSolleLix(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StartTime As Object, ByVal EndTime As Object)

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllInformationForSolleLix(StartDate, EndDate, StartTime, EndTime)

    End Function



    ''' <summary>
    ''' Forwards to the SelectGet_-prefixed method, with SubCate last.
    ''' </summary>
    Public Shared Function Get_ReportOfGropSales(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal SubCate As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.SelectGet_ReportOfGropSales(StartDate, EndDate, StarTime, EndTime, SubCate)

    End Function
    ''' <summary>
    ''' Same six parameters, in the same order, as Get_ReportOfAllSalesByDate, but sent to the
    ''' SelectGet_ query.
    ''' </summary>
    Public Shared Function Get_ReportOfBarcodAltrativ(ByVal StartDate As Object,
                                                      ByVal EndDate As Object,
                                                      ByVal CasherID As Object,
                                                      ByVal Point_Number As Object,
                                                      ByVal StarTime As Object,
                                                      ByVal EndTime As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.SelectGet_ReportOfBarcodAltrativ(StartDate, EndDate, CasherID, Point_Number, StarTime, EndTime)

    End Function

    ''' <summary>
    ''' CompanyIncludeTax and CustomerTaxFree come first here but move to the end of the data-access
    ''' call. There is no point_No parameter, unlike GetAllInformationAboutTax.
    ''' </summary>
    Public Shared Function PreGetAllInformationAboutTax(ByVal CompanyIncludeTax As Boolean, ByVal CustomerTaxFree As Boolean, Optional ByVal InvoiceID As String = "-1", Optional ByVal StartDate As String = "-1", Optional ByVal EndDate As String = "-1", Optional ByVal StarTime As String = ":", Optional ByVal EndTime As String = ":") As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.PreGetAllInformationAboutTax(InvoiceID, StartDate, EndDate, StarTime, EndTime, CompanyIncludeTax, CustomerTaxFree)

    End Function
    ''' <summary>
    ''' Quantity is forwarded after the date range without conversion.
    ''' </summary>
    Public Shared Function SelectGet_ReportOfProduct(ByVal StartDate As Object, ByVal EndDate As Object, ByVal Quantity As Object) As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.SelectGet_ReportOfProduct(StartDate, EndDate, Quantity)

    End Function

    ''' <summary>
    ''' Calls the data-access method spelled dtGetDifferantPrice, whose name differs from this
    ''' wrapper's.
    ''' </summary>
    Public Shared Function dtGetDifferPrice() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtGetDifferantPrice

    End Function


    ''' <summary>
    ''' Multi-branch form of dtAllMasterInvoices. CS is forwarded untouched as the first argument,
    ''' and there is no CarNumber parameter.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesBranchs(ByVal CS As Object, ByVal IsFullSearch As Object, ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Customer_No As Object, ByVal payment_type_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object, ByVal EndDiscount_Per As Object, ByVal point_No As Object, Optional ByVal Order_Type As Object = -1, Optional ByVal SortType As Object = "Invoice_No") As DataTable


        ' Same late-bound IsFullSearch test as the single-branch listings.
        If IsFullSearch = True Then

            Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesFullSearchBranchs(CS, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType)
        Else


            ' As in the other quick paths, the item, tax and discount filters are dropped here.
            Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesQuickSearchBranchs(CS, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type, SortType)


        End If


    End Function

    ''' <summary>
    ''' Multi-branch form of the return-totals Sub. CS goes first, and the results come back only
    ''' through the four ByRef totals.
    ''' </summary>
    Public Shared Sub dtAllCostAndTotalValueOfReturnProductBranchs(ByVal CS As Object, ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByRef TotalRetuensProfit As Object, ByRef TotalReturnsValue As Object, ByRef TotalReturnsValueWithTax As Object, ByRef TotalReturnCost As Object, ByVal CashierID As Object, ByVal WithTax As Object, ByVal SalePriceType As Object)

        Call SalesReportMaker_CustomerCarsDataAcces.dtAllCostAndTotalValueOfReturnProductBranchs(CS, StartDate, EndDate, StarTime, EndTime, TotalRetuensProfit, TotalReturnsValue, TotalReturnsValueWithTax, TotalReturnCost, CashierID, WithTax, SalePriceType)

    End Sub
    ''' <summary>
    ''' Parameters are typed Date and Integer, so any conversion from user input happens at the
    ''' caller before this call, not in the data layer.
    ''' </summary>
    Public Shared Function SP_StatmentOfAccount(FromDate As Date, ToDate As Date, CustomerNo As Integer) As DataTable
        Return SalesReportMaker_CustomerCarsDataAcces.SP_StatmentOfAccount(FromDate, ToDate, CustomerNo)

    End Function
    ''' <summary>
    ''' Takes a single Integer receipt number and forwards it.
    ''' </summary>
    Public Shared Function ZReading(ReceiptNo As Integer) As DataTable
        Return SalesReportMaker_CustomerCarsDataAcces.ZReading(ReceiptNo)

    End Function
    ''' <summary>
    ''' CType casts the data-access result to DataTable. A Nothing result passes through as Nothing,
    ''' and any other type raises InvalidCastException here.
    ''' </summary>
    Public Shared Function printtaxreport(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StartTime As Object, ByVal EndTime As Object) As DataTable
        Return CType(SalesReportMaker_CustomerCarsDataAcces.printtaxreport(StartDate, EndDate, StartTime, EndTime), DataTable)
    End Function

    ''' <summary>
    ''' Capten_No and Pno are forwarded after the time range in declaration order. The result is
    ''' cast to DataTable as in printtaxreport.
    ''' </summary>
    Public Shared Function printZ2report(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StartTime As Object, ByVal EndTime As Object, ByVal Capten_No As Object, Pno As Object) As DataTable
        Return CType(SalesReportMaker_CustomerCarsDataAcces.printZ2report(StartDate, EndDate, StartTime, EndTime, Capten_No, Pno), DataTable)
    End Function
    ''' <summary>
    ''' Same shape and cast as printZ2report, but sent to the discount query.
    ''' </summary>
    Public Shared Function printZDiscountreport(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StartTime As Object, ByVal EndTime As Object, ByVal Capten_No As Object, Pno As Object) As DataTable
        Return CType(SalesReportMaker_CustomerCarsDataAcces.printZDiscountreport(StartDate, EndDate, StartTime, EndTime, Capten_No, Pno), DataTable)
    End Function
    ''' <summary>
    ''' Typed like SP_StatmentOfAccount, with a supplier number in place of the customer number.
    ''' </summary>
    Public Shared Function SP_SupplierStatmentOfAccount(FromDate As Date, ToDate As Date, SupplierNo As Integer) As DataTable
        Return SalesReportMaker_CustomerCarsDataAcces.SP_SupplierStatmentOfAccount(FromDate, ToDate, SupplierNo)

    End Function

    ''' <summary>
    ''' Filters by date range only and takes no time-of-day arguments.
    ''' </summary>
    Public Shared Function ZReadingAll(FromDate As Date, Todate As Date) As DataTable
        Return SalesReportMaker_CustomerCarsDataAcces.ZReadingAll(FromDate, Todate)

    End Function
    ''' <summary>
    ''' Dates and times are typed Object and forwarded in order.
    ''' </summary>
    Public Shared Function SalesReport(ByVal FromDate As Object, ByVal Todate As Object, ByVal StarTime As Object, ByVal EndTime As Object) As DataTable
        Return SalesReportMaker_CustomerCarsDataAcces.SalesReport(FromDate, Todate, StarTime, EndTime)

    End Function


    ''' <summary>
    ''' WaterID is forwarded after Order_Type. SortType defaults to "Invoice_No" when omitted.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesSalesMan(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Order_Type As Object, ByVal WaterID As Object, Optional ByVal SortType As Object = "Invoice_No") As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesSalesMan(StartDate, EndDate, StarTime, EndTime, Order_Type, WaterID, SortType)

    End Function


    ''' <summary>
    ''' Same parameters and defaults as dtAllMasterInvoicesSalesMan, but sent to the report variant
    ''' of the query.
    ''' </summary>
    Public Shared Function dtAllMasterInvoicesSalesManReport(ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Order_Type As Object, ByVal WaterID As Object, Optional ByVal SortType As Object = "Invoice_No") As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtAllMasterInvoicesSalesManReport(StartDate, EndDate, StarTime, EndTime, Order_Type, WaterID, SortType)

    End Function
    ''' <summary>
    ''' Parameterless pass-through.
    ''' </summary>
    Public Shared Function GetTestReport() As DataTable
        Return SalesReportMaker_CustomerCarsDataAcces.GetTestReport()
    End Function
    ''' <summary>
    ''' Parameterless lookup returned unchanged.
    ''' </summary>
    Public Shared Function dtGroupsInformation() As DataTable

        Return SalesReportMaker_CustomerCarsDataAcces.dtGroupsInformation

    End Function

End Class
