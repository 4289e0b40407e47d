' Overwrites the store number, cost figures and quantities of one product row, chosen by barcode
' within a company and branch, with the values carried by a clsProducts object. The values are
' written as given; nothing here adds to or subtracts from the stored quantities, and the method
' reports only whether any row changed.
Imports System.Data.SqlClient
Imports POSDataAccess.Models

Partial Public Class ProductData
    Public Shared Function UpdateProductsAfterUpdateOriginalInvoicePurchase(ByVal oClsProducts As clsProducts, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim sqlConnection1 As New SqlConnection(SharedModule.ConStr)
        Dim sqlCmd As String = ""
        Dim isValid As Boolean = False
        Try
            sqlCmd = "UPDATE Products SET P_Store_No = @StoreNo,P_cost = @NetUnitPrice, P_Current_Qnty =   @CurrentQuantity, Product_Quantity =  @ProductQuantity, lastcost = @lastCost, LowerCost = @LowerCost, HeightCost = @HeightCost WHERE P_Barcode = @Barcode and CompID=@CompID and BranchID=@BranchID "
            Using cmd As New SqlCommand(sqlCmd, sqlConnection1)
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@StoreNo", oClsProducts.PStoreNo)
                cmd.Parameters.AddWithValue("@NetUnitPrice", oClsProducts.PCost)
                cmd.Parameters.AddWithValue("@CurrentQuantity", oClsProducts.PCurrentQnty)
                cmd.Parameters.AddWithValue("@ProductQuantity", oClsProducts.ProductQuantity)
                cmd.Parameters.AddWithValue("@lastCost", oClsProducts.lastcost)
                cmd.Parameters.AddWithValue("@LowerCost", oClsProducts.LowerCost)
                cmd.Parameters.AddWithValue("@HeightCost", oClsProducts.HeightCost)
                cmd.Parameters.AddWithValue("@Barcode", oClsProducts.PBarcode)
                cmd.Parameters.AddWithValue("@CompID", CompID)
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                sqlConnection1.Open()
                ' ExecuteNonQuery returns the affected row count, which converts to Boolean: zero
                ' rows, such as an unknown barcode, gives False, and any nonzero count gives True.
                isValid = cmd.ExecuteNonQuery()
            End Using
            Return isValid
        Catch ex As Exception
            ' Errors are swallowed and reported only as False. Debug.Print writes nothing in
            ' release builds.
            Debug.Print(ex.Message)
            Return isValid
        Finally
            sqlConnection1.Dispose()
        End Try
    End Function
End Class
