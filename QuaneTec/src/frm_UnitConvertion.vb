Imports POSBuissnes

''' <summary>
''' Conversion factors: between two units (so many of one unit are so many of another), and between
''' an item's small and big unit barcodes with the big unit's names, quantity and price.
''' </summary>
Public Class frm_UnitConvertion
    ''' <summary>
    ''' Both data objects live as long as the form and serve every query, insert, update and delete
    ''' on their own tab.
    ''' </summary>
    Dim oUnitConvertion As New UnitConvertion
    Dim oUnitProductConvertion As New UnitProductConvertion
    ''' <summary>The Convertion_ID of the unit row being changed; -1 for a new one.</summary>
    Dim ConvertionID As Integer = -1
    ''' <summary>The big unit barcode of the item row being changed; "" for a new one.</summary>
    Dim BigUnitBarcod As String = ""

    ''' <summary>
    ''' ChangeLayoutLanguage is called before InitializeComponent, so no designer control exists yet
    ''' when it runs.
    ''' </summary>
    Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frm_UnitConvertion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The unit combos are filled before the grids and the language pass. The three captions
        ' are set after ChangeLanguage(Me), so they are the last texts applied to the form and its
        ' tabs.
        FillUnitCombo(cmbUnit)
        FillUnitCombo(cmbConvUnit)
        FillLists()
        SharedFunction.ChangeLanguage(Me)
        Me.Text = SharedFunction.ChangeMessages("SubChangeRateItem")
        tabUnits.Text = SharedFunction.ChangeMessages("UnitConvertion")
        tabProducts.Text = SharedFunction.ChangeMessages("ConvertionFactorProducts")
    End Sub

    Private Sub FillLists()
        ' Both grids are rebound from fresh queries. Each save and delete calls this so the lists
        ' show the stored rows.
        gvUnitConvertion.DataSource = oUnitConvertion.selectUnitConvertion
        gvUnitProductConvertion.DataSource = oUnitProductConvertion.selectUnitProductConvertion
    End Sub

    ''' <summary>True (and the message) when a quantity is empty or not above 0.</summary>
    Private Function QuantityMissing(ParamArray boxes As TextBox()) As Boolean
        ' Boxes are checked in the order passed. The first failing box gets the focus and the rest
        ' are not checked, so only one message appears. Val reads the leading number: "abc" gives
        ' 0 and fails, while "2.5kg" gives 2.5 and passes.
        For Each box In boxes
            If Val(box.Text) <= 0 Then
                Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseenterConvertionQuantity"), False, 0)
                msg.ShowDialog()
                box.Focus()
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub btnNewUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_New_Unit.Click
        ' Setting the ID back to -1 makes the next save an insert. The two combos keep their
        ' selection.
        ConvertionID = -1
        txtUnitQty.Clear()
        txtUnitQtyConvertion.Clear()
    End Sub

    Private Sub btnSaveUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save_Unit.Click
        ' Both units must be chosen before the quantities are checked, so an unchosen unit is
        ' reported first.
        If cmbUnit.SelectedValue Is Nothing OrElse cmbConvUnit.SelectedValue Is Nothing Then
            Dim msg As New frm_Msg(SharedFunction.ChangeMessages("PleaseChooseUnit"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If
        If QuantityMissing(txtUnitQty, txtUnitQtyConvertion) Then Exit Sub
        If ConvertionID = -1 Then
            ' A new row takes the next number after the current maximum; for example, a maximum of
            ' 7 gives 8.
            oUnitConvertion.UnitConvertion_Insert(oUnitConvertion.GetMaxUnitConvertionNo + 1, cmbUnit.SelectedValue, Val(txtUnitQty.Text), cmbConvUnit.SelectedValue, Val(txtUnitQtyConvertion.Text))
        Else
            oUnitConvertion.UnitConvertion_Update(cmbUnit.SelectedValue, Val(txtUnitQty.Text), cmbConvUnit.SelectedValue, Val(txtUnitQtyConvertion.Text), ConvertionID)
        End If
        Dim done As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
        done.ShowDialog()
        ' Clearing after the save returns the form to insert mode, so a second save adds a row
        ' instead of changing the one just saved.
        btnNewUnit_Click(sender, e)
        FillLists()
    End Sub

    Private Sub gvUnitConvertion_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvUnitConvertion.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' The row is read again by its Convertion_ID instead of from the grid cells. If no row
        ' comes back, the form keeps what it showed before.
        Dim dt As DataTable = oUnitConvertion.selectUnitConvertion_ByConvertionID(gvUnitConvertion.Rows(e.RowIndex).Cells("Convertion_ID").Value)
        If dt.Rows.Count = 0 Then Exit Sub
        ConvertionID = dt.Rows(0)("Convertion_ID")
        ' CInt(Val(...)) hands the combo an Integer. A null field becomes the text "", which gives
        ' 0.
        cmbUnit.SelectedValue = CInt(Val(dt.Rows(0)("Unit_ID").ToString))
        txtUnitQty.Text = dt.Rows(0)("UnitQty").ToString
        cmbConvUnit.SelectedValue = CInt(Val(dt.Rows(0)("Unit_ConvertionID").ToString))
        txtUnitQtyConvertion.Text = dt.Rows(0)("UnitQtyConvertion").ToString
    End Sub

    Private Sub btnDeleteUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete_Unit.Click
        ' Nothing is deleted until a grid row has been picked, and No is the default button of the
        ' prompt.
        If ConvertionID = -1 Then Exit Sub
        If MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("UnitConvertion"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        oUnitConvertion.UnitConvertion_Delete(ConvertionID)
        btnNewUnit_Click(sender, e)
        FillLists()
    End Sub

    Private Sub btnNewProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_New_Product.Click
        BigUnitBarcod = ""
        ' Only TextBoxes placed directly on the tab are cleared. A box inside a nested container
        ' keeps its text.
        For Each box As Control In tabProducts.Controls
            If TypeOf box Is TextBox Then box.Text = ""
        Next
    End Sub

    Private Sub btnSaveProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save_Product.Click
        ' OrElse stops at the first failure, so both barcodes are checked before the quantities.
        ' The names and the price may stay empty, and an empty price is passed as 0.
        If CheckEmptyText(txtSmallUnitBarcod) OrElse CheckEmptyText(txtBigUnitBarcod) OrElse QuantityMissing(txtQuantityOfSmallUnit, txtQuantityOfBigUnit) Then Exit Sub
        ' The update path is taken whenever a grid row was picked. It receives only the box texts,
        ' and the BigUnitBarcod field itself is not passed.
        If BigUnitBarcod = "" Then
            oUnitProductConvertion.UnitProductConvertion_Insert(txtSmallUnitBarcod.Text, Val(txtQuantityOfSmallUnit.Text), txtBigUnitBarcod.Text, txtItemNameOfBigUnitAr.Text, txtItemNameOfBigUnitEn.Text, Val(txtQuantityOfBigUnit.Text), Val(txtBigUnitPrice.Text))
        Else
            oUnitProductConvertion.UnitProductConvertion_Update(txtSmallUnitBarcod.Text, Val(txtQuantityOfSmallUnit.Text), txtBigUnitBarcod.Text, txtItemNameOfBigUnitAr.Text, txtItemNameOfBigUnitEn.Text, Val(txtQuantityOfBigUnit.Text), Val(txtBigUnitPrice.Text))
        End If
        Dim done As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
        done.ShowDialog()
        btnNewProduct_Click(sender, e)
        FillLists()
    End Sub

    Private Sub gvUnitProductConvertion_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvUnitProductConvertion.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = gvUnitProductConvertion.Rows(e.RowIndex)
        ' The field keeps the barcode as loaded. Delete uses it even if txtBigUnitBarcod is edited
        ' afterwards.
        BigUnitBarcod = r.Cells("BigUnitBarcod").Value.ToString
        txtSmallUnitBarcod.Text = r.Cells("SmallUnitBarcod").Value.ToString
        txtQuantityOfSmallUnit.Text = r.Cells("QuantityOfSmallUnit").Value.ToString
        txtBigUnitBarcod.Text = BigUnitBarcod
        txtItemNameOfBigUnitAr.Text = r.Cells("ItemNameOfBigUnitAr").Value.ToString
        txtItemNameOfBigUnitEn.Text = r.Cells("ItemNameOfBigUnitEn").Value.ToString
        txtQuantityOfBigUnit.Text = r.Cells("QuantityOfBigUnit").Value.ToString
        txtBigUnitPrice.Text = r.Cells("BigUnitPrice").Value.ToString
    End Sub

    Private Sub btnDeleteProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete_Product.Click
        ' As with units, nothing is deleted until a grid row has been picked, and No is the
        ' default button.
        If BigUnitBarcod = "" Then Exit Sub
        If MessageBox.Show(SharedFunction.ChangeMessages("AreyousureyouwanttoDelete"), SharedFunction.ChangeMessages("ConvertionFactorProducts"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        oUnitProductConvertion.UnitProductConvertion_Delete(BigUnitBarcod)
        btnNewProduct_Click(sender, e)
        FillLists()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
