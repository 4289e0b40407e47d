' Handles customer car records and their visit history. Every argument passes unchanged to
' POSDataAccess.CustomerCarsDataAccess, and its result is returned. Cars are found either by
' customer id plus car number or by car number alone. Most lookups return DataTables; one returns
' an image as a byte array and one returns an odometer reading as a Double.
Imports System.Data.SqlClient
Imports POSDataAccess.CustomerCarsDataAccess

Public Class CustomerCars
    ''' <summary>
    ''' Parameters declared without a type are Object, so any value reaches the data layer with no
    ''' compile-time check.
    ''' </summary>
    Public Shared Function SelectAll_CustomerCars_ByCustID(Cust_ID) As DataTable
        Return POSDataAccess.CustomerCarsDataAccess.SelectAll_CustomerCars_ByCustID(Cust_ID)
    End Function


    Public Shared Function Select_CustomerCar_ByID(Cust_ID, CarNumber) As DataTable
        Return POSDataAccess.CustomerCarsDataAccess.Select_CustomerCar_ByID(Cust_ID, CarNumber)
    End Function
    ''' <summary>
    ''' No return type is declared, so the result is Object. NothingImage is passed alongside
    ''' CarImage exactly as received.
    ''' </summary>
    Public Shared Function AddCar(Cust_ID, Cust_CarNumber, CarOdometer, CarImage, Note, NothingImage)
        Return POSDataAccess.CustomerCarsDataAccess.AddCar(Cust_ID, Cust_CarNumber, CarOdometer, CarImage, Note, NothingImage)
    End Function
    ''' <summary>
    ''' It takes OldCust_CarNumber in addition to Cust_CarNumber, as the last argument.
    ''' </summary>
    Public Shared Function Update_CustomerCar(Cust_ID, Cust_CarNumber, CarOdometer, CarImage, Note, NothingImage, OldCust_CarNumber)
        Return POSDataAccess.CustomerCarsDataAccess.Update_CustomerCar(Cust_ID, Cust_CarNumber, CarOdometer, CarImage, Note, NothingImage, OldCust_CarNumber)
    End Function
    Public Shared Function GetCustomerID_ByCarNumber(Cust_CarNumber) As Integer
        Return POSDataAccess.CustomerCarsDataAccess.GetCustomerID_ByCarNumber(Cust_CarNumber)
    End Function
    Public Shared Function CustomerCars_CustomerCarImage_ByCarNumber(Cust_CarNumber) As Byte()
        Return POSDataAccess.CustomerCarsDataAccess.CustomerCars_CustomerCarImage_ByCarNumber(Cust_CarNumber)
    End Function
    Public Shared Function GetLast_MasterInvoice_CustCarOdometer(Cust_CarNumber As Object) As Double
        Return POSDataAccess.CustomerCarsDataAccess.GetLast_MasterInvoice_CustCarOdometer(Cust_CarNumber)
    End Function
    ''' <summary>
    ''' Distance is forwarded as a third filter after the customer id and car number.
    ''' </summary>
    Public Shared Function SelectAll_CustomerCarsInfo_ByCustID(Cust_ID As Object, Cust_CarNumber As Object, Distance As Object) As DataTable
        Return POSDataAccess.CustomerCarsDataAccess.SelectAll_CustomerCarsInfo_ByCustID(Cust_ID, Cust_CarNumber, Distance)
    End Function
    Public Shared Function Select_PID_Note(P_ID As Object) As DataTable
        Return POSDataAccess.CustomerCarsDataAccess.Select_PID_Note(P_ID)
    End Function
    Public Shared Function CustomerCars_ByCarNumber(Cust_CarNumber As Object) As DataTable
        Return POSDataAccess.CustomerCarsDataAccess.CustomerCars_ByCarNumber(Cust_CarNumber)
    End Function

    Public Shared Function GetMaxCarLastVisit(Cust_CarNumber As Object) As DataTable
        Return POSDataAccess.CustomerCarsDataAccess.GetMaxCarLastVisit(Cust_CarNumber)
    End Function


End Class
