''' <summary>
''' The report queries that the report screens (frm_salesreportmaker, its CustomerCars twin,
''' frmReceiptCash, frm_CashInBranches, frm_Contract) call as SalesReportUI: those of the business
''' layer's SalesReportMaker, and here the ones its screens call in another form.
''' </summary>
Public Class SalesReportUI
    Inherits POSBuissnes.SalesReportMaker
End Class
