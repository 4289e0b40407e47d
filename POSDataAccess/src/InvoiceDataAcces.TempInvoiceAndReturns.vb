' Saves a point-of-sale sale into temporary invoice tables inside one transaction, and reads back
' invoice lines and return records. AddNew_MasterInvoiceTemp inserts the master row and one
' temporary slave row per line item. It then reduces stock, expands each product into its
' components or alternative products so their stock is reduced too, and adjusts gift and customer
' point balances before committing. Any thrown failure rolls all of this back. The method uses the
' instance fields oSqlCommand, oSqlConnection and tra, and disposes them at the end of every call.
' The Shared readers each open their own connection from SharedModule.ConStr(False).
Imports System.Data.SqlClient
Imports System.Net.Http
Imports sqlH.DataAccessLayer
Imports System.Resources
Imports POSBuissnes

Partial Public Class InvoiceDataAcces

#Region "   Invoice Temp"

    ''' <summary>
    ''' Returns 1 when the transaction commits and 0 when anything throws and it is rolled back. The
    ''' Sell_Date and Sell_Time arguments are not bound; the server clock fills those columns. Items
    ''' are read from dtInformation, which must contain the columns used below, such as IsReplP1P2,
    ''' SalePrice, P2, Tax, IndexRow, P_ID, Barcode and Quantity.
    ''' </summary>
    Public Function AddNew_MasterInvoiceTemp(ByVal Invoice_No As Integer, ByVal Sell_Date As DateTime, ByVal Sell_Time As DateTime, ByVal Print_copy As Integer, ByVal Cashier_No As Integer, ByVal point_No As Integer, ByVal Company_No As Integer, ByVal Branch_No As Integer, ByVal Store_No As Integer, ByVal Customer_No As Integer, ByVal Year As Integer, ByVal Paid_Value As Double, ByVal payment_type_No As Integer, ByVal Invoice_Status_No As Integer, ByVal Order_Type_No As Integer, ByVal Delivery_Man_No As Integer, ByVal Tax_free_Card_No As String, ByVal Gift_Card_No As String, ByVal Cheque_No As String, ByVal Capten_No As Integer, ByVal Delivery_Status_No As Integer, ByVal Payment_Value As Double, ByVal ReservationTable_ID As String, ByRef dtInformation As DataTable, ByVal GiftId As String, ByVal GiftValue As String, ByVal CardType As String, ByVal CustomerCardNo As String, ByVal CustomerPointCount As String, ByVal CustomerPointPayed As String, ByVal PointValue As String, ByVal flag As Integer, ByVal waterID As Integer, ByVal Cust_CarNumber As String, ByVal CarOdometer As Double, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean) As Integer


        ' A fresh command is stored in the instance field on every call; the Finally block
        ' disposes it.
        oSqlCommand = New SqlClient.SqlCommand

        ' Sell_Date gets the server date only, and Sell_Time gets the full server timestamp, so
        ' both come from the same SYSDATETIME() value.
        oSqlCommand.CommandText = "INSERT INTO MasterInvoiceTemp " & _
                                  "(Invoice_No, Sell_Date, Sell_Time, Print_copy, Cashier_No, point_No, Company_No, Branch_No, Store_No, Customer_No, Year, payment_type_No, Invoice_Status_No, Delivery_Man_No, Capten_No, Tax_free_Card_No, Gift_Card_No, Cheque_No, Delivery_Status_No, Order_Type_No, Paid_Value, Payment_Value, ReservationTable_ID, CardType, PointValue, waterID, Cust_CarNumber, CarOdometer) VALUES    " &
                                  " (@Invoice_No, CONVERT(Date, SYSDATETIME()), SYSDATETIME(),@Print_copy,@Cashier_No,@point_No,@Company_No,@Branch_No,@Store_No,@Customer_No,@Year,@payment_type_No,@Invoice_Status_No,@Delivery_Man_No,@Capten_No,@Tax_free_Card_No,@Gift_Card_No,@Cheque_No,@Delivery_Status_No,@Order_Type_No,@Paid_Value,@Payment_Value,@ReservationTable_ID,@CardType,@PointValue,@waterID,@Cust_CarNumber ,@CarOdometer)"


        oSqlCommand.Connection = oSqlConnection
        ' Values without a "not set" sentinel are bound as given; the sentinel-bearing ones
        ' follow.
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


        ' ReservationTable_ID is a String, so VB converts it to a number for this test. A
        ' non-numeric value throws here, before the connection is opened. A value of -1 stores
        ' NULL.
        If ReservationTable_ID <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", ReservationTable_ID)
        Else
            oSqlCommand.Parameters.AddWithValue("@ReservationTable_ID", DBNull.Value)
        End If


        ' For each integer key below, -1 means "none" and is stored as NULL rather than as -1.
        If Delivery_Status_No <> -1 Then
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", Delivery_Status_No)
        Else
            oSqlCommand.Parameters.AddWithValue("@Delivery_Status_No", DBNull.Value)
        End If


        ' String keys use the text "-1" as their "none" sentinel, and that value is stored as
        ' NULL.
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
        ' An empty CardType, rather than "-1", is the sentinel for NULL here.
        If CardType <> "" Then
            oSqlCommand.Parameters.AddWithValue("@CardType", CardType)
        Else
            oSqlCommand.Parameters.AddWithValue("@CardType", DBNull.Value)

        End If
        ' PointValue must convert to Double. The conversion runs before the connection is opened,
        ' so a bad value throws without starting a transaction.
        oSqlCommand.Parameters.AddWithValue("@PointValue", CDbl(PointValue))
        Dim res As Integer = 0
        ' Every later call that receives oSqlConnection and tra joins this transaction, so a
        ' rollback undoes their writes together with the master insert.
        oSqlConnection.Open()
        tra = oSqlConnection.BeginTransaction()
        oSqlCommand.Transaction = tra

        ' When flag = 0 the master insert is skipped but still counts as success, so only the
        ' lines, stock and points are processed. An insert error is swallowed; res stays 0, and
        ' the check below turns that into a rollback.
        If flag = 0 Then
            res = 1
        Else
            Try
                oSqlCommand.ExecuteNonQuery()
                res = 1

            Catch ex As Exception
            End Try
        End If
        Dim GetProductManufacturingQty As DataTable
        Dim ProductInfo As DataTable
        Dim SubAlterativeProductsCount As Integer
        Dim MatchedSubAlterativeProduct As Integer

        Try

            ' Throwing here sends control to the outer Catch, which sets res to 0 and rolls back.
            If res = 0 Then Throw New Exception("Save Failed")
            For i As Integer = 0 To dtInformation.Rows.Count - 1
                Dim SalePrice As String
                ' The price comes from P2 for rows flagged IsReplP1P2 and from SalePrice
                ' otherwise.
                If dtInformation.Rows(i)("IsReplP1P2") = False Then
                    SalePrice = dtInformation.Rows(i)("SalePrice")
                Else
                    SalePrice = dtInformation.Rows(i)("P2")
                End If
                Dim itemIndex As Integer = dtInformation.Rows(i)("IndexRow")

                Dim itemTax As String
                ' A Tax of -1 means the item has no tax, so 0 is passed on.
                If dtInformation.Rows(i)("Tax") <> -1 Then
                    itemTax = dtInformation.Rows(i)("Tax")
                Else
                    itemTax = 0
                End If

                ' Only rows with IsReplP1P2 False are written as slave rows. Flagged rows still
                ' take part in the stock and component steps below.
                If dtInformation.Rows(i)("IsReplP1P2") = False Then


                    ' AddNew_SalveInvTemp must return exactly 1. Any other value aborts the whole
                    ' save.
                    If AddNew_SalveInvTemp(Invoice_No, dtInformation.Rows(i)("Barcode"), dtInformation.Rows(i)("ItemName"), dtInformation.Rows(i)("G_ID"), dtInformation.Rows(i)("Unit_No"), dtInformation.Rows(i)("Quantity"), dtInformation.Rows(i)("Services"), dtInformation.Rows(i)("P_Cost"), dtInformation.Rows(i)("Discount"), itemTax, True, SalePrice, itemIndex, point_No, Branch_No, dtInformation.Rows(i)("OfferQty"), dtInformation.Rows(i)("OfferPrice"), Cust_CarNumber) <> 1 Then

                        Throw New Exception("Save Failed")
                    End If


                End If

            Next
            ' Stock is reduced for every row of dtInformation in one call, inside the open
            ' transaction.
            ChangeQuantityDataAcces.ReducingQuantityOfProductOnOpenConniction(oSqlConnection, tra, dtInformation, Store_No, 1, Branch_No)
            Dim SubItemsList As New DataTable
            Dim AlterativeItemsList As New DataTable

            ' Each line is first looked up for direct components (IsProductBarcodObject = 0). Only
            ' if it has none is it looked up as an alternative mapping (IsProductBarcodObject =
            ' 1).
            For j As Integer = 0 To dtInformation.Rows.Count - 1
                ' The counters are reset for each line, so a match counted for one line does not
                ' carry over to the next.
                MatchedSubAlterativeProduct = 0
                SubAlterativeProductsCount = 0
                SubItemsList.Rows.Clear()
                Dim IsProductBarcodObject As Integer = 0
                SubItemsList = RelatedMaterialOfProductDataAcces.GetSubProductOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(j)("P_ID"), Company_No, Branch_No)
                If SubItemsList.Rows.Count <= 0 Then
                    IsProductBarcodObject = 1
                    ' For an alternative mapping, the components of the first mapped P_Barcod are
                    ' counted. If there is exactly one, the mapping is already fully matched.
                    SubItemsList = RelatedMaterialOfProductDataAcces.GetSubProductBarcod_AltratOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(j)("P_ID"), Company_No, Branch_No)
                    If SubItemsList.Rows.Count > 0 Then
                        Dim dataT As DataTable = RelatedMaterialOfProductDataAcces.GetSubProductOnOpenConniction(oSqlConnection, tra, SubItemsList.Rows(0)("P_Barcod"), Company_No, Branch_No)
                        SubAlterativeProductsCount = dataT.Rows.Count
                        If SubAlterativeProductsCount = 1 Then MatchedSubAlterativeProduct = 1
                    End If


                    ' With several components, the code counts how many invoice lines have an
                    ' alternative mapping. For example, 3 components and 3 mapped lines give 3 =
                    ' 3, so the alternative branch below runs. With only 2 mapped lines it is
                    ' skipped.
                    If SubAlterativeProductsCount > 1 Then
                        For k As Integer = 0 To dtInformation.Rows.Count - 1


                            Dim MappedList As DataTable = RelatedMaterialOfProductDataAcces.GetSubProductBarcod_AltratOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(k)("P_ID"), Company_No, Branch_No)
                            If MappedList.Rows.Count > 0 Then
                                MatchedSubAlterativeProduct = MatchedSubAlterativeProduct + 1
                            End If
                        Next
                    End If
                End If
                ' The sold barcode's manufacturing quantity is reduced by the line quantity for
                ' every line, before its components are handled. The read at the component step
                ' therefore sees the reduced value.
                ChangeQuantityDataAcces.ReducingManufacturingQtyOfProductOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(j)("Quantity"), dtInformation.Rows(j)("Barcode"))
                If SubItemsList.Rows.Count > 0 Then

                    ' The table starts out empty, so the check after the loop does nothing unless
                    ' the direct-component branch fills it.
                    GetProductManufacturingQty = New DataTable
                    For k As Integer = 0 To SubItemsList.Rows.Count - 1
                        ' The component quantity is the per-unit Quntity times the line Quantity.
                        ' For example, 2 per unit times 3 sold gives 6.
                        GetRelatedMaterialOfProduct(SubItemsList.Rows(k)("Barcod_Altrat"), Invoice_No, SubItemsList.Rows(k)("Quntity") * dtInformation.Rows(j)("Quantity"), Store_No)
                        If IsProductBarcodObject = 0 Then

                            ' Direct components are looked up by Barcod_Altrat, and alternatives
                            ' by P_Barcod. Both lookups use _CompID and _BranchID rather than the
                            ' Company_No and Branch_No arguments.
                            ProductInfo = ProductData.SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(oSqlConnection, tra, SubItemsList.Rows(k)("Barcod_Altrat"), _CompID, _BranchID)
                        Else

                            ProductInfo = ProductData.SelectProductInformationsAndTaxValue_ByIDOnOpenConniction(oSqlConnection, tra, SubItemsList.Rows(k)("P_Barcod"), _CompID, _BranchID)
                        End If
                        If IsProductBarcodObject = 0 Then

                            Dim productTax As String
                            ' A missing product row or a Tax of -1 gives a tax of 0.
                            If ProductInfo.Rows.Count > 0 Then
                                If ProductInfo.Rows(0)("Tax") <> -1 Then
                                    productTax = ProductInfo.Rows(0)("Tax")
                                Else
                                    productTax = 0
                                End If
                            Else
                                productTax = 0
                            End If
                            Try
                                ' Errors here are swallowed, so a component with no product row is
                                ' simply not recorded, and the sale still commits.
                                RelatedMaterialOfProductDataAcces.addAltrativProduct(Invoice_No, ProductInfo.Rows(0)("P_Barcode"), ProductInfo.Rows(0)("P_Unit_No"), SubItemsList.Rows(k)("Quntity") * dtInformation.Rows(j)("Quantity"), ProductInfo.Rows(0)("P_Cost"), productTax, True, ProductInfo.Rows(0)("P_ADesc"), ProductInfo.Rows(0)("P_Services"), ProductInfo.Rows(0)("P_SubCat_No"), ProductInfo.Rows(0)("P_Price1"), dtInformation.Rows(j)("P_ID"), oSqlConnection, tra, Company_No, Branch_No)
                            Catch ex As Exception

                            End Try

                            Try
                                ' The sold product's manufacturing quantity is read back after the
                                ' reduction above. A negative value means that many units were
                                ' sold beyond what was prepared.
                                GetProductManufacturingQty = ProductData.SelectProductManufacturingQtyOnOpenConniction(oSqlConnection, tra, dtInformation.Rows(j)("Barcode"), Company_No, Branch_No)

                                ' When the quantity is short, component stock is reduced for the
                                ' shortfall. For example, Quntity 2 and a manufacturing quantity
                                ' of -3 reduce the component by 2 × 3 = 6. Otherwise the component
                                ' is reduced by Quntity once. Errors in this block are swallowed.
                                If Val(GetProductManufacturingQty.Rows(0)(0).ToString) < 0 Then
                                    ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(SubItemsList.Rows(k)("Barcod_Altrat"), SubItemsList.Rows(k)("Quntity") * Math.Abs(Val(GetProductManufacturingQty.Rows(0)(0).ToString)), oSqlConnection, tra, Store_No, _CompID, _BranchID)

                                Else
                                    ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(SubItemsList.Rows(k)("Barcod_Altrat"), SubItemsList.Rows(k)("Quntity"), oSqlConnection, tra, Store_No, _CompID, _BranchID)

                                End If
                            Catch ex As Exception

                            End Try

                        ElseIf IsProductBarcodObject = 1 And SubAlterativeProductsCount = MatchedSubAlterativeProduct Then
                            ' This branch runs only for alternatives whose components were all
                            ' matched. The quantity is the line Quantity divided by Quntity; for
                            ' example, 6 sold with Quntity 3 records and deducts 2.
                            Dim productTax As String
                            If ProductInfo.Rows.Count > 0 Then
                                If ProductInfo.Rows(0)("Tax") <> -1 Then
                                    productTax = ProductInfo.Rows(0)("Tax")
                                Else
                                    productTax = 0
                                End If
                            Else
                                productTax = 0
                            End If
                            ' Unlike the direct-component branch, errors here are rethrown, so the
                            ' whole sale rolls back.
                            Try

                                RelatedMaterialOfProductDataAcces.addAltrativProduct(Invoice_No, ProductInfo.Rows(0)("P_Barcode"), ProductInfo.Rows(0)("P_Unit_No"), dtInformation.Rows(j)("Quantity") / SubItemsList.Rows(k)("Quntity"), ProductInfo.Rows(0)("P_Cost"), productTax, True, ProductInfo.Rows(0)("P_ADesc"), ProductInfo.Rows(0)("P_Services"), ProductInfo.Rows(0)("P_SubCat_No"), ProductInfo.Rows(0)("P_Price1"), dtInformation.Rows(j)("P_ID"), oSqlConnection, tra, Company_No, Branch_No)
                                ChangeQuantityDataAcces.ReducingQuantityOfProductByBarCodeAndQuantity(SubItemsList.Rows(k)("P_Barcod"), dtInformation.Rows(j)("Quantity") / SubItemsList.Rows(k)("Quntity"), oSqlConnection, tra, Store_No, _CompID, _BranchID)

                            Catch ex As Exception
                                Throw
                            End Try
                        End If

                    Next
                    ' This uses the value read for the last component only. When it is negative,
                    ' UpdateManufacturingQty is applied to the sold barcode.
                    If GetProductManufacturingQty.Rows.Count > 0 Then
                        If Val(GetProductManufacturingQty.Rows(0)(0).ToString) < 0 Then
                            ChangeQuantityDataAcces.UpdateManufacturingQty(dtInformation.Rows(j)("Barcode"), oSqlConnection, tra)
                        End If
                    End If
                End If
            Next
            ' Gift value updates are attempted only when GiftId is not "-1", and their failures do
            ' not stop the commit.
            Try
                If GiftId <> "-1" Then
                    UpdateGiftValue(GiftId, GiftValue, tra)
                End If
            Catch ex As Exception

            End Try

            Try
                ' Earned points are added first. Any paid points are then applied as a negative
                ' amount. CustomerPointPayed is a String, so VB converts it to a number for the >
                ' 0 test. Errors in this block are swallowed.
                If CustomerCardNo <> "" Then

                    UpdateCustomerPoints(CustomerCardNo, CustomerPointCount, oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)
                    If CustomerPointPayed > 0 Then
                        UpdateCustomerPoints(CustomerCardNo, CustomerPointPayed * (-1), oSqlConnection, tra, TotalOfPointWithoutTax, ActiveCustPoint)

                    End If
                End If
            Catch ex As Exception

            End Try

            ' The commit is reached only when no unhandled exception occurred above.
            tra.Commit()

        Catch ex As Exception
            ' Any exception that reaches here, including the "Save Failed" throws and the rethrow
            ' from the alternative branch, makes the method return 0.
            res = 0
            tra.Rollback()
        Finally
            ' The shared command, connection and transaction are always disposed, so each call
            ' needs a usable oSqlConnection assigned before it runs.
            oSqlCommand.Dispose()
            If Not oSqlConnection.State = ConnectionState.Closed Then
                oSqlConnection.Close()
            End If
            oSqlConnection.Dispose()
            tra.Dispose()
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Returns all stored slave invoice columns for one invoice, barcode and branch. On any error
    ''' it prints the message to debug output and returns an empty table instead of throwing.
    ''' </summary>
    Public Shared Function Get_DtInvoiceSlaveInfoByPorductId(ByVal InvoiceId As Integer, ByVal barcode As String, ByVal BranchId As Integer) As DataTable

        Dim cn As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim da As New SqlClient.SqlDataAdapter
        Dim MyTable As New DataTable
        Dim Sql As String = ""
        Try
            Sql = "SELECT * FROM SlaveInv WHERE Inv_No = @InvoiceId And Item_Barcode = @barcode and BranchNo = @BranchId "
            Using SqlCom As New SqlClient.SqlCommand(Sql, cn)
                SqlCom.Parameters.AddWithValue("@InvoiceId", InvoiceId)
                ' A Nothing barcode is sent as DBNull. Under SQL Server's default null comparison,
                ' that matches no rows.
                SqlCom.Parameters.AddWithValue("@barcode", If(barcode, CObj(DBNull.Value)))
                ' BranchId is sent as text, so SQL Server converts it when comparing it with
                ' BranchNo.
                SqlCom.Parameters.AddWithValue("@BranchId", BranchId.ToString())
                cn.Open()
                da.SelectCommand = SqlCom
                da.Fill(MyTable)
            End Using
            Return MyTable
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return New DataTable
        Finally
            ' The connection is disposed whether the query succeeded or failed.
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the master return rows whose Master_No equals invoiceNo for the given company and
    ''' branch. On error the message goes to debug output and the function returns Nothing, because
    ''' the Catch has no Return.
    ''' </summary>
    Public Shared Function GetInvoiceMasterReturnInformationByInvNO(ByVal invoiceNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim cn As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim ad As New SqlClient.SqlDataAdapter
        Dim Sql = ""
        Dim Dt As New DataTable
        Try
            cmd.Connection = cn
            ' The invoice number is matched against the return's own number, Master_No, not
            ' against its referenced sale invoice.
            Sql = "SELECT * FROM  MasterReturnsProduct WHERE Master_No = @InvoiceId and Company_No =@CompID and Branch_No = @BranchID "
            cmd.CommandText = Sql
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@InvoiceId", invoiceNo)
            cn.Open()
            ad.SelectCommand = cmd
            ad.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the slave return rows for one return number and branch. CompID is accepted but not
    ''' used in the filter. On error the function returns Nothing after printing to debug output.
    ''' </summary>
    Public Shared Function GetInvoiceSlaveReturnInformationByInvNO(ByVal invoiceNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim cn As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim ad As New SqlClient.SqlDataAdapter
        Dim Sql = ""
        Dim Dt As New DataTable
        Try
            cmd.Connection = cn
            Sql = "SELECT * FROM  SlaveReturnsProduct WHERE Slave_No = @InvoiceId and  BranchNo= @BranchID  "
            cmd.CommandText = Sql
            cmd.Parameters.AddWithValue("@InvoiceId", invoiceNo)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cn.Open()
            ad.SelectCommand = cmd
            ad.Fill(Dt)
            Return Dt
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Looks up the return number whose ReferanceInvoiceNo is the given sale invoice. The result is
    ''' never 0 unless an error occurs, in which case a message box is shown and Number keeps
    ''' whatever value it had.
    ''' </summary>
    Public Shared Function Get_ReturnInvcoiceNo(ByVal invoiceNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim cn As New SqlClient.SqlConnection(SharedModule.ConStr(False))
        Dim cmd As New SqlClient.SqlCommand
        Dim cmdText As String = ""
        Dim Number As Integer = 0


        Try
            cmd.Connection = cn
            cn.Open()
            ' IsNull keeps a NULL Master_No from arriving as DBNull. When no row matches,
            ' ExecuteScalar returns Nothing, which becomes 0 when assigned to the Integer.
            cmdText = "SELECT isNull(Master_No,0) FROM MasterReturnsProduct WHERE ReferanceInvoiceNo = @InvoiceNo and Company_No = @CompID and Branch_No =@BranchID "
            cmd.Parameters.AddWithValue("@CompID", CompID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@InvoiceNo", invoiceNo)
            cmd.CommandText = cmdText
            Number = cmd.ExecuteScalar

            ' A result of 0, whether from no match or a zero Master_No, is returned as 1.
            If Number = 0 Then
                Number = Number + 1

            End If

        Catch ex As Exception
            MsgBox(" Get Last Invoice No " & ex.Message)
        Finally

            ' The connection is closed and the command disposed even after the message box.
            cn.Close()
            cmd.Dispose()
        End Try

        Return Number

    End Function

#End Region

End Class
