' Updates a saved sales invoice and its stock in one database transaction. The class fields
' oSqlConnection, oSqlCommand and tra are shared across the steps. The master row is rewritten
' first, and only if that succeeds does the rest run in order: the invoice lines are deleted and
' reinserted, stock is adjusted by comparing the old lines with the new ones, then gift value and
' customer points are updated, and the transaction is committed. A separate shared helper opens
' its own connection to find the smallest invoice number that has a QR code.
Imports System.Data.SqlClient
Imports POSBuissnes.CommunActions


Partial Public Class InvoiceDataAcces

    ''' <summary>
    ''' Returns 1 after a full commit, or 0 when any step after the master update throws and is
    ''' rolled back. A failed master UPDATE raises an exception to the caller instead of returning
    ''' 0. dtInformation holds the new lines, with columns such as Barcode, Quantity, Tax, EBT and
    ''' IsReplP1P2. DtUpdate holds the invoice's previous lines, with Barcode and Qty.
    ''' </summary>
    Public Function Update_MasterInvoice(ByVal Invoice_No As Integer, ByVal Sell_Date As DateTime, ByVal Sell_Time As DateTime,
                                    ByVal Print_copy As Integer, ByVal Cashier_No As Integer, ByVal point_No As Integer,
                                      ByVal Company_No As Integer, ByVal Branch_No As Integer, ByVal Store_No As Integer,
                                      ByVal Customer_No As Integer, ByVal Year As Integer, ByVal Paid_Value As Double,
                                      ByVal payment_type_No As Integer, ByVal Invoice_Status_No As Integer, ByVal Order_Type_No As Integer,
                                      ByVal Delivery_Man_No As Integer,
                                       ByVal Tax_free_Card_No As String,
                                       ByVal Gift_Card_No As String,
                                       ByVal Cheque_No As String,
                                       ByVal Capten_No As Integer, ByVal Delivery_Status_No As Integer, ByVal Payment_Value As Double, ByVal ReservationTable_ID As String, ByRef dtInformation As DataTable, ByVal GiftId As String, ByVal GiftValue As String, ByVal CardType As String, ByVal CustomerCardNo As String, ByVal CustomerPointCount As String, ByVal CustomerPointPayed As String, ByVal PointValue As String, ByVal flag As Integer, ByVal waterID As Integer, ByVal Cust_CarNumber As String, ByVal CarOdometer As Double, ByVal DtUpdate As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean, Optional ByVal vChanhQtyWhenUpdate As Boolean = False) As Integer

        Dim ChangeQtyWhenUpdate As Boolean = vChanhQtyWhenUpdate

        ' The same command object is reused for the DELETE of lines further down, so the
        ' @Invoice_No, @CompID and @BranchID parameters bound here serve that statement too.
        oSqlCommand = New SqlCommand

        ' The row is found through CompID and BranchID, while SET writes Branch_No from the
        ' separate Branch_No argument, so the two branch values may differ.
        oSqlCommand.CommandText = "UPDATE MasterInvoice SET Print_copy = @Print_copy, Cashier_No = @Cashier_No, point_No = @point_No, Company_No = @Company_No, Branch_No = @Branch_No, Store_No = @Store_No, Customer_No = @Customer_No, Year = @Year, payment_type_No = @payment_type_No, Invoice_Status_No = @Invoice_Status_No, Delivery_Man_No = @Delivery_Man_No, Capten_No = @Capten_No, Tax_free_Card_No = @Tax_free_Card_No, Gift_Card_No = @Gift_Card_No, Cheque_No = @Cheque_No, Delivery_Status_No = @Delivery_Status_No, Order_Type_No = @Order_Type_No, Paid_Value = @Paid_Value,Payment_Value = @Payment_Value,ReservationTable_ID = @ReservationTable_ID,CardType = @CardType,PointValue = @PointValue,waterID = @waterID,Cust_CarNumber = @Cust_CarNumber,CarOdometer = @CarOdometer WHERE Invoice_No=@Invoice_No  and CompID=@CompID and Branch_No=@BranchID"
        oSqlCommand.Connection = oSqlConnection

        oSqlCommand.Parameters.AddWithValue("@CarOdometer", CarOdometer)
        oSqlCommand.Parameters.AddWithValue("@Cust_CarNumber", Cust_CarNumber)
        oSqlCommand.Parameters.AddWithValue("@Paid_Value", Paid_Value)

        oSqlCommand.Parameters.AddWithValue("@Order_Type_No", Order_Type_No)
        oSqlCommand.Parameters.AddWithValue("@Print_copy", Print_copy)
        oSqlCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)
        oSqlCommand.Parameters.AddWithValue("@Invoice_Status_No", Invoice_Status_No)
        oSqlCommand.Parameters.AddWithValue("@payment_type_No", payment_type_No)
        oSqlCommand.Parameters.AddWithValue("@Year", Year)
        oSqlCommand.Parameters.AddWithValue("@Store_No", Store_No)
        oSqlCommand.Parameters.AddWithValue("@Branch_No", Branch_No)
        oSqlCommand.Parameters.AddWithValue("@Company_No", Company_No)
        oSqlCommand.Parameters.AddWithValue("@Payment_Value", Payment_Value)
        oSqlCommand.Parameters.AddWithValue("@waterID", waterID)
        ' A value of -1 means "none" and is stored as NULL. The blocks below repeat this pattern:
        ' "-1" for the string fields and an empty string for CardType.
        If ReservationTable_ID <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", ReservationTable_ID)
        Else
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", DBNull.Value)
        End If
        If Delivery_Status_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", Delivery_Status_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", DBNull.Value)
        End If

        If Cheque_No <> "-1" Then
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", Cheque_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", DBNull.Value)
        End If

        If Gift_Card_No <> "-1" Then
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", Gift_Card_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", DBNull.Value)
        End If

        If Tax_free_Card_No <> "-1" Then
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", Tax_free_Card_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", DBNull.Value)
        End If

        If Capten_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Capten_No", Capten_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Capten_No", DBNull.Value)
        End If

        If Delivery_Man_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Man_No", Delivery_Man_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Man_No", DBNull.Value)
        End If

        If Customer_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Customer_No", Customer_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Customer_No", DBNull.Value)
        End If

        If point_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@point_No", point_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@point_No", DBNull.Value)
        End If

        If Cashier_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Cashier_No", Cashier_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Cashier_No", DBNull.Value)
        End If
        If CardType <> "" Then
            oSqlCommand.Parameters.AddWithValue("@CardType", CardType)
        Else
            oSqlCommand.Parameters.AddWithValue("@CardType", DBNull.Value)
        End If

        ' PointValue arrives as text; CDbl throws on non-numeric text before the connection is
        ' opened.
        oSqlCommand.Parameters.AddWithValue("@PointValue", CDbl(PointValue))

        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Dim Saved As Integer = 0

        ' The transaction is attached to the shared command, so the master UPDATE, the line DELETE
        ' and every later statement on this command commit or roll back together.
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction()
        oSqlCommand.Transaction = tra
        Try
            oSqlCommand.ExecuteNonQuery()

            Saved = 1
        Catch ex As Exception

            ' If the master update fails, everything is closed and disposed here and the caller
            ' receives an exception rather than a return value of 0.
            Saved = 0
            tra.Rollback()
            tra.Dispose()
            oSqlCommand.Dispose()
            oSqlConnection.Close()
            oSqlConnection.Dispose()
            Throw New Exception("Save Delete master")

        End Try
        Dim IndexRow As Integer
        Dim Tax As String
        Try
            If Saved = 1 Then


                ' The invoice lines of this company and branch are removed and written again from
                ' dtInformation instead of being updated in place.
                oSqlCommand.CommandText = "DELETE FROM SlaveInv WHERE Inv_No =@Invoice_No and CompID=@CompID and BranchNo=@BranchID"
                ' This reuses the parameters already bound for the master update; here the branch
                ' column is named BranchNo.
                oSqlCommand.ExecuteNonQuery()

                Dim P2 As String
                For i As Integer = 0 To dtInformation.Rows.Count - 1

                    ' The price passed on comes from SalePrice when IsReplP1P2 is False, or from
                    ' P2 otherwise.
                    If dtInformation.Rows(i)("IsReplP1P2") = False Then
                        P2 = dtInformation.Rows(i)("SalePrice")
                    Else
                        P2 = dtInformation.Rows(i)("P2")
                    End If
                    IndexRow = dtInformation.Rows(i)("IndexRow")
                    ' A Tax of -1 means the line has no tax and is written as 0.
                    If dtInformation.Rows(i)("Tax") <> -1 Then
                        Tax = dtInformation.Rows(i)("Tax")
                    Else
                        Tax = 0
                    End If
                    ' For payment type 11 or 8 with customer 1000000, EBT lines lose their tax.
                    ' The change is written into dtInformation itself, so the caller's table shows
                    ' TaxV and Tax as 0 afterwards.
                    If (payment_type_No = 11 Or payment_type_No = 8) And Customer_No = 1000000 Then
                        If CBool(dtInformation.Rows(i)("EBT")) = True Then
                            dtInformation.Rows(i)("TaxV") = 0
                            dtInformation.Rows(i)("Tax") = 0
                            Tax = 0
                        End If
                    End If

                    If dtInformation.Rows(i)("IsReplP1P2") = False And Saved = 1 Then

                        ' AddNew_SalveInv must return exactly 1. Any other result throws, and the
                        ' outer catch rolls back the master update too and returns 0.
                        If AddNew_SalveInv(Invoice_No, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"), dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"), dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"), Tax, True, P2, IndexRow, point_No, Branch_No, dtInformation.Rows(i)("OfferQty"), dtInformation.Rows(i)("OfferPrice"), Cust_CarNumber, CompID, BranchID, -1) <> 1 Then
                            Throw New Exception("Save Failed")
                        End If

                    End If

                Next

                Dim dtAll As New DataTable
                Dim dtAll2 As New DataTable
                Dim vOldQty As Double = 0
                ' A positive amount passed to UpdateProductQty puts stock back and a negative one
                ' takes it out. For example, an old Qty of 5 and a new Quantity of 3 gives +2,
                ' while an old 2 and a new 6 gives -4. An unchanged quantity gives 0, and no call
                ' is made.
                If DtUpdate.Rows.Count() <> 0 Then
                    For i As Integer = 0 To dtInformation.Rows.Count - 1
                        Dim A() As DataRow

                        ' Lines are matched by barcode text, and only the first match in DtUpdate
                        ' is used for the old quantity.
                        A = DtUpdate.Select("Barcode='" & dtInformation.Rows(i)("Barcode") & "'")
                        If A.Length > 0 Then
                            vOldQty = CDbl(A(0)("Qty"))

                            vOldQty = A(0)("Qty") - dtInformation.Rows(i)("Quantity")
                            If vOldQty <> 0 Then

                                ProductData.UpdateProductQty(dtInformation.Rows(i)("Barcode"), vOldQty, CompID, BranchID)
                            End If
                        ElseIf dtInformation.Rows(i)("IsReplP1P2") = False Then
                            ' A line added in this edit takes its whole quantity from stock; a P2 line takes
                            ' none, as in a sale.
                            ProductData.UpdateProductQty(dtInformation.Rows(i)("Barcode"), -CDbl(dtInformation.Rows(i)("Quantity")), CompID, BranchID)
                        End If
                    Next
                    ' A line removed in this edit returns its old quantity to stock.
                    For j As Integer = 0 To DtUpdate.Rows.Count - 1
                        ' Old lines whose barcode no longer appears among the new lines are
                        ' treated as removed.
                        If dtInformation.Select("Barcode='" & DtUpdate.Rows(j)("Barcode") & "'").Length = 0 Then
                            ProductData.UpdateProductQty(DtUpdate.Rows(j)("Barcode"), CDbl(DtUpdate.Rows(j)("Qty")), CompID, BranchID)
                        End If
                    Next

                Else
                    ' An empty DtUpdate aborts the whole edit: the outer catch rolls back and the
                    ' method returns 0.
                    Throw New Exception("Save Failed on update Qty")
                End If

                Try
                    ' A GiftId of "-1" means no gift card was used, so no gift value is written.
                    If GiftId <> "-1" Then


                        UpdateGiftValue(GiftId, GiftValue, tra)
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' An empty CustomerCardNo skips points. Otherwise CustomerPointCount is added,
                    ' and any points spent are subtracted in a second call, so a
                    ' CustomerPointPayed of "30" is passed as -30.
                    If CustomerCardNo <> "" Then
                        UpdateCustomerPoints(CustomerCardNo, CustomerPointCount, oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)
                        If CDbl(CustomerPointPayed) > 0 Then
                            UpdateCustomerPoints(CustomerCardNo, CDbl(CustomerPointPayed) * -1, oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)
                        End If
                    End If
                Catch ex As Exception

                End Try


                ' Commit is reached only when no step above has thrown an exception that was not
                ' caught.
                tra.Commit()

            End If



        Catch ex As Exception
            ' Any failure after the master update lands here and undoes all of its statements, so
            ' the caller sees 0.
            Saved = 0
            tra.Rollback()
        Finally
            ' This runs on success and on failure, and releases the shared command, connection and
            ' transaction.
            oSqlCommand.Dispose()

            If oSqlConnection.State Then
                oSqlConnection.Close()
            End If

            oSqlConnection.Dispose()
            tra.Dispose()
        End Try


        Return Saved

    End Function

    ''' <summary>
    ''' This uses its own local connection built from ConStr and does not touch the instance fields
    ''' or any transaction.
    ''' </summary>
    Public Shared Function Get_MinInvoiceNoTranferedToTax() As Integer
        Dim Minvoice As Integer

        Dim oSqlConnection As New SqlConnection(ConStr)
        Dim oSqlCommand As New SqlCommand
        Dim sSQL As String = ""

        Try
            oSqlCommand.Connection = oSqlConnection
            sSQL = "SELECT Min(Invoice_No) FROM  MasterInvoice WHERE QR_Code IS NOT NULL"
            oSqlCommand.CommandText = sSQL
            oSqlConnection.Open()
            ' With no row that has a QR_Code, ExecuteScalar yields DBNull, and the conversion to
            ' Integer throws, so the method returns 0.
            Dim iSalveInvAffected As Integer = oSqlCommand.ExecuteScalar()

            Minvoice = iSalveInvAffected
        Catch ex As Exception

            ' Errors only reach the debug output, and Minvoice keeps its default of 0.
            Debug.Print(ex.Message)
        Finally
            oSqlConnection.Close()
        End Try
        Return Minvoice
    End Function

End Class
