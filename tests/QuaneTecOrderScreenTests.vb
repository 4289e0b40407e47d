Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' The kitchen's order screen 1, created as the main window creates it and shown modeless.
<Collection("WizardDatabase")>
Public Class QuaneTecOrderScreenTests
    ''' <summary>
    ''' The collection fixture's database; each test seeds its own rows through it, and the
    ''' constructor uses its Folder as the working directory.
    ''' </summary>
    Private ReadOnly db As WizardDatabase

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so these steps run before every test
    ''' here, with the fixture injected through the WizardDatabase collection.
    ''' </summary>
    Public Sub New(db As WizardDatabase)
        Me.db = db
        ' The other tests' open orders are served, so that the screen's first page holds this test's.
        db.Scalar("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 0")
        ' Paths relative to the current directory then resolve inside the fixture's folder while
        ' the screens run.
        Directory.SetCurrentDirectory(db.Folder)
        ' Company 1 and branch 1 match the CompID and BranchID values written into the rows the
        ' tests insert.
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
    End Sub

    ' A takeaway invoice saved as the sale saves it (InvoiceDataAcces.AddNew_MasterInvoice), with a
    ' line of a subcategory sent to screen 1, is shown on the screen under its number.
    <Fact>
    Public Sub OpenInvoiceIsShownOnOrderScreen1()
        ' Subcategory 93 has Secondary_Printer '1', the subcategory whose lines the test expects
        ' on screen 1.
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Secondary_Printer, IsVisible, IsCombo, CompID, BranchID) VALUES (93, N'Grill', N'Grill', 1, N'1', 1, 0, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9301', N'9301', N'Kebab', N'Kebab', 93, 1, 1, 1, 4, 2, 10, 1, 1, 1, 1)")
        ' ReturnToOrderScreen1 is left out here, so the row takes the column's default; the
        ' constructor's reset ran before this insert and does not touch it.
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID) VALUES (73, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, 1, 1, 0, 1, 4, 1, 1)")
        ' The line ties invoice 73 to product 9301 and subcategory 93 through Inv_No and
        ' Sub_Cat_ID: 2 at a price of 4.
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (73, 1, 1, N'9301', 4, 4, 2, N'Kebab', 93, 1, 1)")
        ' The shift's hours, as the login reads them from settings 147 and 148.
        modGame.StartTime = "00:00"
        ' The shift window is set wide, so orders stamped with SYSDATETIME() just above fall
        ' inside it.
        modGame.EndTime = "23:59"
        ' The form is built, shown and checked inside the delegate passed to Screens.OnSta, and is
        ' disposed before that delegate returns.
        Screens.OnSta(Sub()
                          Using screen As New frm_OrderSecreen1X
                              screen.Show()
                              ' The screen has eight order labels, LblOrderNo1 to LblOrderNo8. A
                              ' label counts only if its parent panel is visible and its Tag holds
                              ' the order number, so a hidden panel that still carries an old tag
                              ' is ignored. For example, if order 73 fills the second panel, only
                              ' LblOrderNo2 passes.
                              Dim shown = Enumerable.Range(1, 8).Select(Function(n) Screens.Find(Of Label)(screen, "LblOrderNo" & n)).Where(Function(l) l.Parent.Visible AndAlso CStr(l.Tag) = "73")
                              ' Assert.Single fails if order 73 is missing or shown in two panels;
                              ' the label's Text must also read the number.
                              Assert.Equal("73", Assert.Single(shown).Text)
                          End Using
                      End Sub)
    End Sub

    ' An open table order (TempSlaveTable) with a line of a subcategory sent to screen 1 is shown
    ' on the screen under its order number, with its line.
    <Fact>
    Public Sub OpenTableOrderIsShownOnOrderScreen1()
        ' Clears the flag on every existing table line, so the only table order marked for screen
        ' 1 comes from this test.
        db.Scalar("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0")
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Secondary_Printer, IsVisible, IsCombo, CompID, BranchID) VALUES (88, N'Soup', N'Soup', 1, N'1', 1, 0, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'8801', N'8801', N'Lentil', N'Lentil', 88, 1, 1, 1, 3, 1, 10, 1, 1, 1, 1)")
        ' Order 75 on table 12 sets ReturnToOrderScreen1 = 1 explicitly, marking its line as
        ' waiting on screen 1.
        db.Scalar("INSERT INTO TempSlaveTable (Order_No, Table_No, Item_Barcode, Ptoducts_Desc, Sub_Cat_ID, Qty, IndexRow, Sell_Time, ReturnToOrderScreen1) VALUES (75, 12, N'8801', N'Lentil', 88, 1, 1, SYSDATETIME(), 1)")
        modGame.StartTime = "00:00"
        modGame.EndTime = "23:59"
        Screens.OnSta(Sub()
                          Using screen As New frm_OrderSecreen1X
                              screen.Show()
                              Dim shown = Enumerable.Range(1, 8).Select(Function(n) Screens.Find(Of Label)(screen, "LblOrderNo" & n)).Where(Function(l) l.Parent.Visible AndAlso CStr(l.Tag) = "75")
                              ' The panel that holds order 75 must contain exactly one grid, and
                              ' that grid must hold one row for the single Lentil line.
                              Assert.Equal(1, Assert.Single(shown).Parent.Controls.OfType(Of DataGridView)().Single().RowCount)
                          End Using
                      End Sub)
    End Sub

    ' The back key with no open order recalls the order served last on screen 1; the other
    ' screens' records of that invoice stay.
    <Fact>
    Public Sub BackKeyRecallKeepsOtherScreensRecords()
        ' Clears the table flags and then screen 1's transaction history, so the last order served
        ' on screen 1 is the one inserted below.
        db.Scalar("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0")
        db.Scalar("DELETE ScreensTransactions WHERE ScreenNo = 1")
        ' Invoice 9076 starts with ReturnToOrderScreen1 = 0; after the recall, the test expects it
        ' to be true again.
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID, ReturnToOrderScreen1) VALUES (9076, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, 1, 1, 0, 1, 4, 1, 1, 0)")
        ' The same invoice gets one record for screen 4 and one for screen 1; the recall on screen
        ' 1 must leave the screen 4 record in place.
        db.Scalar("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable, TableNo) VALUES (4, 1, SYSDATETIME(), 9076, 0, 0)")
        db.Scalar("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable, TableNo) VALUES (1, 1, SYSDATETIME(), 9076, 0, 0)")
        Dim back As Keys
        ' The back key is read from screen 1's MovePrev column and parsed as a Keys name; if
        ' parsing fails, back stays Keys.None.
        [Enum].TryParse(CStr(db.Scalar("SELECT MovePrev FROM Screens WHERE ScreenNo = 1")), back)
        modGame.StartTime = "00:00"
        modGame.EndTime = "23:59"
        Screens.OnSta(Sub()
                          Using screen As New frm_OrderSecreen1X
                              screen.Show()
                              ' The key handler is called directly rather than through a real
                              ' keystroke, so the result does not depend on which control has
                              ' focus.
                              screen.frmOrderSecreen_KeyDown(screen, New KeyEventArgs(back))
                          End Using
                      End Sub)
        ' Read after the form is disposed: invoice 9076 must be flagged for screen 1 again.
        Assert.True(CBool(db.Scalar("SELECT ReturnToOrderScreen1 FROM MasterInvoice WHERE Invoice_No = 9076")))
        ' Exactly one screen 4 record of the invoice may remain, neither deleted nor duplicated.
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM ScreensTransactions WHERE ScreenNo = 4 AND Invoice_No = 9076")))
    End Sub

    ' Screen 1, switched on in the order-screen settings (Save, confirmed), is opened by the sales
    ' screen's Screen orders button and shows the open invoice routed to it.
    <Fact>
    Public Sub ScreenSwitchedOnInTheSettingsOpensWithItsOrders()
        ' Subcategory 95, product 9501, invoice 74 and its line are seeded the same way as in the
        ' first test.
        db.Scalar("INSERT INTO SubCategories (Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Secondary_Printer, IsVisible, IsCombo, CompID, BranchID) VALUES (95, N'Oven', N'Oven', 1, N'1', 1, 0, 1, 1)")
        db.Scalar("INSERT INTO Products (P_ID, P_Barcode, P_ADesc, P_EDesc, P_SubCat_No, P_Cat_No, P_Unit_No, P_Tax, P_Price1, P_Cost, P_Current_Qnty, P_IsActive, P_IsVisible, CompID, BranchID) VALUES (N'9501', N'9501', N'Pizza', N'Pizza', 95, 1, 1, 1, 4, 2, 10, 1, 1, 1, 1)")
        db.Scalar("INSERT INTO MasterInvoice (Invoice_No, Sell_Date, Sell_Time, Cashier_No, point_No, Branch_No, Customer_No, Order_Type_No, Paid_Value, payment_type_No, CompID) VALUES (74, CONVERT(Date, SYSDATETIME()), SYSDATETIME(), 1, 1, 1, 0, 1, 4, 1, 1)")
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (74, 1, 1, N'9501', 4, 4, 1, N'Pizza', 95, 1, 1)")
        modGame.StartTime = "00:00"
        modGame.EndTime = "23:59"
        Screens.OnSta(Sub()
                          Using settings As New frm_ScreensSettings
                              settings.Show()
                              ' Ticking Col_Active on the first grid row is what switches the
                              ' screen on before saving.
                              settings.GV_ScreensSettings.Item("Col_Active", 0).Value = True
                              ' Save asks for confirmation in a modal box, which blocks
                              ' PerformClick. A WinForms timer ticks on the UI thread while that
                              ' box's message loop runs, finds the box by its type name, stops
                              ' itself and sets DialogResult to Yes, which closes the box.
                              Dim yes As New Timer With {.Interval = 100}
                              AddHandler yes.Tick, Sub()
                                                       Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                                       ' Until the box opens, each tick returns without
                                                       ' acting, so the timer keeps polling every 100 ms.
                                                       If box Is Nothing Then Return
                                                       yes.Stop()
                                                       box.DialogResult = DialogResult.Yes
                                                   End Sub
                              yes.Start()
                              ' The timer must already be running at this point, because the click
                              ' does not return until the box is answered.
                              settings.Btn_Save.PerformClick()
                          End Using
                          Using buttons As New frm_Settings(False, False, False, True)
                              ' The handler is called directly with an extra True argument; it
                              ' must leave exactly one frm_OrderSecreen1X open, as the next line
                              ' expects.
                              buttons.btn_ScreenOrders_Click(buttons, EventArgs.Empty, True)
                          End Using
                          ' Single fails if the button opened no order screen or more than one.
                          Dim screen = Application.OpenForms.OfType(Of frm_OrderSecreen1X).Single()
                          Dim shown = Enumerable.Range(1, 8).Select(Function(n) Screens.Find(Of Label)(screen, "LblOrderNo" & n)).Where(Function(l) l.Parent.Visible AndAlso CStr(l.Tag) = "74")
                          Assert.Single(shown)
                          ' This screen was not created in a Using block, so it is closed here
                          ' explicitly.
                          screen.Close()
                      End Sub)
    End Sub

    ' Order screen 3 keeps a takeaway invoice and a held table that carry the same number apart:
    ' each, sent as the sales screen sends it (DealingWithScreenTransactions), gets its own panel
    ' with its own items.
    <Fact>
    Public Sub OrderScreen3KeepsAnInvoiceAndATableOfTheSameNumberApart()
        ' The invoice line and the table line share number 9587 but carry the texts Falafel and
        ' Shawarma, so each panel's text shows which source it came from.
        db.Scalar("INSERT INTO SlaveInv (Inv_No, POSNo, BranchNo, Item_Barcode, Unit_Price, Sell_Price, Qty, Ptoducts_Desc, Sub_Cat_ID, IndexRow, CompID) VALUES (9587, 1, 1, N'9301', 4, 4, 2, N'Falafel', 93, 1, 1)")
        db.Scalar("INSERT INTO SlaveTable (Table_No, Item_Barcode, Ptoducts_Desc, Qty, IndexRow, Sell_Time) VALUES (9587, N'8801', N'Shawarma', 1, 1, SYSDATETIME())")
        ' A day old, so that they come before other open orders in the screen's first five.
        ScreenTransactions.Insert_ScreenTransaction(1, A_SharedClass.enOrderStatus.InProcess.ToString, Date.Now.AddDays(-1), 9587, 0, 1, 1, 1, "")
        ' The number moves from the invoice argument to the table argument, and the time is one
        ' second later, so the two records have a definite order.
        ScreenTransactions.Insert_ScreenTransaction(1, A_SharedClass.enOrderStatus.InProcess.ToString, Date.Now.AddDays(-1).AddSeconds(1), 0, 9587, 1, 1, 1, "")
        ' The Finally block removes these rows even when an assertion fails, so later tests in the
        ' collection do not see them.
        Try
            Screens.OnSta(Sub()
                              Using screen As New frm_OrderSecreen3
                                  screen.Show()
                                  ' The visible panels' items, one text per panel.
                                  Dim shown = Function() screen.tableLayout.Controls.OfType(Of Panel)().Where(Function(p) p.Visible).
                                                  Select(Function(p) String.Join(",", p.Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))).
                                                  Where(Function(t) t.Contains("Falafel") OrElse t.Contains("Shawarma")).OrderBy(Function(t) t).ToArray()
                                  ' Screen 3 may fill its panels after it is shown. The loop pumps
                                  ' messages with DoEvents and polls every 50 ms until two
                                  ' matching panels appear or 20 seconds pass; the assertion then
                                  ' reports whatever is shown.
                                  Dim until = Date.Now.AddSeconds(20)
                                  While shown().Length < 2 AndAlso Date.Now < until
                                      Application.DoEvents()
                                      Threading.Thread.Sleep(50)
                                  End While
                                  ' The texts are sorted, so panel order does not matter; a single
                                  ' merged panel would yield "Falafel,Shawarma" and fail here.
                                  Assert.Equal({"Falafel", "Shawarma"}, shown())
                              End Using
                          End Sub)
        Finally
            ' Table_No is compared as the string N'9587'.
            db.Scalar("DELETE FROM ScreensTransactions WHERE Invoice_No = 9587 OR Table_No = N'9587'")
            db.Scalar("DELETE FROM SlaveInv WHERE Inv_No = 9587")
            db.Scalar("DELETE FROM SlaveTable WHERE Table_No = 9587")
        End Try
    End Sub
End Class
