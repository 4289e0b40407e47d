''' <summary>
''' Declares an empty class, visible only within its own assembly, adding no members.
''' </summary>
Friend Class Frm_customerWithKeyBoard

End Class
