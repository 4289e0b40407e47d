''' <summary>
''' Declares a public class that defines no fields, methods or events here.
''' </summary>
Public Class FrmCarInfo

End Class
