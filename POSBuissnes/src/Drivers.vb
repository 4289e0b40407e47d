' Instance wrapper returning the DataSet from DriversData.GetDrivers unchanged.
Imports POSDataAccess

Public Class Drivers
    Public Function GetDrivers() As DataSet
        GetDrivers = DriversData.GetDrivers
    End Function
End Class
