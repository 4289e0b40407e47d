''' <summary>
''' The business type chosen in the first-run wizard (frm_TypeBusns): it picks the demo database
''' and the settings file (1 supermarket, 2 restaurant).
''' </summary>
Public Module SetUpVariable
    Public Enum BussType As Integer
        SuperMarket = 1
        Resturant = 2
        Other = 3
    End Enum

    Public V_TypeBusns As Integer = BussType.SuperMarket
End Module
