' Sets up the front-office sales form from the cashier's permission row and the global settings
' array, and loads its button and panel images from disk. Row 0 of dtCashier and the indexed
' entries of arrSetting must be loaded before this runs. Their values are copied into form-level
' fields and control states such as Enabled and Visible. Each image load sits in its own Try block
' with an empty Catch, so a missing or unreadable file leaves that control with its designer look
' and setup carries on.
Imports System.IO
Imports System.IO.Directory
Imports System.Data.SqlClient
Imports POSDataAccess
Imports POSBuissnes

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the odometer controls, binds the customer combo, copies cashier rights and passwords,
    ''' applies images and grid formats, and reads the tax integration settings.
    ''' </summary>
    Private Sub FillAllSettings()
        lbl_CurrentOdometer.Visible = False
        tbCurrentOdometer.Visible = False
        lbl_LastOdometer.Visible = False
        tbLastOdometer.Visible = False
        lbl_TraveledDistance.Visible = False
        tbTraveledDistance.Visible = False


        ' Entry 195 is converted to Boolean. When it is True, only customers who have a car are
        ' listed, and the combo shows a prompt.
        bSysIsAutoRepair = arrSetting(195)
        If bSysIsAutoRepair Then
            cmdCustumerName.DataSource = POSBuissnes.Customer.SelectAll_CustomerInformations_HaveCar(CompID, LocalBranchNo)
            cmdCustumerName.Text = ChangeMessages("PleaseSelectCustomer")
        Else

            ' This call returns a set of tables, so the first table is bound, while the other
            ' branch binds its result directly.
            cmdCustumerName.DataSource = POSBuissnes.Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
        End If
        ' Both data sources must expose Cust_Name and Cust_ID columns for the display and value
        ' bindings.
        cmdCustumerName.DisplayMember = "Cust_Name"
        cmdCustumerName.ValueMember = "Cust_ID"
        ' Every cashier value is read from row 0 with no Try around it. An empty dtCashier throws
        ' out of the method, and a DBNull in a Boolean column fails the implicit conversion.
        btn_PrintLastInvoice.Enabled = dtCashier.Rows(0)("AllowPrintInvoice")
        ' Val reads only the leading digits of the text, so "12ab" gives 12, and text with no
        ' leading digits gives 0.
        Wasted_Password = Val(dtCashier.Rows(0)("Wasted_Password").ToString)
        ' Kept as text, unlike the numeric passwords that go through Val.
        PasswordDeleteItems = dtCashier.Rows(0)("PasswordDeleteItems").ToString
        ReturnProduct_Password = Val(dtCashier.Rows(0)("ReturnProduct_Password").ToString)
        StaffMeals_Password = Val(dtCashier.Rows(0)("StaffMeals_Password").ToString)
        Sample_Password = Val(dtCashier.Rows(0)("Sample_Password").ToString)
        ' The proforma password comes from the PrintProforma column.
        Profoma_Password = Val(dtCashier.Rows(0)("PrintProforma").ToString)

        AllowStaffOperation = dtCashier.Rows(0)("AllowStaffOperation")
        AllowSampleOperation = dtCashier.Rows(0)("AllowSampleOperation")
        AllowReturnProductOperation = dtCashier.Rows(0)("AllowReturnProductOperation")
        AllowWastedOperation = dtCashier.Rows(0)("AllowWastedOperation")


        btn_OpenCash.Visible = dtCashier.Rows(0)("AllowOpenCash")
        ' On a return invoice the discount button stays disabled whatever the cashier's discount
        ' right says.
        If Not ReturnInvoice Then
            btn_Discount.Enabled = dtCashier.Rows(0)("AllowDiscounOperation")
        Else
            btn_Discount.Enabled = False
        End If
        DeleteHoldPasswordOfUser = dtCashier.Rows(0)("DeleteItemOfGrid_Password")
        ExitFromSalesScreen = dtCashier.Rows(0)("ExitFromSalesScreen")
        ' The general discount cap goes through Val, so a DBNull cell yields 0.
        MaxPerOfDiscountInGeneral = Val(dtCashier.Rows(0)("MaxDiscoun_Per").ToString)


        cmbTypePrice.Visible = False
        cmbStore.Visible = False
        ' The credit-limit edit flag is taken from the AllowEDitPriceCustomer column.
        EditCreditLimit = dtCashier.Rows(0)("AllowEDitPriceCustomer")
        EditSalePrice = dtCashier.Rows(0)("AllowChangeSalePrice")
        EditSalePricePass = dtCashier.Rows(0)("PasswordChangeSalePrice").ToString

        ChangeTotal = dtCashier.Rows(0)("ChangeTotal").ToString
        OnlyReturnProcess = dtCashier.Rows(0)("OnlyReturnProcess")
        Gifts_Valus = dtCashier.Rows(0)("Gifts_Valus")
        Gifts = dtCashier.Rows(0)("Gifts")
        PwdChangeQty = dtCashier.Rows(0)("PwdChangeQty").ToString


        Try
            ' Each image is opened read-only from the Images folder under mypath and decoded with
            ' Image.FromStream.
            fs = New FileStream(mypath.FullName & "\Images\BottomLogoOfPage.png", FileMode.Open, FileAccess.Read)
            Panel5.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\Printer.png", FileMode.Open, FileAccess.Read)
            btn_PrintLastInvoice.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\Flavors.png", FileMode.Open, FileAccess.Read)
            btn_Flavors.BackgroundImage = System.Drawing.Image.FromStream(fs)
            btn_Flavors.FlatAppearance.BorderSize = 0
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\Search.png", FileMode.Open, FileAccess.Read)
            btn_SearchAboutItemByName.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try


        Try
            fs = New FileStream(mypath.FullName & "\Images\Hold.png", FileMode.Open, FileAccess.Read)
            btn_Hold.BackgroundImage = System.Drawing.Image.FromStream(fs)
            btn_Hold.FlatAppearance.BorderSize = 0
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\Logo.png", FileMode.Open, FileAccess.Read)
            LogoPanel.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\CloseAutoCash.png", FileMode.Open, FileAccess.Read)
            btn_CloseAuto.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\ItemOfGroup.png", FileMode.Open, FileAccess.Read)
            itemOfGroupPNL.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try

        Try
            ' This image and the keyboard image resolve against the process working directory
            ' rather than mypath. The button is also switched to a flat, stretched style.
            fs = New FileStream(GetCurrentDirectory() & "\Images\callcenter2.png", FileMode.Open, FileAccess.Read)
            btn_HoldCallCenter.BackgroundImage = System.Drawing.Image.FromStream(fs)
            btn_HoldCallCenter.BackgroundImageLayout = ImageLayout.Stretch
            btn_HoldCallCenter.FlatAppearance.BorderSize = 0
            btn_HoldCallCenter.FlatStyle = FlatStyle.Flat

            btn_HoldCallCenter.ImageAlign = System.Drawing.ContentAlignment.TopLeft
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\Alarm.png", FileMode.Open, FileAccess.Read)
            btn_Alart.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\CashDrawer.png", FileMode.Open, FileAccess.Read)
            btn_OpenCash.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\setting.png", FileMode.Open, FileAccess.Read)
            btn_Settings.BackgroundImage = System.Drawing.Image.FromStream(fs)
            btn_Settings.FlatAppearance.BorderSize = 0
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try

        Try
            fs = New FileStream(GetCurrentDirectory() & "\Images\Keyboard.png", FileMode.Open, FileAccess.Read)
            btn_KeyBoard1.BackgroundImage = System.Drawing.Image.FromStream(fs)
            btn_KeyBoard1.FlatAppearance.BorderSize = 0
            fs.Close()
            fs.Dispose()
        Catch ex As Exception
        End Try


        ' Clears the borders of buttons whose image loads above do not set it themselves.
        Try
            btn_PrintLastInvoice.FlatAppearance.BorderSize = 0
            btn_SearchAboutItemByName.FlatAppearance.BorderSize = 0
            btn_OpenCash.FlatAppearance.BorderSize = 0
            btn_KeyBoard1.FlatAppearance.BorderSize = 0

        Catch ex As Exception

        End Try

        ' These three order-grid columns are looked up by name and formatted with the shared
        ' FormatDecimals pattern.
        nformationOFOrdersGV.Columns("Col_Column4").DefaultCellStyle.Format = FormatDecimals
        nformationOFOrdersGV.Columns("Col_Column2").DefaultCellStyle.Format = FormatDecimals
        nformationOFOrdersGV.Columns("Col_Qty").DefaultCellStyle.Format = FormatDecimals

        ' Entry 234 controls DisplayCachCount.
        DisplayCachCount = arrSetting(234)


        cmdCustumerName.Font = New Drawing.Font(arrSetting(239), 14)

        cmdCustumerName.Font = New Drawing.Font("Tahoma", arrSetting(239))


        Try
            fs = New FileStream(mypath.FullName & "\Images\Delete.png", FileMode.Open, FileAccess.Read)
            btn_DeleteAll.BackgroundImage = System.Drawing.Image.FromStream(fs)
            fs.Close()
        Catch ex As Exception
        End Try
        Try
            ' A DBNull in entry 245 gives 0, which skips loading the link, user name and password
            ' from entries 246 to 248. For each of those, DBNull becomes "".
            InvTransTaxType = If(IsDBNull(arrSetting(245)), 0, Convert.ToDouble(arrSetting(245)))
            If InvTransTaxType <> 0 Then
                LinkTransTax = If(IsDBNull(arrSetting(246)), "", arrSetting(246))
                UserNmTransTax = If(IsDBNull(arrSetting(247)), "", arrSetting(247))
                PasswordTransTax = If(IsDBNull(arrSetting(248)), "", arrSetting(248))
            End If
            ' AutoPointCust sits in the same Try, so it is assigned only if the tax lines before
            ' it did not throw.
            AutoPointCust = arrSetting(261).ToString()
        Catch ex As Exception
            ' Any failure while reading the tax entries resets all four tax fields, so a partial
            ' read is not kept.
            InvTransTaxType = 0
            LinkTransTax = ""
            UserNmTransTax = ""
            PasswordTransTax = ""
        End Try
        ' Val then CBool turns "1" into True and "0" into False, and a DBNull entry gives False.
        PrintReportIntegration = If(Not IsDBNull(arrSetting(249)), CBool(Val(arrSetting(249))), False)


    End Sub
    ''' <summary>
    ''' Returns keyboard focus to the barcode box when the pointer rests on a dynamic item button.
    ''' With no Handles clause, it runs only on controls it is attached to at run time.
    ''' </summary>
    Private Sub DynamicButtonItems_MouseHover(sender As Object, e As EventArgs)
        tbBarCode.Focus()
    End Sub
End Class
