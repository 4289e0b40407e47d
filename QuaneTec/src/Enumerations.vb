''' <summary>
''' Supplier categories as the Suppliers table stores them (SupType): 0 inner, 1 external.
''' </summary>
Public Class Enumerations
    Public Enum SupType As Integer
        InnerSup = 0
        ExtSup = 1
    End Enum
End Class
