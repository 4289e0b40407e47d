' When the selected customer changes, the business layer is asked whether the customer is
' tax-exempt, and every row of the order in dtsAllTable.Tables(0) is repriced for tax and service
' charges before MoneyRequired is called and the customer's address, phone, points card and price
' type are loaded. CloseScreensOrders closes the order-display forms that ScreensDT marks active.
' When the form closes, a user event is recorded, the customer display is shut down and VisibleBtn
' is called. The state shared with the rest of the form is ifCustumerIsTaxFree, CustEBT,
' TypePrice, nPointCardNumber and the order rows, whose SalePrice, Tax, Quantity and Services
' columns feed the derived UnitPriceWithTDS, TotalPrice, ServicesV and TaxV columns.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Media
Imports System.Web
Imports QuaneTec.modGame
Imports Microsoft.VisualBasic.ApplicationServices
Imports Newtonsoft.Json
Imports POSBuissnes
Imports POSDataAccess.Helpers_DataBase
Imports WebEye

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reprices the whole open order for the newly chosen customer, so a customer can be switched
    ''' after items are already on the order.
    ''' </summary>
    Private Sub cmdCustumerName_SelectedValueChanged(sender As Object, e As EventArgs)
        Dim Cust_ID As Integer
        Cust_ID = cmdCustumerName.SelectedValue
        ' With no row returned, nothing is repriced and CustEBT keeps its old value, but the
        ' detail lookup further down still runs.
        Dim DT As DataTable = POSBuissnes.Customer.CheckIfTaxFreeOrEBTTheCustomer(Cust_ID, CompID, LocalBranchNo)
        If DT.Rows.Count > 0 Then

            DiscountItems(0, False)
            ' TaxType 2 is the only value that marks the customer tax-exempt; any other value
            ' takes the branch below that clears the flag.
            If DT.Rows(0)("TaxType") = 2 Then
                cmdCustumerName.ForeColor = Color.Green
                ifCustumerIsTaxFree = True
                ' A non-white Services button takes the no-service path: Services and ServicesV
                ' are zeroed on every row, and prices are rebuilt from SalePrice, Tax and Quantity
                ' alone.
                If btn_Services.BackColor <> Color.White Then

                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                        dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = 0
                        dtsAllTable.Tables(0).Rows(i).Item("Services") = 0
                        If ifCustumerIsTaxFree = False Then
                            ' SalePrice 10 and Tax 0.08 give a unit price of 10.8, and Quantity 2
                            ' gives a TotalPrice of 21.6.
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1)
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        Else
                            ' A tax-exempt row keeps its bare sale price, for example 10 each and
                            ' 20 for two.
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice"))
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        End If
                        ' With service charges off, the tax value ignores services: SalePrice 10,
                        ' Quantity 2 and Tax 0.08 give 1.6, or 0 for a tax-exempt customer.
                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = If(ifCustumerIsTaxFree, 0, Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")))
                    Next
                Else

                    ' The services path takes each row's service rate from its product, so the
                    ' totals include the service charge.
                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                        If nR_ID <> -1 Then
                            ' Each row's Barcode must match a product, because Rows(0) of the
                            ' lookup is read directly; when nR_ID is -1 the rate is 0 instead.
                            dtsAllTable.Tables(0).Rows(i).Item("Services") = POSBuissnes.Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i).Item("Barcode"), CompID, LocalBranchNo).Tables(0).Rows(0).Item("P_Services")
                        Else
                            dtsAllTable.Tables(0).Rows(i).Item("Services") = 0
                        End If
                        ' CompanyIncludeTax chooses the base of the service charge: SalePrice 10,
                        ' Quantity 2 and Services 0.1 give 2 on the bare price, or 2.16 when Tax
                        ' 0.08 is applied first.
                        If CompanyIncludeTax Then

                            dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Services"))

                        Else
                            dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Services"))

                        End If
                        If ifCustumerIsTaxFree = False Then
                            ' Service and tax compound: 10 × 1.1 × 1.08 gives a unit price of
                            ' 11.88 and a total of 23.76 for two.
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1)
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1)
                        Else
                            ' Without tax the same row gives 11 each and 22 for two.
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1)
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        End If
                        ' Tax value is taken on the price after service, for example 10 × 1.1 × 2
                        ' × 0.08 = 1.76, and is 0 for a tax-exempt customer.
                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = If(ifCustumerIsTaxFree, 0, Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")))
                    Next
                End If

                ' Both branches set CustEBT from the same row and call MoneyRequired only after
                ' every row has been repriced.
                CustEBT = IIf(DT.Rows(0)("Cust_Pay_Type") = 11, True, False) 'EBT Custumer
                MoneyRequired()

            Else
                ' Any customer that is not tax-exempt clears the flag, so switching away from an
                ' exempt customer restores taxed prices.
                cmdCustumerName.ForeColor = Color.Black
                ifCustumerIsTaxFree = False
                If btn_Services.BackColor <> Color.White Then

                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1

                        dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = 0
                        dtsAllTable.Tables(0).Rows(i).Item("Services") = 0
                        If ifCustumerIsTaxFree = False Then
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1)
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        Else
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice"))
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        End If
                        ' TaxV is always charged here because the flag has just been cleared: 10 ×
                        ' 2 × 0.08 gives 1.6.
                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax"))
                    Next
                Else

                    For i As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                        If nR_ID <> -1 Then
                            dtsAllTable.Tables(0).Rows(i).Item("Services") = POSBuissnes.Product.GetProductInformations_ByID(dtsAllTable.Tables(0).Rows(i).Item("Barcode"), CompID, LocalBranchNo).Tables(0).Rows(0).Item("P_Services")
                        Else
                            dtsAllTable.Tables(0).Rows(i).Item("Services") = 0
                        End If
                        If CompanyIncludeTax Then

                            dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Services"))
                        Else
                            dtsAllTable.Tables(0).Rows(i).Item("ServicesV") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Services"))
                        End If
                        If ifCustumerIsTaxFree = False Then
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1)
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Tax")) + 1)
                        Else
                            dtsAllTable.Tables(0).Rows(i).Item("UnitPriceWithTDS") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1)
                            dtsAllTable.Tables(0).Rows(i).Item("TotalPrice") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity"))
                        End If

                        ' Tax is taken on the price after service, for example 10 × 1.1 × 2 × 0.08
                        ' = 1.76.
                        dtsAllTable.Tables(0).Rows(i).Item("TaxV") = Val(dtsAllTable.Tables(0).Rows(i).Item("SalePrice")) * (Val(dtsAllTable.Tables(0).Rows(i).Item("Services")) + 1) * Val(dtsAllTable.Tables(0).Rows(i).Item("Quantity")) * Val(dtsAllTable.Tables(0).Rows(i).Item("Tax"))
                    Next
                End If

                CustEBT = IIf(DT.Rows(0)("Cust_Pay_Type") = 11, True, False) 'EBT Custumer
                MoneyRequired()
            End If

        End If

        ' Customer ID 1 skips the detail lookup, so the address, phone, points card and price type
        ' keep their current values.
        If cmdCustumerName.SelectedValue <> 1 Then
            Dim ds As DataSet = POSBuissnes.Customer.GetCustomerInformations_ByID(cmdCustumerName.SelectedValue, CompID, LocalBranchNo)

            If ds.Tables(0).Rows.Count > 0 Then
                txt_Addresess.Visible = True
                Txt_PhoneNo.Visible = True
                ' DBNull address, phone and points card values become empty strings, so the text
                ' boxes and nPointCardNumber never hold DBNull.
                txt_Addresess.Text = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("Cust_Address")) = True, "", ds.Tables(0).Rows(0).Item("Cust_Address"))
                Txt_PhoneNo.Text = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("Cust_Phone")) = True, "", ds.Tables(0).Rows(0).Item("Cust_Phone"))
                nPointCardNumber = IIf(IsDBNull(ds.Tables(0).Rows(0).Item("PointsCard")) = True, "", ds.Tables(0).Rows(0).Item("PointsCard"))
                ' A DBNull PriceType becomes -1, and that value or anything other than 1, 2 or 3
                ' falls to Case Else, leaving TypePrice unchanged.
                Select Case Val(IIf(IsDBNull(ds.Tables(0).Rows(0).Item("PriceType")) = True, -1, ds.Tables(0).Rows(0).Item("PriceType")))
                    Case 1
                        cmbTypePrice.SelectedValue = 1
                        TypePrice = 1
                    Case 2
                        cmbTypePrice.SelectedValue = 2
                        TypePrice = 2
                    Case 3
                        cmbTypePrice.SelectedValue = 3
                        TypePrice = 3
                    Case Else

                        ' In the Case Else path, CreateItemOfGroupAndAddToPanel runs only when
                        ' bSysIsAutoRepair is False.
                        If Not bSysIsAutoRepair Then
                            CreateItemOfGroupAndAddToPanel()

                        End If

                End Select

            Else
                ' With no customer row the texts are cleared, but the Visible state of both boxes
                ' is left as it was.
                txt_Addresess.Text = ""
                Txt_PhoneNo.Text = ""
            End If
        End If

    End Sub
    ''' <summary>
    ''' Closes each order-display form whose row in ScreensDT is marked active, but only when
    ''' PosFromTxt is "1" and ActiveScreens is True.
    ''' </summary>
    Private Sub CloseScreensOrders()
        Try
            If PosFromTxt = "1" Then
                If ActiveScreens = True Then

                    For i As Integer = 0 To ScreensDT.Rows.Count - 1
                        ' ScreenNo is read as text and converted for the integer cases, and
                        ' ScreenActive text is compared to True, so only a value that converts to
                        ' True closes a screen.
                        Select Case (ScreensDT.Rows(i)("ScreenNo").ToString)
                            Case 1
                                If ScreensDT.Rows(i)("ScreenActive").ToString = True Then
                                    ofrmOrderSecreen.Close()
                                End If
                            Case 2
                                If ScreensDT.Rows(i)("ScreenActive").ToString = True Then
                                End If
                            Case 3
                                If ScreensDT.Rows(i)("ScreenActive").ToString = True Then
                                    ofrmOrderSecreen3.Close()
                                End If
                            Case 4
                                If ScreensDT.Rows(i)("ScreenActive").ToString = True Then
                                    ofrmOrderSecreen4.Close()
                                End If
                            Case 5
                                If ScreensDT.Rows(i)("ScreenActive").ToString = True Then
                                    ofrmOrderSecreen5.Close()
                                End If
                            Case 6
                                If ScreensDT.Rows(i)("ScreenActive").ToString = True Then
                                    ofrmOrderSecreen6.Close()
                                End If

                        End Select
                    Next
                End If
            End If
        Catch ex As Exception
            ' An exception is logged and swallowed, and any screens later in the loop are then
            ' left open.
            ErrorCs.Log_Error(Name, "btn_CloseAuto_Click", ex, User_ID)
        End Try

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure in one step does not stop the steps after
    ''' it.
    ''' </summary>
    Private Sub frmFrontOffice_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Records a user event of type 2 for the saved user with the current date and time;
            ' any failure is ignored so that closing goes on.
            POSBuissnes.UserInOut.AddUserInOut(My.Settings.UserId, Now.Date, Now.Date, Date.Now, 2)
        Catch ex As Exception
        End Try
        Try
            If DisplayCustomerScreen = True Then
                ' LineNo is set before the display is shut down so that WriteError reports this
                ' value if a step fails.
                LineNo = 13084
                ' Cancellation of the display's background video is requested before the object is
                ' disposed, and the field is then cleared so that the form holds no reference to
                ' it.
                obj_DisplayADV.Background_Video.CancelAsync()
                obj_DisplayADV.Dispose()
                obj_DisplayADV = Nothing

            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            POSBuissnes.PrintCrystalReport.WriteError(ex.Message, LineNo, "form_closed", 0)


        End Try

        ' VisibleBtn runs whether or not the cleanup above succeeded.
        VisibleBtn(Me, MdiParent)
        ' A cashier's screen, opened by the login in place of the main window, brings the login back.
        If Not Modal AndAlso e.CloseReason = CloseReason.UserClosing Then frm_Login.Show()

    End Sub

End Class
