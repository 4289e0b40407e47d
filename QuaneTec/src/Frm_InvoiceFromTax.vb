''' <summary>
''' An empty class that adds no members or behaviour of its own.
''' </summary>
Public Class Frm_InvoiceFromTax

End Class
