Partial Class DataSetSalesReportTotal
    Partial Class DTSaleaReportTotalDataTable
    End Class

End Class
