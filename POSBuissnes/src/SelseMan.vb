Imports POSDataAccess
''' <summary>
''' One salesman and the business layer for the salesmen. Every member hands its values to
''' SelseManData. getAllSelseMan lists all salesmen while SelseManNO is 0, else that one.
''' </summary>
Public Class SelseMan
    Public Property SelseManNO As Integer
    Public Property SelseManName As String
    Public Property Commission As Double

    Public Function getAllSelseMan() As DataTable
        Return SelseManData.getAllSelseMan(SelseManNO)
    End Function
    Public Function getMaxSelseMan() As Integer
        Return SelseManData.getMaxSelseMan()
    End Function
    Public Function InsertSelseMan() As Integer
        Return SelseManData.InsertSelseMan(SelseManNO, SelseManName, Commission)
    End Function
    Public Function UpdateSelseMan() As Integer
        Return SelseManData.UpdateSelseMan(SelseManNO, SelseManName, Commission)
    End Function
    Public Function DeleteSelseMan() As Integer
        Return SelseManData.DeleteSelseMan(SelseManNO)
    End Function
End Class
