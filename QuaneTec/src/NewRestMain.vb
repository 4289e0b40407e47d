''' <summary>
''' Declares the public class NewRestMain, and this declaration adds no members of its own.
''' </summary>
Public Class NewRestMain

End Class
