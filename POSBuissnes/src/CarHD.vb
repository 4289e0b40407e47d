''' <summary>
''' Adds one work line for a car and creates the car's header only when it is needed. The first
''' table from SelectCount is checked: any row means the car exists, so only AddCarDeital runs. No
''' rows means AddCarHeader runs first, so a detail is never added before its header exists.
''' </summary>
Public Class CarHD
    Public Shared Function CarInsertHeaderAndDetial(ByVal CarNo As String, ByVal CarType As Integer, ByVal CarYear As Integer, ByVal CarProgressOfEngine As String, ByVal CarColor As String, ByVal Note As String, ByVal Cust As Integer, ByVal CarTypeNo As Integer,
   ByVal Barcod As String, ByVal BarcodName As String, ByVal Qty As Double, ByVal Price As Double, ByVal Total As Double, ByVal Note2 As String) As Integer
        Dim DT As DataTable = POSDataAccess.CarInformation.SelectCount(CarNo).Tables(0)
        If DT.Rows.Count > 0 Then
            POSDataAccess.CarInformation.AddCarDeital(CarNo, CarTypeNo, Barcod, BarcodName, Qty, Price, Total, Note2)
        Else
            POSDataAccess.CarInformation.AddCarHeader(CarNo, CarType, CarYear, CarProgressOfEngine, CarColor, Note, Cust)
            POSDataAccess.CarInformation.AddCarDeital(CarNo, CarTypeNo, Barcod, BarcodName, Qty, Price, Total, Note2)
        End If
    End Function
End Class
