' Lets a cashier count cash by denomination or, in a second mode, choose which denominations are
' active for a currency. The constructor's flag picks the mode. Load prefixes the labels with the
' currency code, then ShowActiveButton either shows the check boxes and loads their states through
' DisplayData, or calls EnabledCurrencyCategory to enable only the count boxes for active
' denominations. In counting mode, key and text events go through changeValue, which writes one
' line total into a label and then rebuilds the grand total from every line label via GetTotal, so
' those labels hold the form's running state. OK either hands the grand total back in returnVlue
' or passes the check box states to Currency.CurrencyCategory.
Imports POSBuissnes
Public Class Frm_CashCount
    Dim Totalvalue As Decimal = 0.0
    ''' <summary>
    ''' Holds "$" until Load replaces it. GetTotal and btn_ok strip this exact text from the labels,
    ''' so it must match the prefix actually written into them.
    ''' </summary>
    Dim CurrencyCode As String = "$"
    Public okClose As Boolean = False
    ''' <summary>
    ''' True shows the denomination check boxes for editing; False is counting mode.
    ''' ShowActiveButton, btn_clear and btn_ok each branch on it.
    ''' </summary>
    Dim ActiveCategory As Boolean = False
    ''' <summary>
    ''' The caller reads this after the form closes. Only btn_ok assigns it, so closing through
    ''' Button2 leaves "0.00".
    ''' </summary>
    Public returnVlue As String = "0.00"
    Dim CurrenceyId As Integer = 2
    ''' <summary>
    ''' Only stores the mode and currency id; the controls are set up later in Load. The Short id
    ''' widens into the Integer field.
    ''' </summary>
    Public Sub New(Optional ByVal _ActiveCategory As Boolean = False, Optional ByVal _CurrencyID As Short = 2)
        InitializeComponent()
        ActiveCategory = _ActiveCategory
        CurrenceyId = _CurrencyID
    End Sub
    Private Sub Frm_CashCount_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Selects the hundred box so the first typed count replaces its text.
        txt100d.SelectAll()
        ' The code is looked up with 2 rather than CurrenceyId. It must be set before
        ' ShowActiveButton runs, because that method prefixes the check box texts with it.
        Dim CurrencyB As New CurrencyInfo(2)
        CurrencyCode = CurrencyB.CurrencyCode
        ' Writes code plus a space. The space does not upset GetTotal, because Val skips leading
        ' spaces.
        lbl_d100.Text = CurrencyCode + " " + lbl_d100.Text
        lbl_d50.Text = CurrencyCode + " " + lbl_d50.Text
        lbl_d20.Text = CurrencyCode + " " + lbl_d20.Text
        lbl_d10.Text = CurrencyCode + " " + lbl_d10.Text
        lbl_d5.Text = CurrencyCode + " " + lbl_d5.Text
        lbl_d1.Text = CurrencyCode + " " + lbl_d1.Text
        lblT100d.Text = CurrencyCode + " " + lblT100d.Text
        lblT50d.Text = CurrencyCode + " " + lblT50d.Text
        lblT20d.Text = CurrencyCode + " " + lblT20d.Text
        lblT10d.Text = CurrencyCode + " " + lblT10d.Text
        lblT5d.Text = CurrencyCode + " " + lblT5d.Text
        lblT1d.Text = CurrencyCode + " " + lblT1d.Text
        lblT50c.Text = CurrencyCode + " " + lblT50c.Text
        lblT25c.Text = CurrencyCode + " " + lblT25c.Text
        lblT10c.Text = CurrencyCode + " " + lblT10c.Text
        lblT5c.Text = CurrencyCode + " " + lblT5c.Text
        lblT1c.Text = CurrencyCode + " " + lblT1c.Text
        lblTotlAmount.Text = CurrencyCode + " " + lblTotlAmount.Text
        ' Runs last so that CurrencyCode is already final when the check box captions are built.
        ShowActiveButton(ActiveCategory)
    End Sub

    Private Sub DisplayData()
        Dim Tbl As New DataTable
        ' Sends the current check states, 2, and CurrenceyId. The first returned row's Val*
        ' columns, cast to Boolean, overwrite the boxes. An empty table leaves them unchanged.
        Tbl = Currency.CurrencyCategory(chk_Active100.Checked, chk_Active50d.Checked, chk_Active20d.Checked, chk_Active10d.Checked, chk_Active5d.Checked, chk_Active1d.Checked, chk_Active50c.Checked, chk_Active25c.Checked, chk_Active10c.Checked, chk_Active5c.Checked, chk_Active1c.Checked, 2, CurrenceyId)
        If Not Tbl.Rows.Count = 0 Then
            With Tbl.Rows(0)
                chk_Active100.Checked = CBool(.Item("Val100Dolar"))
                chk_Active10c.Checked = CBool(.Item("Val10c"))
                chk_Active10d.Checked = CBool(.Item("Val10Dolar"))
                chk_Active1c.Checked = CBool(.Item("Val1c"))
                chk_Active1d.Checked = CBool(.Item("Val1Dolar"))
                chk_Active20d.Checked = CBool(.Item("Val20Dolar"))
                chk_Active25c.Checked = CBool(.Item("Val25c"))
                chk_Active50c.Checked = CBool(.Item("Val50c"))
                chk_Active50d.Checked = CBool(.Item("Val50Dolar"))
                chk_Active5c.Checked = CBool(.Item("Val5c"))
                chk_Active5d.Checked = CBool(.Item("Val5Dolar"))
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as DisplayData but with 2 for both trailing arguments. It then enables each
    ''' count box only when its denomination flag is set, so inactive denominations cannot be typed
    ''' into.
    ''' </summary>
    Private Sub EnabledCurrencyCategory()
        Dim Tbl As New DataTable
        Tbl = Currency.CurrencyCategory(chk_Active100.Checked, chk_Active50d.Checked, chk_Active20d.Checked, chk_Active10d.Checked, chk_Active5d.Checked, chk_Active1d.Checked, chk_Active50c.Checked, chk_Active25c.Checked, chk_Active10c.Checked, chk_Active5c.Checked, chk_Active1c.Checked, 2, 2)
        If Not Tbl.Rows.Count = 0 Then
            With Tbl.Rows(0)
                chk_Active100.Checked = CBool(.Item("Val100Dolar"))
                chk_Active50d.Checked = CBool(.Item("Val50Dolar"))
                chk_Active20d.Checked = CBool(.Item("Val20Dolar"))
                chk_Active10d.Checked = CBool(.Item("Val10Dolar"))
                chk_Active5d.Checked = CBool(.Item("Val5Dolar"))
                chk_Active1d.Checked = CBool(.Item("Val1Dolar"))

                chk_Active50c.Checked = CBool(.Item("Val50c"))
                chk_Active25c.Checked = CBool(.Item("Val25c"))
                chk_Active10c.Checked = CBool(.Item("Val10c"))
                chk_Active5c.Checked = CBool(.Item("Val5c"))
                chk_Active1c.Checked = CBool(.Item("Val1c"))
            End With
            ' Sits inside the row check: with an empty table the boxes keep their designer Enabled
            ' state.
            txt100d.Enabled = chk_Active100.Checked
            txt50d.Enabled = chk_Active50d.Checked
            txt20d.Enabled = chk_Active20d.Checked
            txt10d.Enabled = chk_Active10d.Checked
            txt5d.Enabled = chk_Active5d.Checked
            txt1d.Enabled = chk_Active1d.Checked
            txt50c.Enabled = chk_Active50c.Checked
            txt25c.Enabled = chk_Active25c.Checked
            txt10c.Enabled = chk_Active10c.Checked
            txt5c.Enabled = chk_Active5c.Checked
            txt1c.Enabled = chk_Active1c.Checked
        End If
    End Sub
    ''' <summary>
    ''' Setup mode shows every check box, disables every count box and hides the denomination
    ''' labels, because the check box captions carry the names instead.
    ''' </summary>
    Private Sub ShowActiveButton(ByVal ActiveCategory As Boolean)
        If ActiveCategory = True Then
            chk_Active100.Visible = True
            chk_Active10c.Visible = True
            chk_Active10d.Visible = True
            chk_Active5c.Visible = True
            chk_Active1c.Visible = True
            chk_Active1d.Visible = True
            chk_Active20d.Visible = True
            chk_Active25c.Visible = True
            chk_Active50c.Visible = True
            chk_Active50d.Visible = True
            chk_Active5d.Visible = True

            txt100d.Enabled = False
            txt10c.Enabled = False
            txt10d.Enabled = False
            txt1c.Enabled = False
            txt1d.Enabled = False
            txt20d.Enabled = False
            txt25c.Enabled = False
            txt50c.Enabled = False
            txt50d.Enabled = False
            txt5c.Enabled = False
            txt5d.Enabled = False

            lbl_5c.Visible = False
            lbl_c1.Visible = False
            lbl_c10.Visible = False
            lbl_c25.Visible = False
            lbl_c50.Visible = False
            lbl_d1.Visible = False
            lbl_d10.Visible = False
            lbl_d100.Visible = False
            lbl_d20.Visible = False
            lbl_d5.Visible = False
            lbl_d50.Visible = False
            ' Prepends the code each time this runs; Load is the only caller, so it happens once.
            chk_Active100.Text = CurrencyCode + " " + chk_Active100.Text
            chk_Active10c.Text = CurrencyCode + " " + chk_Active10c.Text
            chk_Active10d.Text = CurrencyCode + " " + chk_Active10d.Text
            chk_Active5c.Text = CurrencyCode + " " + chk_Active5c.Text
            chk_Active1c.Text = CurrencyCode + " " + chk_Active1c.Text
            chk_Active1d.Text = CurrencyCode + " " + chk_Active1d.Text
            chk_Active20d.Text = CurrencyCode + " " + chk_Active20d.Text
            chk_Active25c.Text = CurrencyCode + " " + chk_Active25c.Text
            chk_Active50c.Text = CurrencyCode + " " + chk_Active50c.Text
            chk_Active50d.Text = CurrencyCode + " " + chk_Active50d.Text
            chk_Active5d.Text = CurrencyCode + " " + chk_Active5d.Text
            ' Loads the stored flags only after the captions are final.
            DisplayData()
        Else
            ' Counting mode: only the enable/disable pass runs; the check boxes keep their
            ' designer visibility.
            EnabledCurrencyCategory()
        End If
    End Sub
    ''' <summary>
    ''' KeyDown fires before the key is applied, so the digit test sees the text as it was. The test
    ''' reads ActiveControl, not sender. Text with no digit at all is blanked. With a digit, Enter
    ''' recalculates and Tab moves focus to the next box in tab order.
    ''' </summary>
    Private Sub txt100d_KeyDown(sender As Object, e As KeyEventArgs) Handles txt20d.KeyDown, txt100d.KeyDown, txt50d.KeyDown, txt5d.KeyDown, txt1d.KeyDown, txt50c.KeyDown, txt25c.KeyDown, txt10c.KeyDown, txt5c.KeyDown, txt1c.KeyDown, txt10d.KeyDown
        Dim regex As New System.Text.RegularExpressions.Regex("\d")
        If regex.IsMatch(Me.ActiveControl.Text) Then
            If e.KeyCode = Keys.Enter Then
                changeValue()
                SendKeys.Send("{TAB}")
            End If
            Exit Sub
        Else
            Me.ActiveControl.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Takes the denomination value from the active control's Tag and the count from its text. Val
    ''' reads only a leading number and yields 0 for text that does not start with one.
    ''' </summary>
    Private Sub changeValue()
        Dim _Tag As Char
        Try
            If Val(Me.ActiveControl.Tag) < 0 Then
                _Tag = "c"
            Else
                _Tag = "d"
            End If

            ' Example: Tag 20 and text "3" give 60; Tag 0.25 and text "3" give 0.75.
            Dim _Total As Decimal = Val(Me.ActiveControl.Tag) * Val(Me.ActiveControl.Text.Trim)
            Select Case Me.ActiveControl.Name
                Case "txt100d"
                    ' No space after the code here, unlike Load. The invariant culture always
                    ' writes a period decimal point, which Val in GetTotal can read back.
                    lblT100d.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt50d"
                    lblT50d.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt20d"
                    lblT20d.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt10d"
                    lblT10d.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt5d"
                    lblT5d.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt1d"
                    lblT1d.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt50c"
                    lblT50c.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt25c"
                    lblT25c.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt10c"
                    lblT10c.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt5c"
                    lblT5c.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
                Case "txt1c"
                    lblT1c.Text = CurrencyCode & _Total.ToString(System.Globalization.CultureInfo.InvariantCulture)
            End Select

        Catch ex As Exception

        End Try
        ' Runs even if the line calculation threw, because the Catch above swallows the error.
        lblTotlAmount.Text = CurrencyCode + GetTotal().ToString("0.00")
    End Sub
    ''' <summary>
    ''' Removes CurrencyCode from each of the eleven line labels and adds whatever Val reads.
    ''' Example: "$60" and "$0.75" sum to 60.75. A label whose prefix differs from CurrencyCode
    ''' makes Val stop early, so that line counts as 0.
    ''' </summary>
    Private Function GetTotal() As Decimal
        GetTotal = 0.0
        Return Val(lblT100d.Text.Replace(CurrencyCode, "")) + Val(lblT50d.Text.Replace(CurrencyCode, "")) + Val(lblT20d.Text.Replace(CurrencyCode, "")) + Val(lblT10d.Text.Replace(CurrencyCode, "")) + Val(lblT5d.Text.Replace(CurrencyCode, "")) + Val(lblT1d.Text.Replace(CurrencyCode, "")) + Val(lblT25c.Text.Replace(CurrencyCode, "")) + Val(lblT10c.Text.Replace(CurrencyCode, "")) + Val(lblT5c.Text.Replace(CurrencyCode, "")) + Val(lblT1c.Text.Replace(CurrencyCode, "")) + Val(lblT50c.Text.Replace(CurrencyCode, ""))
    End Function
    ''' <summary>
    ''' Writes a placeholder into each count box and "$ 0.00" into each line label, using a literal
    ''' "$". Each text assignment raises TextChanged, which recalculates for the active control
    ''' rather than the one just changed.
    ''' </summary>
    Private Sub ClearAll()
        txt100d.Text = " ______0"
        lblT100d.Text = "$ 0.00"
        txt50d.Text = " ______0"
        lblT50d.Text = "$ 0.00"
        txt20d.Text = " ______0"
        lblT20d.Text = "$ 0.00"
        txt10d.Text = " ______0"
        lblT10d.Text = "$ 0.00"
        txt5d.Text = " ______0"
        lblT5d.Text = "$ 0.00"
        txt1d.Text = " ______0"
        lblT1d.Text = "$ 0.00"
        txt50c.Text = " ______0"
        lblT50c.Text = "$ 0.00"
        lblT1d.Text = "$ 0.00"
        txt25c.Text = " ______0"
        lblT25c.Text = "$ 0.00"
        txt10c.Text = " ______0"
        lblT10c.Text = "$ 0.00"
        txt5c.Text = " ______0"
        lblT5c.Text = "$ 0.00"
        txt1c.Text = " ______0"
        lblT1c.Text = "$ 0.00"
    End Sub
    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click
        If ActiveCategory = False Then
            ClearAll()
            ' Rebuilds the grand total from the reset labels with a literal "$" prefix.
            lblTotlAmount.Text = "$" + GetTotal().ToString("0.00")
            txt100d.SelectAll()
        Else
            ' Setup mode only unchecks the boxes; nothing is sent until OK.
            chk_Active100.Checked = False
            chk_Active10c.Checked = False
            chk_Active10d.Checked = False
            chk_Active5c.Checked = False
            chk_Active1c.Checked = False
            chk_Active1d.Checked = False
            chk_Active20d.Checked = False
            chk_Active25c.Checked = False
            chk_Active50c.Checked = False
            chk_Active50d.Checked = False
            chk_Active5d.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Every count box funnels here, so each edit immediately refreshes its line and the grand
    ''' total.
    ''' </summary>
    Private Sub txt100d_TextChanged(sender As Object, e As EventArgs) Handles txt20d.TextChanged, txt100d.TextChanged, txt100d.TextChanged, txt50d.TextChanged, txt10d.TextChanged, txt5d.TextChanged, txt1d.TextChanged, txt5c.TextChanged, txt50c.TextChanged, txt25c.TextChanged, txt10c.TextChanged, txt1c.TextChanged
        changeValue()
    End Sub
    ''' <summary>
    ''' Focuses the box and selects all of its text, so typing replaces the old count instead of
    ''' appending to it.
    ''' </summary>
    Private Sub txt100d_MouseClick(sender As Object, e As MouseEventArgs) Handles txt20d.MouseClick, txt10d.MouseClick, txt10c.MouseClick, txt5d.MouseClick, txt5c.MouseClick, txt50d.MouseClick, txt50c.MouseClick, txt25c.MouseClick, txt1d.MouseClick, txt1c.MouseClick, txt100d.MouseClick, txt100d.MouseClick
        Try
            Dim CtrlName As String = Me.ActiveControl.Name
            Select Case Me.ActiveControl.Name
                Case "txt100d"
                    txt100d.Focus()
                    txt100d.SelectAll()
                Case "txt50d"
                    txt50d.Focus()
                    txt50d.SelectAll()
                Case "txt20d"
                    txt20d.Focus()
                    txt20d.SelectAll()
                Case "txt10d"
                    txt10d.Focus()
                    txt10d.SelectAll()
                Case "txt5d"
                    txt5d.Focus()
                    txt5d.SelectAll()
                Case "txt50c"
                    txt50c.Focus()
                    txt50c.SelectAll()
                Case "txt25c"
                    txt25c.Focus()
                    txt25c.SelectAll()
                Case "txt10c"
                    txt10c.Focus()
                    txt10c.SelectAll()
                Case "txt5c"
                    txt5c.Focus()
                    txt5c.SelectAll()
                Case "txt1c"
                    txt1c.Focus()
                    txt1c.SelectAll()
            End Select

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closes without assigning returnVlue.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' In counting mode, strips the code from the grand total, e.g. "$60.75" becomes "60.75", and
    ''' closes.
    ''' </summary>
    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        If ActiveCategory = False Then
            returnVlue = lblTotlAmount.Text.Replace(CurrencyCode, "")
            Me.Close()
        Else
            Dim Tbl As New DataTable
            ' Passes 1 where the read calls pass 2. The success message appears only if a row
            ' comes back, and the form stays open afterwards.
            Tbl = Currency.CurrencyCategory(chk_Active100.Checked, chk_Active50d.Checked, chk_Active20d.Checked, chk_Active10d.Checked, chk_Active5d.Checked, chk_Active1d.Checked, chk_Active50c.Checked, chk_Active25c.Checked, chk_Active10c.Checked, chk_Active5c.Checked, chk_Active1c.Checked, 1, CurrenceyId)
            If Not Tbl.Rows.Count = 0 Then
                Dim frm As New frm_Msg(SharedFunction.ChangeMessages("SaveComplitedSuccesfully"), False, 0)
                frm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub SaveCurrencyCategory()

    End Sub
End Class
