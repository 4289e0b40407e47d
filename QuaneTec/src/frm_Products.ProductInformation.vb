' Loads one product into the product form and sets the toolbar buttons to match, or resets the
' form for a new entry when nothing is found. GetProductInformations fetches a DataSet through
' POSBuissnes.Product, by ID or by barcode, scoped to CompID and the selected branch, and reads
' only the first row of its first table. Prices and costs are shown with or without the tax
' factor, depending on CompanyIncludeTax and SalePriceType. Two images are opened from folders
' under mypath. The method also writes the class-level Opr, TransCount, CurrentQty, fsImgItem and
' fsDisplay, which the rest of the form shares.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports QuariLia
Imports POSBuissnes
Imports POSDataAccess
Imports Newtonsoft.Json
Partial Class frm_Products
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Looks the product up by PID unless IsBarcode is True, in which case PBarcode is the key;
    ''' both lookups are filtered by CompID and the branch selected in cmbBranches. It then either
    ''' clears the form for entry, keeping the barcode that was typed, or copies every field of the
    ''' first returned row into the controls.
    ''' </summary>
    Private Sub GetProductInformations(ByVal PBarcode As String, ByVal PID As String, Optional ByVal IsBarcode As Boolean = False)
        Dim ProductInfoData As DataSet
        Dim strMaxID As String = ""
        If Not IsBarcode Then
            ProductInfoData = POSBuissnes.Product.GetProductInformations_ByID(PID, CompID, cmbBranches.SelectedValue)
        Else
            ProductInfoData = POSBuissnes.Product.GetProductInformations_ByBarCode(PBarcode, CompID, cmbBranches.SelectedValue)
        End If

        ' The entry path runs when the lookup returns no rows or when PBarcode is empty. An ID
        ' lookup called with an empty barcode therefore also clears the form, even if a row was
        ' found. Or does not short-circuit, so both tests are always evaluated.
        If ProductInfoData.Tables(0).Rows.Count() = 0 Or PBarcode = "" Then
            ' The scale checkbox and the chosen scale class are saved before ClearComponetns
            ' resets them, and restored afterwards. This lets a user who ticked scale, then typed
            ' an unknown barcode, keep that choice for the new product.
            Dim scaleCheck As Boolean = CB_scale.Checked
            Dim selScaleCat As Integer = cmbScaleClass.SelectedIndex
            ClearComponetns()
            ' In entry mode only Save and Refresh are enabled, so the user can save the new
            ' product but cannot update, delete, start another new item or exit from the strip.
            btn_StripSave.Enabled = True
            btn_StripRefresh.Enabled = True
            btn_StripExit.Enabled = False
            btn_StripNew.Enabled = False
            btn_StripUpdate.Enabled = False
            btn_StripDelete.Enabled = False
            ' The typed barcode is written back after the clear, so the new product starts out
            ' with the barcode that found nothing.
            txtP_Barcode.Text = PBarcode
            If scaleCheck Then
                CB_scale.Checked = True
                cmbScaleClass.SelectedIndex = selScaleCat
                cmbScaleClass.Visible = True
                ' Whenever the scale class combo is made visible here, the barcode box is resized
                ' to 130 by 20.
                txtP_Barcode.Size = New System.Drawing.Size(130, 20)
            End If

        Else
            If ProductInfoData.Tables(0).Rows.Count() > 0 Then

                ' Loading an existing row switches the strip to edit mode: Update and Delete are
                ' enabled, Save is disabled, and Opr is set to 2.
                btn_StripUpdate.Enabled = True
                btn_StripDelete.Enabled = True
                btn_StripSave.Enabled = False
                Opr = 2
                txtP_No.Text = ProductInfoData.Tables(0).Rows(0).Item("P_ID")
                txtP_No.Tag = ProductInfoData.Tables(0).Rows(0).Item("P_ID")
                txtP_Barcode.Text = ProductInfoData.Tables(0).Rows(0).Item("P_Barcode")
                ' Nullable text columns are mapped to an empty string with IIf(IsDBNull(...)).
                ' Columns read without that guard, such as P_ID, P_Barcode and P_ADesc, are
                ' assumed to hold a value.
                txtSrlNo.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("p_SrlNo")), "", ProductInfoData.Tables(0).Rows(0).Item("p_SrlNo"))
                txtDisplayScreenPathcc.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("DisplayScreenImage")), "", ProductInfoData.Tables(0).Rows(0).Item("DisplayScreenImage"))

                txtP_AName.Text = ProductInfoData.Tables(0).Rows(0).Item("P_ADesc")
                txtStartQty.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_Start_Qty")), "", ProductInfoData.Tables(0).Rows(0).Item("P_Start_Qty"))
                ' TransCount is set to False when the row's TransCount value is positive. Zero, a
                ' negative number, or text that Val reads as 0 sets it to True.
                If Val(ProductInfoData.Tables(0).Rows(0).Item("TransCount")) > 0 Then
                    TransCount = False
                Else
                    TransCount = True
                End If
                cmbUnitName.SelectedValue = ProductInfoData.Tables(0).Rows(0).Item("P_Unit_No")
                cmbMainCatName.SelectedValue = ProductInfoData.Tables(0).Rows(0).Item("P_Cat_No")
                ' The sub-category combo is refilled for the main category just selected before
                ' its SelectedValue is set. Otherwise the stored P_SubCat_No might match none of
                ' the items left from a previous category.
                Call FillSubCategoryCombo(cmbMainCatName.SelectedValue, cmbSubCatName, CompID, cmbBranches.SelectedValue, False)
                cmbSubCatName.SelectedValue = ProductInfoData.Tables(0).Rows(0).Item("P_SubCat_No")
                cmbTax.SelectedValue = ProductInfoData.Tables(0).Rows(0).Item("P_Tax")
                ' The tax multiplier comes from the displayed text of the tax item selected on the
                ' line before, so the order matters. Val reads the leading number, so a text of
                ' "15" gives 15 / 100 + 1 = 1.15, and text with no leading number gives a factor
                ' of 1.
                Dim TaxVal As Double = ((Val(cmbTax.GetItemText(cmbTax.SelectedItem)) / 100) + 1)

                ' When CompanyIncludeTax is False, every price and cost shown is the stored value
                ' times TaxVal. For example, a P_Price1 of 10 with a factor of 1.15 is shown as
                ' 11.5 in FormatDecimals.
                If CompanyIncludeTax = False Then

                    ' The test compares the integer part of the taxed value, cut before the "." of
                    ' its three-decimal text, with the full three-decimal value. For 11.5 this is
                    ' 11 - 11.5, which is not zero, so the Else branch runs. Both branches set the
                    ' same text, so the number shown does not depend on the result.
                    If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString("0.000")) = 0 Then
                        txtp_Price1.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString(FormatDecimals)
                    Else
                        txtp_Price1.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString(FormatDecimals)
                    End If
                    If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString("0.000")) = 0 Then
                        txtp_Price2.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString(FormatDecimals)
                    Else
                        txtp_Price2.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString(FormatDecimals)
                    End If
                    If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals)) = 0 Then
                        txtp_Price3.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals)
                    Else
                        txtp_Price3.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals)
                    End If
                    If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals)) = 0 Then
                        txtCost.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals)
                    Else
                        txtCost.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals)
                    End If
                    ' The four historical costs are optional. A DBNull column leaves its box
                    ' empty; any other value is multiplied by TaxVal and formatted with
                    ' FormatDecimals, like the prices above.
                    txtFirstCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("firstCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("firstCost") * TaxVal).ToString(FormatDecimals))
                    txtLastCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("lastcost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("lastcost") * TaxVal).ToString(FormatDecimals))
                    txtLowestCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("LowerCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("LowerCost") * TaxVal).ToString(FormatDecimals))
                    txtHeightCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("HeightCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("HeightCost") * TaxVal).ToString(FormatDecimals))

                Else
                    ' When CompanyIncludeTax is True, the tax factor is applied only if
                    ' SalePriceType is 1. Any other SalePriceType shows the stored prices and
                    ' costs unchanged.
                    If SalePriceType = 1 Then


                        ' Same integer-part test as the branch above, but some halves of the
                        ' comparison use FormatDecimals instead of "0.000". Either way the box
                        ' receives the taxed value in FormatDecimals.
                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString(FormatDecimals).IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString(FormatDecimals)) = 0 Then
                            txtp_Price1.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString(FormatDecimals)
                        Else
                            txtp_Price1.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1") * TaxVal).ToString(FormatDecimals)
                        End If
                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString(FormatDecimals).Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString(FormatDecimals).IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString(FormatDecimals)) = 0 Then
                            txtp_Price2.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString(FormatDecimals)
                        Else
                            txtp_Price2.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2") * TaxVal).ToString(FormatDecimals)
                        End If

                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals).Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals).IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals)) = 0 Then
                            txtp_Price3.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals)
                        Else
                            txtp_Price3.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3") * TaxVal).ToString(FormatDecimals)
                        End If


                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals).Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals).IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals)) = 0 Then
                            txtCost.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals)
                        Else
                            txtCost.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost") * TaxVal).ToString(FormatDecimals)
                        End If
                        txtFirstCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("firstCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("firstCost") * TaxVal).ToString(FormatDecimals))
                        txtLastCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("lastcost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("lastcost") * TaxVal).ToString(FormatDecimals))
                        txtLowestCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("LowerCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("LowerCost") * TaxVal).ToString(FormatDecimals))

                        txtHeightCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("HeightCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("HeightCost") * TaxVal).ToString(FormatDecimals))

                    Else

                        ' No tax factor in this branch. A stored P_Price1 of 10 is shown as 10 in
                        ' FormatDecimals, whichever side of the test runs.
                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1")).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1")).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1")).ToString("0.000")) = 0 Then
                            txtp_Price1.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1")).ToString(FormatDecimals)
                        Else
                            txtp_Price1.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price1")).ToString(FormatDecimals)
                        End If
                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2")).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2")).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2")).ToString("0.000")) = 0 Then
                            txtp_Price2.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2")).ToString(FormatDecimals)
                        Else
                            txtp_Price2.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price2")).ToString(FormatDecimals)
                        End If

                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3")).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3")).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3")).ToString("0.000")) = 0 Then
                            txtp_Price3.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3")).ToString(FormatDecimals)
                        Else
                            txtp_Price3.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Price3")).ToString(FormatDecimals)
                        End If

                        If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost")).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost")).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost")).ToString("0.000")) = 0 Then
                            txtCost.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost")).ToString(FormatDecimals)
                        Else
                            txtCost.Text = Val(ProductInfoData.Tables(0).Rows(0).Item("P_Cost")).ToString(FormatDecimals)
                        End If
                        ' The optional costs are shown as stored here, still empty when the column
                        ' is DBNull.
                        txtFirstCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("firstCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("firstCost")).ToString(FormatDecimals))
                        txtLastCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("lastcost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("lastcost")).ToString(FormatDecimals))
                        txtLowestCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("LowerCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("LowerCost")).ToString(FormatDecimals))
                        txtHeightCost.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("HeightCost")), "", Val(ProductInfoData.Tables(0).Rows(0).Item("HeightCost")).ToString(FormatDecimals))
                    End If
                End If




                ' A whole-number quantity is shown without forced decimals. For example, 5 gives
                ' "5.000", whose integer part 5 minus 5 is 0, so the box shows "5". A quantity of
                ' 2.25 gives 2 - 2.25, which is not 0, so it is formatted with FormatDecimals.
                If Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Current_Qnty")).ToString("0.000").Substring(0, Val(ProductInfoData.Tables(0).Rows(0).Item("P_Current_Qnty")).ToString("0.000").IndexOf("."))) - Val(Val(ProductInfoData.Tables(0).Rows(0).Item("P_Current_Qnty")).ToString("0.000")) = 0 Then
                    txtP_CurrentQty.Text = CDbl(ProductInfoData.Tables(0).Rows(0).Item("P_Current_Qnty"))
                Else
                    txtP_CurrentQty.Text = CDbl(ProductInfoData.Tables(0).Rows(0).Item("P_Current_Qnty")).ToString(FormatDecimals)
                End If

                ' CurrentQty keeps the stored quantity as raw text, apart from the formatted copy
                ' in txtP_CurrentQty, so other code in the class can work from the unformatted
                ' value.
                CurrentQty = CStr(ProductInfoData.Tables(0).Rows(0).Item("P_Current_Qnty"))
                txtMinQty.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_Min_Qnty")), "", ProductInfoData.Tables(0).Rows(0).Item("P_Min_Qnty"))
                txtMaxQty.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_Max_Qnty")), "", ProductInfoData.Tables(0).Rows(0).Item("P_Max_Qnty"))
                txtNotes.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_Notes")), "", ProductInfoData.Tables(0).Rows(0).Item("P_Notes"))
                txtpPoints.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_Points")), "", ProductInfoData.Tables(0).Rows(0).Item("P_Points"))
                txtP_EDesc.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_EDesc")), "", ProductInfoData.Tables(0).Rows(0).Item("P_EDesc"))
                ' Both English description boxes receive P_EDesc. The second one also feeds
                ' Txt_ItemName further down.
                txtP_EDesc1.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_EDesc")), "", ProductInfoData.Tables(0).Rows(0).Item("P_EDesc"))
                txtService.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_Services")), "", ProductInfoData.Tables(0).Rows(0).Item("P_Services"))


                txtDiscount.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_Discount")), "", ProductInfoData.Tables(0).Rows(0).Item("P_Discount"))
                txtValidPeriod.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("ValidPeriod")), "", ProductInfoData.Tables(0).Rows(0).Item("ValidPeriod"))
                txtUpperDiscount.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("UpperDiscount")), "", ProductInfoData.Tables(0).Rows(0).Item("UpperDiscount"))

                txtLogoPath.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_ImagePath")), "", ProductInfoData.Tables(0).Rows(0).Item("P_ImagePath"))
                ' A missing DateValidPeriod is shown as a blank pattern of spaces and slashes
                ' rather than an empty string.
                dtp_DateDayCount.Text = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("DateValidPeriod")), "   /   /", ProductInfoData.Tables(0).Rows(0).Item("DateValidPeriod"))

                ' ToString turns DBNull into an empty string, so a product with no supplier ends
                ' up with SelectedIndex -1, meaning no supplier is selected in the combo.
                If ProductInfoData.Tables(0).Rows(0).Item("SupplierNo").ToString() <> "" Then
                    cmboMainSupplier.SelectedValue = ProductInfoData.Tables(0).Rows(0).Item("SupplierNo")
                Else
                    cmboMainSupplier.SelectedIndex = -1
                End If

                ' The name and number are copied to a second set of fields. Barcode printing
                ' through btn_PrintBarcode2 is enabled only when that number is not empty.
                Txt_ItemName.Text = txtP_EDesc1.Text
                txtP_No1.Text = txtP_No.Text
                If txtP_No1.Text = "" Then
                    btn_PrintBarcode2.Enabled = False
                Else
                    btn_PrintBarcode2.Enabled = True
                End If
                ' The product picture is loaded from Images\Products\items under mypath, using the
                ' file name stored in P_ImagePath. A null or blank name, a missing file, or any
                ' error while opening it leaves imgItem with no image.
                If Not IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_ImagePath")) Then
                    If Trim(ProductInfoData.Tables(0).Rows(0).Item("P_ImagePath")) <> "" Then
                        Try
                            Dim PhotoPath As String = Path.Combine(mypath.FullName, "Images", "Products", "items", ProductInfoData.Tables(0).Rows(0).Item("P_ImagePath").ToString)
                            ' If the file does not exist, imgItem shows no image.
                            If IO.File.Exists(PhotoPath) Then
                                ' The previous stream is closed before a new one is opened. The
                                ' new stream is kept in fsImgItem instead of being disposed,
                                ' because an Image made by Image.FromStream needs its stream to
                                ' stay open for as long as the image is in use.
                                If fsImgItem IsNot Nothing Then fsImgItem.Close()
                                fsImgItem = New FileStream(PhotoPath, FileMode.Open, FileAccess.Read)
                                imgItem.Image = Image.FromStream(fsImgItem)
                            Else
                                imgItem.Image = Nothing
                            End If
                        Catch ex As Exception
                            imgItem.Image = Nothing
                        End Try
                    Else
                        imgItem.Image = Nothing
                    End If
                Else
                    imgItem.Image = Nothing
                End If


                ' The display-screen picture follows the same pattern as the product picture, but
                ' reads from Images\Products\views and keeps its stream open in fsDisplay.
                If Not IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("DisplayScreenImage")) Then
                    If Trim(ProductInfoData.Tables(0).Rows(0).Item("DisplayScreenImage")) <> "" Then
                        Try
                            ' Display-screen images are read from Images\Products\views under the
                            ' application folder. If the file is missing, no picture is shown.
                            If System.IO.File.Exists(mypath.FullName + "\Images\Products\views\" & ProductInfoData.Tables(0).Rows(0).Item("DisplayScreenImage")) Then
                                If fsDisplay IsNot Nothing Then fsDisplay.Close()
                                fsDisplay = New FileStream(mypath.FullName + "\Images\Products\views\" & ProductInfoData.Tables(0).Rows(0).Item("DisplayScreenImage"), FileMode.Open, FileAccess.Read)
                                imgDisplayScreen.Image = Image.FromStream(fsDisplay)
                            Else
                                imgDisplayScreen.Image = Nothing
                            End If
                        Catch ex As Exception
                            imgDisplayScreen.Image = Nothing
                        End Try
                    Else
                        imgDisplayScreen.Image = Nothing
                    End If
                Else
                    imgDisplayScreen.Image = Nothing
                End If



                ' A DBNull flag column leaves its checkbox unticked. If any assignment throws, the
                ' exception is swallowed, and the flags after it keep whatever state they had
                ' before.
                Try
                    CB_scale.Checked = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("IsScale")), False, ProductInfoData.Tables(0).Rows(0).Item("IsScale"))
                    CB_IsActive.Checked = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_IsActive")), False, ProductInfoData.Tables(0).Rows(0).Item("P_IsActive"))
                    CB_Isvisible.Checked = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("P_IsVisible")), False, ProductInfoData.Tables(0).Rows(0).Item("P_IsVisible"))
                    CB_QtyLessThanZero.Checked = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("QtyLessThanZero")), False, ProductInfoData.Tables(0).Rows(0).Item("QtyLessThanZero"))
                    CB_Expenses.Checked = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("Deducted_expense")), False, ProductInfoData.Tables(0).Rows(0).Item("Deducted_expense"))
                    cb_EBT.Checked = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("EBT")), False, ProductInfoData.Tables(0).Rows(0).Item("EBT"))
                    cb_RequestID.Checked = IIf(IsDBNull(ProductInfoData.Tables(0).Rows(0).Item("RequestID")), False, ProductInfoData.Tables(0).Rows(0).Item("RequestID"))

                Catch ex As Exception

                End Try

                Try
                    Dim _DTDtlStock As New DataTable

                Catch ex As Exception
                End Try

                ' The barcode is copied into three other item-number fields. Focus then moves to
                ' the first price box, ready for editing.
                txtItemNo.Text = txtP_Barcode.Text
                txtBarcodeItemBalance.Text = txtP_Barcode.Text
                txtSupplierComItemNo.Text = txtP_Barcode.Text
                txtp_Price1.Focus()
            Else
                Opr = 1
                ClearComponetns()
                btn_StripSave.Enabled = True
                btn_StripRefresh.Enabled = True
                btn_StripExit.Enabled = False
                btn_StripNew.Enabled = False
                btn_StripUpdate.Enabled = False
                btn_StripDelete.Enabled = False
            End If
        End If
    End Sub

End Class
