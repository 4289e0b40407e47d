''' <summary>
''' The kind of business chosen in the first-run wizard (frm_TypeBusns): 1 supermarket, 2 restaurant
''' (frm_DbName and Frm_SuperMarketSettings read it as these numbers).
''' </summary>
Public Module SetUpVariable
    Public Enum BussType
        SuperMarket = 1
        Resturant = 2
        Other = 3
    End Enum
    Public V_TypeBusns As Integer = BussType.SuperMarket
End Module
