''' <summary>
''' Declares a class that defines no members, state or behavior here.
''' </summary>
Public Class Frm_RewardsCustomer

End Class
