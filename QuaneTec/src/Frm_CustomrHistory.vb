''' <summary>
''' Declares a form class that adds no fields, methods or handlers of its own.
''' </summary>
Public Class Frm_CustomrHistory

End Class
