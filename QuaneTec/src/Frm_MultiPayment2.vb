' Collects a split payment for one invoice in a grid of payment types, one row per type loaded
' from POSBuissnes.Rest.dtAllPaymentsTypesMulti. Amounts come from an on-screen keypad or from
' typing in the grid, and a swiped card read in the ok box picks the row. The constructor fixes
' the invoice and EBT totals. ReValues and the cell-click handler rewrite Total from the amount in
' row 5, which the code treats as the EBT row, and changeValue shows the change owed by the other
' rows; CheckValue and CheckValueGrid cap each entry before it stays. btnDone checks the sum,
' fills DtmultiPayment, MultiDone, V_GridMultiValue and MiltiReturn for the caller, updates
' frmFrontOffice and closes, while any other close clears these through the Closing handler.
Imports System.ComponentModel
Imports System.Globalization
Public Class Frm_MultiPayment2
    ''' <summary>
    ''' Output table the caller reads after a successful Done; rebuilt on Load, filled by btnDone,
    ''' cleared by Back or any other close.
    ''' </summary>
    Public DtmultiPayment As New DataTable
    ''' <summary>
    ''' Keypad digit buffer holding the text of the amount being typed into the current row; reset
    ''' to "" after a refused entry and to "0" by a grid click.
    ''' </summary>
    Dim V_Total As String = ""
    Dim oklength As Integer = 8
    Public V_GridMultiValue As Double = 0
    Dim V_AllExceptCash As Double = 0
    ''' <summary>
    ''' Change owed, set only by btnDone when the non-EBT amounts exceed Total; otherwise it keeps
    ''' its prior value.
    ''' </summary>
    Public MiltiReturn As Double = 0
    Public MultiDone As Boolean = False
    ''' <summary>
    ''' Set True by Back and Done so the Closing handler keeps their results; any other close leaves
    ''' it False and wipes them.
    ''' </summary>
    Dim CancelClose As Boolean = False
    Dim CreditCardType As Int16
    Dim RowNo As Integer
    Dim CountEBTWithoutTax As Decimal
    Dim TotalPriceWithEBT As Decimal
    Dim TotalPriceInvoic As Decimal
    Dim CustEBT As Boolean
    Dim TotalETB As Decimal
    Dim dtotalPrice As Decimal
    Dim UseEBT As Boolean
    ''' <summary>
    ''' Invoice and EBT totals with and without tax; the constructor picks which argument feeds each
    ''' by CustEBT, and Load, ReValues and CellClick choose between them to show Total.
    ''' </summary>
    Dim TotalInvWithTax As New Decimal
    Dim TotalInvWithoutTax As New Decimal
    Dim TotalEBTWithTax As New Decimal
    Dim TotalEBTWithoutTax As New Decimal

    Sub New(Optional ByVal _TotalETB As Decimal = 0, Optional ByVal _CountEBTWithoutTax As Decimal = 0,
            Optional ByVal _TotalPriceWithEBT As Decimal = 0, Optional ByVal _TotalPriceInvoic As Decimal = 0,
            Optional ByVal _CustEBT As Boolean = False, Optional ByVal _dtotalPrice As Decimal = -1)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CountEBTWithoutTax = _CountEBTWithoutTax
        Me.TotalPriceWithEBT = _TotalPriceWithEBT
        ' When no invoice total is passed (0), falls back to _dtotalPrice, so arguments (0, 42.10)
        ' store 42.10.
        Me.TotalPriceInvoic = IIf(_TotalPriceInvoic = 0, _dtotalPrice, _TotalPriceInvoic)
        Me.CustEBT = _CustEBT
        Me.TotalETB = _TotalETB
        Me.dtotalPrice = _dtotalPrice
        ' For an EBT customer the with-tax figure comes from _TotalPriceInvoic and the without-tax
        ' one from _dtotalPrice; otherwise from _dtotalPrice and _TotalPriceWithEBT.
        If CustEBT Then
            TotalInvWithTax = _TotalPriceInvoic
            TotalInvWithoutTax = _dtotalPrice
        Else
            TotalInvWithTax = _dtotalPrice
            TotalInvWithoutTax = _TotalPriceWithEBT
        End If
        TotalEBTWithoutTax = _CountEBTWithoutTax
        TotalEBTWithTax = _TotalETB
    End Sub
    Private Sub Frm_MultiPayment2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SharedFunction.ChangeLanguage(Me)
        Call SharedFunction.ChangeLanguageGrid(Gv_multiPayment)

        DtmultiPayment = New DataTable
        ' Column order matches what btnDone adds: a running index, the row's col_Id, then the
        ' amount.
        DtmultiPayment.Columns.Add("PayId", GetType(Short))
        DtmultiPayment.Columns.Add("PaymentType", GetType(String))
        DtmultiPayment.Columns.Add("PayValue", GetType(Double))

        lbl_totalETB.Visible = True
        Dim dt_PaymentMulti As New DataTable
        dt_PaymentMulti = POSBuissnes.Rest.dtAllPaymentsTypesMulti
        If dt_PaymentMulti.Rows.Count > 0 Then
            ' Grid rows follow the order of the payment-type table, and the rest of the form
            ' addresses rows by index (0 first, 5 as EBT), so that order decides which type each
            ' index means.
            For i As Integer = 0 To dt_PaymentMulti.Rows.Count - 1
                Gv_multiPayment.Rows.Add()
                Gv_multiPayment.Rows(i).Height = 40
                Gv_multiPayment.Item(0, i).Value = dt_PaymentMulti.Rows(i)(0).ToString
                Gv_multiPayment.Item(1, i).Value = dt_PaymentMulti.Rows(i)(1).ToString
                Gv_multiPayment.Item(2, i).Value = dt_PaymentMulti.Rows(i)(2).ToString
            Next
        End If
        lbl_Change.Visible = False
        Change.Visible = False
        lblTotalPaymentTypes.Text = "0.00"
        ' EBT customer: Total starts as the invoice without tax less the full EBT amount, e.g.
        ' 50.00 - 15.00 shows 35.00; otherwise it shows the with-tax invoice total.
        If CustEBT Then
            Total.Text = Decimal.Subtract(TotalInvWithoutTax, TotalEBTWithoutTax).ToString(FormatDecimals)
            lbltotalEBT.Text = TotalEBTWithoutTax.ToString(FormatDecimals)
            ' Hides the EBT caption and amount when there is no EBT to pay.
            If Val(lbltotalEBT.Text) = 0 Then
                lbl_totalETB.Visible = False
                lbltotalEBT.Visible = False
            End If
        Else
            Total.Text = TotalInvWithTax.ToString("F2", CultureInfo.InvariantCulture)
            lbltotalEBT.Text = TotalEBTWithTax.ToString("N2")
            If Val(lbltotalEBT.Text) = 0 Then
                lbl_totalETB.Visible = False
                lbltotalEBT.Visible = False
            End If
        End If


        ' Focus goes to the ok box so a card swipe lands there first.
        ok.SelectAll()
        ok.Focus()
    End Sub
    Private Sub btn_BackMulti_Click(sender As Object, e As EventArgs) Handles btn_BackMulti.Click
        DtmultiPayment.Clear()
        V_GridMultiValue = 0
        MultiDone = False
        ' Marks the close as intended so the Closing handler does not repeat the reset.
        CancelClose = True
        Me.Close()

    End Sub
    Private Sub Frm_MultiPayment2_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Covers closes made by neither Back nor Done, such as the window's close box: results are
        ' wiped so the caller sees no payment.
        If CancelClose = False Then
            DtmultiPayment.Clear()
            V_GridMultiValue = 0
            MultiDone = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the amount due from the EBT row. If the EBT cell equals the full EBT amount,
    ''' Total is the invoice less that amount. Otherwise, with invoice 50.00 and EBT 15.00, Total becomes
    ''' 35.00.
    ''' </summary>
    Private Sub ReValues()
        ' With no EBT amount, Total reverts to the stored invoice total and lbltotalEBT to the
        ' passed EBT total.
        If TotalEBTWithoutTax <> 0 Then
            'EBT
            If Gv_multiPayment.Rows(5).Cells("col_Value").Value <> 0 Then
                If Gv_multiPayment.Rows(5).Cells("col_Value").Value = TotalEBTWithoutTax Then
                    Total.Text = Decimal.Subtract(TotalInvWithoutTax, TotalEBTWithoutTax).ToString(FormatDecimals)
                    Exit Sub
                Else
                    Dim Deff As Decimal = TotalInvWithoutTax - Gv_multiPayment.Rows(5).Cells("col_Value").Value
                    Total.Text = Deff.ToString(FormatDecimals)
                    Exit Sub
                End If
            Else
                ' An EBT cell of 0 restores the with-tax totals.
                Total.Text = TotalInvWithTax.ToString("F2", CultureInfo.InvariantCulture)
                lbltotalEBT.Text = TotalEBTWithTax.ToString(FormatDecimals)
            End If

        Else
            Total.Text = TotalPriceInvoic.ToString("F2", CultureInfo.InvariantCulture)
            lbltotalEBT.Text = TotalETB.ToString(FormatDecimals)
        End If

    End Sub

    Private Sub changeValue()

        ' Total is refreshed first because the change below is measured against it.
        ReValues()

        Dim Sum As Double
        For loop1 As Integer = 0 To Gv_multiPayment.Rows.Count - 1
            ' Nothing cells count as 0; the label is rewritten on each pass, so it ends at the
            ' full sum.
            Sum += IIf(IsNothing(Gv_multiPayment.Rows(loop1).Cells("col_Value").Value), 0, Gv_multiPayment.Rows(loop1).Cells("col_Value").Value)
            lblTotalPaymentTypes.Text = Sum.ToString(FormatDecimals)
        Next
        If Sum <> 0 Then
            ' Row 5 is removed because ReValues already took it off Total. Example: Total 35.00,
            ' cash 40.00, EBT 15.00 gives Sum 55.00, then 40.00, and Change shows 5.00.
            Sum -= Gv_multiPayment.Rows(5).Cells("col_Value").Value
            lbl_Change.Visible = True
            Change.Visible = True
            ' The formatted sum is turned back into a number by the subtraction, so the result is
            ' rounded to FormatDecimals before and after.
            Change.Text = (Sum.ToString(FormatDecimals) - Val(Total.Text)).ToString(FormatDecimals)
        Else
            lbl_Change.Visible = False
            Change.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Adds rows 1 onward, skipping row 0, and returns the total rounded through FormatDecimals.
    ''' </summary>
    Private Function AllValuesExceptCash()
        Dim Sum As Double
        For loop1 As Integer = 1 To Gv_multiPayment.Rows.Count - 1
            Sum += Gv_multiPayment.Rows(loop1).Cells("col_Value").Value
        Next
        Return Val(Sum.ToString(FormatDecimals))
    End Function
    ''' <summary>
    ''' Vets a keypad amount for the current row before storing it.
    ''' </summary>
    Private Sub CheckValue(v_Enter As Decimal)
        Dim Sum As Double
        ' Rows are matched by col_Id rather than by index, so the sum holds every other row's
        ' amount.
        For loop1 As Integer = 0 To Gv_multiPayment.Rows.Count - 1
            If Gv_multiPayment.Rows(loop1).Cells("col_Id").Value <> Gv_multiPayment.CurrentRow.Cells("col_Id").Value Then
                Sum += Gv_multiPayment.Rows(loop1).Cells("col_Value").Value
            Else
                'No Change
            End If
        Next

        ' EBT in row 5 is taken out so the cap is compared with Total, which already excludes it.
        Sum -= IIf(Gv_multiPayment.Rows(5).Cells("col_Value").Value <> 0, Gv_multiPayment.Rows(5).Cells("col_Value").Value, 0)
        ' A row whose col_Id is 11 is capped by the EBT total instead of by the remaining balance.
        If Gv_multiPayment.CurrentRow.Cells("col_Id").Value = 11 Then    '---NO Cash---
            If Convert.ToDouble(v_Enter) > Val(TotalEBTWithoutTax.ToString(FormatDecimals)) Then
                Dim frm_Messages As New frm_Msg(SharedFunction.ChangeMessages("ValueMoreThanReqierd"), False, 0)
                frm_Messages.ShowDialog()
                frm_Messages.Dispose()
                Gv_multiPayment.CurrentRow.Cells("col_Value").Value = 0
                V_Total = ""
                Exit Sub
            Else
                'Nothing
            End If
        Else
            ' Rows with col_Id 2 have no cap and can exceed the balance; any other row may take at
            ' most Total minus the other rows. Example: Total 35.00 with 20.00 elsewhere leaves
            ' 15.00, so typing 16 is refused, the cell goes to 0 and the buffer restarts.
            If Gv_multiPayment.CurrentRow.Cells("col_Id").Value <> 11 And Gv_multiPayment.CurrentRow.Cells("col_Id").Value <> 2 Then
                If Convert.ToDouble(v_Enter) > Val(Total.Text) - Sum Then
                    Dim frm_Messages As New frm_Msg(SharedFunction.ChangeMessages("ValueMoreThanReqierd"), False, 0)
                    frm_Messages.ShowDialog()
                    frm_Messages.Dispose()
                    Gv_multiPayment.CurrentRow.Cells("col_Value").Value = 0
                    V_Total = ""
                    Exit Sub
                End If

            End If
        End If
        ' The accepted amount is written, and the ok box is cleared and refocused for the next
        ' entry.
        Gv_multiPayment.CurrentRow.Cells("col_Value").Value = Val(v_Enter)
        ok.Clear()
        ok.Focus()


    End Sub
    ''' <summary>
    ''' Applies the same caps as CheckValue to an amount typed straight into the grid, where the
    ''' cell already holds the new value.
    ''' </summary>
    Private Sub CheckValueGrid(v_Enter As Decimal)
        Dim SumNew As Double
        For loop1 As Integer = 0 To Gv_multiPayment.Rows.Count - 1
            ' Cells are read as text through GetCellValue, so blank or non-numeric cells count as
            ' 0; the sum includes the edited cell.
            SumNew += GetCellValue(IIf(IsNothing(Gv_multiPayment.Rows(loop1).Cells("col_Value").Value), "0", Gv_multiPayment.Rows(loop1).Cells("col_Value").Value.ToString))
        Next

        SumNew = SumNew - GetCellValue(IIf(IsNothing(Gv_multiPayment.Rows(5).Cells("col_Value").Value), "0", Gv_multiPayment.Rows(5).Cells("col_Value").Value.ToString))

        If Gv_multiPayment.CurrentRow.Cells("col_Id").Value = 11 Then    '---NO Cash---
            If Convert.ToDouble(v_Enter) > Val(TotalEBTWithoutTax.ToString(FormatDecimals)) Then
                Dim frm_Messages As New frm_Msg(SharedFunction.ChangeMessages("ValueMoreThanReqierd"), False, 0)
                frm_Messages.ShowDialog()
                frm_Messages.Dispose()
                ' On refusal the cell is set to the gap between the entry and the overpayment
                ' rather than to 0.
                Gv_multiPayment.CurrentRow.Cells("col_Value").Value = Math.Abs(Math.Abs(SumNew - Val(Total.Text)) - v_Enter)
                V_Total = ""
                Exit Sub
            Else
                'Nothing
            End If
        Else
            If Gv_multiPayment.CurrentRow.Cells("col_Id").Value <> 11 And Gv_multiPayment.CurrentRow.Cells("col_Id").Value <> 2 Then
                ' Subtracting v_Enter from SumNew leaves the other rows. Example: Total 35.00,
                ' another row 20.00, entry 20.00: SumNew is 40.00 and 15.00 remains, so 20 is
                ' refused and the cell becomes |(|40 - 35|) - 20| = 15.00, the balance still due.
                If Convert.ToDouble(v_Enter) > Val(Total.Text) - (SumNew - Convert.ToDouble(v_Enter)) Then
                    Dim frm_Messages As New frm_Msg(SharedFunction.ChangeMessages("ValueMoreThanReqierd"), False, 0)
                    frm_Messages.ShowDialog()
                    frm_Messages.Dispose()
                    Gv_multiPayment.CurrentRow.Cells("col_Value").Value = Math.Abs(Math.Abs(SumNew - Val(Total.Text)) - v_Enter)
                    V_Total = ""
                    Exit Sub
                End If

            End If
        End If
        Gv_multiPayment.CurrentRow.Cells("col_Value").Value = Val(v_Enter)
        ok.Clear()
        ok.Focus()


    End Sub

    ''' <summary>
    ''' Picks the grid row for a swiped card and selects its amount cell.
    ''' </summary>
    Private Sub CreditCard()
        Dim words As String()
        words = ok.Text.Split(New [Char]() {"^"c})
        words = ok.Text.Split(New [Char]() {"^"c})
        ' With three or more '^'-separated fields, the first field is stripped of '%' and 'B' and
        ' its first character picks the row: 4 gives row 1, anything else row 2.
        If words.Length > 2 Then
            Dim newstr As String = words(0)
            newstr = newstr.Replace("%", "")
            newstr = newstr.Replace("B", "")
            ok.Text = ""
            If newstr.Substring(0, 1) = 4 Then
                RowNo = 1
            Else
                RowNo = 2
            End If
        Else
            ' Text with '=' but fewer than three '^' fields goes to row 5; text matching neither
            ' keeps the previous RowNo, 0 on a new form.
            If ok.Text.Contains("=") Then
                RowNo = 5
            End If
        End If
        Gv_multiPayment.Rows(RowNo).Cells("col_Value").Selected = True
    End Sub
    ''' <summary>
    ''' Each digit button appends to the buffer, checks the whole number typed so far for the
    ''' current row, then refreshes Total and the change; pressing 1 then 2 gives "12" and
    ''' CheckValue(12).
    ''' </summary>
    Private Sub button1_Click(sender As Object, e As EventArgs) Handles button1.Click
        V_Total += "1"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button0_Click(sender As Object, e As EventArgs) Handles button0.Click
        V_Total += "0"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' An empty buffer becomes "0." and a second point is ignored; the value is written without
        ' the cap check, and Val drops the trailing point.
        If V_Total = "" Then
            V_Total = "0."
        End If
        If V_Total.Contains(".") Then
        Else
            V_Total += "."
        End If
        Gv_multiPayment.CurrentRow.Cells("col_Value").Value = Val(V_Total)
        changeValue()
    End Sub

    Private Sub button2_Click(sender As Object, e As EventArgs) Handles button2.Click
        V_Total += "2"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button3_Click(sender As Object, e As EventArgs) Handles button3.Click
        V_Total += "3"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button4_Click(sender As Object, e As EventArgs) Handles button4.Click
        V_Total += "4"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button5_Click(sender As Object, e As EventArgs) Handles button5.Click
        V_Total += "5"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button6_Click(sender As Object, e As EventArgs) Handles button6.Click
        V_Total += "6"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button7_Click(sender As Object, e As EventArgs) Handles button7.Click
        V_Total += "7"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button8_Click(sender As Object, e As EventArgs) Handles button8.Click
        V_Total += "8"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub button9_Click(sender As Object, e As EventArgs) Handles button9.Click
        V_Total += "9"
        CheckValue(CDec(V_Total))
        changeValue()
    End Sub

    Private Sub buttonc_Click(sender As Object, e As EventArgs) Handles buttonc.Click

        ' Backspace drops the last buffered character; an empty buffer writes 0 through Val.
        If V_Total.ToString.Length <> 0 Then
            V_Total = V_Total.Substring(0, V_Total.Length - 1)
        End If
        Gv_multiPayment.CurrentRow.Cells("col_Value").Value = Val(V_Total)
        changeValue()

    End Sub

    Private Sub Gv_multiPayment_Click(sender As Object, e As EventArgs) Handles Gv_multiPayment.Click
        ' Starts a new amount when the grid is clicked; the Integer becomes the string "0", which
        ' a following digit extends, since "05" parses as 5.
        V_Total = 0
    End Sub
    Private Sub Gv_multiPayment_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Gv_multiPayment.DataError
        ' Handling DataError keeps the grid from showing its default error dialog; the Try block
        ' has no statements.
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ok_KeyDown(sender As Object, e As KeyEventArgs) Handles ok.KeyDown
        ' Input longer than 15 characters ended with Enter is treated as a card swipe and routed
        ' by CreditCard.
        If ok.Text.Trim.Length > 15 And e.KeyCode = Keys.Enter Then
            Call CreditCard()
            ok.Clear()
            Gv_multiPayment.BeginEdit(False)
        End If
        ' Runs on every key press, putting the current grid cell into edit mode with its text
        ' selected.
        Gv_multiPayment.BeginEdit(True)
    End Sub


    Private Sub btnDone_Click_1(sender As Object, e As EventArgs) Handles btnDone.Click
        ' Total of all rows, EBT included; a total of 0 leaves the form open with nothing done.
        V_GridMultiValue = 0
        For loop1 As Integer = 0 To Gv_multiPayment.Rows.Count - 1
            V_GridMultiValue += Gv_multiPayment.Rows(loop1).Cells("col_Value").Value
        Next
        If V_GridMultiValue <> 0 Then
            ' The non-EBT amounts must reach Total; if they fall short, a message shows and the
            ' form stays open.
            If (Val(V_GridMultiValue.ToString(FormatDecimals)) - IIf(IsNothing(Gv_multiPayment.Rows(5).Cells("col_Value").Value), 0, Gv_multiPayment.Rows(5).Cells("col_Value").Value) < 0) Or (Val(V_GridMultiValue.ToString(FormatDecimals)) - IIf(IsNothing(Gv_multiPayment.Rows(5).Cells("col_Value").Value), 0, Gv_multiPayment.Rows(5).Cells("col_Value").Value) < Val(Total.Text)) Then
                Dim frm_Messages As New frm_Msg(SharedFunction.ChangeMessages("TheValuelowerThanPrice"), False, 0)
                frm_Messages.ShowDialog()
                frm_Messages.Dispose()
                MultiDone = False
                Exit Sub
            Else
                ' On overpayment, row 0 is cut to what is kept and the excess becomes the change.
                ' Example: Total 35.00, row 0 40.00, EBT 15.00: grid 55.00, V_AllExceptCash 15.00
                ' (rows 1 onward include EBT), row 0 becomes |15 - 35 - 15| = 35.00 and
                ' MiltiReturn 55 - 35 - 15 = 5.00.
                If (Val(V_GridMultiValue.ToString(FormatDecimals)) - IIf(IsNothing(Gv_multiPayment.Rows(5).Cells("col_Value").Value), 0, Gv_multiPayment.Rows(5).Cells("col_Value").Value) - Val(Total.Text)) > 0 Then
                    For loop1 As Integer = 1 To Gv_multiPayment.Rows.Count - 1
                        V_AllExceptCash += Gv_multiPayment.Rows(loop1).Cells("col_Value").Value
                    Next
                    Gv_multiPayment.Rows(0).Cells("col_Value").Value = Math.Abs(V_AllExceptCash - Val(Total.Text) - IIf(IsNothing(Gv_multiPayment.Rows(5).Cells("col_Value").Value), 0, Gv_multiPayment.Rows(5).Cells("col_Value").Value))
                    MiltiReturn = Val(V_GridMultiValue.ToString(FormatDecimals)) - Val(Total.Text) - IIf(IsNothing(Gv_multiPayment.Rows(5).Cells("col_Value").Value), 0, Gv_multiPayment.Rows(5).Cells("col_Value").Value)
                Else
                    'nothing
                End If
                ' Only non-zero cells become rows; PayId is a running number from 1 and
                ' PaymentType holds the row's col_Id.
                DtmultiPayment.Clear()
                For loop1 As Integer = 0 To Gv_multiPayment.Rows.Count - 1
                    If Not IsNothing(Gv_multiPayment.Rows(loop1).Cells("col_Value").Value) And Gv_multiPayment.Rows(loop1).Cells("col_Value").Value <> 0 Then
                        DtmultiPayment.Rows.Add(DtmultiPayment.Rows.Count + 1, Gv_multiPayment.Rows(loop1).Cells("col_Id").Value, Gv_multiPayment.Rows(loop1).Cells("col_Value").Value)
                    End If
                Next
                MultiDone = True
                lbl_Change.Visible = True
                Change.Visible = True
                ' The change owed is also shown on the front office form before the dialog closes.
                frmFrontOffice.lbl_Change.Visible = True
                frmFrontOffice.lbl_ChangeValue.Text = MiltiReturn.ToString(FormatDecimals)
                CancelClose = True
                Me.Close()

            End If

        End If

    End Sub

    Private Sub Gv_multiPayment_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Gv_multiPayment.CellEndEdit

        ' An empty cell is read as "0"; CDec then needs numeric text.
        Dim theValue = IIf(IsNothing(Gv_multiPayment.CurrentRow.Cells("col_Value").Value), "0", Gv_multiPayment.CurrentRow.Cells("col_Value").Value.ToString)


        Call CheckValueGrid(CDec(theValue))
    End Sub
    ''' <summary>
    ''' Returns 0 for null, empty, or text that TryParse cannot read under the current culture.
    ''' </summary>
    Private Function GetCellValue(ByVal CellValue As Object) As Decimal
        If Not String.IsNullOrEmpty(CellValue) Then
            Dim d As Decimal
            If Decimal.TryParse(CellValue, d) Then
                Return d
            End If
        End If
        Return 0D
    End Function


    Private Sub Gv_multiPayment_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Gv_multiPayment.CellClick

        ' Runs only when there is an EBT amount; clicking the EBT row while it is still 0 previews
        ' Total as if the full EBT were used, e.g. 50.00 - 15.00 = 35.00.
        If TotalEBTWithoutTax <> 0 Then
            'EBT
            If e.RowIndex = 5 Then
                If Gv_multiPayment.Rows(5).Cells("col_Value").Value = 0 Then
                    lbltotalEBT.Text = TotalEBTWithoutTax.ToString(FormatDecimals)
                    Total.Text = Decimal.Subtract(TotalInvWithoutTax, TotalEBTWithoutTax).ToString(FormatDecimals)
                Else
                    lbltotalEBT.Text = TotalEBTWithoutTax.ToString(FormatDecimals)
                    Dim Deff As Decimal = TotalInvWithoutTax - Gv_multiPayment.Rows(5).Cells("col_Value").Value
                    Total.Text = Deff.ToString(FormatDecimals)
                End If

            Else
                ' Clicking another row bases Total on the EBT actually entered, or on the with-tax
                ' totals if none is entered.
                If Gv_multiPayment.Rows(5).Cells("col_Value").Value <> 0 Then
                    lbltotalEBT.Text = TotalEBTWithoutTax.ToString(FormatDecimals)
                    Dim Deff As Decimal = TotalInvWithoutTax - Gv_multiPayment.Rows(5).Cells("col_Value").Value
                    Total.Text = Deff.ToString(FormatDecimals)
                Else
                    Total.Text = TotalInvWithTax.ToString(FormatDecimals)
                    lbltotalEBT.Text = TotalEBTWithTax.ToString(FormatDecimals)

                End If
            End If
        End If

    End Sub


End Class
