''' <summary>
''' Declares a class that defines no members, fields or behavior here.
''' </summary>
Public Class Frm_Attendance

End Class
