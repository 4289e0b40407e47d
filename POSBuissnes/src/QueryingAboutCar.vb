' Passes car and invoice search requests straight to QueryingAboutCarDataAccess, one shared
' function per query, keeping no state and doing no checks of its own. Each returns the DataTable
' from that call unchanged, so all filtering and sorting happen in the data-access layer.
Imports POSDataAccess

Public Class QueryingAboutCar


    '----------------------------------------- Date: 2023/09/02 -------------------------

    Public Shared Function dtAllMasterInvoicesFullSearchReturns(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Point_Number, SortType, CarNumber) As DataTable 'dt done

        ' Arguments are passed by position, so their order must match the data-access signature.
        Return QueryingAboutCarDataAccess.dtAllMasterInvoicesFullSearchReturns(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Item_Barcode, Sub_Cat_ID, Point_Number, SortType, CarNumber)
    End Function

    Public Shared Function dtGetSlaveInvInformationRpt(Invoice_No, sConditionItemBarcode, point_No, Sub_Cat_ID, Filter) As DataTable 'dt done

        Return QueryingAboutCarDataAccess.dtGetSlaveInvInformationRpt(Invoice_No, sConditionItemBarcode, point_No, Sub_Cat_ID, Filter)
    End Function

    Public Shared Function dtDataForReportCarsByDateAndCustAndCashierAndPointAndPaymentType(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Point_Number, Cust_CarNumber) As DataTable

        ' Cust_CarNumber is forwarded untouched, and the data-access call decides how it filters.
        Return QueryingAboutCarDataAccess.dtDataForReportCarsByDateAndCustAndCashierAndPointAndPaymentType(StartDate, EndDate, StarTime, EndTime, Cashier_No, Customer_No, payment_type_No, Point_Number, Cust_CarNumber)
    End Function


End Class
