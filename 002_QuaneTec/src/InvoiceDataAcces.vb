Class InvoiceDataAcces
End Class
