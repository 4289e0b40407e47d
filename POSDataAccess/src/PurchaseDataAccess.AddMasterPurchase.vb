' Saves a purchase invoice header and its lines in one SQL Server transaction and reports whether
' it committed. AddNew_MasterPurchase updates or inserts the MasterPurchase row depending on
' CheckForUpdate. On update it deletes the invoice's SlavePurchase lines first. Then, for each row
' of dtInformation, it writes a line through AddNew_SalvePurchase, moves stock up or down
' according to Purchase_Status_No, and can rewrite the sale price. The helpers get the open
' connection cn, several also get tra, and the SQL runs through the class's shared oSqlCommand and
' tra members.
Imports POSDataAccess.ProductData
Imports POSDataAccess.RelatedMaterialOfProductDataAcces
Imports System.Data.SqlClient


Partial Public Class PurchaseDataAccess

    ''' <summary>
    ''' Returns True only when the header and every row are written and the transaction commits,
    ''' else False. The parameters are untyped, so comparisons such as Cheque_No &lt;&gt; -1 and the
    ''' arithmetic below rely on late binding. A ReceivedStore of Nothing selects the SQL texts
    ''' without a ReceivedStore column.
    ''' </summary>
    Public Shared Function AddNew_MasterPurchase(ByVal Cashier_No, ByVal point_No, ByVal Company_No, ByVal Branch_No, ByVal Store_No, ByVal Supplier_No, ByVal payment_type, ByVal Purchase_type_No, ByVal Purchase_Status_No, ByVal Tax_free_Card_No, ByVal Gift_Card_No, ByVal Cheque_No, ByVal Order_Type_No, ByVal Paid_Value, ByVal Change_Value, ByVal SupplierInvoiceNumber, ByVal Note, ByVal InvoiceWithTax, ByVal dtInformation, ByVal ChangePI, ByVal Purchase_No, ByVal SalePriceType, ByVal SalePriceWithTax, ByVal Sell_Date, ByVal NumDayCount, ByVal CS, ByVal CompID, ByVal BranchID, Optional ByVal PV_StoreNo = Nothing, Optional ByVal ReceivedStore = Nothing, Optional ByVal ifchangePrice = False) As Boolean
        Dim cn = New SqlConnection(SharedModule.ConStr(False))
        Dim result As Boolean = False
        Dim IsRecord As Boolean = True
        Dim id As Integer = 0, Count, i As Integer
        Dim Tax As Double = 0
        Dim oldPrice, P_Cost, quantity, PriceWithTax As Decimal
        oldPrice = 0
        P_Cost = 0
        quantity = 0
        PriceWithTax = 0

        Dim Barcod, ItemName As String
        Barcod = ""
        ItemName = ""

        oSqlCommand = New SqlCommand
        ' A positive result means the invoice already exists for this purchase number, company and
        ' branch. Its old SlavePurchase lines are deleted in the same batch as the header update,
        ' so the lines written below replace them instead of adding to them. Otherwise a new
        ' header is inserted.
        If CheckForUpdate(Purchase_No, Company_No, Branch_No) > 0 Then
            If Not IsNothing(ReceivedStore) Then
                ' This update takes Sell_Time and Year from the server clock (GETDATE) and also
                ' writes ReceivedStore.
                oSqlCommand.CommandText = " DELETE FROM SlavePurchase WHERE purchase_no = @Purchase_No 
and CompID = @Company_No and  BranchID = @Branch_No 
Update MasterPurchase SET  Sell_Date = @Sell_Date, Sell_Time = GETDATE(), Print_copy= 0, Cashier_No = @Cashier_No, 
point_No = @point_No, Company_No =@Company_No, Branch_No = @Branch_No, Store_No = @Store_No , Supplier_No = @Supplier_No , 
Year = YEAR(GETDATE()), Purchase_type_No = @Purchase_type_No,   Purchase_Status_No = @Purchase_Status_No , Tax_free_Card_No = @Tax_free_Card_No, 
Gift_Card_No = @Gift_Card_No , Cheque_No = @Cheque_No , Order_Type_No = @Order_Type_No, Paid_Value = @Paid_Value , 
Change_Value = @Change_Value,SupplierInvoiceNumber = @SupplierInvoiceNumber,Note = @Note,PurchaseTypeID  = @PurchaseTypeID,
InvoiceWithTax = @InvoiceWithTax,DayCount = @NumDayCount,ReceivedStore=@ReceivedStore where Purchase_No=@Purchase_No 
and Company_No = @Company_No and  Branch_No = @Branch_No "
            Else
                ' Unlike the other three texts, this one takes Year from the @Year parameter,
                ' which is derived from Sell_Date, and takes Sell_Time from @Sell_Time.
                oSqlCommand.CommandText = " DELETE FROM SlavePurchase WHERE purchase_no = @Purchase_No and CompID = @Company_No 
and  BranchID = @Branch_No 
Update MasterPurchase SET  Sell_Date = @Sell_Date, Sell_Time = @Sell_Time, Print_copy= 0, 
Cashier_No = @Cashier_No, point_No = @point_No, Company_No =@Company_No, Branch_No = @Branch_No, Store_No = @Store_No ,
Supplier_No = @Supplier_No , Year = @Year, Purchase_type_No = @Purchase_type_No,   Purchase_Status_No = @Purchase_Status_No , Tax_free_Card_No = @Tax_free_Card_No, 
Gift_Card_No = @Gift_Card_No , Cheque_No = @Cheque_No , Order_Type_No = @Order_Type_No, Paid_Value = @Paid_Value , 
Change_Value = @Change_Value,SupplierInvoiceNumber = @SupplierInvoiceNumber,Note = @Note,PurchaseTypeID  = @PurchaseTypeID,
InvoiceWithTax = @InvoiceWithTax,DayCount = @NumDayCount where Purchase_No=@Purchase_No 
and Company_No = @Company_No and  Branch_No = @Branch_No"
            End If
        Else
            If Not IsNothing(ReceivedStore) Then
                ' A new header starts with Print_copy 0, and its Year comes from the server's
                ' current year, not from Sell_Date.
                oSqlCommand.CommandText = " INSERT INTO MasterPurchase (Purchase_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, 
point_No, Company_No, Branch_No, Store_No, Supplier_No, Year, Purchase_type_No, Purchase_Status_No, Tax_free_Card_No, Gift_Card_No, 
Cheque_No, Order_Type_No, Paid_Value, Change_Value,SupplierInvoiceNumber,Note,PurchaseTypeID,InvoiceWithTax,DayCount,ReceivedStore)  VALUES (@Purchase_No,  @Sell_Date,@Sell_Time, 0,@Cashier_No,@point_No,@Company_No,
@Branch_No,@Store_No,@Supplier_No, YEAR(GETDATE()),@Purchase_type_No,@Purchase_Status_No,@Tax_free_Card_No,@Gift_Card_No,@Cheque_No,
@Order_Type_No,@Paid_Value,@Change_Value,@SupplierInvoiceNumber,@Note,@PurchaseTypeID,@InvoiceWithTax,@NumDayCount,@ReceivedStore)"
            Else
                oSqlCommand.CommandText = " INSERT INTO MasterPurchase (Purchase_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Supplier_No, Year, Purchase_type_No, Purchase_Status_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Order_Type_No, Paid_Value, Change_Value,SupplierInvoiceNumber,Note,PurchaseTypeID,InvoiceWithTax,DayCount)  VALUES (@Purchase_No,  @Sell_Date,@Sell_Time, 0,@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Supplier_No, YEAR(GETDATE()),@Purchase_type_No,@Purchase_Status_No,@Tax_free_Card_No,@Gift_Card_No,@Cheque_No,@Order_Type_No,@Paid_Value,@Change_Value,@SupplierInvoiceNumber,@Note,@PurchaseTypeID,@InvoiceWithTax,@NumDayCount)"

            End If
        End If
        oSqlCommand.Connection = cn
        oSqlCommand.Parameters.AddWithValue("@Purchase_No", Purchase_No)
        oSqlCommand.Parameters.AddWithValue("@Sell_Date", Sell_Date)
        ' Sell_Time is the calendar day of Sell_Date joined to the local clock's current hour,
        ' minute and second. Both the formatting and the parsing use the current culture.
        oSqlCommand.Parameters.AddWithValue("@Sell_Time", Convert.ToDateTime(Convert.ToDateTime((Sell_Date.ToString)).ToShortDateString + " " + Date.Now.ToString("HH:mm:ss")))
        ' @Year is referenced only by the update text without ReceivedStore.
        oSqlCommand.Parameters.AddWithValue("@Year", Convert.ToDateTime(Sell_Date).Year)
        oSqlCommand.Parameters.AddWithValue("@Cashier_No", (Cashier_No))
        oSqlCommand.Parameters.AddWithValue("@Company_No", (Company_No))
        oSqlCommand.Parameters.AddWithValue("@Branch_No", (Branch_No))
        oSqlCommand.Parameters.AddWithValue("@Store_No", (Store_No))
        oSqlCommand.Parameters.AddWithValue("@Supplier_No", (Supplier_No))
        oSqlCommand.Parameters.AddWithValue("@SupplierInvoiceNumber", (SupplierInvoiceNumber))
        oSqlCommand.Parameters.AddWithValue("@Purchase_type_No", (Purchase_type_No))
        oSqlCommand.Parameters.AddWithValue("@Purchase_Status_No", (Purchase_Status_No))
        oSqlCommand.Parameters.AddWithValue("@Order_Type_No", (Order_Type_No))
        ' PurchaseTypeID is filled from Order_Type_No, so both columns receive the same argument.
        oSqlCommand.Parameters.AddWithValue("@PurchaseTypeID", (Order_Type_No))
        oSqlCommand.Parameters.AddWithValue("@Paid_Value", (Paid_Value))
        oSqlCommand.Parameters.AddWithValue("@Change_Value", (Change_Value))

        ' -1 marks "no cheque" and is stored as NULL. The gift card and tax-free card below follow
        ' the same rule.
        If Cheque_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", (Cheque_No))
        Else
            oSqlCommand.Parameters.AddWithValue("@Cheque_No", DBNull.Value)
        End If

        If Gift_Card_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", (Gift_Card_No))
        Else
            oSqlCommand.Parameters.AddWithValue("@Gift_Card_No", DBNull.Value)
        End If
        If Tax_free_Card_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", (Tax_free_Card_No))
        Else
            oSqlCommand.Parameters.AddWithValue("@Tax_free_Card_No", DBNull.Value)
        End If
        oSqlCommand.Parameters.AddWithValue("@point_No", (point_No))
        oSqlCommand.Parameters.AddWithValue("@Note", (Note))
        oSqlCommand.Parameters.AddWithValue("@InvoiceWithTax", (InvoiceWithTax))
        oSqlCommand.Parameters.AddWithValue("@NumDayCount", (NumDayCount))
        ' The parameter is added only in the cases whose SQL text references @ReceivedStore.
        If Not IsNothing(ReceivedStore) Then
            oSqlCommand.Parameters.AddWithValue("@ReceivedStore", ReceivedStore)
        End If
        ' tra is cleared so that Finally rolls back only a transaction begun in this call. If
        ' cn.Open throws, tra stays Nothing and nothing is rolled back.
        tra = Nothing
        Try
            cn.Open()
            tra = cn.BeginTransaction
            oSqlCommand.Transaction = tra
            oSqlCommand.ExecuteNonQuery()
            ' id becomes 1 once the header is written. Every failure path sets it back to 0, and
            ' Finally turns that 0 into a rollback.
            id = 1
            ' Runs once, before any line is written, with the whole table and the supplier.
            AddSupplierItems(dtInformation, Supplier_No, cn)
            For RowIndex = 0 To dtInformation.Rows.Count - 1
                ' P_Cost, taken from UnitPriceWithTDS, drives the stock cost below. The
                ' SlavePurchase line is written from the row's separate P_Cost column.
                P_Cost = dtInformation.Rows(RowIndex)("UnitPriceWithTDS")
                quantity = dtInformation.Rows(RowIndex)("Quantity")
                Dim DisV As Decimal
                Dim Bouns As Decimal
                ' DiscountV is the line's total discount. It is subtracted from price times
                ' quantity in the cost formulas, and it is 0 when the column is absent.
                If dtInformation.Columns.Contains("DiscountV") Then
                    DisV = dtInformation.Rows(RowIndex)("DiscountV")
                Else
                    DisV = 0
                End If
                ' Bouns is optional too: the purchase screen's table (frmPurchase) has no bonus column.
                If dtInformation.Columns.Contains("Bouns") Then Bouns = dtInformation.Rows(RowIndex)("Bouns")
                Barcod = dtInformation.Rows(RowIndex)("Barcode")
                ItemName = dtInformation.Rows(RowIndex)("ItemName")
                Dim oldQaunt As Double
                oldQaunt = 0
                If dtInformation.Columns.Contains("OldQty") Then
                    ' OldQty is read only when the table has it (frmPurchase's has not). A DBNull
                    ' OldQty counts as 0, which treats the whole line as new stock.
                    If Not IsDBNull(dtInformation.Rows(RowIndex)("OldQty")) Then
                        oldQaunt = dtInformation.Rows(RowIndex)("OldQty")
                    End If
                Else
                    oldQaunt = 0
                End If
                ' A Tax of -1 means untaxed and counts as 0%.
                If dtInformation.Rows(RowIndex)("Tax") <> -1 Then
                    Tax = dtInformation.Rows(RowIndex)("Tax")
                Else
                    Tax = 0
                End If
                ' Only rows whose IsReplP1P2 is empty, False or 0 get a SlavePurchase line. The
                ' other rows skip the line but still move stock below.
                If dtInformation.Rows(RowIndex).Item("IsReplP1P2").ToString = "" Or dtInformation.Rows(RowIndex).Item("IsReplP1P2").ToString = "False" Or dtInformation.Rows(RowIndex).Item("IsReplP1P2").ToString = "0" Then
                    ' On a tax-inclusive invoice, the row's P_Cost is treated as including tax and
                    ' divided by (1 + Tax/100). For example, P_Cost 115 at 15% tax becomes 100.
                    If InvoiceWithTax Then
                        If SalePriceWithTax = True Then
                            ' When the sale price differs from the cost, it is passed as entered.
                            ' When they are equal, the sale price is divided by (1 + Tax/100) just
                            ' like the cost.
                            If dtInformation.Rows(RowIndex)("SalePrice") <> dtInformation.Rows(RowIndex)("P_cost") Then
                                ' A False result sets id to 0 and jumps past Commit. Finally then
                                ' rolls back everything in this call, including the header.
                                If AddNew_SalvePurchase(Purchase_No, Barcod, ItemName, dtInformation.Rows(RowIndex)("G_ID"), dtInformation.Rows(RowIndex)("Unit_No"), quantity, dtInformation.Rows(RowIndex)("Services"), dtInformation.Rows(RowIndex)("P_Cost") / ((Tax / 100) + 1), dtInformation.Rows(RowIndex)("Discount"), Tax, True, dtInformation.Rows(RowIndex)("SalePrice"), dtInformation.Rows(RowIndex)("IndexRow"), cn, dtInformation.Rows(RowIndex)("ExpairyDate"), Bouns, Company_No, Branch_No) = False Then
                                    id = 0
                                    GoTo EndOfTransaction
                                End If
                            Else
                                If AddNew_SalvePurchase(Purchase_No, Barcod, ItemName, dtInformation.Rows(RowIndex)("G_ID"), dtInformation.Rows(RowIndex)("Unit_No"), quantity, dtInformation.Rows(RowIndex)("Services"), dtInformation.Rows(RowIndex)("P_Cost") / ((Tax / 100) + 1), dtInformation.Rows(RowIndex)("Discount"), Tax, True, dtInformation.Rows(RowIndex)("SalePrice") / ((Tax / 100) + 1), dtInformation.Rows(RowIndex)("IndexRow"), cn, dtInformation.Rows(RowIndex)("ExpairyDate"), Bouns, Company_No, Branch_No) = False Then
                                    id = 0
                                    GoTo EndOfTransaction
                                End If
                            End If
                        Else
                            ' Sale prices entered without tax are passed unchanged; only the cost
                            ' loses its tax.
                            If AddNew_SalvePurchase(Purchase_No, Barcod, ItemName, dtInformation.Rows(RowIndex)("G_ID"), dtInformation.Rows(RowIndex)("Unit_No"), quantity, dtInformation.Rows(RowIndex)("Services"), dtInformation.Rows(RowIndex)("P_Cost") / ((Tax / 100) + 1), dtInformation.Rows(RowIndex)("Discount"), Tax, True, dtInformation.Rows(RowIndex)("SalePrice"), dtInformation.Rows(RowIndex)("IndexRow"), cn, dtInformation.Rows(RowIndex)("ExpairyDate"), Bouns, Company_No, Branch_No) = False Then
                                id = 0
                                GoTo EndOfTransaction
                            End If
                        End If
                    Else
                        ' Without invoice tax, both cost and sale price are passed exactly as
                        ' entered.
                        If AddNew_SalvePurchase(Purchase_No, Barcod, ItemName, dtInformation.Rows(RowIndex)("G_ID"), dtInformation.Rows(RowIndex)("Unit_No"), quantity, dtInformation.Rows(RowIndex)("Services"), dtInformation.Rows(RowIndex)("P_Cost"), dtInformation.Rows(RowIndex)("Discount"), Tax, True, dtInformation.Rows(RowIndex)("SalePrice"), dtInformation.Rows(RowIndex)("IndexRow"), cn, dtInformation.Rows(RowIndex)("ExpairyDate"), Bouns, Company_No, Branch_No) = False Then
                            id = 0
                            GoTo EndOfTransaction
                        End If
                    End If
                End If
                ' Statuses 1, 4, 6 and 7 recompute cost before adding stock. Statuses 3 and 5
                ' take stock out without recomputing. Status 2 changes no stock.
                If Purchase_Status_No = 1 Or Purchase_Status_No = 4 Or Purchase_Status_No = 6 Or Purchase_Status_No = 7 Then
                    ' oldPrice is the unit cost posted with the stock. When the sale price differs
                    ' from the cost, it is P_Cost as entered, made positive.
                    If dtInformation.Rows(RowIndex)("SalePrice") <> dtInformation.Rows(RowIndex)("P_cost") Then
                        oldPrice = Math.Abs(P_Cost)
                        PriceWithTax = Math.Abs(((((P_Cost * quantity) - DisV) / (quantity + Bouns)) / ((Tax / 100) + 1)))
                    ElseIf Tax_free_Card_No = 0 Then
                        oldPrice = Math.Abs(P_Cost)
                        If SalePriceWithTax Then
                            PriceWithTax = Math.Abs(((((P_Cost * quantity) - DisV) / (quantity + Bouns)) / ((Tax / 100) + 1)))
                            oldPrice = Math.Abs(P_Cost) / ((Tax / 100) + 1)
                        Else
                            PriceWithTax = Math.Abs((((P_Cost * quantity) - DisV) / (quantity + Bouns)))
                        End If
                    Else
                        ' Otherwise the tax is reread from the product by barcode, and oldPrice
                        ' becomes the net average cost after discount and bonus. For example,
                        ' P_Cost 23, quantity 10, DisV 0, bonus 0 and Tax 15 give 230 / 10 / 1.15
                        ' = 20. With a bonus of 2 the same line gives 230 / 12 / 1.15, about
                        ' 16.67. If quantity plus bonus is 0, the Decimal division throws, and the
                        ' Catch block rolls the invoice back.
                        Tax = dtGetProductTaxByID(Barcod, Company_No, Branch_No)
                        oldPrice = Math.Abs(((((P_Cost * quantity) - DisV) / (quantity + Bouns)) / ((Tax / 100) + 1)))
                        PriceWithTax = Math.Abs(((((P_Cost * quantity) - DisV) / (quantity + Bouns)) / ((Tax / 100) + 1)))
                    End If
                    ' Stock moves by quantity plus bonus minus OldQty, so an edited invoice posts
                    ' only the difference. For example, OldQty 10 with a new quantity of 12 and 1
                    ' bonus adds 3. The stock and its cost are posted to Products for the sales store,
                    ' else to MultiStoreQuantity, inside the invoice's transaction; a failure throws.
                    IncreaseQuantityOfProductAllGrid((quantity + Bouns) - oldQaunt, oldPrice, Barcod, Store_No, cn, SalePriceWithTax, Company_No, Branch_No)
                ElseIf Purchase_Status_No = 3 Or Purchase_Status_No = 5 Then

                    ' oldPrice and PriceWithTax are not recomputed for statuses 3 and 5. They hold
                    ' the last values set in this loop, or 0 on the first row. These take the stock out.
                    ReducingQuantityOfProduct((quantity + Bouns) - oldQaunt, oldPrice, Barcod, Store_No, cn, SalePriceWithTax, Company_No, Branch_No)
                ElseIf Purchase_Status_No = 2 Then

                End If
                ' This runs for every row whatever the status. It writes the row's ItemSalePrice
                ' under its barcode inside the same transaction tra.
                If ifchangePrice = True Then
                    UpdatePriceByBarcode(dtInformation.Rows(RowIndex).Item("Barcode"), dtInformation.Rows(RowIndex).Item("ItemSalePrice"), cn, tra, Company_No, Branch_No)
                End If
            Next
            Dim dt = New DataTable
            Dim dtaltrat = New DataTable
            For i = 0 To dtInformation.Rows.Count - 1
                Dim CounterSubProduct As Integer = 0
                dt.Rows.Clear()
                Dim SubProductCount As Integer = 0
                dt = GetSubProductOnOpenConniction(cn, tra, dtInformation.Rows(i).Item("P_ID"), Company_No, Branch_No)
                If dt.Rows.Count <= 0 Then
                    SubProductCount = 1
                    dt = GetSubProductBarcod_AltratOnOpenConniction(cn, tra, dtInformation.Rows(i).Item("P_ID"), Company_No, Branch_No)
                    If dt.Rows.Count > 0 Then
                        Dim dtC As DataTable = GetSubProductOnOpenConniction(cn, tra, dt.Rows(0)("P_Barcod"), Company_No, Branch_No)
                        Count = dtC.Rows.Count
                        If Count = 1 Then
                            CounterSubProduct = 1
                        End If

                    End If
                    If Count > 1 Then
                        For s = 0 To dtInformation.Rows.Count - 1
                            dt = GetSubProductBarcod_AltratOnOpenConniction(cn, tra, dtInformation.Rows(s).Item("P_ID"), Company_No, Branch_No)
                            If dt.Rows.Count > 0 Then
                                CounterSubProduct = CounterSubProduct + 1
                            End If
                        Next
                    End If


                End If

                If dt.Rows.Count > 0 Then
                    Dim dt_G As New DataTable
                    For k = 0 To dt.Rows.Count - 1
                        If SubProductCount = 0 Then
                            dtaltrat = SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(cn, tra, dt.Rows(k)("Barcod_Altrat"), Company_No, Branch_No)
                        Else
                            dtaltrat = SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(cn, tra, dt.Rows(k)("P_Barcod"), Company_No, Branch_No)

                        End If
                        If dtaltrat.Rows.Count > 0 Then
                            If SubProductCount = 0 Then
                                If dtaltrat.Rows(0)("Tax") <> -1 Then
                                    Tax = dtaltrat.Rows(0)("Tax")
                                Else
                                    Tax = 0
                                End If
                            ElseIf SubProductCount = 1 And Count = CounterSubProduct Then
                                If dtaltrat.Rows(0)("Tax") <> -1 Then
                                    Tax = dtaltrat.Rows(0)("Tax")
                                Else
                                    Tax = 0
                                End If
                            End If

                        End If
                    Next

                End If
            Next

            ' Commit is reached only after every row succeeds. Each GoTo jumps over it.
            tra.Commit()
' A GoTo lands here with id still 0, then leaves the Try block through Finally, which rolls back.
EndOfTransaction:
        Catch ex As Exception

            ' Any exception turns into a False result. Its message goes only to the debug output
            ' and is not rethrown.
            id = 0
            Debug.Print(ex.Message)
        Finally
            ' Rollback happens only when the call failed after a transaction was begun. After a
            ' successful Commit, id is 1 and this branch is skipped.
            If id = 0 And Not IsNothing(tra) Then
                tra.Rollback()
            End If
            oSqlCommand.Dispose()
            ' The connection is closed and disposed on every path, including failures.
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
            cn.Dispose()
            If Not IsNothing(tra) Then
                tra.Dispose()
            End If
        End Try
        ' The Integer is converted to the Boolean return value, so 1 gives True and 0 gives False.
        Return (id)
    End Function


End Class
