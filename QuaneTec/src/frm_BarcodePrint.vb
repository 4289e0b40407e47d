Public Class frm_BarcodePrint

    Public Sub New()

        ' This call is required by the designer.
        MyBase.New()
        ' Kept before InitializeComponent, which applies the form's resources once during
        ' construction.
        SharedFunction.ChangeLayoutLanguage()
        Call InitializeComponent()

    End Sub

    Private Sub frmBarcodePrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If modGame.bSysIsAutoRepair Then
            ' Pins the top edge at zero and keeps the current X position.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New System.Drawing.Point(Me.Location.X, 0)
        End If
        ChangeLanguage(Me)
        ChangeLanguageGrid(GD_Data)
        cmbGroupItem.DataSource = POSBuissnes.MainCategory.GetAll_MainCategoryInformations(CompID, LocalBranchNo).Tables(0)
        cmbGroupItem.DisplayMember = If(InterfaceLanguage = InterfaceArabic, "Cat_ADesc", "Cat_EDesc")
        cmbGroupItem.ValueMember = "Cat_ID"
        ' The label printer (A10) and the price as the single item's label screen saved them.
        Dim arrSettings As String() = POSBuissnes.Product.GetAllPrinterSettings()
        RB_PrintBarcodePrinter.Checked = arrSettings(8).ToString() = "T"
        CB_ShowPrice.Checked = arrSettings(6).ToString() = "T"
    End Sub

    ''' <summary>
    ''' Puts the item of this barcode on the list, with the copies typed (one when none), or its
    ''' available quantity when the labels go by quantity (none available, no row); its description,
    ''' Nothing for an unknown barcode.
    ''' </summary>
    Private Function AddItem(ByVal Barcode As String) As String
        Dim dt As DataTable = POSBuissnes.Product.GetProductInformations_ByBarCode(Barcode, CompID, LocalBranchNo).Tables(0)
        If dt.Rows.Count = 0 Then Return Nothing
        Dim Desc As String = dt.Rows(0)(If(InterfaceLanguage = InterfaceArabic, "P_ADesc", "P_EDesc")).ToString
        Dim copies As Integer = If(CB_PrintAllItemsByQtyAvalabil.Checked, Int(Val(dt.Rows(0)("P_Current_Qnty").ToString)), Math.Max(Int(Val(txtPrice.Text)), 1))
        If copies > 0 Then GD_Data.Rows.Add(dt.Rows(0)("P_Barcode").ToString, Desc, copies)
        Return Desc
    End Function

    Private Sub Btn_InserItem_Click(sender As Object, e As EventArgs) Handles Btn_InserItem.Click
        Dim Desc As String = AddItem(txtItemCode.Text.Trim)
        txtItemName.Text = Desc
        If Desc Is Nothing Then
            ShowMessageFunction("ItemNotFound")
            txtItemCode.Focus()
        End If
    End Sub

    ''' <summary>The items of the main group chosen, sub-group by sub-group as the item tree lists them.</summary>
    Private Sub Btn_InsertGroup_Click(sender As Object, e As EventArgs) Handles Btn_InsertGroup.Click
        If cmbGroupItem.SelectedValue Is Nothing Then Exit Sub
        For Each SubCat As DataRow In POSBuissnes.SubCategory.GetSubCategoryInformations_ByMainCatID(cmbGroupItem.SelectedValue, CompID, LocalBranchNo).Tables(0).Rows
            For Each item As DataRow In POSBuissnes.Product.GetProductInformations_ByDetailsID(cmbGroupItem.SelectedValue, SubCat(0), CompID, LocalBranchNo).Tables(0).Rows
                AddItem(item("P_Barcode").ToString)
            Next
        Next
    End Sub

    ''' <summary>The items of the purchase invoice whose number is typed.</summary>
    Private Sub Btn_InsertInv_Click(sender As Object, e As EventArgs) Handles Btn_InsertInv.Click
        Dim dt As DataTable = POSBuissnes.Purchase.PrintPurchases(Val(TextBox1.Text))
        If dt.Rows.Count = 0 Then
            ShowMessageFunction("NotFoundTransations")
            TextBox1.Focus()
            Exit Sub
        End If
        For Each line As DataRow In dt.Rows
            AddItem(line("Item_Barcode").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Prints each listed item's labels, its copies each, through the single item's label report
    ''' (frm_PrintBarcode): A4 or the label printer and the price are saved first, as that screen
    ''' saves its choices, and the report reads them.
    ''' </summary>
    Private Sub Btn_PrintBarcode_Click(sender As Object, e As EventArgs) Handles Btn_PrintBarcode.Click
        POSBuissnes.Product.PrinterNameA10(If(RB_PrintBarcodePrinter.Checked, "T", "F"))
        POSBuissnes.Product.PrinterNameA4(If(RB_PrintOnA4.Checked, "T", "F"))
        POSBuissnes.Product.printPriceOnLabel(If(CB_ShowPrice.Checked, "T", "F"))
        For Each row As DataGridViewRow In GD_Data.Rows
            If row.IsNewRow Then Continue For
            Dim dt As DataTable = POSBuissnes.Product.GetProductInformations_ByBarCode(row.Cells(Col_Barcode.Index).Value & "", CompID, LocalBranchNo).Tables(0)
            If dt.Rows.Count = 0 OrElse Val(row.Cells(Col_NoOfCopies.Index).Value & "") <= 0 Then Continue For
            Dim P_ID As String = dt.Rows(0)("P_ID").ToString
            POSBuissnes.PrintCrystalReport.ProductBarcodeCR(P_ID, POSBuissnes.Product.selectCompnayName, POSBuissnes.Product.selectCompnayPhoneNo, "", Int(Val(row.Cells(Col_NoOfCopies.Index).Value & "")), P_ID.Length, CompID, LocalBranchNo)
        Next
    End Sub

End Class
