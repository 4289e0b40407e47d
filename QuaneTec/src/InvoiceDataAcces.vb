''' <summary>
''' Declares a class with no members, so it holds no state or behavior.
''' </summary>
Class InvoiceDataAcces
End Class
