Imports POSDataAccess
''' <summary>
''' The forms of the sales-report screens that pass the company's tax and price-type settings with
''' the filters; each hands the filters that the data layer takes to the members beside it.
''' </summary>
Partial Public Class SalesReportMaker
    ''' <summary>
    ''' StartDate and EndDate are Object and go through as given. Unlike the members below, no tax
    ''' or price-type setting is taken.
    ''' </summary>
    Public Shared Function GetSalesByDate(ByVal StartDate As Object, ByVal EndDate As Object) As DataTable
        Return SalesReportMakerDataAcces.GetSalesByDate(StartDate, EndDate)
    End Function

    ''' <summary>
    ''' The invoices of the period with their cost and payment. The waiter, the tax and price-type
    ''' settings and the flags after the order type do not filter the rows.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalPayment(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, WaterID As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, CompanyIncludeTax As Object, SalePriceType As Object, Order_Type As Object, AllPoints As Object, StoreNo As Object, SortType As Object, InvBatchNo As Object) As DataTable
        ' Fifteen arguments are passed, so this binds to the dtAllCostAndTotalPayment overload
        ' with thirteen required and two optional parameters, not back to this one. Order_Type and
        ' SortType fill those two optional slots, and AllPoints, StoreNo and InvBatchNo are
        ' dropped.
        Return dtAllCostAndTotalPayment(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Tax_Per, StartDiscount_Per, EndDiscount_Per, point_No, Order_Type, SortType)
    End Function

    ''' <summary>
    ''' The items of one invoice, filtered by tax, item, group and the all-invoices flag.
    ''' </summary>
    Public Shared Function dtGetSlaveInvInformation(Invoice_No As Object, sConditionTax As Object, sConditionItemBarcode As Object, cbxAllInvoiceStatus As Object, CompanyIncludeTax As Object, SalePriceType As Object, point_No As Object, Sub_Cat_ID As Object) As DataTable
        ' Six positional arguments match only the overload that takes Invoice_No and point_No
        ' first, so this never calls itself. point_No moves from seventh place to second, and
        ' CompanyIncludeTax and SalePriceType are not passed on.
        Return dtGetSlaveInvInformation(Invoice_No, point_No, sConditionTax, sConditionItemBarcode, cbxAllInvoiceStatus, Sub_Cat_ID)
    End Function
    ''' <summary>
    ''' The totals of the cash-closing and sales-report screens. Their item, group, tax, discount and
    ''' price-type filters do not apply to these totals.
    ''' </summary>
    Public Shared Function dtAllCostAndTotalGiftPaymentData(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Order_Type As Object, Condition As Object, CompanyIncludeTax As Object, SalePriceType As Object) As DataTable
        ' The connection string comes from SharedModule.ConStr(False), where the Branchs variant
        ' below takes it from its CS argument. Only the period, cashier, customer, point and order
        ' type are forwarded, so payment_type_No and Condition are dropped as well.
        Return SalesReportMakerDataAcces.dtAllCostAndTotalGiftPaymentData(POSDataAccess.SharedModule.ConStr(False), StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, point_No, Order_Type)
    End Function
    Public Shared Function dtAllCostAndTotalGiftPaymentDataBranchs(CS As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Order_Type As Object, Condition As Object, CompanyIncludeTax As Object, SalePriceType As Object) As DataTable
        ' This is the same data-layer call as dtAllCostAndTotalGiftPaymentData, with the caller's
        ' CS in place of the locally built connection string.
        Return SalesReportMakerDataAcces.dtAllCostAndTotalGiftPaymentData(CS, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, point_No, Order_Type)
    End Function
    Public Shared Function dtAllPointValueData(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Order_Type As Object, Condition As Object, CompanyIncludeTax As Object, SalePriceType As Object) As DataTable
        ' Unlike the gift-payment totals, payment_type_No is forwarded here. The item, group, tax,
        ' discount, Condition and price-type arguments are not.
        Return SalesReportMakerDataAcces.dtAllPointValueData(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type)
    End Function
    Public Shared Function ReturndtAllPointValueData(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Order_Type As Object, Condition As Object, CompanyIncludeTax As Object, SalePriceType As Object) As DataTable
        ' The returns version also drops payment_type_No and Order_Type, keeping only the period,
        ' cashier, customer and point.
        Return SalesReportMakerDataAcces.ReturndtAllPointValueData(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, point_No)
    End Function
    Public Shared Function TotalGiftCardData(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, point_No As Object) As DataTable
        ' Cashier_No and point_No are accepted but not forwarded, so the gift-card totals are
        ' filtered by period, customer and payment type only.
        Return SalesReportMakerDataAcces.TotalGiftCardData(StartDate, EndDate, StarTime, EndTime, Customer_No, payment_type_No)
    End Function
    Public Shared Function GetAllVisitors(StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, Order_Type As Object, InvBatchNo As Object) As DataTable
        ' InvBatchNo and the item, group, tax and discount arguments are not forwarded. The
        ' payment type and order type are.
        Return SalesReportMakerDataAcces.GetAllVisitors(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type)
    End Function
    Public Shared Function GetCustomerTotalPayment(Customer_No As Object) As DataTable
        ' Customer_No is the only filter, so no period bounds the result.
        Return SalesReportMakerDataAcces.GetCustomerTotalPayment(Customer_No)
    End Function
    Public Shared Function dtAllCostAndTotalPaymentBranchs(CS As Object, StartDate As Object, EndDate As Object, StarTime As Object, EndTime As Object, Cashier_No As Object, Customer_No As Object, payment_type_No As Object, Item_Barcode As Object, Sub_Cat_ID As Object, Tax_Per As Object, StartDiscount_Per As Object, EndDiscount_Per As Object, point_No As Object, CompanyIncludeTax As Object, SalePriceType As Object, Order_Type As Object, SortType As Object) As DataTable
        ' CS goes first. Of the filters, only the period, cashier, customer, payment type, point
        ' and order type are forwarded, so SortType is dropped here although the local
        ' dtAllCostAndTotalPayment passes it on.
        Return SalesReportMakerDataAcces.dtAllCostAndTotalPaymentBranchs(CS, StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, point_No, Order_Type)
    End Function
End Class
