' Runs the rent contract screen: it lists rent customers, shows the chosen customer's installment
' schedule, rebuilds that schedule, and opens a receipt voucher for one installment. Choosing a
' customer row sets txt_No, and txt_No_TextChanged then loads the schedule into DG_Payment and
' colors it. It also totals the paid rows into txt_paymment, and txt_sub holds the contract value
' minus that total. Label6 holds the installment count and Label11 the amount per installment; the
' combo box handlers and txt_TotalP recompute both. Save and Refresh_pymant delete the unpaid
' installments and insert new ones from those two labels. A customer must therefore be chosen and
' Label6 and Label11 filled before saving. Clicking a payment row keeps its fields in Label12 to
' Label17, which the voucher button copies into the Voucher variables.
Imports POSBuissnes
Public Class frm_Rental
    Dim SelectedRowIndex As Integer = -1
    Dim SelectedItemIndexInGVSlave As Integer = 0
    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Binds the customer grid, then sets DateTimePicker3 to one year after today. Formatting as
    ''' dd/MM/yyyy and reading it back with CDate keeps only the date part, so the time of day is
    ''' dropped.
    ''' </summary>
    Private Sub frmRental_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DG_Custmer.DataSource = POSBuissnes.Customer.GetAll_RentCustomerInformations.Tables(0)
        Dim endDate As DateTime = DateTime.Now
        endDate = DateAdd(Interval:=DateInterval.Year, Number:=1, DateValue:=CDate(endDate.ToString))
        Dim endDay As Date = CDate(endDate.ToString("dd/MM/yyyy"))
        DateTimePicker3.Text = (endDay)
        ' With bSysIsAutoRepair set, the form opens at the top edge of the screen and keeps its
        ' horizontal position.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        ' The language pass runs after the grid is bound, so it applies to the grids with their
        ' data loaded.
        Call ChangeLanguage(Me)
        ChangeLanguageGrid(DG_Custmer)
        ChangeLanguageGrid(DG_Payment)
    End Sub
    Private Sub frmRental_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub
    ''' <summary>
    ''' Opens the customer form as a modal dialog. After it closes, the customer grid is reloaded so
    ''' that a customer added there shows up, and the end date is reset to one year ahead. Any error
    ''' during the reload is ignored.
    ''' </summary>
    Private Sub Button_New_Click(sender As Object, e As EventArgs) Handles Button_New.Click
        Using frm_InvoiceCustomer As New frm_InvoiceCustomer
            frm_InvoiceCustomer.CloseWhenSave = True
            frm_InvoiceCustomer.ShowDialog()
            frm_InvoiceCustomer.Dispose()
        End Using
        Try
            DG_Custmer.DataSource = POSBuissnes.Customer.GetAll_RentCustomerInformations.Tables(0)
            Dim endDate As DateTime = DateTime.Now
            endDate = DateAdd(Interval:=DateInterval.Year, Number:=1, DateValue:=CDate(endDate.ToString))
            Dim endDay As Date = CDate(endDate.ToString("dd/MM/yyyy"))
            DateTimePicker3.Text = (endDay)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A data row copies the customer's fields into the text boxes. Setting txt_No fires
    ''' txt_No_TextChanged, which loads that customer's schedule.
    ''' </summary>
    Private Sub DG_Custmer_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Custmer.CellClick
        If e.RowIndex <> -1 Then
            Try
                txt_No.Text = DG_Custmer.Rows.Item(e.RowIndex).Cells("Col_No1").Value
                txt_name.Text = DG_Custmer.Rows.Item(e.RowIndex).Cells("Col_CustName").Value
                txt_phone.Text = DG_Custmer.Rows.Item(e.RowIndex).Cells("Col_Phone").Value
                txt_adress.Text = DG_Custmer.Rows.Item(e.RowIndex).Cells("Col_Address").Value
                ' The chosen customer's number is kept in Label16 and later passed as
                ' VoucherCustommerNo.
                Label16.Text = txt_No.Text

            Catch ex As Exception
            End Try
        Else
            ' A header click (RowIndex -1) clears the amount boxes. If resetting the combo boxes
            ' to their first item changes their index, their handlers run with txt_TotalP empty
            ' and show the enter contract value message.
            txt_paymment.Text = ""
            txt_sub.Text = ""
            txt_TotalP.Text = ""
            SelectedRowIndex = -1
            txt_TotalP.Text = ""
            ComboBox2.SelectedIndex = 0
            ComboBox1.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Chooses how the contract is split. For the type compared below, ComboBox2 is shown and
    ''' Label6 takes its count. For any other type, ComboBox2 is hidden and Label6 is fixed at 12,
    ''' so a 1200 contract with nothing paid gives 100 per installment in Label11.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim _value As Double = 0
        Dim _Gmoney As Integer = 1
        If txt_TotalP.Text = "" Then
            MsgBox(ChangeMessages("Pleaseenterthecontractvalue"))
        Else


            If ComboBox1.Text = "سنوي" Then
                ComboBox2.Enabled = True
                Label10.Enabled = True
                ComboBox2.Visible = True
                Label10.Visible = True
                ComboBox2.SelectedIndex = 0
                Label6.Text = ComboBox2.Text
                ' Val of empty text is 0, so this is true whenever txt_paymment holds any text.
                ' Once something has been paid, only the remaining balance in txt_sub is spread.
                If Val(txt_paymment.Text) <> 0 Or txt_paymment.Text <> "" Then
                    _value = Val(txt_sub.Text)
                Else
                    _value = Val(txt_TotalP.Text)
                End If
                _Gmoney = Val(Label6.Text)
                Label11.Text = _value / _Gmoney

            Else
                ComboBox2.Enabled = False
                Label10.Enabled = False
                ComboBox2.Visible = False
                Label10.Visible = False
                Label6.Text = "12"
                If Val(txt_paymment.Text) <> 0 Or txt_paymment.Text <> "" Then
                    _value = Val(txt_sub.Text)
                Else
                    _value = Val(txt_TotalP.Text)
                End If
                _Gmoney = Val(Label6.Text)
                Label11.Text = _value / _Gmoney
            End If
        End If
    End Sub

    ''' <summary>
    ''' Spreads the balance over the installments still unpaid. The count of database rows with
    ''' P_statuse = 1 is subtracted from the chosen count. For example, 12 chosen, 4 paid and 400
    ''' paid of 1200 gives Label6 = 8 and Label11 = 800 / 8 = 100.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim _value As Double = 0
        Dim _Gmoney As Integer
        Dim _totalvoucher As Integer = 0
        Dim Dt As DataTable
        _Gmoney = 1
        If txt_TotalP.Text = "" Then
            MsgBox(ChangeMessages("Pleaseenterthecontractvalue"))
        Else

            Label6.Text = ComboBox2.Text
            If Val(txt_paymment.Text) <> 0 Or txt_paymment.Text <> "" Then
                Try
                    ' A failed lookup, such as a non-numeric txt_No, is swallowed and leaves the
                    ' paid count at 0.
                    Dt = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)
                    For i As Integer = 0 To Dt.Rows.Count - 1
                        If Dt.Rows(i).Item("P_statuse") = 1 Then
                            _totalvoucher = _totalvoucher + 1
                        End If

                    Next
                Catch
                End Try
                _value = Val(txt_sub.Text)
            Else
                _value = Val(txt_TotalP.Text)

            End If

            _Gmoney = Val(Label6.Text) - _totalvoucher
            ' When every chosen installment is already paid, the count would be 0. One installment
            ' is used instead, so the whole remainder falls into a single payment and the division
            ' below never uses zero.
            If _Gmoney = 0 Then
                Label6.Text = _Gmoney + 1
            Else
                Label6.Text = _Gmoney
            End If


            Label11.Text = _value / Val(Label6.Text)
        End If
    End Sub

    ''' <summary>
    ''' A click selects the contract value, so the amount typed replaces the 0.00 that a new
    ''' contract starts with instead of following it.
    ''' </summary>
    Private Sub txt_TotalP_Click(sender As Object, e As EventArgs) Handles txt_TotalP.Click
        txt_TotalP.SelectAll()
    End Sub

    ''' <summary>
    ''' Recomputes the per-installment amount as the contract value is typed, using the full value
    ''' and not the remaining balance. _value is Double, so an empty Label6 (count 0) gives Infinity
    ''' or NaN text rather than an exception.
    ''' </summary>
    Private Sub txt_TotalP_TextChanged(sender As Object, e As EventArgs) Handles txt_TotalP.TextChanged
        Dim _value As Double = 0
        Dim _Gmoney As Integer = 1
        _value = Val(txt_TotalP.Text)
        _Gmoney = Val(Label6.Text)
        Label11.Text = _value / _Gmoney
    End Sub

    ''' <summary>
    ''' Save removes the customer's unpaid installments and builds them again. The paid ones stay,
    ''' so numbering starts at Rows.Count + 1 after them and runs for Label6 installments.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Dim _Totalmonth As Double
        Dim _Months As Double
        If txt_No.Text <> "" Then
            ' With paid installments, Label6 and Label11 are first recounted over the unpaid ones
            ' and what is left of the contract, as after a voucher.
            If txt_paymment.Text <> "" Then ComboBox2_SelectedIndexChanged(ComboBox2, EventArgs.Empty)
            ' Removes the unpaid installments. Requerying then returns only the rows that remain,
            ' and their count sets where the new numbering starts.
            POSBuissnes.Customer.RemoveCustomerPayment(CInt(Val(txt_No.Text)), CompID, LocalBranchNo)
            DG_Payment.DataSource = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)
            Dim _startdate As Date = DateTimePicker1.Text
            _Months = 12
            ' Spacing between installments in months. With 4 installments it is 3 months. With 24
            ' it is 0.5, below 1, so a step of 360 / 24 = 15 days is used instead.
            _Months = 12 / Val(Label6.Text)
            ' The loop bounds are evaluated once when the loop starts. For example, 3 remaining
            ' paid rows and Label6 = 9 insert installments numbered 4 to 12.
            For i As Double = DG_Payment.Rows.Count + 1 To Val(Label6.Text) + DG_Payment.Rows.Count
                ' Label11 is rounded to three decimals and written back on each pass, and that
                ' text is the amount stored. A value below 1 formats without a leading zero, such
                ' as .500.
                Dim installmentAmount As Decimal = CType(Val(Label11.Text), Decimal)
                Label11.Text = installmentAmount.ToString("#.000")
                ' CDbl throws on an empty or non-numeric txt_TotalP. This call is outside any Try,
                ' so the error reaches the caller.
                POSBuissnes.Customer.InsertCustomerPayment(CInt(i), CInt(Val(txt_No.Text)), Label11.Text, _startdate, CDbl(txt_TotalP.Text), ComboBox1.SelectedIndex)
                If _Months < 1 Then
                    _Totalmonth = 360 / Val(Label6.Text)
                    _startdate = DateAdd(DateInterval.Day, _Totalmonth, _startdate).ToString("dd/MM/yyyy")
                Else
                    _startdate = DateAdd(DateInterval.Month, _Months, _startdate).ToString("dd/MM/yyyy")
                End If
            Next
        End If
        ' Reloads the schedule. Setting ComboBox2 to the row count minus one fires its handler,
        ' which recomputes Label6 and Label11 from the saved rows. With no rows, Rows(0) throws
        ' and the rest of this block is skipped.
        Try
            DG_Payment.DataSource = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)
            txt_TotalP.Text = DG_Payment.Rows(0).Cells("Col_ContractValue").Value
            ComboBox2.SelectedIndex = DG_Payment.Rows.Count - 1
            Label12.Text = DG_Payment.Rows(0).Cells("Col_Id").Value
            Label13.Text = 0
        Catch ex As Exception

        End Try

        ' Clears the payment selection whatever happened above, so a voucher cannot reuse a row
        ' chosen before the save. Refresh here is the form's own private method, which recolors
        ' the grid and totals the paid rows.
        Label12.Text = 0
        Label13.Text = 0
        Label14.Text = 0
        Label15.Text = 0
        Refresh()
    End Sub
    ''' <summary>
    ''' Combines the ComboBox2 recount with the save steps. After a voucher it respreads the
    ''' remaining balance over the installments still unpaid and writes them again. The recount here
    ''' runs even when txt_No is empty.
    ''' </summary>
    Private Sub Refresh_pymant()
        Dim _value As Double = 0
        Dim _Gmoney As Integer
        Dim _totalvoucher As Integer = 0
        Dim Dt As DataTable
        _Gmoney = 1
        If txt_TotalP.Text = "" Then
            MsgBox(ChangeMessages("Pleaseenterthecontractvalue"))
        Else

            Label6.Text = ComboBox2.Text
            If Val(txt_paymment.Text) <> 0 Or txt_paymment.Text <> "" Then
                Try
                    Dt = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)
                    For i As Integer = 0 To Dt.Rows.Count - 1
                        If Dt.Rows(i).Item("P_statuse") = 1 Then
                            _totalvoucher = _totalvoucher + 1
                        End If

                    Next
                Catch
                End Try
                _value = Val(txt_sub.Text)
            Else
                _value = Val(txt_TotalP.Text)

            End If

            ' Same rule as in ComboBox2: the paid installments are taken off the count, and 1 is
            ' used when nothing would be left.
            _Gmoney = Val(Label6.Text) - _totalvoucher
            If _Gmoney = 0 Then
                Label6.Text = _Gmoney + 1
            Else
                Label6.Text = _Gmoney
            End If


            Label11.Text = _value / Val(Label6.Text)
        End If
        Dim _Totalmonth As Double
        Dim _Months As Double
        If txt_No.Text <> "" Then
            POSBuissnes.Customer.RemoveCustomerPayment(CInt(Val(txt_No.Text)), CompID, LocalBranchNo)
            DG_Payment.DataSource = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)
            Dim _startdate As Date = DateTimePicker1.Text
            _Months = 12
            _Months = 12 / Val(Label6.Text)
            ' As in Save, numbering continues after the paid rows that survive the removal, and
            ' dates step from DateTimePicker1 by months or, below one month, by days.
            For i As Double = DG_Payment.Rows.Count + 1 To Val(Label6.Text) + DG_Payment.Rows.Count
                Dim installmentAmount As Decimal = CType(Val(Label11.Text), Decimal)
                Label11.Text = installmentAmount.ToString("#.000")
                POSBuissnes.Customer.InsertCustomerPayment(CInt(i), CInt(Val(txt_No.Text)), Label11.Text, _startdate, CDbl(txt_TotalP.Text), ComboBox1.SelectedIndex)
                If _Months < 1 Then
                    _Totalmonth = 360 / Val(Label6.Text)
                    _startdate = DateAdd(DateInterval.Day, _Totalmonth, _startdate).ToString("dd/MM/yyyy")
                Else
                    _startdate = DateAdd(DateInterval.Month, _Months, _startdate).ToString("dd/MM/yyyy")
                End If
            Next
        End If
        Try
            DG_Payment.DataSource = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)
            txt_TotalP.Text = DG_Payment.Rows(0).Cells("Col_ContractValue").Value
            ComboBox2.SelectedIndex = DG_Payment.Rows.Count - 1
            Label12.Text = DG_Payment.Rows(0).Cells("Col_Id").Value
            Label13.Text = 0
        Catch ex As Exception

        End Try

        Label12.Text = 0
        Label13.Text = 0
        Label14.Text = 0
        Label15.Text = 0
        Refresh()
    End Sub
    ''' <summary>
    ''' The amount boxes are cleared first. The combo box handlers fired by the loading below then
    ''' see txt_paymment empty and spread the full contract value.
    ''' </summary>
    Private Sub txt_No_TextChanged(sender As Object, e As EventArgs) Handles txt_No.TextChanged
        Dim totalvoucher As Double = 0
        Dim _value As String
        txt_paymment.Text = ""
        txt_sub.Text = ""
        txt_TotalP.Text = ""
        Try
            DG_Payment.DataSource = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)
            If DG_Payment.Rows.Count > 0 Then

                ' Row 0 supplies the contract value, the payment type and the start date, and the
                ' last row supplies the end date. ComboBox2 takes the row count minus one as its
                ' index.
                txt_TotalP.Text = DG_Payment.Rows(0).Cells("Col_ContractValue").Value
                ComboBox1.SelectedIndex = DG_Payment.Rows(0).Cells("Col_Type").Value
                ComboBox2.SelectedIndex = DG_Payment.Rows.Count - 1
                DateTimePicker1.Value = DG_Payment.Rows(0).Cells("Col_PaymentDate").Value
                DateTimePicker3.Value = DG_Payment.Rows(DG_Payment.Rows.Count - 1).Cells("Col_PaymentDate").Value

                Label12.Text = 0
                Label13.Text = 0

                For i1 As Integer = 0 To DG_Payment.RowCount - 1
                    ' Col_Case 0 marks an unpaid installment: red when its date is today or
                    ' earlier, orange when it is still ahead. Any other value is a paid one,
                    ' colored green and added to the running total.
                    If DG_Payment.Rows(i1).Cells("Col_Case").Value = 0 Then
                        If DG_Payment.Rows(i1).Cells("Col_PaymentDate").Value <= Date.Now Then
                            DG_Payment.Rows(i1).Cells("Col_Case").Style.ForeColor = Color.Red
                            DG_Payment.Rows(i1).Cells("Col_Id").Style.ForeColor = Color.Red
                            DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.BackColor = Color.Red
                            DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.ForeColor = Color.White
                            DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.BackColor = Color.Red
                            DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.ForeColor = Color.White
                            DG_Payment.Rows(i1).Cells("Col_ContractValue").Style.ForeColor = Color.Red

                        Else
                            DG_Payment.Rows(i1).Cells("Col_Case").Style.ForeColor = Color.Orange
                            DG_Payment.Rows(i1).Cells("Col_Id").Style.ForeColor = Color.Orange
                            DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.BackColor = Color.Orange
                            DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.ForeColor = Color.White
                            DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.BackColor = Color.Orange
                            DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.ForeColor = Color.White
                            DG_Payment.Rows(i1).Cells("Col_ContractValue").Style.ForeColor = Color.Orange

                        End If
                    Else
                        DG_Payment.Rows(i1).Cells("Col_Case").Style.ForeColor = Color.Green
                        DG_Payment.Rows(i1).Cells("Col_Id").Style.ForeColor = Color.Green
                        DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.BackColor = Color.Green
                        DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.ForeColor = Color.Green
                        DG_Payment.Rows(i1).Cells("Col_ContractValue").Style.ForeColor = Color.Green

                        totalvoucher += DG_Payment.Rows(i1).Cells("Col_PaymentValue").Value
                        ' txt_paymment is overwritten on each paid row with the running sum. Paid
                        ' rows of 100 and 100 end as 200.000.
                        txt_paymment.Text = totalvoucher.ToString("#.000")
                    End If
                Next



                ' Once a schedule exists, the contract value is locked, and changes go through the
                ' combo boxes and Save.
                txt_TotalP.Enabled = False


            ElseIf DG_Payment.Rows.Count = 0 Then
                DateTimePicker1.Value = DateTime.Now
                Dim endDate As DateTime = DateTime.Now
                endDate = DateAdd(Interval:=DateInterval.Year, Number:=1, DateValue:=CDate(endDate.ToString))
                Dim endDay As Date = CDate(endDate.ToString("dd/MM/yyyy"))
                DateTimePicker3.Text = endDay
                txt_TotalP.Enabled = True
                txt_paymment.Text = ""
                txt_sub.Text = ""
                txt_TotalP.Text = "0.00"
                Label16.Text = "0"
                ComboBox1.SelectedIndex = 0
                ComboBox2.SelectedIndex = 0
            End If
        Catch ex As Exception
            ' Errors, such as a txt_No that CInt cannot convert, are shown to the user. The
            ' balance below is still computed.
            MsgBox(ex.Message)
        End Try
        ' The balance is the contract value minus the paid total. For example, 1200 - 200 gives
        ' 1000 in txt_sub.
        _value = Val(txt_TotalP.Text) - Val(txt_paymment.Text)
        txt_sub.Text = _value
    End Sub

    ''' <summary>
    ''' Keeps the clicked installment's id, value, date, state and number in labels for the voucher
    ''' button. A header click resets the id and value to 0, which the voucher button treats as no
    ''' selection.
    ''' </summary>
    Private Sub DG_Payment_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Payment.CellClick
        If e.RowIndex <> -1 Then
            Try
                Label12.Text = DG_Payment.Rows.Item(e.RowIndex).Cells("Col_Id").Value
                Label13.Text = DG_Payment.Rows.Item(e.RowIndex).Cells("Col_PaymentValue").Value
                Label14.Text = DG_Payment.Rows.Item(e.RowIndex).Cells("Col_PaymentDate").Value
                Label15.Text = DG_Payment.Rows.Item(e.RowIndex).Cells("Col_Case").Value
                Label17.Text = DG_Payment.Rows.Item(e.RowIndex).Cells("Col_No").Value
            Catch ex As Exception
            End Try
        Else
            Label12.Text = 0
            Label13.Text = 0

        End If
    End Sub

    Private Sub DG_Payment_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Payment.CellContentClick

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Btn_ReceiptVoucher.Click
        ' A voucher needs a selected installment, and a Label12 of 0 means none was chosen.
        If (Label12.Text = 0) Then
            MsgBox(ChangeMessages("Pleasechooseyourpayment"))
            Exit Sub
        End If
        ' The selected installment's values are copied into the Voucher variables for the receipt
        ' dialog. VoucherType stays 1 only while the dialog is open.
        VoucherNo = Label12.Text
        Voucherdate = Label14.Text
        VoucherValue = Label13.Text
        VoucherID = Label17.Text
        VoucherCustommerNo = Label16.Text
        VoucherType = 1
        Using frm_RceiptVoucher As New frm_ReceiptVoucher
            frm_RceiptVoucher.ShowDialog()
        End Using
        ' The voucher variables are reset after the dialog closes, except Voucherdate.
        VoucherType = 0
        VoucherNo = 0
        VoucherCustommerNo = 0
        VoucherID = 0
        VoucherValue = 0
        ' Refresh reloads the grid so a payment recorded in the dialog shows as paid.
        ' Refresh_pymant then respreads the new balance over the installments still unpaid.
        Refresh()
        Refresh_pymant()
    End Sub
    ''' <summary>
    ''' Reloads and recolors the current customer's schedule like txt_No_TextChanged, but clears no
    ''' fields first and has no branch for an empty schedule. With no rows, Rows(0) throws, the
    ''' error is ignored, and only the balance line after the Try runs.
    ''' </summary>
    Private Sub Refresh()
        Dim totalvoucher As Double = 0
        Dim _value As String
        Try
            DG_Payment.DataSource = POSBuissnes.Customer.SelectAll_RentCustomerPayment(CInt(txt_No.Text), CompID, LocalBranchNo).Tables(0)

            txt_TotalP.Text = DG_Payment.Rows(0).Cells("Col_ContractValue").Value
            ComboBox1.SelectedIndex = DG_Payment.Rows(0).Cells("Col_Type").Value
            ComboBox2.SelectedIndex = DG_Payment.Rows.Count - 1
            DateTimePicker1.Value = DG_Payment.Rows(0).Cells("Col_PaymentDate").Value
            DateTimePicker3.Value = DG_Payment.Rows(DG_Payment.Rows.Count - 1).Cells("Col_PaymentDate").Value

            Label12.Text = 0
            Label13.Text = 0

            For i1 As Integer = 0 To DG_Payment.RowCount - 1
                If DG_Payment.Rows(i1).Cells("Col_Case").Value = 0 Then
                    If DG_Payment.Rows(i1).Cells("Col_PaymentDate").Value <= Date.Now Then
                        DG_Payment.Rows(i1).Cells("Col_Case").Style.ForeColor = Color.Red
                        DG_Payment.Rows(i1).Cells("Col_Id").Style.ForeColor = Color.Red
                        DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.BackColor = Color.Red
                        DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.ForeColor = Color.White
                        DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.BackColor = Color.Red
                        DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.ForeColor = Color.White
                        DG_Payment.Rows(i1).Cells("Col_ContractValue").Style.ForeColor = Color.Red

                    Else
                        DG_Payment.Rows(i1).Cells("Col_Case").Style.ForeColor = Color.Orange
                        DG_Payment.Rows(i1).Cells("Col_Id").Style.ForeColor = Color.Orange
                        DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.BackColor = Color.Orange
                        DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.ForeColor = Color.White
                        DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.BackColor = Color.Orange
                        DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.ForeColor = Color.White
                        DG_Payment.Rows(i1).Cells("Col_ContractValue").Style.ForeColor = Color.Orange

                    End If
                Else
                    DG_Payment.Rows(i1).Cells("Col_Case").Style.ForeColor = Color.Green
                    DG_Payment.Rows(i1).Cells("Col_Id").Style.ForeColor = Color.Green
                    DG_Payment.Rows(i1).Cells("Col_PaymentValue").Style.BackColor = Color.Green
                    DG_Payment.Rows(i1).Cells("Col_PaymentDate").Style.ForeColor = Color.Green
                    DG_Payment.Rows(i1).Cells("Col_ContractValue").Style.ForeColor = Color.Green

                    totalvoucher += DG_Payment.Rows(i1).Cells("Col_PaymentValue").Value
                    txt_paymment.Text = totalvoucher.ToString("#.000")
                End If
            Next

        Catch ex As Exception
        End Try
        ' The balance is recomputed even when the reload failed, using whatever txt_TotalP and
        ' txt_paymment still hold.
        _value = Val(txt_TotalP.Text) - Val(txt_paymment.Text)
        txt_sub.Text = _value

    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
    End Sub

    Private Sub txt_paymment_TextChanged(sender As Object, e As EventArgs) Handles txt_paymment.TextChanged

    End Sub

    Private Sub txt_sub_TextChanged(sender As Object, e As EventArgs) Handles txt_sub.TextChanged

    End Sub

    Private Sub DG_Custmer_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Custmer.CellContentClick

    End Sub
End Class
