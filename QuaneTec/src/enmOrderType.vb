''' <summary>
''' The order type of a sale (Order_Type_No): 2 is a delivery, as the delivery reports read it.
''' </summary>
Public Enum enmOrderType As Integer
    Takeaway = 1
    Delivery = 2
    ResturantTable = 3
End Enum
