''' <summary>
''' Declares an empty public class; it has no fields, methods or behavior.
''' </summary>
Public Class clsUsers

End Class
