Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The main menu's screens of expenses, branches, touch groups, scale types, conversion factors and
' item notes, each shown modeless on the wizard's database and driven through its own buttons.
<Collection("WizardDatabase")>
Public Class QuaneTecMenuScreensTests
    ''' <summary>
    ''' The shared database of the "WizardDatabase" collection. Each test writes its rows through
    ''' Scalar, and the asserts read them back the same way.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this setup runs before each one. It makes the
    ''' database folder the working directory and sets company 1 and branch 1 on both the report
    ''' printer and the user. Only then does it load the global data, for company 1 and this
    ''' machine's host name.
    ''' </summary>
    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        User._CompID = 1
        User._BranchID = 1
        ' Comes after the company and branch ids are set, so the global data is loaded with them
        ' already in place.
        POSDataAccess.GlobalData.LoadAllData(1, Net.Dns.GetHostName())
    End Sub

    ''' <summary>
    ''' Inserts an active, visible product of category 1 and unit 1, with 50 in stock, cost 1 and a
    ''' second price of 0. The id doubles as the barcode, and the name fills both descriptions. The
    ''' id and name are placed between N'...' quotes, so they must hold no single quote.
    ''' </summary>
    Private Sub Item(ByVal id As String, ByVal name As String, ByVal subCat As Integer, ByVal price As Double)
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Price2, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) " &
                  "VALUES (N'" & id & "', N'" & id & "', N'" & name & "', N'" & name & "', " & subCat & ", 1, 1, 1, " & price & ", 0, 1, 50, 1, 1, 1, 1)")
    End Sub

    ''' <summary>
    ''' Inserts a visible sub group under category 1 and main category 1, named "G" plus its id.
    ''' isCombo is written as given, so SubGroup(64, 1) makes "G64" a touch sub group.
    ''' </summary>
    Private Sub SubGroup(ByVal id As Integer, ByVal isCombo As Integer)
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, MainCategory_ID, IsVisible, IsCombo, CompID, BranchID) VALUES (" & id & ", N'G" & id & "', N'G" & id & "', 1, 1, 1, " & isCombo & ", 1, 1)")
    End Sub

    ''' <summary>
    ''' Opens the sales screen as cashier user 1 with password "1" in company 1 and branch 1,
    ''' already shown. The caller disposes it with Using.
    ''' </summary>
    Private Function SalesScreen() As frmFrontOffice
        Dim frm As New frmFrontOffice With {.dtCashier = POSDataAccess.UserData.SelectUserInformations_ByIDAndPassword(1, "1", 1, 1).Tables(0)}
        frm.Show()
        Return frm
    End Function

    ' An expense of a type, taken from point 1's cash, is refused without a value, then saved; the
    ' day's expenses of the point (the cash inquiry's GetAll_PointSalesByDate) take it in.
    <Fact>
    Public Sub ExpenseTakenFromThePointIsInTheDaysExpenses()
        ' Puts point 1 in branch 1 and company 1, so its expenses fall in the branch the setup
        ' chose.
        db.Scalar("UPDATE Points_Informations SET BranchNo = 1, CompID = 1 WHERE Point_ID = '1'")
        db.Scalar("INSERT INTO Expenses_Types (ExpType_ID, ExpType_ADesc, ExpType_EDesc, ExpType_Activate, CompID, BranchID) VALUES (61, N'Rent', N'Rent', 1, 1, 1)")
        ' The day's total is read before the save, so the assert checks the increase and not an
        ' absolute sum. With no expenses, the value converts to an empty string and Val gives 0.
        Dim before = Val(Expense.GetAll_PointSalesByDate(Date.Today, Date.Today, 1, 0).Rows(0)("Exp_Value").ToString)
        OnSta(Sub()
                  Using frm As New frm_Expenses
                      frm.Show()
                      ' The first save has no value, so it is refused and the save button stays
                      ' enabled.
                      frm.btn_StripNew.PerformClick()
                      frm.cmbExpType.SelectedValue = 61
                      frm.cmbPoint.SelectedValue = "1"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      frm.btn_StripSave.PerformClick()
                      Assert.True(frm.btn_StripSave.Enabled)
                      frm.txtExpValue.Text = "12.5"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      frm.btn_StripSave.PerformClick()
                      ' Once the value of 12.5 is accepted, the save button is turned off.
                      Assert.False(frm.btn_StripSave.Enabled)
                  End Using
              End Sub)
        ' For example, a total of 0 beforehand must now read 12.5.
        Assert.Equal(before + 12.5, Val(Expense.GetAll_PointSalesByDate(Date.Today, Date.Today, 1, 0).Rows(0)("Exp_Value").ToString))
    End Sub

    ' The report lists the day's expenses and prints them by type.
    <Fact>
    Public Sub ExpenseReportListsAndPrintsTheDaysExpenses()
        db.Scalar("INSERT INTO Expenses_Types (ExpType_ID, ExpType_ADesc, ExpType_EDesc, ExpType_Activate, CompID, BranchID) VALUES (62, N'Fuel', N'Fuel', 1, 1, 1)")
        ' The expense is written directly for point 1 and dated now, so the report's day range
        ' takes it in.
        db.Scalar("INSERT INTO Expenses (Exp_ID, Exp_Type_No, Exp_Value, Exp_Notes, Exp_Date, Point_Deducte, Point_ID, UserNo, CompID, BranchID) VALUES (62, 62, 7.25, N'van fuel', GETDATE(), 1, 1, 1, 1, 1)")
        ' The print must leave exactly one file here. Single below fails on none and on two.
        Dim spool = NewSpool()
        Dim listed As Boolean
        OnSta(Sub()
                  Using frm As New frm_ExpensesRep
                      frm.Show()
                      frm.btn_Show.PerformClick()
                      ' The check runs while the form is open, because the grid goes with the form
                      ' at the end of Using.
                      listed = frm.gvExpenses.Rows.Cast(Of DataGridViewRow)().Any(Function(r) r.Cells("Exp_Notes").Value.ToString = "van fuel")
                      ' The viewer's closing is set up before the print click that opens it.
                      WhenOpen(Of frmCrystal_ReportsViewer)(Sub(v) v.Close())
                      frm.btn_PrintReport.PerformClick()
                  End Using
              End Sub)
        Assert.True(listed)
        Assert.Contains("van fuel", File.ReadAllText(Directory.GetFiles(spool).Single()))
    End Sub

    ' The report of a chosen point lists that point's expenses, not those of the till's own point.
    <Fact>
    Public Sub ExpenseReportOfAChosenPointListsThatPointsExpenses()
        db.Scalar("INSERT INTO Expenses_Types (ExpType_ID, ExpType_ADesc, ExpType_EDesc, ExpType_Activate, CompID, BranchID) VALUES (63, N'Ice', N'Ice', 1, 1, 1)")
        db.Scalar("INSERT INTO Expenses (Exp_ID, Exp_Type_No, Exp_Value, Exp_Notes, Exp_Date, Point_Deducte, Point_ID, UserNo, CompID, BranchID) VALUES (63, 63, 4, N'ice of point 2', GETDATE(), 1, 2, 1, 1, 1)")
        ' Asks for point 2's expenses over today. The result must hold only this one note, so an
        ' expense of another point, such as point 1's from the tests above, would fail it.
        Dim dt = ExpenseReport.dtAllExpenseReport(Date.Today.ToShortDateString, Date.Today.ToShortDateString, ":", ":", 2, -1, 0, 0)
        Assert.Equal({"ice of point 2"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("Exp_Notes").ToString))
    End Sub

    ' A branch is refused without its type, then added with the next number.
    <Fact>
    Public Sub BranchIsAddedWithItsType()
        ' Read before the form opens. The new branch must be saved under exactly this number.
        Dim no = Branchs.GetLastSrl_Branchs(1)
        OnSta(Sub()
                  Using frm As New frm_Branch
                      frm.Show()
                      frm.btn_StripNew.PerformClick()
                      frm.txtBranchNameAr.Text = "North"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      ' Saving with a name but no type is refused, so no row is written yet.
                      frm.btn_StripSave.PerformClick()
                      ' Index 1 of the type list is saved as BranchType 1, which the assert
                      ' requires.
                      frm.cmbBranchType.SelectedIndex = 1
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      frm.btn_StripSave.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Branchs WHERE BranchNameAr = N'North' AND BranchType = 1 AND BranchNo = " & no)))
    End Sub

    ' A touch group made under a touch (combo) sub group takes two items, and the sales screen's
    ' button of that sub group lists them.
    <Fact>
    Public Sub TouchGroupItemsAreListedByTheSalesScreensGroupButton()
        ' Sub group 64 is a touch sub group that carries the touch group. Sub group 65 is plain
        ' and holds Tea and Cake.
        SubGroup(64, 1)
        SubGroup(65, 0)
        Item("6501", "Tea", 65, 1)
        Item("6502", "Cake", 65, 2)
        Dim listed As String() = Nothing
        OnSta(Sub()
                  Using groups As New frm_ShortcutGroup
                      groups.Show()
                      ' The touch group takes the id 64, and the sales screen finds its button by
                      ' the name "64".
                      groups.txtComboId.Text = "64"
                      groups.txtNameA.Text = "Tea time"
                      groups.cmbSubCat.SelectedValue = 64
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      groups.btn_Add.PerformClick()
                  End Using
                  Using items As New frm_ShortcutItems
                      items.Show()
                      ' Each item is taken from sub group 65 into touch group 64 with a quantity
                      ' of 1.
                      items.cmbShortcutGroup.SelectedValue = 64
                      items.cmbSubCat.SelectedValue = 65
                      items.txtQty.Text = "1"
                      For Each id In {"6501", "6502"}
                          items.cmbProduct.SelectedValue = id
                          items.btn_Add.PerformClick()
                      Next
                  End Using
                  Using frm = SalesScreen()
                      ' If there is no button named "64", Controls returns Nothing and the click
                      ' throws, which fails the test.
                      CType(frm.groupItemPNL.Controls("64"), Button).PerformClick()
                      ' The names are sorted so the order in which the screen adds the buttons
                      ' doesn't matter. Each button is named "btn" plus the item id.
                      listed = frm.itemOfGroupPNL.Controls.Cast(Of Control)().Select(Function(c) c.Name).OrderBy(Function(n) n).ToArray()
                  End Using
              End Sub)
        Assert.Equal({"btn6501", "btn6502"}, listed)
    End Sub

    ' A touch group renamed on its screen and changed with Yes is saved, and the screen says so.
    <Fact>
    Public Sub TouchGroupChangedOnItsScreenSaysItWasUpdated()
        SubGroup(67, 1)
        Dim said As String = Nothing
        OnSta(Sub()
                  Using groups As New frm_ShortcutGroup
                      groups.Show()
                      groups.txtComboId.Text = "67"
                      groups.txtNameA.Text = "Lunch"
                      groups.cmbSubCat.SelectedValue = 67
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      groups.btn_Add.PerformClick()
                      ' The new row is made current, so Change acts on group 67 and no other.
                      Dim row = groups.gvShortcutGroup.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("Combo_Id").Value.ToString = "67")
                      groups.gvShortcutGroup.CurrentCell = row.Cells("Combo_Id")
                      groups.txtNameA.Text = "Dinner"
                      ' Change asks with a modal message box, which blocks PerformClick. This
                      ' timer keeps ticking inside that box's message loop and answers Yes every
                      ' 200 ms.
                      Dim yes As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                      AddHandler yes.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
                      ' The message's text is kept rather than the message being closed, so it can
                      ' be asserted after the form is gone.
                      WhenOpen(Of frm_Msg)(Sub(m) said = m.lbl_Msg.Text)
                      groups.btn_Change.PerformClick()
                      ' Disposed straight after the click, so no later message box gets a Yes by
                      ' itself.
                      yes.Dispose()
                  End Using
              End Sub)
        Assert.Equal("Dinner", db.Scalar("SELECT Combo_Name_A FROM Combo WHERE Combo_Id = 67"))
        ' The message must carry the text "UpdateSuccessfully" exactly as written.
        Assert.Equal("UpdateSuccessfully", said)
    End Sub

    ' A scale type saved on its screen is offered on the item card's scale page.
    <Fact>
    Public Sub ScaleTypeIsOfferedOnTheItemCard()
        Dim offered As Boolean
        OnSta(Sub()
                  Using frm As New frm_ScaleSettings
                      frm.Show()
                      frm.btn_StripNew.PerformClick()
                      ' 23 is both the class typed here and the id that the last assert reads the
                      ' settings by.
                      frm.txtClassType.Text = "23"
                      frm.txtScaleName.Text = "Deli scale"
                      frm.CB_ScalePrice.Checked = True
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      frm.btn_StripSave.PerformClick()
                  End Using
                  ' The item card is opened after the save, so its scale list is read with the new
                  ' row in it.
                  Using card As New frm_Products
                      card.Show()
                      offered = CType(card.cmbScaleType.DataSource, DataTable).Rows.Cast(Of DataRow)().Any(Function(r) r("ScaleName").ToString = "Deli scale")
                  End Using
              End Sub)
        Assert.True(offered)
        Assert.True(CBool(Scales.SelectScaleSettings_ByID(23).Rows(0)("ScalePrice")))
    End Sub

    ' A factor between two units is saved and read back from its list.
    <Fact>
    Public Sub UnitConversionFactorIsSavedAndReadBack()
        ' Unit 63 is inserted without company or branch.
        db.Scalar("INSERT INTO Units (Unit_ID, Unit_ADesc, Unit_EDesc) VALUES (63, N'Box', N'Box')")
        Dim factor As String = Nothing, unit As Object = Nothing
        OnSta(Sub()
                  Using frm As New frm_UnitConvertion
                      frm.Show()
                      frm.cmbUnit.SelectedValue = 63
                      ' One unit of 63 equals 12, so 12 is the factor that must come back.
                      frm.txtUnitQty.Text = "1"
                      frm.txtUnitQtyConvertion.Text = "12"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      frm.btn_Save_Unit.PerformClick()
                      Dim row = frm.gvUnitConvertion.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("Unit_ID").Value.ToString = "63")
                      ' The private handler is called directly with column 0 of the chosen row, as
                      ' a click would. It loads that row back into the text box and the unit list.
                      CallPrivate(frm, "gvUnitConvertion_CellClick", frm.gvUnitConvertion, New DataGridViewCellEventArgs(0, row.Index))
                      factor = frm.txtUnitQtyConvertion.Text
                      unit = frm.cmbUnit.SelectedValue
                  End Using
              End Sub)
        Assert.Equal("12", factor)
        ' Compared as a number, whatever type the selected value is boxed as.
        Assert.Equal(63, CInt(unit))
    End Sub

    ' An item's big unit whose barcode has 13 digits is deleted from its list.
    <Fact>
    Public Sub BigUnitWithAThirteenDigitBarcodeIsDeleted()
        ' Both barcodes have 13 digits. One big unit holds 12 small ones.
        db.Scalar("INSERT INTO UnitProductConvertion (SmallUnitBarcod, QuantityOfSmallUnit, BigUnitBarcod, QuantityOfBigUnit) VALUES (N'6281000000017', 1, N'6281000000024', 12)")
        OnSta(Sub()
                  Using frm As New frm_UnitConvertion
                      frm.Show()
                      Dim row = frm.gvUnitProductConvertion.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("BigUnitBarcod").Value.ToString = "6281000000024")
                      ' The row's click handler first selects the pair, so that the delete acts on
                      ' it.
                      CallPrivate(frm, "gvUnitProductConvertion_CellClick", frm.gvUnitProductConvertion, New DataGridViewCellEventArgs(0, row.Index))
                      Dim yes As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                      AddHandler yes.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
                      ' The delete is called through its private handler with the form as sender.
                      ' The timer above answers its confirmation with Yes.
                      CallPrivate(frm, "btnDeleteProduct_Click", frm, EventArgs.Empty)
                      yes.Dispose()
                  End Using
              End Sub)
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM UnitProductConvertion WHERE BigUnitBarcod = N'6281000000024'")))
    End Sub

    ' Two notes of an item, one with a price: the sales screen's flavour picker offers them when the
    ' item's button is pressed, and the chosen one's price is added to the item's line.
    <Fact>
    Public Sub ItemNoteWithAPriceIsAddedToTheItemsLine()
        ' A plain sub group 66 holds the burger, priced 4.
        SubGroup(66, 0)
        Item("6601", "Burger", 66, 4)
        Dim price As Double
        OnSta(Sub()
                  Using frm As New frm_ProductNote
                      frm.Show()
                      frm.cmbSubCat.SelectedValue = 66
                      frm.cmbProduct.SelectedValue = "6601"
                      ' Each entry is "name|price", split into the note's name and its price:
                      ' "Extra cheese" costs 0.5 and "No onion" costs 0.
                      For Each note In {"Extra cheese|0.5", "No onion|0"}
                          ' New comes before each save, so the second note is a new record and
                          ' does not overwrite the first.
                          frm.btn_StripNew.PerformClick()
                          frm.txtFlavName.Text = note.Split("|"c)(0)
                          frm.txtFlavPrice.Text = note.Split("|"c)(1)
                          WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                          frm.btn_StripSave.PerformClick()
                      Next
                  End Using
                  Using sales = SalesScreen()
                      CType(sales.groupItemPNL.Controls("66"), Button).PerformClick()
                      ' The picker's handling is set up before the item's button opens it. It
                      ' ticks "Extra cheese" and presses save.
                      WhenOpen(Of frm_Flavors)(Sub(f)
                                                   Descendants(f.flpFlavors).OfType(Of CheckBox)().Single(Function(c) c.Text = "Extra cheese").Checked = True
                                                   Press(f, "btn_Save")
                                               End Sub)
                      CType(sales.itemOfGroupPNL.Controls("btn6601"), Button).PerformClick()
                      ' The first order line must hold the burger's 4 plus the note's 0.5, which
                      ' is 4.5.
                      price = CDbl(sales.nformationOFOrdersGV.Rows(0).Cells("Col_Column2").Value)
                  End Using
              End Sub)
        Assert.Equal(4.5, price)
    End Sub

    ' An item of two flavour layers (the first of one to two flavours): a flavour checked in the
    ' second layer stays checked when a second flavour brings the first layer to its maximum.
    <Fact>
    Public Sub NextLayersFlavourStaysCheckedWhenTheLayerReachesItsMaximum()
        Item("8484", "Pizza 84", 0, 6)
        ' Each entry is split on commas into an id, a layer and a quoted name. Layer 1 gets Cheese
        ' and Olives, layer 2 gets Cola. Every row needs 1 flavour and allows at most 2.
        For Each f In {"8411, 1, N'Cheese 84'", "8412, 1, N'Olives 84'", "8421, 2, N'Cola 84'"}
            Dim v = f.Split(","c)
            db.Scalar("INSERT INTO Flavors (F_ID, P_ID, F_Layer, F_ADesc, F_EDesc, F_Price, F_IsActive, F_IsVisible, RequiredFlavor, MaximumFlavor, CompID, BranchID) " &
                      "VALUES (" & v(0) & ", N'8484'," & v(1) & "," & v(2) & "," & v(2) & ", 0, 1, 1, 1, 2, 1, 1)")
        Next
        Dim stillChecked As Boolean
        ' Finally removes the pizza and its flavours even when the form throws, so later tests on
        ' the shared database don't see them. The assert runs only after that cleanup.
        Try
            OnSta(Sub()
                      ' The product id is set before the form is created.
                      modGame.nProductID = "8484"
                      Using frm As New frm_Flavors()
                          frm.Show()
                          ' Finds a flavour's check box by its text at any depth inside the panel.
                          Dim flavour = Function(name As String) Descendants(frm.flpFlavors).OfType(Of CheckBox)().Single(Function(c) c.Text = name)
                          flavour("Cheese 84").Checked = True
                          flavour("Cola 84").Checked = True
                          ' Cheese, then Cola, then Olives: the second layer-1 tick brings layer 1
                          ' to its maximum of 2 while Cola is already checked.
                          flavour("Olives 84").Checked = True
                          stillChecked = flavour("Cola 84").Checked
                      End Using
                  End Sub)
        Finally
            db.Scalar("DELETE FROM Flavors WHERE P_ID = N'8484'")
            db.Scalar("DELETE FROM Products WHERE P_ID = N'8484'")
        End Try
        Assert.True(stillChecked)
    End Sub

    ''' <summary>
    ''' Walks the controls depth-first, giving each child followed by all of its own descendants.
    ''' The control passed in is not included.
    ''' </summary>
    Private Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(Descendants(k)))
    End Function

    ' An expense deleted on its screen goes alone: another branch's expense of the same number stays.
    <Fact>
    Public Sub DeletedExpenseLeavesAnotherBranchsExpenseOfTheSameNumber()
        ' The same Exp_ID 68 and type 61 are written once for branch 1 and once for branch 2.
        For Each branch In {1, 2}
            db.Scalar("INSERT INTO Expenses (Exp_ID, Exp_Type_No, Exp_Value, Exp_Notes, Exp_Date, Point_Deducte, Point_ID, UserNo, CompID, BranchID) VALUES (68, 61, 5, N'bin bags', GETDATE(), 0, 1, 1, 1, " & branch & ")")
        Next
        OnSta(Sub()
                  Using frm As New frm_Expenses
                      frm.Show()
                      ' Single needs the grid to show exactly one row of 68, so only branch 1's
                      ' expense can be listed here.
                      Dim row = frm.gvExpenses.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("Exp_ID").Value.ToString = "68")
                      ' The row's click handler loads that expense, so that Delete acts on it.
                      CallPrivate(frm, "gvExpenses_CellClick", frm.gvExpenses, New DataGridViewCellEventArgs(0, row.Index))
                      Dim yes As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                      AddHandler yes.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      ' The timer answers the confirmation box with Yes, and the message after the
                      ' delete is closed.
                      frm.btn_StripDelete.PerformClick()
                      yes.Dispose()
                  End Using
              End Sub)
        ' Branch 1's expense 68 must be gone, while branch 2's must still be there.
        Assert.Equal(0, CInt(db.Scalar("SELECT COUNT(*) FROM Expenses WHERE Exp_ID = 68 AND BranchID = 1")))
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Expenses WHERE Exp_ID = 68 AND BranchID = 2")))
    End Sub
End Class
