' Passes alternative-barcode work to AlternativeItemsData in POSDataAccess, which adds, deletes
' and reads the pairs that link an item barcode to another barcode. Nothing is checked or changed
' on the way.
Imports POSDataAccess
Imports System.Net.Http
Public Class AlternativeItems
    ''' <summary>
    ''' This is an instance method with no declared return type, unlike the Shared methods below, so
    ''' a caller needs an object and gets the data call's result typed as Object.
    ''' </summary>
    Public Function AddAlternativeItems(ByVal ItemBarcode As String, ByVal AlternativeBarcode As String)
        Return AlternativeItemsData.AddAlternativeBarcode(ItemBarcode, AlternativeBarcode)
    End Function
    Public Shared Function RemoveAlternativeItems(ByVal ItemBarcode As String, ByVal AlternativeBarcode As String) As Integer
        Return AlternativeItemsData.DeleteAlternativeBarcode(ItemBarcode, AlternativeBarcode)
    End Function
    Public Shared Function GetAll_BarcodeItems() As DataTable
        Return AlternativeItemsData.SelectItemBarcode
    End Function
    Public Shared Function GetAlternativeItems_ByID(ByVal ItemBarcode As String) As DataTable
        Return AlternativeItemsData.SelectAlternativeBarcode(ItemBarcode)
    End Function
    Public Shared Function SelectInformationForAlternativeBarcode(ByVal ItemBarcode As String, ByVal AlternativeBarcode As String) As DataTable
        Return AlternativeItemsData.SelectInformationForAlternativeBarcode(ItemBarcode, AlternativeBarcode)
    End Function
End Class
