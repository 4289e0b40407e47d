' Deletes one purchase invoice, detail rows then header, for a company and branch, as one batch
' under a transaction, and reports whether any row was removed.
Imports POSBuissnes.PurchaseBuissness
Imports System.Data.SqlClient

Partial Public Class PurchaseDataAccess

    Public Shared Function DeleteOriginalInvoiceFromPurchase(ByVal PurchaseNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim cn As New SqlConnection(ConStr)
        Dim sqlCmd As String = ""
        Dim Result As Boolean = False


        Try
            ' Detail rows go before their header; the two tables name the company and branch
            ' columns differently.
            sqlCmd = "DELETE FROM SlavePurchase WHERE Purchase_No = @Purchase_No and CompID=@CompID and BranchID=@BranchID " & Environment.NewLine
            sqlCmd &= "Delete From MasterPurchase WHERE Purchase_No = @Purchase_No and Company_No=@CompID and Branch_No=@BranchID  "

            Using cmd As New SqlCommand(sqlCmd, cn)
                cmd.Parameters.AddWithValue("@Purchase_No", PurchaseNo)
                cmd.Parameters.AddWithValue("@CompID", CompID)
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cn.Open()
                tra = cn.BeginTransaction()
                cmd.Transaction = tra
                ' ExecuteNonQuery sums rows from both statements: 3 details plus 1 header gives 4,
                ' so True; 0 gives False.
                Result = CBool(cmd.ExecuteNonQuery)
                tra.Commit()
            End Using

            Return Result
        Catch ex As Exception
        Finally
            ' After a caught exception, the function returns False, the Boolean default.
            cn.Dispose()
        End Try

    End Function

End Class
