' Exposes a shared price-type lookup on the report-printing class by forwarding the integer code
' to the invoice data layer.
Imports CrystalDecisions.CrystalReports.Engine
Imports POSDataAccess
Imports System.Drawing.Printing
Imports System.Management

Partial Public Class PrintCrystalReport

    Public Shared Function GetPriceType(PriceType As Integer) As String
        ' Returns InvoiceDataAcces's result unchanged, with no validation or caching here.
        Return InvoiceDataAcces.GetPriceType(PriceType)
    End Function

End Class
