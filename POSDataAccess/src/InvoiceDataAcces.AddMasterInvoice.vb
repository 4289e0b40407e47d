' Saves a sale in one SQL Server transaction on the class-level oSqlConnection, oSqlCommand and
' tra. AddNew_MasterInvoice inserts the MasterInvoice header and adds a SlaveInv line per
' dtInformation row through AddNew_SalveInv. When TableNRIDBlack is -1 it also reduces store and
' manufacturing stock, records sub-product or alternative items, and updates gift value and
' customer points. An exception that reaches its outer Catch rolls all of this back and the method
' returns 0. UpdateSlaveInvoice rewrites existing invoice lines in a second transaction, and both
' methods open the shared connection themselves and close and dispose it in Finally.
Imports System.Data.SqlClient


Partial Public Class InvoiceDataAcces

    ''' <summary>
    ''' Returns 1 when the header, every line and the stock and points steps are committed, and 0
    ''' after a rollback. Most optional values use -1 (or "-1" for strings) as "not given" and are
    ''' stored as NULL. dtInformation must carry the columns read below (IndexRow, IsReplP1P2,
    ''' SalePrice, P2, Tax, Barcode, Quantity, P_ID and others).
    ''' </summary>
    Public Function AddNew_MasterInvoice(ByVal Invoice_No As Integer, ByVal Sell_Date As Date, ByVal Sell_Time As DateTime, ByVal Print_copy As Integer, ByVal Cashier_No As Integer,
                                         ByVal point_No As Integer, ByVal Company_No As Integer, ByVal Branch_No As Integer, ByVal Store_No As Integer, ByVal Customer_No As Integer,
                                         ByVal Year As Integer, ByVal Paid_Value As Double, ByVal payment_type_No As Integer, ByVal Invoice_Status_No As Integer, ByVal Order_Type_No As Integer,
                                         ByVal Delivery_Man_No As Integer, ByVal Tax_free_Card_No As String, ByVal Gift_Card_No As String, ByVal Cheque_No As String, ByVal Capten_No As Integer,
                                         ByVal Delivery_Status_No As Integer, ByVal Payment_Value As Double, ByVal ReservationTable_ID As String, ByRef dtInformation As DataTable,
                                         ByVal GiftId As String, ByVal GiftValue As String, ByVal CardType As String, ByVal CustomerCardNo As String, ByVal CustomerPointCount As String,
                                         ByVal CustomerPointPayed As String, ByVal PointValue As String, ByVal flag As Integer, ByVal waterID As Integer, ByVal Cust_CarNumber As String,
                                         ByVal CarOdometer As Double, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal TableNRIDBlack As Integer, ByVal Bypass As Boolean,
                                         ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean, Optional VisitorsNo As Integer = -1, Optional ID_Transaction As Integer = -1) As Integer

        ' Stays 0 unless the header insert succeeds or flag is 0; the outer Try throws on 0 so
        ' that nothing is committed.
        Dim result As Integer = 0
        ' Assigned to the class field so the Finally block below can dispose it; the later helper
        ' calls receive the connection and tra directly.
        oSqlCommand = New SqlCommand()
        ' Sell_Date and Sell_Time are filled from the database server clock by SYSDATETIME(), so
        ' the client's date and time arguments do not reach these columns.
        oSqlCommand.CommandText = "INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Print_copy, 
                                    Cashier_No, point_No, Company_No, Branch_No, Store_No, Customer_No, Year, 
                                    payment_type_No, Invoice_Status_No, Delivery_Man_No, Capten_No, 
                                    Tax_free_Card_No, Gift_Card_No, Cheque_No, Delivery_Status_No, 
                                    Order_Type_No, Paid_Value,Payment_Value,ReservationTable_ID,CardType,
                                    PointValue,waterID,Cust_CarNumber ,CarOdometer,VisitorNo,TransctionnID,
                                       CompID, Bypass) VALUES (@Invoice_No,CONVERT(Date,SYSDATETIME()),SYSDATETIME(),@Print_copy,
                                            @Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Customer_No,
                                            @Year,@payment_type_No,@Invoice_Status_No,@Delivery_Man_No,@Capten_No,
                                            @Tax_free_Card_No,@Gift_Card_No,@Cheque_No,@Delivery_Status_No,
                                            @Order_Type_No,@Paid_Value,@Payment_Value,@ReservationTable_ID,
                                            @CardType,@PointValue,@waterID,@Cust_CarNumber ,@CarOdometer,
                                            @VisitorsNo,@TransctionnID,@CompID,@Bypass)"

        ' oSqlConnection must be closed on entry, because Open is called further down and
        ' SqlConnection throws when opened twice.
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
        ' ReservationTable_ID is a string compared with the number -1, so VB converts it
        ' numerically; it must hold a number, and "-1" becomes NULL.
        If ReservationTable_ID <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", ReservationTable_ID)
        Else
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", DBNull.Value)
        End If
        ' From here on, each value equal to -1 is sent as DBNull.Value so the column is NULL
        ' rather than -1.
        If Delivery_Status_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", Delivery_Status_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", DBNull.Value)
        End If
        ' String sentinels are compared as text, so only exactly "-1" maps to NULL; an empty
        ' string is stored as an empty string.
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
        ' Customer numbers 0 and 2 are both stored as 1, -1 is stored as NULL, and anything else
        ' is kept. For example, 2 becomes 1, 1000000 stays 1000000, and -1 becomes NULL.
        If Customer_No = 0 Or Customer_No = 2 Then
            oSqlCommand.Parameters.AddWithValue("@Customer_No", 1)
        ElseIf Customer_No <> -1 Then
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
        ' CardType uses an empty string rather than "-1" as its "not given" value.
        If CardType <> "" Then
            oSqlCommand.Parameters.AddWithValue("@CardType", CardType)
        Else
            oSqlCommand.Parameters.AddWithValue("@CardType", DBNull.Value)
        End If
        ' VisitorsNo and ID_Transaction default to -1, so callers that omit them store NULL.
        If VisitorsNo <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@VisitorsNo", VisitorsNo)
        Else

            oSqlCommand.Parameters.AddWithValue("@VisitorsNo", DBNull.Value)
        End If


        If ID_Transaction <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@TransctionnID", ID_Transaction)
        Else
            oSqlCommand.Parameters.AddWithValue("@TransctionnID", DBNull.Value)
        End If

        ' CDbl throws on a non-numeric PointValue, and this happens before the connection is
        ' opened or the transaction begins.
        oSqlCommand.Parameters.AddWithValue("@PointValue", CDbl(PointValue))
        oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
        oSqlCommand.Parameters.AddWithValue("@Bypass", Bypass)
        ' Opening the connection and starting tra here makes the header insert and every later
        ' step commit or roll back together.
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction()
        oSqlCommand.Transaction = tra


        ' With flag = 0 the header insert is skipped and result is set to 1, but line items, stock
        ' and points still run. A failing insert is logged, and only when LogFile.txt already
        ' exists. Result stays 0 and the whole transaction is rolled back below.
        If (flag <> 0) Then
            Try
                oSqlCommand.ExecuteNonQuery()
                result = 1
            Catch ex As Exception
                ' The log path is built from the current working directory, so where the log lands
                ' depends on where the process was started.
                If IO.File.Exists(IO.Directory.GetCurrentDirectory() & "\" & "LogFile.txt") Then
                    Dim DateTxt As String = ""
                    DateTxt = "  This error created on  invoice data acess adding inv." & Invoice_No & " +1 " & ex.Message & "  " & DateTime.Now & "  "
                    My.Computer.FileSystem.WriteAllText(IO.Directory.GetCurrentDirectory() & "\" & "\LogFile.txt", DateTxt, True)
                    Debug.Print(ex.Message)
                End If
            End Try
        Else
            ' When flag is 0 no header row is written, yet the lines are still added against
            ' Invoice_No.
            result = 1
        End If
        Dim SubProductCount As Integer
        Try
            ' Throwing here sends a failed header straight to the outer Catch, which rolls back
            ' and logs "Save Failed".
            If result = 0 Then Throw New Exception("Save Failed")

            For indx As Integer = 0 To dtInformation.Rows.Count - 1
                Dim ProductPrice As Double = 0
                Dim ProductTax As Double = 0
                ' IndexRow identifies the line within the invoice; UpdateSlaveInvoice later finds
                ' the same line by Inv_No and IndexRow.
                Dim IndexRow As Integer = dtInformation.Rows(indx).Item("IndexRow")
                'Add Slave Invoice
                If dtInformation.Rows(indx).Item("IsReplP1P2") = False Then
                    ProductPrice = dtInformation.Rows(indx).Item("SalePrice")
                Else
                    ProductPrice = dtInformation.Rows(indx).Item("P2")
                End If
                ' A Tax value of -1 means "no tax" and becomes 0.
                If dtInformation.Rows(indx).Item("Tax") <> -1 Then
                    ProductTax = dtInformation.Rows(indx).Item("Tax")
                Else
                    ProductTax = 0
                End If

                ' Rounds to three decimals, with halves rounded away from zero. For example,
                ' 12.34567 becomes 12.346.
                Dim Price As Double = Math.Round(ProductPrice, 3, MidpointRounding.AwayFromZero)


                ' Only rows with IsReplP1P2 False get a SlaveInv line, so a P2-priced row adds no
                ' line here but is still used by the stock steps below.
                If dtInformation.Rows(indx).Item("IsReplP1P2") = False Then

                    If AddNew_SalveInv(Invoice_No, dtInformation.Rows(indx).Item("Barcode"), dtInformation.Rows(indx).Item("ItemName"),
                                       dtInformation.Rows(indx).Item("G_ID"), dtInformation.Rows(indx).Item("Unit_No"),
                                       dtInformation.Rows(indx).Item("Quantity"), dtInformation.Rows(indx).Item("Services"),
                                       dtInformation.Rows(indx).Item("P_Cost"), dtInformation.Rows(indx).Item("Discount"),
                                       ProductTax, True, Price, IndexRow, point_No, Branch_No, dtInformation.Rows(indx).Item("OfferQty"),
                                       dtInformation.Rows(indx).Item("OfferPrice"), Cust_CarNumber, CompID, BranchID, payment_type_No) <> 1 Then
                        ' One line that does not return 1 aborts the whole invoice, including the
                        ' header already inserted in tra.
                        Throw New Exception("Save Failed")
                    End If

                End If

            Next
            ' Cash sales (payment type 1) to customer 1000000 are only written to the log; this
            ' does not stop the save. This block creates the log file if it is missing.
            If payment_type_No = 1 And Customer_No = 1000000 Then
                Dim path As String
                ' Experiment with application data and write to a log file. 
                path = IO.Directory.GetCurrentDirectory() & "\" & "LogFile.txt"
                If IO.File.Exists(path) = False Then
                    ' Create a file to write to
                    IO.File.Create(path).Dispose()
                End If

                If IO.File.Exists(IO.Directory.GetCurrentDirectory() & "\" & "LogFile.txt") Then
                    Dim DateTxt As String = ""
                    DateTxt = vbNewLine & "  Inv no.=" & Invoice_No & " payment_type_No = cash And Customer_No = 1000000    " & DateTime.Now & "  "
                    My.Computer.FileSystem.WriteAllText(IO.Directory.GetCurrentDirectory() & "\" & "\LogFile.txt", DateTxt, True)
                End If
            End If
            ' Stock, sub-product, gift and point updates run only when TableNRIDBlack is -1; for
            ' any other value the invoice is committed with just its header and lines.
            If TableNRIDBlack = -1 Then

                ' Reduces store stock for every row of dtInformation at once, inside the same
                ' transaction.
                ChangeQuantityDataAcces.ReducingQuantityOfProductOnOpenConniction(oSqlConnection, tra, dtInformation, Store_No, CompID, Branch_No)

                Dim itemQty As Integer
                Dim dtItemQty As New DataTable
                Dim dtSubProduct As New DataTable

                For ph As Integer = 0 To dtInformation.Rows.Count - 1
                    itemQty = 0
                    ' The table is emptied and then replaced by the lookup below, so no rows carry
                    ' over from the previous invoice line.
                    dtItemQty.Rows.Clear()
                    Dim ProductAlter As Integer = 0
                    SubProductCount = 0
                    ' Looks up the line's sub-products by P_ID first; the alternative lookup is
                    ' used only when that returns no rows.
                    dtItemQty = RelatedMaterialOfProductDataAcces.GetSubProductOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(ph)("P_ID"), CompID, Branch_No)
                    If dtItemQty.Rows.Count <= 0 Then
                        ' ProductAlter = 1 switches the loop below to the P_Barcod columns and the
                        ' division-based quantity.
                        ProductAlter = 1
                        dtItemQty = RelatedMaterialOfProductDataAcces.GetSubProductBarcod_AltratOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(ph)("P_ID"), CompID, Branch_No)

                        If dtItemQty.Rows.Count > 0 Then
                            ' Counts the sub-products of the first alternative's P_Barcod. That
                            ' count decides whether the alternative branch below runs.
                            Dim dtBarcodeProduct As DataTable = RelatedMaterialOfProductDataAcces.GetSubProductOnOpenConniction(oSqlConnection, tra, dtItemQty.Rows(0)("P_Barcod"), CompID, Branch_No)
                            ' SubProductCount is declared outside the loops and is reset for each
                            ' line.
                            SubProductCount = dtBarcodeProduct.Rows.Count
                            If SubProductCount = 1 Then
                                itemQty = 1
                            End If
                        End If
                        ' When SubProductCount stays 0 (no alternatives, or the first alternative
                        ' has no sub-products), itemQty is also 0. The two are equal, so the
                        ' alternative branch still runs for any rows in dtItemQty.
                        If SubProductCount > 1 Then
                            ' itemQty counts invoice lines that have alternatives, and dtItemQty
                            ' keeps the alternatives of the current invoice line.
                            ' Example: 3 sub-products and 3 such lines give SubProductCount =
                            ' itemQty = 3, which enables the alternative branch below.
                            For [iS] As Integer = 0 To dtInformation.Rows.Count - 1

                                ' Runs one database lookup for each invoice line, inside the loop
                                ' over invoice lines, so the number of calls grows with the square
                                ' of the line count.
                                Dim dtLineAlt As DataTable = RelatedMaterialOfProductDataAcces.GetSubProductBarcod_AltratOnOpenConniction(oSqlConnection, tra, dtInformation.Rows([iS])("P_ID"), CompID, Branch_No)

                                If dtLineAlt.Rows.Count > 0 Then
                                    itemQty = itemQty + 1
                                End If
                            Next


                        End If

                    End If

                    ' Runs for every invoice line, whether or not sub-products or alternatives
                    ' were found.
                    ChangeQuantityDataAcces.ReducingManufacturingQtyOfProductOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(ph)("Quantity"), dtInformation.Rows(ph)("Barcode"))
                    If dtItemQty.Rows.Count > 0 Then
                        Dim QtyManuf As New DataTable
                        For ag As Integer = 0 To dtItemQty.Rows.Count - 1
                            ' The component quantity is the per-unit Quntity times the line
                            ' Quantity. For example, Quntity 2 and Quantity 3 give 6.
                            GetRelatedMaterialOfProduct(dtItemQty.Rows(ag)("Barcod_Altrat"), Invoice_No, dtItemQty.Rows(ag)("Quntity") * dtInformation.Rows(ph)("Quantity"), Store_No)
                            If ProductAlter = 0 Then


                                ' Product details come from Barcod_Altrat for sub-products and
                                ' from P_Barcod for alternatives, matching how each lookup table
                                ' is keyed.
                                dtSubProduct = ProductData.SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(oSqlConnection, tra, dtItemQty.Rows(ag)("Barcod_Altrat"), CompID, BranchID)
                            Else
                                dtSubProduct = ProductData.SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(oSqlConnection, tra, dtItemQty.Rows(ag)("P_Barcod"), CompID, BranchID)

                            End If

                            ' Tax is computed the same way as for invoice lines: -1, or a product
                            ' that is not found, gives 0.
                            If ProductAlter = 0 Then
                                Dim ProductTax As String
                                If dtSubProduct.Rows.Count > 0 Then
                                    If dtSubProduct.Rows(0)("Tax") <> -1 Then
                                        ProductTax = dtSubProduct.Rows(0)("Tax")
                                    Else
                                        ProductTax = 0
                                    End If
                                Else
                                    ProductTax = 0

                                End If


                                Try
                                    ' An exception here, including an empty dtSubProduct when
                                    ' Rows(0) is read, is caught and ignored, so the invoice still
                                    ' commits.
                                    RelatedMaterialOfProductDataAcces.addAltrativProduct(Invoice_No, dtSubProduct.Rows(0)("P_Barcode"),
                                                                                     dtSubProduct.Rows(0)("P_Unit_No"),
                                                                                     (dtItemQty.Rows(ag)("Quntity") * dtInformation.Rows(ph)("Quantity")),
                                                                                     dtSubProduct.Rows(0)("P_Cost"),
                                                                                     ProductTax, True, dtSubProduct.Rows(0)("P_ADesc"),
                                                                                     dtSubProduct.Rows(0)("P_Services"),
                                                                                     dtSubProduct.Rows(0)("P_SubCat_No"),
                                                                                     dtSubProduct.Rows(0)("P_Price1"), dtInformation.Rows(ph)("P_ID"),
                                                                                     oSqlConnection, tra, CompID, Branch_No)
                                Catch ex As Exception

                                End Try
                                Try
                                    QtyManuf = ProductData.SelectProductManufacturingQtyOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(ph)("Barcode"), Company_No, Branch_No)

                                    ' When the manufacturing quantity is negative, the component
                                    ' stock drops by Quntity times its absolute value; otherwise
                                    ' it drops by Quntity alone. For example, Quntity 2 and -5
                                    ' give 10.
                                    If Val(QtyManuf.Rows(0).Item(0).ToString) < 0 Then
                                        ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(dtItemQty.Rows(ag)("Barcod_Altrat"), dtItemQty.Rows(ag)("Quntity") * Math.Abs(Val(QtyManuf.Rows(0).Item(0).ToString)), oSqlConnection, tra, Store_No, CompID, BranchID)
                                    Else
                                        ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(dtItemQty.Rows(ag)("Barcod_Altrat"), dtItemQty.Rows(ag)("Quntity"), oSqlConnection, tra, Store_No, CompID, BranchID)
                                    End If
                                Catch ex As Exception

                                End Try

                            ElseIf (ProductAlter = 1 And SubProductCount = itemQty) Then
                                Dim ProductTax As String
                                If dtSubProduct.Rows.Count > 0 Then
                                    If dtSubProduct.Rows(0)("Tax") <> -1 Then
                                        ProductTax = dtSubProduct.Rows(0)("Tax")
                                    Else
                                        ProductTax = 0
                                    End If
                                Else
                                    ProductTax = 0

                                End If


                                Try
                                    ' The alternative quantity is the line Quantity divided by
                                    ' Quntity. For example, Quantity 6 and Quntity 2 give 3, and
                                    ' the same amount is taken from P_Barcod stock on the next
                                    ' statement.
                                    RelatedMaterialOfProductDataAcces.addAltrativProduct(Invoice_No, dtSubProduct.Rows(0)("P_Barcode"),
                                                                                     dtSubProduct.Rows(0)("P_Unit_No"),
                                                                                     (dtInformation.Rows(ph)("Quantity") / dtItemQty.Rows(ag)("Quntity")),
                                                                                     dtSubProduct.Rows(0)("P_Cost"),
                                                                                     ProductTax, True, dtSubProduct.Rows(0)("P_ADesc"),
                                                                                     dtSubProduct.Rows(0)("P_Services"),
                                                                                     dtSubProduct.Rows(0)("P_SubCat_No"),
                                                                                     dtSubProduct.Rows(0)("P_Price1"), dtInformation.Rows(ph)("P_ID"),
                                                                                     oSqlConnection, tra, CompID, Branch_No)
                                    ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(dtItemQty.Rows(ag)("P_Barcod"), (dtInformation.Rows(ph)("Quantity") / dtItemQty.Rows(ag)("Quntity")), oSqlConnection, tra, Store_No, CompID, BranchID)

                                Catch ex As Exception

                                End Try



                            End If

                        Next
                        ' QtyManuf is filled only in the sub-product branch, so for alternatives
                        ' it stays empty and this check is skipped. Only the value read for the
                        ' last component is tested.
                        If QtyManuf.Rows.Count > 0 Then
                            If Val(QtyManuf.Rows(0).Item(0).ToString) < 0 Then
                                ChangeQuantityDataAcces.UpdateManufacturingQty(dtInformation.Rows(ph)("Barcode"), oSqlConnection, tra)
                            End If
                        End If
                    End If
                Next

                Try
                    ' "-1" means no gift card was used; failures of the gift update are ignored.
                    If GiftId <> "-1" Then
                        UpdateGiftValue(GiftId, GiftValue, tra)
                    End If
                Catch ex As Exception
                End Try
                Try

                    If CustomerCardNo <> "" Then
                        ' CustomerPointCount is added first. When CustomerPointPayed is positive
                        ' it is then sent negated, so 50 earned and 20 paid give +50 followed by
                        ' -20.
                        UpdateCustomerPoints(CustomerCardNo, CustomerPointCount, oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)
                        ' CustomerPointPayed is a string compared with 0, so VB converts it to a
                        ' number; a non-numeric value throws into the surrounding Catch and is
                        ' ignored.
                        If CustomerPointPayed > 0 Then
                            UpdateCustomerPoints(CustomerCardNo, CustomerPointPayed * -1, oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)

                        End If
                    End If

                Catch ex As Exception
                End Try
            End If

            ' Commit is the last step of the Try, so any exception raised before it that is not
            ' caught inside skips the commit and reaches the rollback.
            tra.Commit()
        Catch ex As Exception

            ' Resets result even after a successful header insert, so the caller sees 0 whenever
            ' the transaction is rolled back.
            result = 0
            tra.Rollback()
            If IO.File.Exists(IO.Directory.GetCurrentDirectory() & "\" & "LogFile.txt") Then
                Dim DateTxt As String = ""
                DateTxt = "  This error created on  invoice data acess adding inv." & Invoice_No & " +1 " & ex.Message & "  " & DateTime.Now & "  "
                My.Computer.FileSystem.WriteAllText(IO.Directory.GetCurrentDirectory() & "\" & "\LogFile.txt", DateTxt, True)
            End If
        Finally
            oSqlCommand.Dispose()
            ' The connection is closed and disposed here whatever the outcome, and the transaction
            ' is disposed last.
            If oSqlConnection.State <> ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            tra.Dispose()
        End Try
        ' Only 1 or 0 is returned; the new invoice's key is not returned.
        Return result

    End Function


    ''' <summary>
    ''' Runs one UPDATE of SlaveInv per row of dtInformation, on the invoice's line of that row's
    ''' IndexRow, mapping DiscountV, TaxV and ServicesV to the *_Per columns. Returns 1, or 0 when
    ''' an update or the commit throws.
    ''' </summary>
    Public Function UpdateSlaveInvoice(ByVal Invoice_No As Integer, ByRef dtInformation As DataTable) As Integer
        ' Starts at 1, so an empty dtInformation commits an empty transaction and returns 1.
        Dim result As Integer = 1
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction()
        Try
            For indx As Integer = 0 To dtInformation.Rows.Count - 1
                oSqlCommand = New SqlCommand()
                oSqlCommand.CommandText = "UPDATE SlaveInv SET  Qty = @Qty ,Discount_Per=@Discount_Per,Tax_Per =@Tax_Per,Service_Per = @Service_Per,Sell_Price = @Sell_Price  where Inv_No =@Invoice_No and IndexRow=@IndexRow "
                oSqlCommand.Connection = oSqlConnection
                oSqlCommand.Parameters.AddWithValue("@Invoice_No", Invoice_No)
                ' A row whose IndexRow matches no existing line updates nothing and raises no
                ' error.
                oSqlCommand.Parameters.AddWithValue("@IndexRow", dtInformation.Rows(indx).Item("IndexRow"))
                oSqlCommand.Parameters.AddWithValue("@Qty", dtInformation.Rows(indx).Item("Quantity"))
                oSqlCommand.Parameters.AddWithValue("@Discount_Per", dtInformation.Rows(indx).Item("DiscountV"))
                oSqlCommand.Parameters.AddWithValue("@Tax_Per", dtInformation.Rows(indx).Item("TaxV"))
                oSqlCommand.Parameters.AddWithValue("@Service_Per", dtInformation.Rows(indx).Item("ServicesV"))
                oSqlCommand.Parameters.AddWithValue("@Sell_Price", dtInformation.Rows(indx).Item("SalePrice"))
                ' SqlCommand requires Transaction to be set while the connection has an open local
                ' transaction; without it ExecuteNonQuery throws.
                oSqlCommand.Transaction = tra
                oSqlCommand.ExecuteNonQuery()
            Next
            tra.Commit()
        Catch ex As Exception
            result = 0
            ' One failing row undoes the updates of all earlier rows.
            tra.Rollback()
        Finally
            ' With zero rows no command is created here, so the field may still hold an earlier
            ' command; the check covers a field that is Nothing.
            If oSqlCommand IsNot Nothing Then oSqlCommand.Dispose()
            If oSqlConnection.State <> ConnectionState.Closed Then oSqlConnection.Close()
            oSqlConnection.Dispose()
            tra.Dispose()
        End Try
        Return result
    End Function

End Class
