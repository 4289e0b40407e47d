' Part of the product form that exports product lists to Excel, opens an expiry-date report,
' prints barcode labels and shelf tags, and reacts to edits of the barcode and name boxes. The two
' export handlers that drive Excel themselves start an Excel application, write column names into
' row 1 and data into the rows below it cell by cell, autofit the columns, save and quit. If an
' exception is thrown, they quit Excel without prompts and show the install-Office message. Label
' printing first stores every print option as a "T" or "F" flag through POSBuissnes.Product. It
' then sets POSBuissnes.Product.SubCatID before asking for the product list. The category checkbox
' handlers enable or disable the dropdowns and print buttons that the label printing uses.
Imports System.Data.SqlClient
Imports POSBuissnes
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the product list for the chosen categories and branch. If a category combo's
    ''' SelectedValue can't be converted to Integer, a Try falls back to 0 for that id, so a bad
    ''' selection never stops the export.
    ''' </summary>
    Private Sub Btn_ExportToExcel_Click(sender As Object, e As EventArgs) Handles Btn_ExportToExcel.Click


        Dim Ds As New DataSet
        Dim CatId As Integer = 0
        Dim SubCatId As Integer = 0

        Try
            SubCatId = ComMainCategories2.SelectedValue
        Catch ex As Exception
            SubCatId = 0
        End Try

        Try
            CatId = ComCategories2.SelectedValue
        Catch ex As Exception
            CatId = 0
        End Try

        ' Only the first table of the returned DataSet is passed to DatatableToExcel.
        Ds = POSBuissnes.Product.Exel(CatId, SubCatId, CompID, cmbBranches.SelectedValue)

        DatatableToExcel(Ds.Tables(0))
    End Sub

    ''' <summary>
    ''' Does nothing unless dtCostProduct already holds rows. Excel is started before the Try, so
    ''' only failures after start-up reach the install-Office message below.
    ''' </summary>
    Private Sub btn_ExportToExcel2_Click(sender As Object, e As EventArgs) Handles btn_ExportToExcel2.Click
        If dtCostProduct.Rows.Count > 0 Then



            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
            Dim WorkBooks As Excel.Workbook = xlWorkBook.Workbooks.Add

            Dim Workstis As Excel.Worksheet = WorkBooks.ActiveSheet
            Workstis.DisplayRightToLeft = True
            Dim SubstorId As Integer
            Dim MainstorId As Integer
            ' Each category filter is the combo's selected value only while its checkbox is
            ' ticked; otherwise -1 is passed to the query.
            If CB_ComCategories.Checked = True Then
                SubstorId = ComCategories2.SelectedValue
            Else
                SubstorId = -1
            End If
            If CB_MainCategories2.Checked = True Then
                MainstorId = ComMainCategories2.SelectedValue
            Else
                MainstorId = -1
            End If

            Dim dt2 As DataTable
            ' A green button selects the all-barcodes listing and turns the button white again.
            ' Later clicks use the cost listing until the colour is set back to green.
            If Me.btn_ExportToExcel2.BackColor = Color.Green Then
                dt2 = POSBuissnes.Product.SelectProductInfoAllBarcodeToExcel(CompanyIncludeTax, SalePriceType, CB_ShowZeroQty.Checked, CompID, cmbBranches.SelectedValue, MainstorId, SubstorId)
                Me.btn_ExportToExcel2.BackColor = Color.White
            Else
                dt2 = POSBuissnes.Product.SelectProductCostInformationsToExcel(CompanyIncludeTax, SalePriceType, CB_ShowZeroQty.Checked, CompID, cmbBranches.SelectedValue, MainstorId, SubstorId)
            End If

            Dim colIndex, rawIndex As Integer
            colIndex = 0
            rawIndex = 0
            Try


                For Each col As DataColumn In dt2.Columns
                    colIndex += 1

                    Try

                        ' Cells on the Application object address the active sheet, which is
                        ' Workstis. A failure on one header cell is swallowed, so the other
                        ' columns are still written.
                        xlWorkBook.Cells(1, colIndex) = col.ColumnName
                    Catch ex As Exception

                    End Try
                Next
                ' Column 1 is set to text format before any data is written. A value such as
                ' "00123" then stays "00123" instead of becoming the number 123.
                xlWorkBook.Columns(1).NumberFormat = "@"
                For Each row As DataRow In dt2.Rows

                    rawIndex += 1
                    colIndex = 0
                    For Each col As DataColumn In dt2.Columns

                        colIndex += 1
                        Try

                            ' Row 1 holds the headers, so data row n goes to sheet row n + 1; for
                            ' example, the first DataRow lands on row 2. A failed cell is skipped
                            ' and the loop goes on.
                            xlWorkBook.Cells(rawIndex + 1, colIndex) = row(col.ColumnName)
                        Catch ex As Exception

                        End Try

                    Next
                    ' The button caption shows the count of rows written so far, as progress
                    ' during long exports.
                    btn_ExportToExcel2.Text = rawIndex

                Next
                Workstis.Columns.AutoFit()


                ' The workbook always goes to items.xlsx in the startup folder. An existing file
                ' is deleted first, so SaveAs does not meet an existing file.
                Dim filePath = Path.Combine(System.Windows.Forms.Application.StartupPath, "items.xlsx")

                If filePath <> "" Then
                    If File.Exists(filePath) Then File.Delete(filePath)
                    WorkBooks.SaveAs(filePath)
                    WorkBooks.Close()
                End If
                xlWorkBook.Quit()

                Dim frmMsg As New frm_Msg(ChangeMessages("exportdone"), False, 0)
                frmMsg.ShowDialog()
            Catch ex As Exception
                ' DisplayAlerts is turned off first, so Quit does not stop to ask about the
                ' unsaved workbook. Errors while quitting are ignored.
                Try
                    xlWorkBook.DisplayAlerts = False
                    xlWorkBook.Quit()
                Catch
                End Try
                Dim frmMsg As New frm_Msg(ChangeMessages("installMicrosoftOffice"), False, 0)
                frmMsg.ShowDialog()

                Return
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Same export layout, but without category filters and without per-cell Try blocks. Any cell
    ''' error jumps straight to the Catch and ends the export.
    ''' </summary>
    Private Sub Btn_Excel_Click(sender As Object, e As EventArgs) Handles Btn_Excel.Click
        If Me.dtCostProduct.Rows.Count > 0 Then

            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.Application
            Dim WorkBooks As Excel.Workbook = xlWorkBook.Workbooks.Add

            Dim Workstis As Excel.Worksheet = WorkBooks.ActiveSheet
            Workstis.DisplayRightToLeft = True

            Dim dt2 As DataTable
            ' Only the rows this query returns are exported; dtCostProduct is used solely for the
            ' row check above.
            dt2 = POSBuissnes.Product.SelectProductCostInformationsToExcel2(CompanyIncludeTax, SalePriceType, CB_ShowZeroQty.Checked, CompID, cmbBranches.SelectedValue)

            Dim colIndex, rawIndex As Integer
            colIndex = 0
            rawIndex = 0
            Try


                For Each col As DataColumn In dt2.Columns
                    colIndex += 1

                    xlWorkBook.Cells(1, colIndex) = col.ColumnName


                Next
                xlWorkBook.Columns(1).NumberFormat = "@"
                For Each row As DataRow In dt2.Rows

                    rawIndex += 1
                    colIndex = 0
                    For Each col As DataColumn In dt2.Columns

                        colIndex += 1
                        xlWorkBook.Cells(rawIndex + 1, colIndex) = row(col.ColumnName)

                    Next

                Next
                Workstis.Columns.AutoFit()



                Dim filePath As String = ""

                ' The dialog suggests "Mass" as the file name. If the user cancels, filePath stays
                ' empty, so nothing is saved, but Excel is still quit.
                SaveFileDialog.FileName = "Mass"
                If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    filePath = SaveFileDialog.FileName
                End If


                If filePath <> "" Then
                    If File.Exists(filePath) Then File.Delete(filePath)
                    WorkBooks.SaveAs(filePath)
                    WorkBooks.Close()
                End If
                xlWorkBook.Quit()


            Catch ex As Exception
                Try
                    xlWorkBook.DisplayAlerts = False
                    xlWorkBook.Quit()
                Catch
                End Try
                Dim frmMsg As New frm_Msg(ChangeMessages("installMicrosoftOffice"), False, 0)
                frmMsg.ShowDialog()
            End Try
        End If
        ' The button is hidden and disabled after every click, whether or not the export ran or
        ' succeeded.
        Btn_Excel.Visible = False
        Btn_Excel.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows the expiry-date report between the two picker dates and closes the viewer when the
    ''' dialog ends. The dates are passed as short-date strings formatted in the current culture,
    ''' and the zero-quantity checkbox goes along as a flag.
    ''' </summary>
    Private Sub Btn_ExpiaryDateRep_Click(sender As Object, e As EventArgs) Handles Btn_ExpiaryDateRep.Click
        Dim StartDate As String = dtpStartDate.Value.ToShortDateString()
        Dim EndDate As String = dtpEndDate.Value.ToShortDateString()
        Dim frmCrystal_Report As New frmCrystal_ReportsViewer
        ' The report object is placed in the viewer's r field before ShowDialog. The viewer is
        ' disposed once the modal window closes.
        frmCrystal_Report.r = POSBuissnes.PrintCrystalReport.GetExpaiaryDateProduct(dtpStartDate.Value.ToShortDateString(), dtpEndDate.Value.ToShortDateString(), CB_ShowZeroQty.Checked)
        frmCrystal_Report.ShowDialog()
        frmCrystal_Report.Dispose()
    End Sub

    ''' <summary>
    ''' Ticking the main-category box enables its dropdown. Unticking it disables both dropdowns and
    ''' unticks the sub-category box, which fires CB_BarcodeSubCat_CheckedChanged when that box was
    ''' ticked. Any exception is swallowed.
    ''' </summary>
    Private Sub CB_BarcodrMainCat_CheckedChanged(sender As Object, e As EventArgs) Handles CB_BarcodrMainCat.CheckedChanged
        Try
            Dim Sub_CatID As Integer
            Dim Main_CatID As Integer
            If Me.CB_BarcodrMainCat.Checked = True Then
                ddl_BarcodeMainCat.Enabled = True
                Main_CatID = ddl_BarcodeMainCat.SelectedValue

            Else
                ddl_BarcodeMainCat.Enabled = False
                ddl_BarcodeSubCat.Enabled = False
                CB_BarcodeSubCat.Checked = False
                Sub_CatID = -1
                Main_CatID = -1

            End If

            If Me.CB_BarcodeSubCat.Checked = True Then
                Sub_CatID = ddl_BarcodeSubCat.SelectedValue

            Else
                Sub_CatID = -1

            End If

            ' The sub-category checkbox is enabled in both branches, so it can be ticked again
            ' after the main box is unticked.
            Me.CB_BarcodeSubCat.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ticking the sub-category box reloads its dropdown for the main category and enables both
    ''' label print buttons. Unticking it disables those buttons and the dropdown. Errors outside
    ''' the inner Try are swallowed.
    ''' </summary>
    Private Sub CB_BarcodeSubCat_CheckedChanged(sender As Object, e As EventArgs) Handles CB_BarcodeSubCat.CheckedChanged
        Try
            Dim Sub_CatID As Integer
            Dim Main_CatID As Integer
            If Me.CB_BarcodeSubCat.Checked = True Then
                Sub_CatID = ddl_BarcodeSubCat.SelectedValue
            Else
                Sub_CatID = -1
            End If
            If Me.CB_BarcodrMainCat.Checked = True Then
                Main_CatID = ddl_BarcodeMainCat.SelectedValue
            Else
                Main_CatID = -1
            End If
            If Me.CB_BarcodeSubCat.Checked = True Then

                If Me.CB_BarcodrMainCat.Checked = True Then
                    Main_CatID = ddl_BarcodeMainCat.SelectedValue

                End If

                If Me.CB_BarcodeSubCat.Checked = True Then

                    Try
                        ' Main_CatID is -1 when the main box is unticked, and that value is passed
                        ' to the lookup as is.
                        Dim dt As DataTable = POSBuissnes.Store.SelectAll_CategoriesInformationsByID(Main_CatID).Tables(0)
                        ' A row with Sub_Cat_ID 0 is inserted at position 0 as "All" or "الكل",
                        ' depending on the interface language. Only the description column for
                        ' that language is filled and set as DisplayMember.
                        Dim dr As DataRow = dt.NewRow
                        If InterfaceLanguage = InterfaceArabic Then
                            ddl_BarcodeSubCat.DisplayMember = "Sub_Cat_ADesc"

                            dr.Item("Sub_Cat_ID") = "0"
                            dr.Item("Sub_Cat_ADesc") = "الكل"
                            dt.Rows.InsertAt(dr, 0)

                        Else
                            ddl_BarcodeSubCat.DisplayMember = "Sub_Cat_EDesc"

                            dr.Item("Sub_Cat_ID") = "0"
                            dr.Item("Sub_Cat_EDesc") = "All"
                            dt.Rows.InsertAt(dr, 0)
                        End If

                        ddl_BarcodeSubCat.ValueMember = "Sub_Cat_ID"


                        ' ValueMember is already set when the table is bound, so SelectedValue
                        ' returns Sub_Cat_ID. The "All" row therefore yields 0, which
                        ' Btn_PrintBarcodeQty_Click checks.
                        ddl_BarcodeSubCat.DataSource = dt
                    Catch ex As Exception
                        ' If the list fails to load, both print buttons are disabled and the
                        ' handler exits before the block that would enable them.
                        Btn_PrintBarcodeQty.Enabled = False
                        Btn_PrintBarcodeQtyGenerate.Enabled = False
                        MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try


                End If
                ddl_BarcodeSubCat.Enabled = True
                ddl_BarcodeMainCat.Enabled = True
                CB_BarcodeSubCat.Enabled = True
                Btn_PrintBarcodeQtyGenerate.Enabled = True
                Btn_PrintBarcodeQty.Enabled = True

            Else
                Btn_PrintBarcodeQty.Enabled = False
                Btn_PrintBarcodeQtyGenerate.Enabled = False
                ddl_BarcodeSubCat.Enabled = False
                If Me.CB_BarcodeSubCat.Checked = True Then
                    Sub_CatID = ddl_BarcodeSubCat.SelectedValue
                Else
                    Sub_CatID = -1

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ticking fills the company name from POSBuissnes.Product.selectCompnayName. Unticking
    ''' disables and clears the box, so labels then get empty company text.
    ''' </summary>
    Private Sub cbPrintCompany_CheckedChanged(sender As Object, e As EventArgs) Handles cb_PrintCompany.CheckedChanged
        If cb_PrintCompany.Checked = False Then
            txtCompanyName.Enabled = False
            txtCompanyName.Clear()
        ElseIf cb_PrintCompany.Checked = True Then
            txtCompanyName.Enabled = True
            txtCompanyName.Text = POSBuissnes.Product.selectCompnayName()
        End If
    End Sub
    ''' <summary>
    ''' Ticking fills the phone number from POSBuissnes.Product.selectCompnayPhoneNo. Unticking
    ''' disables and clears the box, which also blocks the "Tel : " prefix in label printing.
    ''' </summary>
    Private Sub cbPrintPhoneNo_CheckedChanged(sender As Object, e As EventArgs) Handles cb_PrintPhoneNo.CheckedChanged
        If cb_PrintPhoneNo.Checked = False Then
            txtPhoneNo.Enabled = False
            txtPhoneNo.Clear()

        ElseIf cb_PrintPhoneNo.Checked = True Then
            txtPhoneNo.Enabled = True

            txtPhoneNo.Text = POSBuissnes.Product.selectCompnayPhoneNo()
        End If
    End Sub
    ''' <summary>
    ''' The note box is only enabled when ticked, never filled. Unticking clears it.
    ''' </summary>
    Private Sub cbPrintNote_CheckedChanged(sender As Object, e As EventArgs) Handles cb_PrintNote.CheckedChanged
        If cb_PrintNote.Checked = False Then
            txtNote.Enabled = False
            txtNote.Clear()
        ElseIf cb_PrintNote.Checked = True Then
            txtNote.Enabled = True

        End If
    End Sub


    Private Sub txtQtyPrint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtyPrint.KeyPress
        ' Key presses are filtered by numeric_ with ValidType.Number.
        numeric_(txtQtyPrint, e, ValidType.Number)
    End Sub
    Private Sub txtP_Barcode_GotFocus(sender As Object, e As EventArgs) Handles txtP_Barcode.GotFocus
        txtP_Barcode.SelectAll()
    End Sub
    ''' <summary>
    ''' When the typed code is an additional barcode, a message is shown and the box is replaced by
    ''' the main_barcode of the first match. A known main barcode turns Btn_AdditionBarcode dark
    ''' orange; otherwise it stays white. The product is then loaded by the trimmed code.
    ''' </summary>
    Private Sub txtP_Barcode_LostFocus(sender As Object, e As EventArgs) Handles txtP_Barcode.LostFocus
        If Trim$(txtP_Barcode.Text) <> "" Then
            Dim dt As New DataTable
            dt = POSBuissnes.Product.TestAdditionalCode(txtP_Barcode.Text, CompID, cmbBranches.SelectedValue)
            If dt.Rows.Count <> 0 Then

                Dim frmMsgAdditinalBarcode As New frm_Msg(ChangeMessages("AdditinalBarcode"), False, 0)
                frmMsgAdditinalBarcode.ShowDialog()
                Btn_AdditionBarcode.BackColor = Color.White
                txtP_Barcode.Text = dt.Rows(0).Item("main_barcode")
            Else
                dt = POSBuissnes.Product.TestMainBarcode(txtP_Barcode.Text, CompID, cmbBranches.SelectedValue)
                If dt.Rows.Count <> 0 Then

                    Btn_AdditionBarcode.BackColor = Color.DarkOrange

                Else
                    Btn_AdditionBarcode.BackColor = Color.White
                End If

            End If
            GetProductInformations(Trim$(txtP_Barcode.Text), 0, True)
            ' LastBarcode and LastAName are updated only when a product name was loaded.
            If Me.txtP_AName.Text <> "" Then

                LastBarcode = txtP_Barcode.Text
                LastAName = txtP_AName.Text
            End If


            ' If no product was found and scale mode is on, the scale-item handler runs with this
            ' event's arguments.
            If txtP_AName.Text.Trim = "" Then
                If CB_scale.Checked = True Then
                    btn_BarcodItemM_Click(sender, e)
                End If
            End If
            ' The serial box mirrors the barcode, and AddBarcode_Arr is reset to a new empty list
            ' on each non-empty focus loss.
            txtSrlNo.Text = Me.txtP_Barcode.Text
            AddBarcode_Arr = New ArrayList

        End If
        ' Both status labels are hidden on every focus loss, including when the box is empty.
        Me.lbl_SaveDone.Visible = False
        Me.lbl_AddAnotherProduct.Visible = False

    End Sub

    ''' <summary>
    ''' Each checkbox or radio button becomes "T" or "F". Because every pair of branches covers both
    ''' Checked values, each string is always assigned before use.
    ''' </summary>
    Private Sub Btn_PrintBarcodeQty_Click(sender As Object, e As EventArgs) Handles Btn_PrintBarcodeQty.Click
        Dim CompanyAname As String
        Dim Barcode As String
        Dim PCode As String
        Dim PhoneNo As String
        Dim NotesName As String

        If cb_PrintCompany.Checked = True Then
            CompanyAname = "T"
        ElseIf cb_PrintCompany.Checked = False Then
            CompanyAname = "F"
        End If
        If cb_PPrintBarcode.Checked = True Then
            Barcode = "T"
        ElseIf cb_PPrintBarcode.Checked = False Then
            Barcode = "F"
        End If
        If cb_PrintCode.Checked = True Then
            PCode = "T"
        ElseIf cb_PrintCode.Checked = False Then
            PCode = "F"
        End If

        If cb_PrintPhoneNo.Checked = True Then
            PhoneNo = "T"
        ElseIf cb_PrintPhoneNo.Checked = False Then
            PhoneNo = "F"
        End If
        If cb_PrintNote.Checked = True Then
            NotesName = "T"
        ElseIf cb_PrintNote.Checked = False Then
            NotesName = "F"


        End If
        Dim PrintOnsave As String
        Dim PrintPrice As String
        Dim PrintProdyctName As String
        Dim PrintTypeA10 As String
        Dim PrintTypeA4 As String


        If cb_PrintOnSave.Checked = True Then
            PrintOnsave = "T"
        ElseIf cb_PrintOnSave.Checked = False Then
            PrintOnsave = "F"
        End If

        If cb_Price.Checked = True Then
            PrintPrice = "T"
        ElseIf cb_Price.Checked = False Then
            PrintPrice = "F"
        End If
        If cb_PName.Checked = True Then
            PrintProdyctName = "T"
        ElseIf cb_PName.Checked = False Then
            PrintProdyctName = "F"
        End If

        If RB_A10.Checked = True Then
            PrintTypeA10 = "T"
        ElseIf RB_A10.Checked = False Then
            PrintTypeA10 = "F"
        End If

        If RB_A4.Checked = True Then
            PrintTypeA4 = "T"
        ElseIf RB_A4.Checked = False Then
            PrintTypeA4 = "F"
        End If
        ' Every flag is written through its own POSBuissnes.Product call, and fillPrintingSettings
        ' runs only after all ten writes. None of these flags is passed to ProductBarcodeCR below.
        POSBuissnes.Product.printCompanyOnLabel(CompanyAname)
        POSBuissnes.Product.printCodeOnLabel(PCode)
        POSBuissnes.Product.printBarcodeOnLabel(Barcode)
        POSBuissnes.Product.printPhoneNoOnLabel(PhoneNo)
        POSBuissnes.Product.printNoteOnLabel(NotesName)
        POSBuissnes.Product.printPriceOnLabel(PrintPrice)
        POSBuissnes.Product.printProductNameOnLabel(PrintProdyctName)
        POSBuissnes.Product.printPrintOnSaveOnLabel(PrintOnsave)

        POSBuissnes.Product.PrinterNameA10(PrintTypeA10)
        POSBuissnes.Product.PrinterNameA4(PrintTypeA4)

        fillPrintingSettings()

        Dim dtAll As New DataTable


        ' A selected value of 0 is the "All" row, otherwise it is a real sub-category id. Both
        ' branches call the same query and differ only in the SubCatID set on POSBuissnes.Product
        ' beforehand, since the call itself gets only company and branch.
        If ddl_BarcodeSubCat.SelectedValue = 0 Then
            POSBuissnes.Product.SubCatID = 0
            dtAll = POSBuissnes.Product.GetAllProdectNotCreatedbyQty(CompID, cmbBranches.SelectedValue)
        Else
            POSBuissnes.Product.SubCatID = ddl_BarcodeSubCat.SelectedValue

            dtAll = POSBuissnes.Product.GetAllProdectNotCreatedbyQty(CompID, cmbBranches.SelectedValue)
        End If
        Dim PhoneText As String = ""
        If dtAll.Rows.Count > 0 Then

            For i As Integer = 0 To dtAll.Rows.Count - 1

                ' One label is printed per unit of P_Current_Qnty. For example, a quantity of 3
                ' makes three calls for that barcode, and 0 or less makes none.
                For k As Object = 1 To dtAll.Rows(i).Item("P_Current_Qnty")
                    ' PhoneText is set only here and never cleared, so once set, the "Tel : " text
                    ' carries over to every later label in this run.
                    If (cb_PrintPhoneNo.Checked = True And txtPhoneNo.Text.Trim <> "") Then

                        PhoneText = "Tel : " + txtPhoneNo.Text

                    End If
                    ' The label uses each row's P_Barcode. The copy count is txtQtyPrint's raw
                    ' text, and the length passed is that of the barcode box, not of the row's
                    ' barcode.
                    POSBuissnes.PrintCrystalReport.ProductBarcodeCR(dtAll.Rows(i).Item("P_Barcode"), txtCompanyName.Text, PhoneText, txtNote.Text, txtQtyPrint.Text, txtP_Barcode.Text.Length, CompID, cmbBranches.SelectedValue)

                Next

            Next

        End If
        ' Focus goes back to txtP_No1 with its text selected, ready for the next entry.
        txtP_No1.Focus()
        txtP_No1.SelectAll()
    End Sub


    ''' <summary>
    ''' Prints the shelf tag of the shelf-tag option (the price label report) for every item of the
    ''' ticked sub-category, or of every sub-category, txtQtyPrint copies of each.
    ''' </summary>
    Private Sub btn_PrintShilfTag_Click(sender As Object, e As EventArgs) Handles btn_PrintShilfTag.Click
        ' If the sub-category box is unticked, or its value is blank, Val turns it into 0, the
        ' same as the "All" row.
        POSBuissnes.Product.SubCatID = If(CB_BarcodeSubCat.Checked, CInt(Val(ddl_BarcodeSubCat.SelectedValue)), 0)
        For Each row As DataRow In POSBuissnes.Product.GetAllProdectNotCreatedbyQty(CompID, cmbBranches.SelectedValue).Rows
            ' One price-label report is printed per product, with the copy count passed as
            ' txtQtyPrint's text.
            POSBuissnes.PrintCrystalReport.PriceOfProduct(row("P_ID"), txtQtyPrint.Text, CompID, cmbBranches.SelectedValue)
        Next
    End Sub

    Private Sub cmbMainCatName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbMainCatName.SelectionChangeCommitted

        ' SelectedIndex -1 means nothing is chosen, and then the sub-category combo is left as it
        ' is.
        If Val(cmbMainCatName.SelectedIndex) = -1 Then
        Else
            FillSubCategoryCombo(Val(cmbMainCatName.SelectedValue), cmbSubCatName, CompID, cmbBranches.SelectedValue, False)

        End If
    End Sub

    Private Sub txtP_Barcode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtP_Barcode.Validating
        If Me.txtP_Barcode.Text.Trim <> "" Then
            ' A 7-character code starting with 21 to 25 is refused unless scale mode is on. For
            ' example, "2312345" is refused and emptied for a new code: a code kept in the box would
            ' be refused again each time the card takes the focus back from the message.
            If txtP_Barcode.Text.Length = 7 Then
                ' Substring(0, 2) cannot fail here because the length is already known to be 7.
                If txtP_Barcode.Text.Substring(0, 2) = "21" Or txtP_Barcode.Text.Substring(0, 2) = "22" Or txtP_Barcode.Text.Substring(0, 2) = "23" Or txtP_Barcode.Text.Substring(0, 2) = "24" Or txtP_Barcode.Text.Substring(0, 2) = "25" Then
                    If CB_scale.Checked = False Then
                        Dim Msg As New frm_Msg(ChangeMessages("ThisbarcodecontainscalebarcodeandcontbedefineditPleasechangebarcode"), False, 0)
                        Msg.ShowDialog()
                        txtP_Barcode.Clear()
                        txtP_Barcode.SelectAll()

                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txtP_AName_TextChanged(sender As Object, e As EventArgs) Handles txtP_AName.TextChanged
        ' txtP_EDesc follows the Arabic name while it is empty or still holds the last copied
        ' name. Once it is edited by hand it is left as is.
        Static LastCopied As String = ""
        ' Cheked is False while txtP_EDesc still equals the last name copied into it. Only then,
        ' or when the box is empty, is the name copied again.
        Dim Cheked As Boolean = txtP_EDesc.Text <> LastCopied

        If txtP_EDesc.Text = "" Or Cheked = False Then
            Dim tx As String = txtP_AName.Text
            txtP_EDesc.Text = txtP_AName.Text
            LastCopied = txtP_EDesc.Text
            If txtP_EDesc.Text = txtP_AName.Text Then
                Cheked = True
            End If

        End If

        ' When Opr is 2 and the interface is Arabic, the Arabic name is also mirrored into the
        ' item, balance and supplier description boxes.
        If Opr = 2 And InterfaceLanguage = InterfaceArabic Then
            Me.txtItemName.Text = Me.txtP_AName.Text
            txtDescriptionItemBalance.Text = txtP_AName.Text
            txtSupplierComItemDesc.Text = txtP_AName.Text
        End If
    End Sub
    ''' <summary>
    ''' This is the English-interface counterpart of the mirroring above. It has no Handles clause,
    ''' so it runs only when attached with AddHandler or called directly.
    ''' </summary>
    Private Sub txtP_EDesc_TextChanged_1(sender As Object, e As EventArgs)
        If Opr = 2 And InterfaceLanguage = InterfaceEnglish Then
            Me.txtItemName.Text = Me.txtP_EDesc.Text
            txtDescriptionItemBalance.Text = txtP_EDesc.Text
            txtSupplierComItemDesc.Text = txtP_EDesc.Text

        End If
    End Sub
End Class
