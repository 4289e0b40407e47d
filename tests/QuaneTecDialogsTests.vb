Imports System.Reflection
Imports System.Threading
Imports QuaneTec

' The dialogs that the program's screens open (password prompt, keypad, report viewer, receipt
' voucher), each driven through the screen that opens it: a timer on the screen's thread finds the
' open dialog and presses its buttons, and the test reads what the screen took from it.
Friend Module Screens
    ' WinForms wants a single-threaded apartment; the test body runs on one and its failure is
    ' handed back. A screen still open after 100 s (a dialog nobody answers) is closed, so that
    ' its thread ends and the test fails naming what stayed open.
    Public Sub OnSta(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim stuck As String = Nothing
                                Dim watchdog As New System.Windows.Forms.Timer With {.Interval = 100000}
                                AddHandler watchdog.Tick, Sub()
                                                              watchdog.Stop()
                                                              Dim open = Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                                                              stuck = String.Join(", ", open.Select(Function(f) f.Name & " """ & f.Text & """"))
                                                              For Each f In open
                                                                  f.Dispose()
                                                              Next
                                                          End Sub
                                Try
                                    ' The program's language, English (1), as the login sets it.
                                    GetType(frm_Password).Assembly.GetType("QuaneTec.modGame").GetField("InterfaceLanguage").SetValue(Nothing, 1)
                                    watchdog.Start()
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    watchdog.Dispose()
                                    If stuck IsNot Nothing Then failure = New Exception("the screen did not return; open: " & stuck, failure)
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(120000), "the screen did not return")
        ' The screen's fonts are finalized now, while no screen runs: libgdiplus and fontconfig
        ' corrupt memory when the finalizer thread deletes a font while another thread makes one.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        If failure IsNot Nothing Then Throw New Exception("on the screen's thread", failure)
    End Sub

    ' Runs act once on the first visible form of type T, from the open dialog's message loop.
    Public Sub WhenOpen(Of T As Form)(ByVal act As Action(Of T))
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                If f Is Nothing OrElse Not f.Visible Then Return
                                tm.Stop()
                                act(f)
                            End Sub
        tm.Start()
    End Sub

    Public Function Find(Of C As Control)(ByVal f As Control, ByVal name As String) As C
        Return CType(f.Controls.Find(name, True)(0), C)
    End Function

    Public Sub Press(ByVal f As Form, ParamArray names As String())
        For Each n In names
            Find(Of Button)(f, n).PerformClick()
        Next
    End Sub

    ' Calls a screen's own (private) handler or method, as its button or its load would.
    Public Sub CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub
End Module

Public Class QuaneTecDialogsTests
    ' The driver's password is typed on the prompt's keypad; a digit taken back is not sent.
    <Fact>
    Public Sub DriverPasswordComesFromThePrompt()
        OnSta(Sub()
                  Using drivers As New Frm_Drivers
                      WhenOpen(Of frm_Password)(Sub(p) Press(p, "button4", "button2", "button7", "Btn_Backspace", "button1", "done"))
                      CallPrivate(drivers, "txtPassword_Click", drivers, EventArgs.Empty)
                      Assert.Equal("421", Find(Of TextBox)(drivers, "txtPassword").Text)
                  End Using
              End Sub)
    End Sub

    ' The cash counted at closing is typed on the keypad and lands in the receipt value.
    <Fact>
    Public Sub ClosingCashComesFromTheKeypad()
        OnSta(Sub()
                  Using receipt As New frmReceiptCash
                      WhenOpen(Of frm_Keypad)(Sub(k) Press(k, "button2", "button5", "btn_Point", "button5", "done"))
                      CallPrivate(receipt, "ReadValue", False)
                      Assert.Equal("25.5", Find(Of TextBox)(receipt, "txtReceiptValue").Text)
                  End Using
              End Sub)
    End Sub
End Class

<Collection("WizardDatabase")>
Public Class QuaneTecDatabaseDialogsTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        IO.Directory.SetCurrentDirectory(db.Folder)
        POSBuissnes.PrintCrystalReport.r_CompID = 1
        POSBuissnes.PrintCrystalReport.r_BranchID = 1
    End Sub

    ' The aging-credit button shows its report in the viewer.
    <Fact>
    Public Sub AgingCreditReportIsShownInTheViewer()
        Dim shown As Object = Nothing
        OnSta(Sub()
                  Using aging As New frm_AgingCredit With {.SDate = Date.Today.AddMonths(-1), .EDate = Date.Today}
                      WhenOpen(Of frmCrystal_ReportsViewer)(Sub(v)
                                                                shown = If(Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(v, "CrystalReportViewer").ReportSource Is v.r, v.r, Nothing)
                                                                v.Close()
                                                            End Sub)
                      CallPrivate(aging, "btn_AgingCreditA4_Click", aging, EventArgs.Empty)
                  End Using
              End Sub)
        Assert.IsType(Of POSBuissnes.AgingCreditCustumer)(shown)
    End Sub

    ' On the customers' credit screen, after the deposits' From date is picked, a cheque not yet
    ' deposited is still left out of the customer's deposits: 50 in cash and a cheque of 30 give 50.
    <Fact>
    Public Sub UndepositedChequeStaysOutOfTheDepositsAfterTheFromDateIsPicked()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, Register_Date, CompID, BranchID) VALUES (7802, N'Cheque customer', CAST(GETDATE() AS date), 1, 1)")
        For Each v In {"7802, 1, 50", "7803, 5, 30"}
            db.Scalar("INSERT INTO Receipt_Vouchers (Receipt_Voucher_ID, Receipt_Voucher_Type, Receipt_Voucher_Val, Receipt_From, Receipt_Voucher_Date, Deposite, Visibility, CompID, BranchID) VALUES (" & v & ", 7802, GETDATE(), 0, 1, 1, 1)")
        Next
        Dim deposits As String = Nothing
        OnSta(Sub()
                  Using credit As New frm_CreditCustomer
                      credit.Show()
                      credit.CB_ShowAllCustomers.Checked = True
                      credit.CombCustomer.SelectedValue = 7802
                      CallPrivate(credit, "CombCustomer_SelectionChangeCommitted", credit, EventArgs.Empty)
                      CallPrivate(credit, "dtpDepositeFrom_CloseUp", credit, EventArgs.Empty)
                      deposits = credit.lblTotalDeposite.Text
                  End Using
              End Sub)
        Assert.Equal("50.000", deposits)
    End Sub

    ' A receipt voucher opened from the customers' credit screen is saved for the chosen customer.
    <Fact>
    Public Sub ReceiptVoucherIsSavedForTheCustomer()
        db.Scalar("INSERT INTO Customers (Cust_ID, Cust_Name, CompID, BranchID) VALUES (77, 'Receipt customer', 1, 1)")
        OnSta(Sub()
                  Using credit As New frm_CreditCustomer
                      WhenOpen(Of frm_ReceiptVoucher)(Sub(r)
                                                          Find(Of ComboBox)(r, "cmbCustomer").SelectedValue = 77
                                                          Find(Of TextBox)(r, "txtValue").Text = "25"
                                                          Find(Of TextBox)(r, "txtStatment").Text = "rent"
                                                          Press(r, "btn_Save", "btn_Close")
                                                      End Sub)
                      CallPrivate(credit, "btn_RceiptV_Click", credit, EventArgs.Empty)
                  End Using
              End Sub)
        Assert.Equal(25.0, CDbl(db.Scalar("SELECT Receipt_Voucher_Val FROM Receipt_Vouchers WHERE Receipt_From = 77 AND Receipt_Voucher_Type = 1")))
    End Sub
End Class
