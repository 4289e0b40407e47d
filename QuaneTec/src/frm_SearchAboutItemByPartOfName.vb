' Lets the user find a product by part of its name, pick it from a grid, and close. The chosen
' barcode goes into sBarcode, or checked rows go into RetDT, with isDoneAndSave set to True.
' Typing in tbItemName re-queries through POSBuissnes.Rest.SearchAboutItemsByPartOfNo and rebinds
' dtAllItemInformationByName to the grid, and every selection path reads the barcode from column 1
' of the bound row. Load must run GetPointInfo before anything touches CB_SearchInStore, because
' the checkbox handler saves its state against CurrPOS. Extra buttons add per-store or per-branch
' quantity columns, export to Excel, print shelf labels and toggle the Windows on-screen keyboard.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Office.Interop
Imports System.DirectoryServices

Public Class frm_SearchAboutItemByPartOfName
    ''' <summary>
    ''' The grid's DataSource. The selection handlers read the barcode from column index 1 of the
    ''' grid row's bound row of this table, not from a grid column.
    ''' </summary>
    Dim dtAllItemInformationByName As New DataTable
    ''' <summary>
    ''' Filled only by Btn_GetSelected in multi-select mode, one row per checked grid row, holding
    ''' the barcode and the typed quantity; its two string columns are added in Load.
    ''' </summary>
    Public RetDT As New DataTable
    ''' <summary>
    ''' Handle to the on-screen keyboard started by VisibleKeyboard; UnVisibleKeyBoard kills it and
    ''' sets it back to Nothing so the next toggle starts a fresh process.
    ''' </summary>
    Dim oskProcess As Process
    ''SearchItems in point
    Dim SearchItems1 As String
    ''' <summary>
    ''' Row the Enter and double-click paths take the barcode from; the cell events keep it current,
    ''' and -1 (a header click) blocks the double-click selection.
    ''' </summary>
    Dim SelectedRowIndex As Integer = 0
    ''' <summary>
    ''' Set from the bound row just before the form closes on a single selection; it keeps its
    ''' earlier value if the form closes any other way.
    ''' </summary>
    Public sBarcode As String = ""
    ''' <summary>
    ''' True only when a selection path closes the form; closing with the window button leaves it
    ''' False.
    ''' </summary>
    Public isDoneAndSave As Boolean = False
    Public IsPurchase As Boolean = False
    ''' <summary>
    ''' Branch passed to the constructor (1 by default), used both for the point lookup and for
    ''' shelf-label printing.
    ''' </summary>
    Dim _BranchID As Integer
    ''' <summary>
    ''' Read from column index 10 of the company record in Load and passed to every search so prices
    ''' come back with or without tax.
    ''' </summary>
    Dim CompanyIncludeTax As Boolean = False
    ''' <summary>
    ''' First line of pos.txt; UpdatePoints_SearchItems uses it to save the search-in-store choice
    ''' for this point of sale.
    ''' </summary>
    Dim CurrPOS As String
    ''' <summary>
    ''' Enter in the search box adds a grid column for each store, keyed by its Arabic name so a
    ''' repeat search skips stores already added, then re-runs the search. When the grid has rows,
    ''' tbItemName_KeyDown suppresses this KeyPress for Enter, so this only runs on an empty grid.
    ''' </summary>
    Private Sub tbItemName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbItemName.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            Dim BranchID As String = POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo")

            'تجهيز قايمة المخازن في حالة الضغط على زر بحث في كل المخازن
            Dim dt As DataTable = POSBuissnes.Rest.SelectAllStores(CInt(BranchID))
            If dt.Rows.Count > 0 Then
                For n As Integer = 0 To dt.Rows.Count - 1
                    If Not GV_ItemInformationByName.Columns.Contains(dt.Rows(n)("Store_AName").ToString) Then
                        If InterfaceLanguage = InterfaceArabic Then
                            GV_ItemInformationByName.Columns.Add(dt.Rows(n)("Store_AName").ToString, dt.Rows(n)("Store_AName").ToString)
                            ' Both languages bind the column to the Arabic store name, which must
                            ' match a result column; only the header text changes with the
                            ' interface language.
                            GV_ItemInformationByName.Columns(dt.Rows(n)("Store_AName").ToString).DataPropertyName = dt.Rows(n)("Store_AName").ToString
                        Else
                            GV_ItemInformationByName.Columns.Add(dt.Rows(n)("Store_AName").ToString, dt.Rows(n)("Store_EName").ToString)
                            GV_ItemInformationByName.Columns(dt.Rows(n)("Store_AName").ToString).DataPropertyName = dt.Rows(n)("Store_AName").ToString
                        End If
                    End If
                Next
            End If

            ' This call passes True for the last two flags, while tbItemName_TextChanged passes
            ' Var.ShowProduct and Var.ShowCost.
            dtAllItemInformationByName = POSBuissnes.Rest.SearchAboutItemsByPartOfNo(tbItemName.Text, CB_SearchInStore.Checked, CompanyIncludeTax, SalePriceType, LocalBranchNo, CB_Categories.Checked, CInt(ComCategories.SelectedValue), tbItemName.Text, CompID, True, True)

            GV_ItemInformationByName.DataSource = dtAllItemInformationByName
        End If
    End Sub
    ''' <summary>
    ''' Runs a full query on every change of the text, including the one the constructor makes when
    ''' it preloads ConditionText.
    ''' </summary>
    Private Sub tbItemName_TextChanged(sender As Object, e As EventArgs) Handles tbItemName.TextChanged
        dtAllItemInformationByName = POSBuissnes.Rest.SearchAboutItemsByPartOfNo(tbItemName.Text, CB_SearchInStore.Checked, CompanyIncludeTax, SalePriceType, _BranchID, CB_Categories.Checked, CInt(ComCategories.SelectedValue), tbItemName.Text, CompID, Var.ShowProduct, Var.ShowCost)
        If dtAllItemInformationByName.Rows.Count > 0 Then
            ' An empty box still shows results when searching in store; for example, with text ""
            ' and the box unchecked, any returned rows are cleared so the grid stays empty.
            If tbItemName.Text <> "" Or CB_SearchInStore.Checked Then
                GV_ItemInformationByName.DataSource = dtAllItemInformationByName
            Else
                dtAllItemInformationByName.Clear()
                GV_ItemInformationByName.DataSource = dtAllItemInformationByName
            End If
        Else
            dtAllItemInformationByName.Clear()
            GV_ItemInformationByName.DataSource = dtAllItemInformationByName
        End If
    End Sub

    Private Sub frmSearchAboutItemByPartOfName_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Selects the first search type and puts the caret in the search box once the form is
        ' visible.
        cmdSearchType.SelectedIndex = 0
        tbItemName.Focus()
    End Sub

    ''' <summary>
    ''' Only acts when the grid holds more than one row. PageUp and PageDown move the stored index
    ''' to the first or last row. Enter re-reads CurrentRow, because the grid's KeyDown saved the
    ''' row from before the key moved the selection.
    ''' </summary>
    Private Sub gv_ItemInformationByName_KeyUp(sender As Object, e As KeyEventArgs) Handles GV_ItemInformationByName.KeyUp
        If GV_ItemInformationByName.Rows.Count > 1 Then
            If (e.KeyCode <> Keys.Down) And (e.KeyCode <> Keys.Up) And (e.KeyCode <> Keys.Enter) And (e.KeyCode <> Keys.PageDown) And (e.KeyCode <> Keys.PageUp) Then

            Else
                If (e.KeyCode = Keys.Down) Then
                    If SelectedRowIndex < (GV_ItemInformationByName.Rows.Count - 1) Then

                    End If
                End If
                If (e.KeyCode = Keys.Up) Then
                    If SelectedRowIndex <> 0 Then

                    End If
                End If
                If (e.KeyCode = Keys.PageUp) Then
                    SelectedRowIndex = 0
                End If
                If (e.KeyCode = Keys.PageDown) Then
                    SelectedRowIndex = GV_ItemInformationByName.Rows.Count - 1
                End If
                If (e.KeyCode = Keys.Enter) Then
                    If SelectedRowIndex <> -1 Then
                        e.SuppressKeyPress = True
                        SelectedRowIndex = Me.GV_ItemInformationByName.CurrentRow.Index

                        Try
                            ' If the cast or read fails, the error is ignored, so sBarcode keeps
                            ' its previous value while the form still closes as done.
                            sBarcode = CType(GV_ItemInformationByName.Rows(SelectedRowIndex).DataBoundItem, DataRowView).Row.Item(1)
                        Catch ex As Exception

                        End Try
                        isDoneAndSave = True
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub gv_ItemInformationByName_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GV_ItemInformationByName.CellClick
        ' Clicking a header gives -1, which the double-click handler refuses.
        SelectedRowIndex = e.RowIndex
    End Sub

    Private Sub tbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles tbItemName.KeyUp
    End Sub

    ''' <summary>
    ''' Relies on the CellClick that comes before every double-click to have stored the row. It
    ''' closes the on-screen keyboard before closing the form.
    ''' </summary>
    Private Sub gv_ItemInformationByName_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles GV_ItemInformationByName.CellDoubleClick
        If SelectedRowIndex <> -1 Then
            sBarcode = CType(GV_ItemInformationByName.Rows(SelectedRowIndex).DataBoundItem, DataRowView).Row.Item(1)
            isDoneAndSave = True
            UnVisibleKeyBoard()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' ChangeLayoutLanguage is called before InitializeComponent so the layout direction is in
    ''' place when the controls are built. MultiSelect shows the checkbox and quantity columns and
    ''' the Btn_GetSelected button, and the caret goes to the end of any preloaded text.
    ''' </summary>
    Public Sub New(Optional ByVal ConditionText As String = "", Optional ByVal MultiSelect As Boolean = False, Optional ByVal vBranchID As Integer = 1)
        SharedFunction.ChangeLayoutLanguage()

        InitializeComponent()

        tbItemName.Text = ConditionText
        tbItemName.Select(tbItemName.Text.Length, 0)
        GV_ItemInformationByName.Columns("chkSelect").Visible = MultiSelect
        GV_ItemInformationByName.Columns("Col_Qty").Visible = MultiSelect
        Btn_GetSelected.Visible = MultiSelect
        _BranchID = vBranchID
    End Sub
    ''' <summary>
    ''' Re-runs the search, then saves "1 userId" or "0 userId" to the point record so the choice
    ''' comes back on the next Load for the same user. Load sets Checked only after GetPointInfo, so
    ''' CurrPOS is already filled when Load triggers this handler.
    ''' </summary>
    Private Sub cb_SearchInStore_CheckedChanged(sender As Object, e As EventArgs) Handles CB_SearchInStore.CheckedChanged
        tbItemName_TextChanged(sender, e)
        Dim result As Integer = 1
        If CB_SearchInStore.Checked Then
            Dim SearchItems As String = "1 " & User_ID
            result = POSBuissnes.PointOfSales.UpdatePoints_SearchItems(CurrPOS, SearchItems, CompID, LocalBranchNo, 2)
        Else
            Dim SearchItems As String = "0 " & User_ID
            result = POSBuissnes.PointOfSales.UpdatePoints_SearchItems(CurrPOS, SearchItems, CompID, LocalBranchNo, 2)
        End If
        tbItemName.Focus()
    End Sub
    ''' <summary>
    ''' Reads the point number from the first line of pos.txt in the current directory, then the
    ''' point's stored SearchItems text. It falls back to "0 4" when the field is null or the lookup
    ''' throws.
    ''' </summary>
    Private Sub GetPointInfo()
        Dim reader As New StreamReader((Directory.GetCurrentDirectory) + "\pos.txt")
        CurrPOS = reader.ReadLine()
        reader.Close()
        Try
            Dim dt = POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(CInt(CurrPOS), CompID, LocalBranchNo)
            If IsDBNull(dt.Rows(0)("SearchItems")) Then
                SearchItems1 = "0" & " " & "4"
            Else
                SearchItems1 = dt.Rows(0)("SearchItems")
            End If
        Catch ex As Exception
            SearchItems1 = "0" & " " & "4"
        End Try
    End Sub
    Private Sub frmSearchAboutItemByPartOfName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetPointInfo()
        ' Restores the checkbox only for the user who saved it; for example, "1 7" with User_ID 7
        ' gives Val("7") = 7 and a first character of "1", so the box is checked. For any other
        ' user the designer value stays.
        If Val(SearchItems1.Substring(2)) = User_ID Then
            If SearchItems1.Substring(0, 1) = 1 Then
                CB_SearchInStore.Checked = True
            Else
                CB_SearchInStore.Checked = False
            End If

        End If


        ' Categories list with localized text and Sub_Cat_ID as value; it stays disabled until
        ' CB_Categories is ticked, and the search reads its SelectedValue as an integer.
        ComCategories.DataSource = POSBuissnes.Store.SelectAll_CategoriesInformations.Tables(0)
        If InterfaceLanguage = InterfaceArabic Then
            ComCategories.DisplayMember = "Sub_Cat_ADesc"
        Else
            ComCategories.DisplayMember = "Sub_Cat_EDesc"
        End If
        ComCategories.ValueMember = "Sub_Cat_ID"
        ComCategories.Enabled = False
        CB_Categories.Checked = False

        RetDT.Columns.Add("BarcodeId", GetType(String))
        RetDT.Columns.Add("Quantity", GetType(String))
        ' Accepting changes leaves the empty result table with no pending changes before any rows
        ' are added.
        RetDT.AcceptChanges()

        Dim CurrencyInfo() As String

        Dim dt1 As DataSet = POSBuissnes.Company.GetCompanyInformations_ByID(CompID)
        If dt1.Tables(0).Rows.Count > 0 Then
            ' The converted text must read as a Boolean such as "True" or "False"; any other value
            ' raises a cast error here.
            CompanyIncludeTax = dt1.Tables(0).Rows(0)(10).ToString
        End If

        ' Permission flags hide the quantity and cost columns and disable the quantity buttons;
        ' shelf printing is offered only when the caller set IsPurchase before the form loads.
        GV_ItemInformationByName.Columns("Col_CurrentQnty").Visible = Var.ShowProduct
        Btn_AllStoresQty.Enabled = Var.ShowProduct
        Btn_AllBranches.Enabled = Var.ShowProduct

        btn_PrintingShelf.Enabled = IsPurchase
        GV_ItemInformationByName.Columns("Col_Cost").Visible = Var.ShowCost

        ' The opening search runs only for preloaded text without ' [ or ], and binds the table
        ' only when it returned rows.
        If tbItemName.Text <> "" And tbItemName.Text.Contains("'") = False And tbItemName.Text.Contains("]") = False And tbItemName.Text.Contains("[") = False Then
            Dim BranchID As String = POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo").ToString
            dtAllItemInformationByName = POSBuissnes.Rest.SearchAboutItemsByPartOfNo(tbItemName.Text, CB_SearchInStore.Checked, CompanyIncludeTax, SalePriceType, CInt(BranchID), CB_Categories.Checked, CInt(ComCategories.SelectedValue), tbItemName.Text, CompID, True, True)
            If dtAllItemInformationByName.Rows.Count > 0 Then
                GV_ItemInformationByName.DataSource = dtAllItemInformationByName
            End If
        End If
        If bSysIsAutoRepair Then
            ' A manual start position lets the Location set in Load take effect.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(GV_ItemInformationByName)
        If InterfaceLanguage = InterfaceArabic Then
            ' This picks the second installed input language, when there is one.
            If System.Windows.Forms.InputLanguage.InstalledInputLanguages.Count > 1 Then System.Windows.Forms.InputLanguage.CurrentInputLanguage = System.Windows.Forms.InputLanguage.InstalledInputLanguages(1)
        Else
            ChangeLang("En")
        End If
        ' Pins the form to the top-left corner; this runs after the line above and applies in
        ' every case.
        Me.Location = New Point(0, 0)

        ' Cost and price columns use the shared decimal format.
        GV_ItemInformationByName.Columns("Col_Cost").DefaultCellStyle.Format = FormatDecimals


        GV_ItemInformationByName.Columns("Col_ItemPrice").DefaultCellStyle.Format = FormatDecimals
        GV_ItemInformationByName.Columns("Col_WholeSalePrice").DefaultCellStyle.Format = FormatDecimals
    End Sub

    ''' <summary>
    ''' Adds a quantity column for each store of the branch found in point 1's record, using the
    ''' same rules as the Enter search, then searches again so the new columns fill from matching
    ''' result fields.
    ''' </summary>
    Private Sub btnAllStoresQty_Click(sender As Object, e As EventArgs) Handles Btn_AllStoresQty.Click
        'تجهيز قايمة المخازن في حالة الضغط على زر بحث في كل المخازن

        Dim BranchID As String = POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo").ToString

        Dim dt As DataTable = POSBuissnes.Rest.SelectAllStores(CInt(BranchID))
        If dt.Rows.Count > 0 Then
            For n As Integer = 0 To dt.Rows.Count - 1
                If Not GV_ItemInformationByName.Columns.Contains(dt.Rows(n)("Store_AName").ToString) Then
                    If InterfaceLanguage = InterfaceArabic Then
                        GV_ItemInformationByName.Columns.Add(dt.Rows(n)("Store_AName").ToString, dt.Rows(n)("Store_AName").ToString)
                        GV_ItemInformationByName.Columns(dt.Rows(n)("Store_AName").ToString).DataPropertyName = dt.Rows(n)("Store_AName").ToString
                    Else
                        GV_ItemInformationByName.Columns.Add(dt.Rows(n)("Store_AName").ToString, dt.Rows(n)("Store_EName").ToString)
                        GV_ItemInformationByName.Columns(dt.Rows(n)("Store_AName").ToString).DataPropertyName = dt.Rows(n)("Store_AName").ToString
                    End If
                End If
            Next
        End If
        dtAllItemInformationByName = POSBuissnes.Rest.SearchAboutItemsByPartOfNo(tbItemName.Text, CB_SearchInStore.Checked, CompanyIncludeTax, SalePriceType, CInt(POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo").ToString), CB_Categories.Checked, CInt(ComCategories.SelectedValue), tbItemName.Text, CompID, True, True)
        GV_ItemInformationByName.DataSource = dtAllItemInformationByName
    End Sub

    ''' <summary>
    ''' Searches, then adds a column for each branch store and fills it by querying that branch's
    ''' own database. For every result row and every branch it tests a connection and then reads
    ''' Col_CurrentQnty for the row's barcode; for example, 20 items and 3 branches make 60 tests
    ''' and up to 60 queries, each with a 45-second connect timeout.
    ''' </summary>
    Private Sub btnAllBranches_Click(sender As Object, e As EventArgs) Handles Btn_AllBranches.Click
        dtAllItemInformationByName = POSBuissnes.Rest.SearchAboutItemsByPartOfNo(tbItemName.Text, CB_SearchInStore.Checked, CompanyIncludeTax, SalePriceType, CInt(POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo").ToString), CB_Categories.Checked, CInt(ComCategories.SelectedValue), tbItemName.Text, CompID, True, True)
        GV_ItemInformationByName.DataSource = dtAllItemInformationByName

        Dim dt As DataTable = POSBuissnes.Rest.SelectAllBranchsStores(CInt(POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo").ToString), CompID)
        If dt.Rows.Count > 0 Then
            For n As Integer = 0 To dt.Rows.Count - 1
                Try
                    ' Removes the column left by an earlier click so it can be added again; the
                    ' error when it is not there is ignored.
                    GV_ItemInformationByName.Columns.Remove(dt.Rows(n)("BranchNameAr").ToString)
                Catch ex As Exception

                End Try
                If InterfaceLanguage = InterfaceArabic Then
                    GV_ItemInformationByName.Columns.Add(dt.Rows(n)("BranchNameAr").ToString, dt.Rows(n)("BranchNameAr").ToString)
                    GV_ItemInformationByName.Columns(dt.Rows(n)("BranchNameAr").ToString).DataPropertyName = dt.Rows(n)("BranchNameAr").ToString
                Else
                    GV_ItemInformationByName.Columns.Add(dt.Rows(n)("BranchNameAr").ToString, dt.Rows(n)("BranchNameEn").ToString)
                    GV_ItemInformationByName.Columns(dt.Rows(n)("BranchNameAr").ToString).DataPropertyName = dt.Rows(n)("BranchNameEn").ToString
                End If
            Next

            If dtAllItemInformationByName.Rows.Count > 0 Then
                ' Assumes grid row i shows table row i, which holds while the grid keeps the
                ' table's order.
                For i As Integer = 0 To dtAllItemInformationByName.Rows.Count - 1
                    For b As Integer = 0 To dt.Rows.Count - 1
                        If POSBuissnes.TestConniction.TestSqlBranchConn("Data Source=" & dt.Rows(b)("InstanceName").ToString & ";User Id=sa;Password=" & dt.Rows(b)("Password").ToString & ";Connect Timeout=45;Initial Catalog=" & dt.Rows(b)("DataBaseName").ToString & ";") = True Then

                            ' Single quotes in the barcode are doubled so the value stays inside
                            ' the SQL string literal.
                            GV_ItemInformationByName.Rows(i).Cells(dt.Rows(b)("BranchNameAr").ToString).Value = POSBuissnes.Branchs.DoQueryInBranch("Data Source=" & dt.Rows(b)("InstanceName").ToString & ";User Id=sa;Password=" & dt.Rows(b)("Password").ToString & ";Connect Timeout=45;Initial Catalog=" & dt.Rows(b)("DataBaseName").ToString & ";", "SELECT Isnull(Col_CurrentQnty,0) AS Col_CurrentQnty FROM Products WHERE (P_ID = '" & Convert.ToString(GV_ItemInformationByName.Rows(i).Cells("Col_Barcode").Value).Replace("'", "''") & "') ").Rows(0)("Col_CurrentQnty").ToString()
                        Else
                            If InterfaceLanguage = InterfaceArabic Then
                                ' An unreachable branch gets a text message in its cell instead of
                                ' a quantity.
                                GV_ItemInformationByName.Rows(i).Cells(dt.Rows(b)("BranchNameAr").ToString).Value = "لم يتم الاتصال مع الفرع"
                            Else
                                GV_ItemInformationByName.Rows(i).Cells(dt.Rows(b)("BranchNameAr").ToString).Value = "Conniction faild to branch"
                            End If

                        End If
                    Next
                Next

            End If
        End If

    End Sub
    ''' <summary>
    ''' Appends the barcode and quantity of every checked row to RetDT and closes only when RetDT
    ''' has at least one row; rows from an earlier click stay in the table.
    ''' </summary>
    Private Sub btn_GetSelected_Click(sender As Object, e As EventArgs) Handles Btn_GetSelected.Click
        If GV_ItemInformationByName.Rows.Count > 0 Then
            For n As Integer = 0 To GV_ItemInformationByName.Rows.Count - 1
                If GV_ItemInformationByName.Rows(n).Cells("chkSelect").Value = True Then
                    RetDT.Rows.Add(GV_ItemInformationByName.Rows(n).Cells("Col_Barcode").Value, GV_ItemInformationByName.Rows(n).Cells("Col_Qty").Value)
                End If
            Next
        End If
        If RetDT.Rows.Count > 0 Then
            isDoneAndSave = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Ticking the box only enables the list; a search runs when the selected category changes.
    ''' </summary>
    Private Sub CB_Categories_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Categories.CheckedChanged
        If CB_Categories.Checked Then
            ComCategories.Enabled = True
        Else
            ComCategories.Enabled = False
        End If
    End Sub

    Private Sub ComCategories_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComCategories.SelectedIndexChanged
        If CB_Categories.Checked Then
            Search()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the all-stores button: add any missing store columns, then re-run the search
    ''' for point 1's branch.
    ''' </summary>
    Private Sub Search()
        'تجهيز قايمة المخازن في حالة الضغط على زر بحث في كل المخازن
        Dim BranchID As String = POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo").ToString

        Dim dt As DataTable = POSBuissnes.Rest.SelectAllStores(CInt(BranchID))
        If dt.Rows.Count > 0 Then
            For n As Integer = 0 To dt.Rows.Count - 1
                If Not GV_ItemInformationByName.Columns.Contains(dt.Rows(n)("Store_AName").ToString) Then
                    If InterfaceLanguage = InterfaceArabic Then
                        GV_ItemInformationByName.Columns.Add(dt.Rows(n)("Store_AName").ToString, dt.Rows(n)("Store_AName").ToString)
                        GV_ItemInformationByName.Columns(dt.Rows(n)("Store_AName").ToString).DataPropertyName = dt.Rows(n)("Store_AName").ToString
                    Else
                        GV_ItemInformationByName.Columns.Add(dt.Rows(n)("Store_AName").ToString, dt.Rows(n)("Store_EName").ToString)
                        GV_ItemInformationByName.Columns(dt.Rows(n)("Store_AName").ToString).DataPropertyName = dt.Rows(n)("Store_AName").ToString
                    End If
                End If
            Next
        End If

        dtAllItemInformationByName = POSBuissnes.Rest.SearchAboutItemsByPartOfNo(tbItemName.Text, CB_SearchInStore.Checked, CompanyIncludeTax, SalePriceType, CInt(POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(1, CompID, _BranchID).Rows(0)("BranchNo").ToString), CB_Categories.Checked, CInt(ComCategories.SelectedValue), tbItemName.Text, CompID, True, True)

        GV_ItemInformationByName.DataSource = dtAllItemInformationByName
    End Sub


    ''' <summary>
    ''' Exports the result of a separate query, SearchAboutItemsByPartOfNoExl2, not the grid's
    ''' cells. Headers go in row 1 and data from row 2. Any error, such as Excel not being
    ''' installed, shows the install message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_ExportTo.Click
        If GV_ItemInformationByName.Rows.Count > 0 Then


            Dim xlApp As New Excel.Application
            Dim xlWB As Excel.Workbook
            Dim xlWS As Excel.Worksheet

            xlWB = xlApp.Workbooks.Add
            xlWS = xlWB.ActiveSheet
            xlWS.DisplayRightToLeft = True

            Dim dt As DataTable = POSBuissnes.Rest.SearchAboutItemsByPartOfNoExl2(tbItemName.Text, CB_SearchInStore.Checked, CompanyIncludeTax, SalePriceType, LocalBranchNo, CB_Categories.Checked, CInt(ComCategories.SelectedValue), CompID)

            Dim c As Integer = 0
            Dim r As Integer = 0
            Try
                For Each col As System.Data.DataColumn In dt.Columns
                    c = c + 1
                    xlApp.Cells(1, c) = col.ColumnName

                Next

                ' Column 1 is set to text before the data rows are written, so values like "00123"
                ' keep their leading zeros.
                xlApp.Columns(1).NumberFormat = "@"
                For Each row As System.Data.DataRow In dt.Rows
                    r = r + 1
                    c = 0
                    For Each col As System.Data.DataColumn In dt.Columns
                        c = c + 1
                        xlApp.Cells(r + 1, c) = row(col.ColumnName)
                    Next
                Next

                xlWS.Columns.AutoFit()
                Dim str As String
                SaveFileDialog.FileName = "Mass"
                ' If the dialog is cancelled, str stays Nothing, which Visual Basic compares as
                ' equal to "", so nothing is saved while Excel still quits.
                If (SaveFileDialog.ShowDialog() = DialogResult.OK) Then
                    str = SaveFileDialog.FileName
                End If
                If (str <> "") Then
                    ' Deleting an existing file first keeps SaveAs from stopping to ask about
                    ' overwriting.
                    If File.Exists(str) Then File.Delete(str)
                    xlWB.SaveAs(str)
                    xlWB.Close()
                End If
                xlApp.Quit()
            Catch ex As Exception
                If InterfaceLanguage = InterfaceArabic Then
                    Dim msgAr As New frm_Msg("تحتاج هذة العملية الى وجود برنامج اكسل على جهازك", False, 0)
                    msgAr.ShowDialog()
                Else
                    Dim msgEn As New frm_Msg("install Microsoft Office", False, 0)
                    msgEn.ShowDialog()
                End If
            End Try
        End If
    End Sub

    Private Sub tbItemName_Enter(sender As Object, e As EventArgs) Handles tbItemName.Enter
    End Sub

    ''' <summary>
    ''' Down moves focus into the grid. Enter picks the current row and closes. Setting
    ''' SuppressKeyPress here stops tbItemName_KeyPress from also handling the same Enter.
    ''' </summary>
    Private Sub tbItemName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbItemName.KeyDown
        If e.KeyData = Keys.Down Then
            If GV_ItemInformationByName.Rows.Count > 0 Then
                GV_ItemInformationByName.Focus()
            End If
        End If
        If e.KeyData = Keys.Enter And GV_ItemInformationByName.Rows.Count > 0 Then
            e.SuppressKeyPress = True
            SelectedRowIndex = Me.GV_ItemInformationByName.CurrentRow.Index
            sBarcode = CType(GV_ItemInformationByName.Rows(SelectedRowIndex).DataBoundItem, DataRowView).Row.Item(1)
            isDoneAndSave = True
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Only plain Up, Down and Tab go through to the grid; every other key, including Enter and any
    ''' key with modifiers, has its KeyPress suppressed so typing cannot edit cells. Enter is still
    ''' handled in KeyUp.
    ''' </summary>
    Private Sub gv_ItemInformationByName_KeyDown(sender As Object, e As KeyEventArgs) Handles GV_ItemInformationByName.KeyDown
        If e.KeyData = Keys.Up Or e.KeyData = Keys.Down Or e.KeyData = Keys.Tab Then
            If GV_ItemInformationByName.Rows.Count > 0 Then
                SelectedRowIndex = Me.GV_ItemInformationByName.CurrentRow.Index
            End If
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the stored row in step when validation moves between cells.
    ''' </summary>
    Private Sub gv_ItemInformationByName_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles GV_ItemInformationByName.CellValidated
        SelectedRowIndex = e.RowIndex
    End Sub

    Private Sub gv_ItemInformationByName_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GV_ItemInformationByName.CellLeave
        SelectedRowIndex = e.RowIndex
    End Sub

    ''' <summary>
    ''' Prints one price label for each checked row using this form's branch; a failure on one row
    ''' is ignored so the rest still print.
    ''' </summary>
    Private Sub btn_PrintingShelf_Click(sender As Object, e As EventArgs) Handles btn_PrintingShelf.Click
        If GV_ItemInformationByName.Rows.Count > 0 Then
            For n As Integer = 0 To GV_ItemInformationByName.Rows.Count - 1
                If GV_ItemInformationByName.Rows(n).Cells("chkSelect").Value = True Then
                    Try
                        POSBuissnes.PrintCrystalReport.PriceOfProduct(GV_ItemInformationByName.Rows(n).Cells("Col_Barcode").Value, 1, CompID, _BranchID)
                    Catch ex As Exception

                    End Try
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Toggles the on-screen keyboard: if none is running, or the last one has exited, it frees the
    ''' old handle and starts osk; otherwise it closes the running one.
    ''' </summary>
    Private Sub VisibleKeyboard()
        If oskProcess Is Nothing OrElse oskProcess.HasExited Then
            ' OSK is not open, so start it...

            If Not oskProcess Is Nothing AndAlso oskProcess.HasExited Then
                oskProcess.Close()
            End If

            oskProcess = Process.Start("osk")
        Else
            ' OSK is running, stop it...

            If Not oskProcess Is Nothing Then
                UnVisibleKeyBoard()
            End If
        End If
    End Sub

    Private Sub frm_SearchAboutItemByPartOfName_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Makes sure a keyboard started from this form does not outlive it.
        UnVisibleKeyBoard()
    End Sub

    Private Sub btn_KeyBoard1_Click(sender As Object, e As EventArgs) Handles btn_KeyBoard1.Click
        VisibleKeyboard()
    End Sub
    ''' <summary>
    ''' Kill throws if the process has already ended, so that error is ignored; Close still frees
    ''' the handle, and the field is reset to Nothing.
    ''' </summary>
    Private Sub UnVisibleKeyBoard()
        If Not oskProcess Is Nothing Then
            Try
                oskProcess.Kill()
            Catch ex As Exception

            End Try
            oskProcess.Close()
            oskProcess = Nothing
        End If
    End Sub

End Class
