' Holds two standalone queries. One compares the quantity sold on invoices in a branch with the
' current quantity in the store of the same number, and the other overwrites a product's current
' quantity. Each builds its own connection and command, and nothing is shared.
Imports System.Data.SqlClient
Public Class TrnBranch
    ''' <summary>
    ''' The one number filters both MultiStoreQuantity.StoreNo and SlaveInv.BranchNo, and the inner
    ''' joins drop products with no invoice lines there. Example: barcode X with invoice lines of 3
    ''' and 5 and a store quantity of 10 gives one row, Invoice_Qty 8 and Store_Qty 10.
    ''' </summary>
    Public Shared Function TrnQtyAndinv(ByVal StoreAndBranch As Integer) As DataSet
        Dim Con As New SqlConnection(ConStr(False))
        Dim Cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter

        Cmd.Connection = Con

        Cmd.CommandText = "SELECT Products.P_ADesc, (Products.P_Barcode)as Barcode  , SUM(SlaveInv.Qty) AS Invoice_Qty, (MultiStoreQuantity.P_Current_Qnty) as Store_Qty FROM         Products INNER JOIN SlaveInv ON Products.P_Barcode = SlaveInv.Item_Barcode INNER JOIN  MultiStoreQuantity ON SlaveInv.Item_Barcode = MultiStoreQuantity.ProductNo where(MultiStoreQuantity.StoreNo = @StoreAndBranch And SlaveInv.BranchNo = @StoreAndBranch) GROUP BY Products.P_Barcode, MultiStoreQuantity.P_Current_Qnty ,Products.P_ADesc"
        Cmd.Parameters.AddWithValue("@StoreAndBranch", StoreAndBranch)
        da.SelectCommand = Cmd
        ' Fill opens and closes Con itself, and the rows land in ds.Tables(0).
        da.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Sets the quantity to NewValues, replacing it, on every product row with this barcode. The
    ''' passed connection string is used, not ConStr. Returns an empty DataSet; an error is passed
    ''' on to the caller.
    ''' </summary>
    Public Shared Function UpdateProdect(ByVal Barcod As String, ByVal NewValues As Integer, ByVal Cs As String) As DataSet
        Dim Con As New SqlConnection(Cs)
        Dim Cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter

        Cmd.Connection = Con

        Cmd.CommandText = "UPDATE    Products SET Products.P_Current_Qnty =  @NewValues  WHERE P_Barcode = @Barcod"
        Cmd.Parameters.AddWithValue("@Barcod", Barcod)
        Cmd.Parameters.AddWithValue("@NewValues", NewValues)
        da.SelectCommand = Cmd
        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            ' This runs even if Open failed; closing a connection that is not open does nothing.
            Con.Close()
        End Try
        Return ds
    End Function

End Class
