''' <summary>
''' Forwards product unit-conversion operations to a POSDataAccess.UnitProductConvertionData object
''' without checking or changing any argument. Insert and Update take the same seven values in the
''' same order. Selection by barcode and deletion take only the big unit's barcode. All methods
''' share the one data-access object held in the field.
''' </summary>
Public Class UnitProductConvertion

    Dim objUnitProductCon As New POSDataAccess.UnitProductConvertionData

    Public Function UnitProductConvertion_Insert(SmallUnitBarcod As String, QuantityOfSmallUnit As Double, BigUnitBarcod As String, ItemNameOfBigUnitAr As String, ItemNameOfBigUnitEn As String, QuantityOfBigUnit As Double, BigUnitPrice As Double)
        Return objUnitProductCon.UnitProductConvertion_Insert(SmallUnitBarcod, QuantityOfSmallUnit, BigUnitBarcod, ItemNameOfBigUnitAr, ItemNameOfBigUnitEn, QuantityOfBigUnit, BigUnitPrice)
    End Function

    Public Function UnitProductConvertion_Update(SmallUnitBarcod As String, QuantityOfSmallUnit As Double, BigUnitBarcod As String, ItemNameOfBigUnitAr As String, ItemNameOfBigUnitEn As String, QuantityOfBigUnit As Double, BigUnitPrice As Double)
        Return objUnitProductCon.UnitProductConvertion_Update(SmallUnitBarcod, QuantityOfSmallUnit, BigUnitBarcod, ItemNameOfBigUnitAr, ItemNameOfBigUnitEn, QuantityOfBigUnit, BigUnitPrice)
    End Function

    Public Function selectUnitProductConvertion_ByID(BigUnitBarcod As String)
        Return objUnitProductCon.selectUnitProductConvertion_ByID(BigUnitBarcod)
    End Function


    Public Function selectUnitProductConvertion()
        Return objUnitProductCon.selectUnitProductConvertion()
    End Function

    Public Function UnitProductConvertion_Delete(BigUnitBarcod As String)
        Return objUnitProductCon.UnitProductConvertion_Delete(BigUnitBarcod)
    End Function

    ''' <summary>
    ''' Takes the same single barcode argument as selectUnitProductConvertion_ByID above. Any
    ''' difference between the two comes only from the data-access methods they call.
    ''' </summary>
    Public Function selectUnitProductConvertion_ByBigProductBarcodID(BigUnitBarcod As String)
        Return objUnitProductCon.selectUnitProductConvertion_ByBigProductBarcodID(BigUnitBarcod)
    End Function
End Class
