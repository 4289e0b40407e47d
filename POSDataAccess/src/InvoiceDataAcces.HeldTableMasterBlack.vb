' Saves a held table order as one SQL Server transaction: a Hold_Table header row, one line per
' DataTable row, stock reductions for each item and for its component or alternative products,
' then gift and customer-point updates. The method works through the class fields oSqlConnection,
' oSqlCommand and tra. It opens the connection and begins the transaction itself, and disposes all
' three in its Finally block. The header insert runs first; if it fails, the next Try block throws
' at once and the transaction is rolled back. Line saves, stock changes and material records roll
' back the whole order on any error, while errors from gift and point updates are caught and
' ignored.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class InvoiceDataAcces


    ''' <summary>
    ''' Returns 1 after commit and 0 otherwise. Each dtInformation row must carry columns such as
    ''' Tax, NumberOfPrint, P_ID, Barcode, Quantity, SalePrice, OfferPrice, OfferQty and
    ''' isFamilyCombo; a missing column raises inside the transaction and rolls the order back.
    ''' TableSavedNo is set before any database work, so the caller receives the hold number even
    ''' when saving fails.
    ''' </summary>
    Public Function AddNew_SlaveWTableMasterBlack(ByRef dtInformation As DataTable, ByVal CustomerName As String, ByVal WithService As Boolean, ByVal WaterID As Integer, ByVal TabelSetNo As Integer,
                                       ByVal Mt As Integer, ByVal Cust_CarNumber As String, ByVal OldCarOdometer As Double, ByVal CurrentCarOdometer As Double, ByVal CustomerID As Integer, ByVal WaiterIdBeforeSpliit As Integer,
                                       ByVal CashierNo As Integer, ByVal PointNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal BlackStart As Integer, ByVal Store_No As Integer, ByVal GiftValue As String, ByVal CardType As String, ByVal CustomerCardNo As String, ByVal CustomerPointCount As String, ByVal CustomerPointPayed As String,
                                        ByVal PointValue As String, ByVal CarOdometer As Double, ByVal GiftId As String, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean, ByRef TableSavedNo As Integer) ' Return 1 if saved
        oSqlCommand = New SqlCommand
        Dim InvObj As New InvoiceDataAcces
        Dim table_No As Integer = 0
        ' The hold number is the value returned by GetTableOrdersBlack for BlackStart plus one, so
        ' 41 gives 42. It is read through a separate InvoiceDataAcces instance before this method
        ' opens its transaction.
        table_No = InvObj.GetTableOrdersBlack(BlackStart) + 1
        TableSavedNo = table_No
        ' The same table_No fills both Hold_Number and SortedNo. BranchID is written into both
        ' BranchNo and BranchID, and HoldTime comes from the server clock.
        oSqlCommand.CommandText = "insert into Hold_Table( Hold_Status,Hold_Number,SortedNo,btnPrintProfoma,CustomerID,HoldTime,BranchNo,CasheerNo, PointNo,CompID,BranchID) " +
            " VALUES ( 'True',@Table_No,@Table_No,0,@CustomerID,SYSDATETIME(),@BranchNo,  @CasheerNo,@PointNo,@CompID,@BranchID)"
        oSqlCommand.Connection = oSqlConnection
        oSqlCommand.Parameters.AddWithValue("@CustomerID", CustomerID)
        oSqlCommand.Parameters.AddWithValue("@Table_No", table_No)
        oSqlCommand.Parameters.AddWithValue("@BranchNo", BranchID)
        oSqlCommand.Parameters.AddWithValue("@CasheerNo", CashierNo)
        oSqlCommand.Parameters.AddWithValue("@PointNo", PointNo)
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Dim TaxValue As Decimal
        Dim NumberOfPrint As Integer
        Dim G_ID As String
        Dim Saved = 0
        ' Every later OnOpenConniction call and addAltrativProduct receive oSqlConnection and tra,
        ' so their changes commit or roll back together with the header row.
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction
        oSqlCommand.Transaction = tra
        Try
            oSqlCommand.ExecuteNonQuery()
            Saved = 1
        Catch ex As Exception
            If File.Exists(Directory.GetCurrentDirectory() & "\LogFile.txt") Then
                Dim Log = ""
                Log = "" & "  This error created on AddNew_SlaveWTableBlack hold no=" & table_No & ex.Message & "  " & DateTime.Now & "  "
                My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory() & "\\LogFile.txt", Log, True)
            End If
        End Try
        Try
            If Saved = 0 Then Throw New Exception("Save Failed")
            For i As Integer = 0 To dtInformation.Rows.Count - 1
                ' A Tax value of -1 is saved as 0 tax.
                If dtInformation.Rows(i)("Tax") <> -1 Then
                    TaxValue = dtInformation.Rows(i)("Tax")
                Else
                    TaxValue = 0
                End If
                ' NumberOfPrint becomes a flag: DBNull gives 0, and any other value, even 0, gives
                ' 1.
                If dtInformation.Rows(i)("NumberOfPrint").Equals(DBNull.Value) Then
                    NumberOfPrint = 0
                Else
                    NumberOfPrint = 1
                End If
                G_ID = (dtInformation.Rows(i)("P_ID"))
                ' Each line gets a position counting down from the row count, so with 3 rows the
                ' lines get 3, 2 and 1. table_No is passed in three argument positions. Any result
                ' other than 1 aborts the loop and rolls back the order.
                If AddNew_SlaveWTableBlack(dtInformation.Rows(i)("SalePrice"), table_No, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"), dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"), dtInformation.Rows(i)("Quantity"),
                      dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"), TaxValue, True, dtInformation.Rows(i)("Price_Type"), G_ID, NumberOfPrint, table_No, dtInformation.Rows(i)("Quantity"), (dtInformation.Rows.Count - i), dtInformation.Rows(i)("isFamilyCombo"), CustomerName, WithService, table_No, WaterID, TabelSetNo, Cust_CarNumber, OldCarOdometer, CurrentCarOdometer, CustomerID, dtInformation.Rows(i)("OfferPrice"), dtInformation.Rows(i)("OfferQty"), CashierNo, PointNo, CompID, BranchID) <> 1 Then
                    Throw New Exception("Save Failed")
                End If
            Next i

            '*********************************** changing quantity when saving new row
            ChangeQuantityDataAcces.ReducingQuantityOfProductOnOpenConniction(oSqlConnection, tra, dtInformation, Store_No, CompID, BranchID)
            Dim subProductRows As New DataTable
            Dim tbProduct As New DataTable
            Dim y As Integer
            Dim alternativeLineCount As Int32
            Dim usesAlternatives As Int32
            ' For each item, look for component products first. Only when there are none, fall
            ' back to alternative products (usesAlternatives = 1).
            For i As Integer = 0 To dtInformation.Rows.Count - 1
                alternativeLineCount = 0
                y = 0
                subProductRows.Rows.Clear()
                usesAlternatives = 0
                subProductRows = RelatedMaterialOfProductDataAcces.GetSubProductOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(i)("P_ID"), CompID, BranchID)
                If subProductRows.Rows.Count <= 0 Then
                    usesAlternatives = 1
                    subProductRows = RelatedMaterialOfProductDataAcces.GetSubProductBarcod_AltratOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(i)("P_ID"), CompID, BranchID)
                    If subProductRows.Rows.Count > 0 Then
                        Dim dt As DataTable
                        dt = New DataTable
                        ' Counts the sub products of the first alternative's P_Barcod. y stays 0
                        ' when the line has no alternative at all.
                        dt = RelatedMaterialOfProductDataAcces.GetSubProductOnOpenConniction(oSqlConnection, tra, subProductRows.Rows(0)("P_Barcod"), CompID, BranchID)
                        y = dt.Rows.Count
                        If y = 1 Then
                            alternativeLineCount = 1
                        End If
                    End If
                    ' When the alternative's base product has several sub products, alternativeLineCount counts
                    ' the order lines that have an alternative. The alternative line is recorded
                    ' only when that count equals y. For example, y = 2 with two such lines
                    ' matches.
                    If y > 1 Then
                        ' The count runs over every line of the order, including the current one,
                        ' and is recomputed for each line that falls back to alternatives.
                        For j = 0 To dtInformation.Rows.Count - 1
                            Dim lineAlternatives As DataTable = RelatedMaterialOfProductDataAcces.GetSubProductBarcod_AltratOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(j)("P_ID"), CompID, BranchID)
                            If lineAlternatives.Rows.Count > 0 Then
                                alternativeLineCount = alternativeLineCount + 1
                            End If
                        Next
                    End If
                End If

                ' The line's own manufacturing quantity is reduced for every line, whether or not
                ' it has components or alternatives.
                ChangeQuantityDataAcces.ReducingManufacturingQtyOfProductOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Barcode"))

                If subProductRows.Rows.Count > 0 Then
                    Dim dt As New DataTable
                    For k As Integer = 0 To subProductRows.Rows.Count - 1
                        ' The material quantity is the per-unit Quntity times the line Quantity,
                        ' so 2 per unit on a line of 3 gives 6.
                        GetRelatedMaterialOfProduct(subProductRows.Rows(k)("Barcod_Altrat"), table_No, subProductRows.Rows(k)("Quntity") * dtInformation.Rows(i)("Quantity"), Store_No)
                        If usesAlternatives = 0 Then
                            ' Components are looked up by Barcod_Altrat, while alternatives are
                            ' looked up by P_Barcod.
                            tbProduct = ProductData.SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(oSqlConnection, tra, subProductRows.Rows(k)("Barcod_Altrat"), CompID, BranchID)
                        Else
                            tbProduct = ProductData.SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(oSqlConnection, tra, subProductRows.Rows(k)("P_Barcod"), CompID, BranchID)
                        End If

                        If usesAlternatives = 0 Then
                            If tbProduct.Rows.Count > 0 Then
                                If tbProduct.Rows(0)("Tax") <> -1 Then
                                    TaxValue = tbProduct.Rows(0)("Tax")
                                Else
                                    TaxValue = 0
                                End If
                            Else
                                TaxValue = 0
                            End If

                            ' A failure here rolls back the whole order.
                            Try
                                RelatedMaterialOfProductDataAcces.addAltrativProduct(table_No, tbProduct.Rows(0)("P_Barcode"), tbProduct.Rows(0)("P_Unit_No"),
                                                                                   subProductRows.Rows(k)("Quntity") * dtInformation.Rows(i)("Quantity"),
                                                                                      tbProduct.Rows(0)("P_Cost"), TaxValue, True, tbProduct.Rows(0)("P_ADesc"),
                                                                                                           tbProduct.Rows(0)("P_Services"), tbProduct.Rows(0)("P_SubCat_No"),
                                                                                    tbProduct.Rows(0)("P_Price1"), dtInformation.Rows(i)("P_ID"), oSqlConnection, tra, CompID, BranchID)

                            Catch ex As Exception
                                Throw
                            End Try
                            Try
                                ' Reads the line's manufacturing quantity after the reduction made
                                ' above. If it is negative, for example -3 with Quntity 2, the
                                ' component's stock is reduced by 6. Otherwise it is reduced by
                                ' Quntity alone, 2.
                                dt = ProductData.SelectProductManufacturingQtyOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(i)("Barcode"), CompID, BranchID)
                                If Val(dt.Rows(0)(0).ToString) < 0 Then
                                    ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(subProductRows.Rows(k)("Barcod_Altrat"), subProductRows.Rows(k)("Quntity") * Math.Abs(Val(dt.Rows(0)(0).ToString)), oSqlConnection, tra, Store_No, CompID, BranchID)
                                Else
                                    ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(subProductRows.Rows(k)("Barcod_Altrat"), subProductRows.Rows(k)("Quntity"), oSqlConnection, tra, Store_No, CompID, BranchID)
                                End If
                            Catch ex As Exception
                                Throw
                            End Try
                        ElseIf usesAlternatives = 1 And alternativeLineCount = y Then
                            If tbProduct.Rows.Count > 0 Then
                                If tbProduct.Rows(0)("Tax") <> -1 Then
                                    TaxValue = tbProduct.Rows(0)("Tax")
                                Else
                                    TaxValue = 0
                                End If
                            Else
                                TaxValue = 0
                            End If
                            Try
                                RelatedMaterialOfProductDataAcces.addAltrativProduct(table_No, tbProduct.Rows(0)("P_Barcode"), tbProduct.Rows(0)("P_Unit_No"),
                                                                                   dtInformation.Rows(i)("Quantity") / subProductRows.Rows(k)("Quntity"),
                                                                                      tbProduct.Rows(0)("P_Cost"), TaxValue, True, tbProduct.Rows(0)("P_ADesc"),
                                                                                   tbProduct.Rows(0)("P_Services"), tbProduct.Rows(0)("P_SubCat_No"),
                                                                                    tbProduct.Rows(0)("P_Price1"), dtInformation.Rows(i)("P_ID"), oSqlConnection, tra, CompID, BranchID)
                                ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(subProductRows.Rows(k)("P_Barcod"), dtInformation.Rows(i)("Quantity") / subProductRows.Rows(k)("Quntity"), oSqlConnection, tra, Store_No, CompID, BranchID)
                            Catch ex As Exception
                                Throw
                            End Try
                        End If

                    Next k
                    ' dt is filled only on the component path, so lines that use alternatives
                    ' never reach UpdateManufacturingQty. The check uses the value read in the
                    ' last k iteration.
                    If dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)(0).ToString) < 0 Then
                        ChangeQuantityDataAcces.UpdateManufacturingQty(dtInformation.Rows(i)("Barcode"), oSqlConnection, tra)
                    End If
                End If
            Next i
            Try
                ' A GiftId of "-1" skips the gift update. Any error from UpdateGiftValue is caught
                ' and ignored, so the order still commits.
                If GiftId <> "-1" Then
                    UpdateGiftValue(GiftId, GiftValue, tra)
                End If
            Catch ex As Exception

            End Try

            Try
                ' An empty card number skips points. Earned CustomerPointCount is applied first,
                ' then paid points are applied as a negative amount, so 50 paid becomes -50. If
                ' either step throws, the empty Catch keeps any point change already made and the
                ' order still commits.
                If CustomerCardNo <> "" Then
                    UpdateCustomerPoints(CustomerCardNo, CustomerPointCount, oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)
                    If CDbl(CustomerPointPayed) > 0 Then
                        UpdateCustomerPoints(CustomerCardNo, CDbl(CustomerPointPayed) * -1, oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Commit is reached only when the header, every line, and all stock and material steps
            ' have succeeded.
            tra.Commit()
        Catch ex As Exception
            ' Saved is reset to 0 so the caller sees failure even when the header insert had
            ' worked. The log entry includes the hold number.
            Saved = 0
            tra.Rollback()
            If File.Exists(Directory.GetCurrentDirectory() & "\LogFile.txt") Then
                Dim Log = ""
                Log = "" & "  This error created on  invoice data acess adding inv." & table_No & " +1 " & ex.Message & "  " & DateTime.Now & "  "
                My.Computer.FileSystem.WriteAllText(Directory.GetCurrentDirectory() & "\\LogFile.txt", Log, True)
            End If
        Finally
            oSqlCommand.Dispose()
            ' The connection is closed only if it is still open, then the connection and
            ' transaction fields are disposed whether the save succeeded or not.
            If oSqlConnection.State <> ConnectionState.Closed Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Dispose()
            tra.Dispose()
        End Try
        ' Returns 1 only when the transaction was committed.
        Return Saved
    End Function

End Class
