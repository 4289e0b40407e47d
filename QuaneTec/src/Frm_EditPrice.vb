' Sets one price at once for items in a chosen main and sub category. Loading fills both category
' combo boxes from SalesReportMaker tables, each with an added first row whose ID is "-1" and
' whose text is the "all categories" message. The price box accepts only digits, one decimal point
' and backspace. Saving passes a price kind picked by radio button, both selected IDs and the
' typed price to Price.EditPrice, then reports success or failure.
Imports POSBuissnes

Public Class Frm_EditPrice

    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    Private Sub FrmEditPrice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = New DataTable

        dt = SalesReportMaker.dtGroupItemInformation
        Dim newDR As DataRow = dt.NewRow
        newDR.Item("Sub_Cat_EDesc") = ChangeMessages("AllCategory")
        newDR.Item("Sub_Cat_ID") = "-1"
        ' Inserting at index 0 makes the "all" row the first entry in the list.
        dt.Rows.InsertAt(newDR, 0)
        cmbSubCatName.DataSource = dt
        cmbSubCatName.DisplayMember = "Sub_Cat_EDesc"
        cmbSubCatName.ValueMember = "Sub_Cat_ID"



        dt = SalesReportMaker.dtGroupsInformation()
        newDR = dt.NewRow
        newDR.Item("Cat_ADesc") = ChangeMessages("AllCategory")
        newDR.Item("Cat_ID") = "-1"
        dt.Rows.InsertAt(newDR, 0)
        ComMain.DataSource = dt
        ComMain.DisplayMember = "Cat_ADesc"
        ComMain.ValueMember = "Cat_ID"

        ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' Each category link opens the screen of its list, then the lists are read anew.
    ''' </summary>
    Private Sub ll_SubCat_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ll_SubCat.LinkClicked, ll_MainCat.LinkClicked
        ' Casting the first branch to Form gives the If expression one common type, since the two
        ' dialogs are different form classes.
        Dim frm As Form = If(sender Is ll_SubCat, DirectCast(New frm_SubCategory, Form), New frm_MainCategory)
        frm.ShowDialog()
        ' Running the load handler again rebinds both combo boxes, so categories changed in the
        ' dialog appear here.
        FrmEditPrice_Load(sender, e)
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtprice.KeyDown

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtprice.KeyPress
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = "." Or e.KeyChar = Convert.ToChar(Keys.Back) Then
            ' A second dot is refused only when nothing is selected. With "12.5", typing "." is
            ' blocked, but selecting all and typing "." replaces the text.
            If e.KeyChar = "." And sender.Text.IndexOf(".") <> -1 And sender.selectedText = "" Then
                ' Setting the key character to zero discards the keystroke.
                e.KeyChar = ChrW(Keys.None)
            End If
        Else
            e.KeyChar = ChrW(Keys.None)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles lbl_Save.Click

        ' Empty or non-numeric text, or no checked radio button, ends the save silently with no
        ' message.
        If IsNumeric(txtprice.Text) Then
            If RB_PriceSale.Checked Then

                Try
                    ' Kind 1 is sale, 2 offer and 3 wholesale; an "all" selection passes its "-1"
                    ' ID unchanged.
                    Price.EditPrice(1, ComMain.SelectedValue, cmbSubCatName.SelectedValue, txtprice.Text)
                    MessageBox.Show(ChangeMessages("Operationhassuccessfully"), "Mass", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show(ChangeMessages("UpdateIsNotSuccess"), "Mass", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try

            ElseIf RB_PriceOffer.Checked Then

                Try
                    Price.EditPrice(2, ComMain.SelectedValue, cmbSubCatName.SelectedValue, txtprice.Text)
                    MessageBox.Show(ChangeMessages("Operationhassuccessfully"), "Mass", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show(ChangeMessages("UpdateIsNotSuccess"), "Mass", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try

            ElseIf RB_PriceWhole.Checked Then

                Try
                    Price.EditPrice(3, ComMain.SelectedValue, cmbSubCatName.SelectedValue, txtprice.Text)
                    MessageBox.Show(ChangeMessages("Operationhassuccessfully"), "Mass", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show(ChangeMessages("UpdateIsNotSuccess"), "Mass", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try

            End If
        End If
    End Sub
End Class
