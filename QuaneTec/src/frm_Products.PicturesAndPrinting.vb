' Handles four jobs on the product form: saving edited prices and costs from the cost grid,
' setting the item and display-screen images from a file or the camera, printing labels, shelf
' tags and stock reports, and switching the category filters. Edited grid rows build up in
' ChangedDT, and btn_SaveChange_Click writes them and then reloads the grid. The image handlers
' set the shared flags imgType, ItemImage, ViewImage and CaptureType, along with Filepath and the
' button Tags, which a later save reads. Most label print paths first store their "T"/"F" options
' through Product, then call fillPrintingSettings, and only then ask PrintCrystalReport for the
' report.
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports POSBuissnes
Imports POSDataAccess
Imports QuariLia
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Data.SqlClient
Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes each edited row in ChangedDT through Product.UpdatePriceAndCostProduct, then shows
    ''' one message for the whole batch; when nothing was edited, only the update-old check box is
    ''' cleared.
    ''' </summary>
    Private Sub btn_SaveChange_Click(sender As Object, e As EventArgs) Handles btn_SaveChange.Click
        If ChangedDT.Rows.Count > 0 Then
            Try

                ' 1 when the update-old box is ticked and 0 otherwise; the same value goes with
                ' every row of this save.
                Dim Updateold As Integer
                If CB_UpdateOld.Checked = True Then
                    Updateold = 1
                Else
                    Updateold = 0
                End If
                ' Price and cost are sent without tax unless the company includes tax and
                ' SalePriceType is not 1. Dividing by TaxPer/100 + 1 removes the tax: a sale price
                ' of 115 at TaxPer 15 becomes 115 / 1.15 = 100.
                For p As Integer = 0 To ChangedDT.Rows.Count - 1
                    If CompanyIncludeTax = False Then
                        Product.UpdatePriceAndCostProduct(ChangedDT.Rows(p).Item("Barcode").ToString, Val(ChangedDT.Rows(p).Item("PriceSale").ToString) / Val(((Val(ChangedDT.Rows(p).Item("TaxPer").ToString) / 100) + 1)), Val(ChangedDT.Rows(p).Item("PCost").ToString) / Val(((Val(ChangedDT.Rows(p).Item("TaxPer").ToString) / 100) + 1)), Val(ChangedDT.Rows(p).Item("TaxPer").ToString), Val(ChangedDT.Rows(p).Item("P_Current_Qnty").ToString), ChangedDT.Rows(p).Item("P_ID").ToString, Updateold, ChangedDT.Rows(p).Item("Col_PADesc").ToString, ChangedDT.Rows(p).Item("Col_ValidPeriod1").ToString, ChangedDT.Rows(p).Item("Col_PriceSale2").ToString, CompID, cmbBranches.SelectedValue, dtp_FromDate.Value, dtp_ToDate.Value, 0)
                    Else
                        If SalePriceType = 1 Then
                            Product.UpdatePriceAndCostProduct(ChangedDT.Rows(p).Item("Barcode").ToString, Val(ChangedDT.Rows(p).Item("PriceSale").ToString) / Val(((Val(ChangedDT.Rows(p).Item("TaxPer").ToString) / 100) + 1)), Val(ChangedDT.Rows(p).Item("PCost").ToString) / Val(((Val(ChangedDT.Rows(p).Item("TaxPer").ToString) / 100) + 1)), Val(ChangedDT.Rows(p).Item("TaxPer").ToString), Val(ChangedDT.Rows(p).Item("P_Current_Qnty").ToString), ChangedDT.Rows(p).Item("P_ID").ToString, Updateold, ChangedDT.Rows(p).Item("Col_PADesc").ToString, ChangedDT.Rows(p).Item("Col_ValidPeriod1").ToString, ChangedDT.Rows(p).Item("Col_PriceSale2").ToString, CompID, cmbBranches.SelectedValue, dtp_FromDate.Value, dtp_ToDate.Value, 0)
                        Else
                            ' Tax-included prices under any SalePriceType other than 1 are passed
                            ' exactly as they stand in the grid.
                            Product.UpdatePriceAndCostProduct(ChangedDT.Rows(p).Item("Barcode").ToString, Val(ChangedDT.Rows(p).Item("PriceSale").ToString), Val(ChangedDT.Rows(p).Item("PCost").ToString), Val(ChangedDT.Rows(p).Item("TaxPer").ToString), Val(ChangedDT.Rows(p).Item("P_Current_Qnty").ToString), ChangedDT.Rows(p).Item("P_ID").ToString, Updateold, ChangedDT.Rows(p).Item("Col_PADesc").ToString, ChangedDT.Rows(p).Item("Col_ValidPeriod1").ToString, ChangedDT.Rows(p).Item("Col_PriceSale2").ToString, CompID, cmbBranches.SelectedValue, dtp_FromDate.Value, dtp_ToDate.Value, 0)
                        End If
                    End If
                Next
                ' The success message appears only when every row was written without an
                ' exception.
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("UpdateSuccessfully"), False, 0)
                msg.ShowDialog()
            Catch ex As Exception
                ' On any failure the sub exits here, so ChangedDT and the update-old box both stay
                ' as they were and the same rows can be saved again.
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("Updatednotsuccessfullyforallitems"), False, 0)
                msg.ShowDialog()
                Exit Sub
            End Try
            ' The edit list is emptied only after a full save, so the next save starts from new
            ' edits.
            ChangedDT.Rows.Clear()
            CB_UpdateOld.Checked = False


            ' The grid is reloaded with -1 for both category filters, keeping the supplier, store
            ' and branch choices. TotalCost then recomputes the totals from the fresh table.
            dtCostProduct = Product.SelectProductCostInformations(CompanyIncludeTax, SalePriceType, CB_ShowZeroQty.Checked, -1, -1, cmbSuppliers.SelectedValue, Cmb_FromStoreQty.SelectedValue, CompID, cmbBranches.SelectedValue)
            gvCostProduct.DataSource = dtCostProduct
            TotalCost()
            ' Rebinding can reset column flags, so they are set again: column 0 stays locked and
            ' columns 2 to 5 stay editable.
            gvCostProduct.Columns(0).ReadOnly = True
            gvCostProduct.Columns(2).ReadOnly = False
            gvCostProduct.Columns(3).ReadOnly = False
            gvCostProduct.Columns(4).ReadOnly = False
            gvCostProduct.Columns(5).ReadOnly = False
        End If
        CB_UpdateOld.Checked = False
    End Sub
    ''' <summary>
    ''' Saves every item of the cost list, edited or not, the way the save of changes saves the
    ''' edited ones.
    ''' </summary>
    Private Sub Btn_UpdateAll_Click(sender As Object, e As EventArgs) Handles Btn_UpdateAll.Click
        ' Each row goes through gvCostProduct_CellEndEdit with column 0, so whatever that handler
        ' records for a row is what the save then writes.
        For i As Integer = 0 To gvCostProduct.Rows.Count - 1
            gvCostProduct_CellEndEdit(gvCostProduct, New DataGridViewCellEventArgs(0, i))
        Next
        btn_SaveChange_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The camera's still (capture type 2) becomes the item image as a picked file does.
    ''' </summary>
    Private Sub Btn_TakePicture_Click(sender As Object, e As EventArgs) Handles Btn_TakePicture.Click
        CaptureType = 2
        TakeFromCamera(IO.Path.Combine(IO.Directory.GetCurrentDirectory, "GifImgs", "TakeImage.bmp"), "")
    End Sub

    ''' <summary>
    ''' The camera's clip (capture type 3) becomes the item image (its small GIF) and the
    ''' display-screen image (its large one).
    ''' </summary>
    Private Sub Btn_TakeClip_Click(sender As Object, e As EventArgs) Handles Btn_TakeClip.Click
        CaptureType = 3
        TakeFromCamera(IO.Path.Combine(IO.Directory.GetCurrentDirectory, "GifImgs", "ItemImg.gif"), IO.Path.Combine(IO.Directory.GetCurrentDirectory, "GifImgs", "ItemView.gif"))
    End Sub

    ''' <summary>
    ''' Shows the camera and takes what it leaves in GifImgs as Btn_SelectLogo takes a picked file:
    ''' the item image, and the display-screen image when a view file is given or the item has
    ''' none yet. The save copies them (SaveImageFile); nothing taken leaves the images as they are.
    ''' </summary>
    Private Sub TakeFromCamera(ByVal itemFile As String, ByVal viewFile As String)
        ' The camera window is shown modally, and only the files it leaves behind are read once it
        ' closes.
        Using frm As New frm_CameraCapture
            frm.ShowDialog()
        End Using
        ' A missing item file means nothing was captured, so CaptureType goes back to 0 and the
        ' current images stay as they are.
        If Not IO.File.Exists(itemFile) Then
            CaptureType = 0
            Exit Sub
        End If
        imgType = 1
        ItemImage = 1
        Filepath = itemFile
        Btn_SelectLogo.Tag = itemFile
        ' The shown item name is the filtered barcode with a ".gif" ending, even for the bitmap
        ' still. The display-screen name below keeps the real extension of its file.
        txtLogoPath.Text = filterBarcode(txtP_Barcode) & ".gif"
        ' The bytes are read into memory first, so the Bitmap does not hold the file on disk open,
        ' and the next capture can write over it.
        imgItem.Image = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(itemFile)))
        If viewFile = "" AndAlso txtDisplayScreenPathcc.Text = "" Then viewFile = itemFile
        If viewFile <> "" Then
            ViewImage = 1
            btn_DisplayScreen.Tag = viewFile
            txtDisplayScreenPathcc.Text = filterBarcode(txtP_Barcode) & IO.Path.GetExtension(viewFile)
            imgDisplayScreen.Image = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(viewFile)))
        End If
    End Sub

    ''' <summary>
    ''' A picked file becomes the item image. When no display-screen image exists yet, the same file
    ''' also becomes the display-screen source.
    ''' </summary>
    Private Sub Btn_SelectLogo_Click(sender As Object, e As EventArgs) Handles Btn_SelectLogo.Click

        imgType = 1
        ItemImage = 1
        If txtDisplayScreenPathcc.Text = "" Then
            ViewImage = 1
        End If
        ' CaptureType 1 marks the image as coming from a picked file, unlike 2 and 3 for camera
        ' captures.
        CaptureType = 1
        ReadImage(txtLogoPath, imgItem)
        ' Filepath is read after ReadImage, so the Tag takes whatever path that call leaves there.
        Btn_SelectLogo.Tag = Filepath

        If ViewImage = 1 Then
            btn_DisplayScreen.Tag = Filepath
        End If
    End Sub
    ''' <summary>
    ''' Picks a file for the display-screen image only, marked by imgType 2; the item image is left
    ''' alone.
    ''' </summary>
    Private Sub btn_DisplayScreen_Click(sender As Object, e As EventArgs) Handles btn_DisplayScreen.Click
        imgType = 2
        ViewImage = 1
        CaptureType = 1
        ReadImage(txtDisplayScreenPathcc, imgDisplayScreen)
        btn_DisplayScreen.Tag = Filepath

    End Sub
    Private Sub btn_DeleteLogo_Click(sender As Object, e As EventArgs) Handles btn_DeleteLogo.Click

        ' The same question is asked in Arabic or in English, depending on the interface language.
        If InterfaceLanguage = InterfaceArabic Then
            msgResult = MessageBox.Show("هل أنت متأكد من الحذف ؟", "حذف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            msgResult = MessageBox.Show("Are you sure you want to delete the image ? ", "Delete ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If

        ' DialogResult.Yes and MsgBoxResult.Yes share the value 6, so this comparison matches a
        ' Yes click.
        If msgResult = MsgBoxResult.Yes Then

            DeleteTheImage(txtLogoPath, imgItem)

            ' ItemImage 0 records that the item now has no image.
            ItemImage = 0

            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
            msg.ShowDialog()
        End If
    End Sub
    Private Sub btn_DeleteDisplayScreenImage_Click(sender As Object, e As EventArgs) Handles btn_DeleteDisplayScreenImage.Click

        msgResult = MessageBox.Show(SharedFunction.ChangeMessages("Areyousureyouwanttodeletetheimage"), SharedFunction.ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        If msgResult = MsgBoxResult.Yes Then

            DeleteTheImage(txtDisplayScreenPathcc, imgDisplayScreen)
            ' ViewImage 0 records that the display-screen image is gone. It does not touch the
            ' item image.
            ViewImage = 0
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("DeleteSuccessfully"), False, 0)
            msg.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Stores the A4 choice as "T" or "F" before the report call, then prints the 4f6 label from
    ''' the country, name, date and quantity fields.
    ''' </summary>
    Private Sub btn_print4f6_Click(sender As Object, e As EventArgs) Handles btn_print4f6.Click
        Dim A4 As String
        If RB_A4.Checked = True Then
            A4 = "T"
        ElseIf RB_A4.Checked = False Then
            A4 = "F"
        End If
        Product.PrinterNameA4(A4)


        Call PrintCrystalReport.Print4f6(txt_CuntryBorn.Text, Txt_ItemName.Text, mtb_StartDate.Text.Trim, mtb_EndDate.Text.Trim, txtAddQty.Text)
    End Sub
    Private Sub btn_PrintBarcode2_Click(sender As Object, e As EventArgs) Handles btn_PrintBarcode2.Click
        ' An item needs both a description and a number before anything prints.
        If txtP_EDesc1.Text = "" Then
            Exit Sub
        End If
        If txtP_No1.Text = "" Or txtP_No1.Text = String.Empty Then
            Exit Sub
        End If


        If RB_ShilfTag.Checked = True Then
            ' Shelf tags go one of two ways. Type 0 sends plain text to TagPrinterName through
            ' prt; any other type uses the price report.
            If PrintShilfTagType = 0 Then
                Dim Name As String
                Dim price As String
                Dim dtprice As New DataTable

                dtprice = Product.dtGetProductBarcodeByID(txtP_No1.Text, CompID, cmbBranches.SelectedValue)
                If dtprice.Rows.Count = 0 Then
                    Exit Sub
                End If
                ' Rows(0) needs at least one row back; an empty result prints nothing. Str puts a
                ' leading space on positive numbers, and Val reads it back before the
                ' three-decimal format, e.g. 2.5 prints as "2.500".
                price = Str(dtprice.Rows(0).Item("TotalPrice"))
                ' Names longer than 13 characters are split after the 13th. For example,
                ' "Chocolate Bar Large" prints as "Chocolate Bar", then " Large", then the price.
                If txtP_EDesc1.Text.Length > 13 Then
                    Name = txtP_EDesc1.Text.Substring(0, 13) + vbCrLf + txtP_EDesc1.Text.Substring(13, txtP_EDesc1.Text.Length - 13) + vbCrLf + Val(price).ToString("0.000")
                Else
                    Name = txtP_EDesc1.Text.Trim & vbCrLf & Val(price).ToString("0.000")
                End If

                prt(Name, TagPrinterName)

            Else
                Try
                    ' Errors from this report are caught and shown in a message.
                    PrintCrystalReport.PriceOfProduct(txtP_No1.Text, txtQtyPrint.Text, CompID, cmbBranches.SelectedValue)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If

        Else
            Dim printcompany As String
            Dim PrintBarcode As String
            Dim printcode As String
            Dim printPhone As String
            Dim PrintNote As String
            Dim printonsave As String
            Dim price As String
            Dim Itemname As String
            Dim RatA10 As String
            Dim RatA4 As String
            ' Each check box becomes "T" when ticked and "F" otherwise, which is the form the
            ' Product setters below take.
            If cb_PrintCompany.Checked = True Then
                printcompany = "T"
            ElseIf cb_PrintCompany.Checked = False Then
                printcompany = "F"
            End If

            If cb_PPrintBarcode.Checked = True Then
                PrintBarcode = "T"
            ElseIf cb_PPrintBarcode.Checked = False Then
                PrintBarcode = "F"
            End If

            If cb_PrintCode.Checked = True Then
                printcode = "T"
            ElseIf cb_PrintCode.Checked = False Then
                printcode = "F"
            End If

            If cb_PrintPhoneNo.Checked = True Then
                printPhone = "T"
            ElseIf cb_PrintPhoneNo.Checked = False Then
                printPhone = "F"
            End If

            If cb_PrintNote.Checked = True Then
                PrintNote = "T"
            ElseIf cb_PrintNote.Checked = False Then
                PrintNote = "F"
            End If

            If cb_PrintOnSave.Checked = True Then
                printonsave = "T"
            ElseIf cb_PrintOnSave.Checked = False Then
                printonsave = "F"
            End If
            If cb_Price.Checked = True Then
                price = "T"
            ElseIf cb_Price.Checked = False Then
                price = "F"
            End If
            If cb_PName.Checked = True Then
                Itemname = "T"
            ElseIf cb_PName.Checked = False Then
                Itemname = "F"
            End If
            If RB_A10.Checked = True Then
                RatA10 = "T"
            ElseIf RB_A10.Checked = False Then
                RatA10 = "F"
            End If
            If RB_A4.Checked = True Then
                RatA4 = "T"
            ElseIf RB_A4.Checked = False Then
                RatA4 = "F"
            End If

            ' Every option is stored before printing, and fillPrintingSettings then reloads the
            ' settings, so the report reads what was just chosen.
            Product.printCompanyOnLabel(printcompany)
            Product.printCodeOnLabel(printcode)
            Product.printBarcodeOnLabel(PrintBarcode)
            Product.printPhoneNoOnLabel(printPhone)
            Product.printNoteOnLabel(PrintNote)
            Product.printPriceOnLabel(price)
            Product.printProductNameOnLabel(Itemname)
            Product.printPrintOnSaveOnLabel(printonsave)
            Product.PrinterNameA10(RatA10)
            Product.PrinterNameA4(RatA4)
            fillPrintingSettings()


            Dim pphone As String = ""
            ' A phone line prints only when the phone option is ticked and the phone box is not
            ' blank.
            If cb_PrintPhoneNo.Checked = True And txtPhoneNo.Text.Trim <> "" Then
                pphone = "Tel : " + txtPhoneNo.Text
            End If

            If RB_A10.Checked = True Then
                ' With A10 chosen, element 52 of the settings array for this company and
                ' LocalBranchNo goes to PrintCrystalReport.A10; otherwise A10 is left empty.
                Dim settings() As String = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
                PrintCrystalReport.A10 = settings(52).ToString
            Else
                PrintCrystalReport.A10 = ""
            End If

            ' The barcode length passed in is taken from txtP_Barcode, while the item printed is
            ' the one whose number is in txtP_No1.
            PrintCrystalReport.ProductBarcodeCR(txtP_No1.Text, txtCompanyName.Text, pphone, txtNote.Text, txtQtyPrint.Text, txtP_Barcode.Text.Length, CompID, cmbBranches.SelectedValue)

            ' The focus and selection go back to the item number, so the next entry replaces it.
            txtP_No1.Focus()
            txtP_No1.SelectAll()
        End If

    End Sub
    Private Sub btn_SaveBarcodeOption_Click(sender As Object, e As EventArgs) Handles btn_SaveBarcodeOption.Click
        Dim printcompany As String
        Dim PrintBarcode As String
        Dim printcode As String
        Dim printPhone As String
        Dim PrintNote As String
        Dim printonsave As String
        Dim price As String
        Dim Itemname As String
        Dim RatA10 As String
        Dim RatA4 As String
        ' These are the same "T"/"F" mappings as in the label print handler.
        If cb_PrintCompany.Checked = True Then
            printcompany = "T"
        ElseIf cb_PrintCompany.Checked = False Then
            printcompany = "F"
        End If

        If cb_PPrintBarcode.Checked = True Then
            PrintBarcode = "T"
        ElseIf cb_PPrintBarcode.Checked = False Then
            PrintBarcode = "F"
        End If

        If cb_PrintCode.Checked = True Then
            printcode = "T"
        ElseIf cb_PrintCode.Checked = False Then
            printcode = "F"
        End If

        If cb_PrintPhoneNo.Checked = True Then
            printPhone = "T"
        ElseIf cb_PrintPhoneNo.Checked = False Then
            printPhone = "F"
        End If

        If cb_PrintNote.Checked = True Then
            PrintNote = "T"
        ElseIf cb_PrintNote.Checked = False Then
            PrintNote = "F"
        End If

        If cb_PrintOnSave.Checked = True Then
            printonsave = "T"
        ElseIf cb_PrintOnSave.Checked = False Then
            printonsave = "F"
        End If
        If cb_Price.Checked = True Then
            price = "T"
        ElseIf cb_Price.Checked = False Then
            price = "F"
        End If
        If cb_PName.Checked = True Then
            Itemname = "T"
        ElseIf cb_PName.Checked = False Then
            Itemname = "F"
        End If
        If RB_A10.Checked = True Then
            RatA10 = "T"
        ElseIf RB_A10.Checked = False Then
            RatA10 = "F"
        End If
        If RB_A4.Checked = True Then
            RatA4 = "T"
        ElseIf RB_A4.Checked = False Then
            RatA4 = "F"
        End If

        Dim msgResult As MsgBoxResult
        ' Button2 makes No the default answer to the confirmation.
        msgResult = MessageBox.Show(SharedFunction.ChangeMessages("Areyousureyouwanttosavethenewsettings"), SharedFunction.ChangeMessages("Editsettings"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
    End Sub
    Private Sub Btn_PrintBarcodeQtyGenerate_Click(sender As Object, e As EventArgs) Handles Btn_PrintBarcodeQtyGenerate.Click
        Dim printcompany As String
        Dim PrintBarcode As String
        Dim printcode As String
        Dim printPhone As String
        Dim PrintNote As String
        Dim printonsave As String
        Dim price As String
        Dim Itemname As String
        Dim RatA10 As String
        Dim RatA4 As String

        ' Stores the same label options as a single-label print before printing in bulk.
        If cb_PrintCompany.Checked = True Then
            printcompany = "T"
        ElseIf cb_PrintCompany.Checked = False Then
            printcompany = "F"
        End If

        If cb_PPrintBarcode.Checked = True Then
            PrintBarcode = "T"
        ElseIf cb_PPrintBarcode.Checked = False Then
            PrintBarcode = "F"
        End If

        If cb_PrintCode.Checked = True Then
            printcode = "T"
        ElseIf cb_PrintCode.Checked = False Then
            printcode = "F"
        End If

        If cb_PrintPhoneNo.Checked = True Then
            printPhone = "T"
        ElseIf cb_PrintPhoneNo.Checked = False Then
            printPhone = "F"
        End If

        If cb_PrintNote.Checked = True Then
            PrintNote = "T"
        ElseIf cb_PrintNote.Checked = False Then
            PrintNote = "F"
        End If

        If cb_PrintOnSave.Checked = True Then
            printonsave = "T"
        ElseIf cb_PrintOnSave.Checked = False Then
            printonsave = "F"
        End If
        If cb_Price.Checked = True Then
            price = "T"
        ElseIf cb_Price.Checked = False Then
            price = "F"
        End If
        If cb_PName.Checked = True Then
            Itemname = "T"
        ElseIf cb_PName.Checked = False Then
            Itemname = "F"
        End If
        If RB_A10.Checked = True Then
            RatA10 = "T"
        ElseIf RB_A10.Checked = False Then
            RatA10 = "F"
        End If
        If RB_A4.Checked = True Then
            RatA4 = "T"
        ElseIf RB_A4.Checked = False Then
            RatA4 = "F"
        End If

        Product.printCompanyOnLabel(printcompany)
        Product.printCodeOnLabel(printcode)
        Product.printBarcodeOnLabel(PrintBarcode)
        Product.printPhoneNoOnLabel(printPhone)
        Product.printNoteOnLabel(PrintNote)
        Product.printPriceOnLabel(price)
        Product.printProductNameOnLabel(Itemname)
        Product.printPrintOnSaveOnLabel(printonsave)
        Product.PrinterNameA10(RatA10)
        Product.PrinterNameA4(RatA4)
        fillPrintingSettings()
        Dim dt As New DataTable
        Dim pphone As String = ""
        ' A sub-category choice of 0 means all items. Any other choice is handed to Product
        ' through SubCatID before the query.
        If ddl_BarcodeSubCat.SelectedValue = 0 Then
            dt = Product.GetAllProdectCreatedbyQty(CompID, cmbBranches.SelectedValue)
        Else
            Product.SubCatID = ddl_BarcodeSubCat.SelectedValue
            dt = Product.GetAllProdectCreatedbyQty(CompID, cmbBranches.SelectedValue)
        End If

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                Dim j As Object
                ' One label job runs for each whole unit counted from 1 up to the row's
                ' P_Current_Qnty, so an item with 3 in stock prints three times, and one with 0 or
                ' less prints nothing.
                For j = 1 To dt.Rows(i).Item("P_Current_Qnty") Step 1
                    pphone = ""
                    If ddl_BarcodeSubCat.SelectedValue = 0 Then
                        If cb_PrintPhoneNo.Checked = True And txtPhoneNo.Text.Trim <> "" Then
                            pphone = "Tel : " + txtPhoneNo.Text
                        End If
                        ' Each job prints txtQtyPrint copies, so an item with 3 in stock and 2
                        ' copies gives 6 labels.
                        PrintCrystalReport.ProductBarcodeCR(dt.Rows(i).Item("P_Barcode"), txtCompanyName.Text, pphone, txtNote.Text, txtQtyPrint.Text, txtP_Barcode.Text.Length, CompID, cmbBranches.SelectedValue)

                    Else
                        If cb_PrintPhoneNo.Checked = True And txtPhoneNo.Text.Trim <> "" Then
                            pphone = "Tel : " + txtPhoneNo.Text
                        End If
                        PrintCrystalReport.ProductBarcodeCR(dt.Rows(i).Item("P_Barcode"), txtCompanyName.Text, pphone, txtNote.Text, txtQtyPrint.Text, txtP_Barcode.Text.Length, CompID, cmbBranches.SelectedValue)

                    End If

                Next
            Next
        End If
        txtP_No1.Focus()
        txtP_No1.SelectAll()
    End Sub
    Private Sub CB_Barcode_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Barcode.CheckedChanged
        ' Ticking this filters by the text in txt_brcode at that moment. Unticking clears and
        ' locks the box and reloads the full list.
        If CB_Barcode.Checked = True Then

            txt_brcode.Enabled = True
            dtCostProduct = Product.SelectProductCostInformationsBycode(CompanyIncludeTax, SalePriceType, CB_ShowZeroQty.Checked, txt_brcode.Text)
            gvCostProduct.DataSource = dtCostProduct
            TotalCost()
        Else


            Dim SubCatID As Integer
            Dim MainCatID As Integer
            If CB_ComCategories.Checked = True Then
                SubCatID = ComCategories2.SelectedValue
            Else
                SubCatID = -1
            End If
            If CB_MainCategories2.Checked = True Then
                MainCatID = ComMainCategories2.SelectedValue
            Else
                MainCatID = -1
            End If



            txt_brcode.Text = ""

            txt_brcode.Enabled = False


            ' The full reload passes -1 for both categories, whatever the category check boxes
            ' show.
            dtCostProduct = Product.SelectProductCostInformations(CompanyIncludeTax, SalePriceType, CB_ShowZeroQty.Checked, -1, -1, cmbSuppliers.SelectedValue, Cmb_FromStoreQty.SelectedValue, CompID, cmbBranches.SelectedValue)
            gvCostProduct.DataSource = dtCostProduct
            TotalCost()
            txt_brcode.Text = ""

        End If
    End Sub

#Region "ReportingCode"

    Private Sub btn_PrintByCat_Click(sender As Object, e As EventArgs) Handles btn_PrintByCat.Click

        Dim obj As New frmCrystal_ReportsViewer
        ' A value of -1 in ComCategories means no category is chosen, so the user is asked to
        ' choose one first.
        If ComCategories.SelectedValue <> -1 Then
            ' The report is built from dtInventoryProduct, the stock table already loaded in the
            ' form, and the viewer is disposed once its modal window closes.
            obj.r = PrintCrystalReport.SubC(dtInventoryProduct)
            obj.ShowDialog()
            obj.Dispose()
        Else

            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseChoosemainCategory"), False, 0)
            msg.ShowDialog()


        End If

    End Sub
    Private Sub Btn_Print_Click(sender As Object, e As EventArgs) Handles Btn_Print.Click

        Try

            Dim InStore As Boolean = False
            Dim cryRpt As New ReportDocument

            Dim dt As DataTable
            ' Whether the chosen store has sales-store records decides the True or False passed to
            ' the stock report.
            dt = Store.GetAll_StoreInformationsBySalesStore(cmbAllStores.SelectedValue)
            If dt.Rows.Count > 0 Then
                cryRpt = PrintCrystalReport.QtyInStore(ComCategories.SelectedValue, ComMainCategories.SelectedValue, True)

            Else
                cryRpt = PrintCrystalReport.QtyInStore(ComCategories.SelectedValue, ComMainCategories.SelectedValue, False)

            End If
            Dim frm As New frmCrystal_ReportsViewer
            frm.r = cryRpt
            ' The viewer is shown without waiting, and any error while building the report is
            ' caught and shown in a message.
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


#End Region

#Region "Events"

    Private Sub CB_ComCategories_CheckedChanged(sender As Object, e As EventArgs) Handles CB_ComCategories.CheckedChanged
        Dim SubCatID As Integer
        Dim MainCatID As Integer
        If CB_ComCategories.Checked = True Then
            SubCatID = ComCategories2.SelectedValue
        Else
            SubCatID = -1
        End If
        If CB_MainCategories2.Checked = True Then
            MainCatID = ComMainCategories2.SelectedValue
        Else
            MainCatID = -1
        End If


        ' Unticking does nothing here. Ticking loads the sub-categories of the chosen main
        ' category, or of -1 when no main category is ticked.
        If CB_ComCategories.Checked = False Then
            Exit Sub
        Else
            If CB_MainCategories2.Checked = True Then
                MainCatID = ComMainCategories2.SelectedValue
            End If
            'fill the sub categories
            If CB_ComCategories.Checked = True Then

                Try
                    ' IsScale is set to False on Store before the sub-category query runs.
                    Store.IsScale = False
                    ' Assigning DataSource can raise SelectedIndexChanged, which reloads a cost
                    ' list that is already shown.
                    ComCategories2.DataSource = Store.SelectAll_CategoriesInformationsByID(MainCatID).Tables(0)


                    If InterfaceLanguage = InterfaceArabic Then
                        ComCategories2.DisplayMember = "Sub_Cat_ADesc"
                    Else
                        ComCategories2.DisplayMember = "Sub_Cat_EDesc"
                    End If
                    ComCategories2.ValueMember = "Sub_Cat_ID"
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    ' A failed load leaves the sub-category list disabled and returns before the
                    ' controls below are re-enabled.
                    ComCategories2.Enabled = False
                    Exit Sub
                End Try
            End If
            ComCategories2.Enabled = True
            ComMainCategories2.Enabled = True
            CB_ComCategories.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' A shown cost list follows the chosen sub-category, as the stock count follows its own.
    ''' </summary>
    Private Sub ComCategories2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComCategories2.SelectedIndexChanged
        If CB_ComCategories.Checked AndAlso gvCostProduct.DataSource IsNot Nothing Then Btn_Show_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Unticking the main category also unticks the sub-category box, which raises that box's
    ''' handler, and that handler returns at once because it is now unticked.
    ''' </summary>
    Private Sub CB_MainCategories2_CheckedChanged(sender As Object, e As EventArgs) Handles CB_MainCategories2.CheckedChanged
        Dim MainCatID As Integer
        Dim SubCatID As Integer
        If CB_MainCategories2.Checked = True Then
            ComMainCategories2.Enabled = True
            MainCatID = ComMainCategories2.SelectedValue
        Else
            ComMainCategories2.Enabled = False
            ComCategories2.Enabled = False
            CB_ComCategories.Checked = False
            SubCatID = -1
            MainCatID = -1
        End If

        If CB_ComCategories.Checked = True Then
            SubCatID = ComCategories2.SelectedValue
        Else
            SubCatID = -1
        End If
        CB_ComCategories.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the five stock-count totals to 0 before refilling, so no total from the earlier
    ''' filter stays on screen.
    ''' </summary>
    Private Sub CB_Inventoryofallmaterials_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Inventoryofallmaterials.CheckedChanged
        lblCurr.Text = 0
        lblNewQty.Text = 0
        lblDiffrentQty.Text = 0
        lbl_CostT.Text = 0
        lblCountItems.Text = 0

        If CB_Inventoryofallmaterials.Checked = True Then

            CB_MainCategories.Enabled = True
        Else

            CB_MainCategories.Enabled = False
            ' If the main-category box was ticked, unticking it raises its own handler, so
            ' FillItem runs there first and then again below.
            CB_MainCategories.Checked = False
        End If
        FillItem()
    End Sub
    Private Sub CB_MainCategories_CheckedChanged(sender As Object, e As EventArgs) Handles CB_MainCategories.CheckedChanged
        lblCurr.Text = 0
        lblNewQty.Text = 0
        lblDiffrentQty.Text = 0
        lbl_CostT.Text = 0
        lblCountItems.Text = 0
        ' The main-category combo box and the sub-category check box are enabled or disabled
        ' together, and FillItem refills the count with the new filter.
        If CB_MainCategories.Checked = True Then

            CB_Categories.Enabled = True
            ComMainCategories.Enabled = True
        Else

            CB_Categories.Enabled = False
            ComMainCategories.Enabled = False
        End If
        FillItem()
    End Sub

#End Region

End Class
