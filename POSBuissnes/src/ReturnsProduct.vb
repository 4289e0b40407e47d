' Records product returns: each save reads the highest return number, writes a return header one
' above it, adds the returned quantities back to store stock, then writes one line per row and
' adds stock back for any sub-products. All members are shared and keep no state, so callers pass
' store, branch and user values on every call. The remaining functions pass return numbers and
' lookups straight through to the data layer.
Imports POSDataAccess

Public Class ReturnsProduct
    ''' <summary>
    ''' Both dates sent to the data layer are the current time, and the result is the data layer's
    ''' success flag.
    ''' </summary>
    Public Shared Function AddNew_Master(iInvoice_No, iCashier_No, ipoint_No, iCompany_No, iBranch_No, iStore_No, ReferanceInvoiceNo, CustomerNo, PayType, CardType) As Boolean
        Dim DAI As New InvoiceDataAcces
        Dim FromDate, ToDate As DateTime
        Dim TheYear As Integer
        FromDate = DateTime.Now
        ToDate = DateTime.Now
        TheYear = DateTime.Now.Year

        If ReturnsProductDataAcces.AddNew_MasterReturnsProduct(iInvoice_No, DateTime.Now, DateTime.Now, iCashier_No, ipoint_No, iCompany_No, iBranch_No, iStore_No, ReferanceInvoiceNo, CustomerNo, PayType, CardType) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Inv_No comes back ByRef holding the new return number. The dtInformation rows need IndexRow,
    ''' Barcode, ItemName, G_ID, Unit_No, Quantity, Services, P_Cost, Discount, Tax, SalePrice,
    ''' OfferPrice, OfferQty and P_ID columns.
    ''' </summary>
    Public Shared Function AddNew_SalveInv(ByRef Inv_No As Integer, ByRef dtInformation As DataTable,
                                           ipoint_No As Integer, iCompany_No As Integer, iBranch_No As Integer, iStore_No As Integer, iUser_No As Integer, ReferanceInvoiceNo As String, CustomerNo As Integer, PayType As Integer, CardType As Integer) As Boolean
        Dim DAICQ As New ChangeQuantityDataAcces
        Dim dtSubMaterial As New DataTable

        ' The new number is one above the current highest; a highest of 120 gives return 121.
        Inv_No = ReturnsProductDataAcces.GetMaxMaster_ReturnsProductID
        Inv_No = Inv_No + 1

        Dim Line As Integer
        Dim IsOK As Boolean

        IsOK = AddNew_Master(Inv_No, iUser_No, ipoint_No, iCompany_No, iBranch_No, iStore_No, ReferanceInvoiceNo, CustomerNo, PayType, CardType)

        'Increase quantity
        If IsOK = True Then
            ' Stock is raised for the whole table in one call once the header is saved and before
            ' any line is written, so a later failed line save does not undo it.
            DAICQ.IncreaseQuantityOfProduct(dtInformation, iStore_No)
        End If

        For j As Integer = 0 To dtInformation.Rows.Count - 1
            Line = dtInformation.Rows(j)("IndexRow")
            If IsOK = True Then
                IsOK = ReturnsProductDataAcces.AddNew_SlaveReturnsProduct(Inv_No, dtInformation.Rows(j)("Barcode"), dtInformation.Rows(j)("ItemName"), dtInformation.Rows(j)("G_ID"), dtInformation.Rows(j)("Unit_No"), dtInformation.Rows(j)("Quantity"), dtInformation.Rows(j)("Services"), dtInformation.Rows(j)("P_Cost"), dtInformation.Rows(j)("Discount"), dtInformation.Rows(j)("Tax"), True, dtInformation.Rows(j)("SalePrice"), Line, ipoint_No, iBranch_No, dtInformation.Rows(j)("OfferPrice"), dtInformation.Rows(j)("OfferQty"))
                dtSubMaterial.Rows.Clear()
                ' The company and branch for the sub-product lookup come from PrintCrystalReport's
                ' shared values, not from the iCompany_No and iBranch_No arguments.
                dtSubMaterial = RelatedMaterialOfProductDataAcces.GetSubProduct(dtInformation.Rows(j)("P_ID"), PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
                If dtSubMaterial.Rows.Count > 0 Then
                    For z As Integer = 0 To dtSubMaterial.Rows.Count - 1
                        ' Each component's stock rises by its per-unit quantity times the returned
                        ' quantity; a component quantity of 2 with 3 returned adds 6.
                        ChangeQuantityDataAcces.IncreaseQuantityOfProductByBarCodeAndQuantity(dtSubMaterial.Rows(z)("Barcod_Altrat"), dtSubMaterial.Rows(z)("Quntity") * dtInformation.Rows(j)("Quantity"), iStore_No)
                    Next
                End If
            Else
                ' A failed header or line save ends the loop, so no line is written under a return
                ' that was not saved.
                Exit For
            End If
        Next
        ' Clearing the rows empties the caller's own table, because the same DataTable is passed
        ' in.
        dtInformation.Rows.Clear()
        Return IsOK
    End Function

    ''' <summary>
    ''' Returns the payment number stored for the given invoice.
    ''' </summary>
    Public Shared Function GetPayNo(Inv_no) As Integer
        Return ReturnsProductDataAcces.GetPayNo(Inv_no)
    End Function
    ''' <summary>
    ''' Gives the current highest return number, not the next one.
    ''' </summary>
    Public Shared Function GetMaxMaster_NoForWS() As Integer
        Return ReturnsProductDataAcces.GetMaxMaster_ReturnsProductID
    End Function
    Public Shared Function AddNew_SalveInvR(ByRef dtInformation As DataTable,
                                           ipoint_No As Integer, iCompany_No As Integer, iBranch_No As Integer, iStore_No As Integer, iUser_No As Integer, ReferanceInvoiceNo As String, CustomerNo As Integer, PayType As Integer, CardType As Integer, Optional ByRef allReturnValue As Double = 0, Optional ByVal ReturnPointsType As Boolean = False) As Boolean
        Dim DAICQ As New ChangeQuantityDataAcces
        Dim dtSubMaterial As New DataTable

        Dim Inv_No = ReturnsProductDataAcces.GetMaxMaster_ReturnsProductID
        Inv_No = Inv_No + 1
        ' The PayType argument is replaced by the reference invoice's payment number; 8 becomes 1,
        ' and ReturnPointsType then forces 13 whatever that number was.
        PayType = GetPayNo(ReferanceInvoiceNo)
        If PayType = 8 Then
            PayType = 1
        End If
        If ReturnPointsType Then
            PayType = 13
        End If
        Dim Line As Integer
        Dim IsOK As Boolean

        IsOK = AddNew_Master(Inv_No, iUser_No, ipoint_No, iCompany_No, iBranch_No, iStore_No, ReferanceInvoiceNo, CustomerNo, PayType, CardType)

        'Increase quantity
        If IsOK = True Then
            DAICQ.IncreaseQuantityOfProduct(dtInformation, iStore_No)
        End If

        For j As Integer = 0 To dtInformation.Rows.Count - 1
            Line = dtInformation.Rows(j)("IndexRow")
            ' Only rows flagged IsReplP1P2 get a return line and count toward allReturnValue,
            ' while the stock increase above covered every row.
            If dtInformation.Rows(j)("IsReplP1P2") = True Then
                ' A failed header or line save ends the loop, so no line is written under a
                ' return that was not saved.
                If IsOK = True Then
                    IsOK = ReturnsProductDataAcces.AddNew_SlaveReturnsProduct(Inv_No, dtInformation.Rows(j)("Barcode"), dtInformation.Rows(j)("ItemName"), dtInformation.Rows(j)("G_ID"), dtInformation.Rows(j)("Unit_No"), dtInformation.Rows(j)("Quantity"), dtInformation.Rows(j)("Services"), dtInformation.Rows(j)("P_Cost"), dtInformation.Rows(j)("Discount"), dtInformation.Rows(j)("Tax"), True, dtInformation.Rows(j)("SalePrice"), Line, ipoint_No, iBranch_No, dtInformation.Rows(j)("OfferPrice"), dtInformation.Rows(j)("OfferQty"))
                    dtSubMaterial.Rows.Clear()
                    dtSubMaterial = RelatedMaterialOfProductDataAcces.GetSubProduct(dtInformation.Rows(j)("P_ID"), PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
                    If dtSubMaterial.Rows.Count > 0 Then
                        For z As Integer = 0 To dtSubMaterial.Rows.Count - 1
                            ChangeQuantityDataAcces.IncreaseQuantityOfProductByBarCodeAndQuantity(dtSubMaterial.Rows(z)("Barcod_Altrat"), dtSubMaterial.Rows(z)("Quntity") * dtInformation.Rows(j)("Quantity"), iStore_No)
                        Next
                    End If
                Else
                    Exit For
                End If
                ' The total is added to, not reset, and this row is counted even when its own line
                ' save just failed. Rates act as fractions: 2 units at 10 with Services 0.1,
                ' Discount 0.1 and Tax 0.05 add 2 × 10 × 1.1 × 0.9 × 1.05 = 20.79.
                allReturnValue += dtInformation.Rows(j)("Quantity") * dtInformation.Rows(j)("SalePrice") * (1 + dtInformation.Rows(j)("Services")) * (1 - dtInformation.Rows(j)("Discount")) * (1 + dtInformation.Rows(j)("Tax"))
            End If
        Next
        dtInformation.Rows.Clear()
        Return IsOK
    End Function

    Public Shared Function DeletVisitorNo(InvoiceNo) As Integer
        Return ReturnsProductDataAcces.DeletVisitorNo(InvoiceNo)
    End Function
    ''' <summary>
    ''' Same value as GetMaxMaster_NoForWS, the highest saved return number.
    ''' </summary>
    Public Shared Function Get_MaxInvoiceNoReturnFromMasterInvoiceReturn() As Integer
        Return ReturnsProductDataAcces.GetMaxMaster_ReturnsProductID
    End Function
    ''' <summary>
    ''' Returns the saved lines of the given return.
    ''' </summary>
    Public Shared Function Get_InfoReturnProductSlave(ByVal ReturnNo As Integer) As DataTable
        Return ReturnsProductDataAcces.Get_InfoReturnProductSlave(ReturnNo)
    End Function
End Class
