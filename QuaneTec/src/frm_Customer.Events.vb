Partial Public Class frm_Customer
    ''' <summary>
    ''' Load points SharedModule at the call center's branch; closing the card resets those values,
    ''' as the branch copy does after itself, so they don't stay set for later calls.
    ''' </summary>
    Private Sub frmCustomer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        POSDataAccess.SharedModule.BranchIPAddress = ""
        POSDataAccess.SharedModule.BranchDBName = ""
        POSDataAccess.SharedModule.BranchPass = ""
    End Sub

    ''' <summary>
    ''' Runs on every repaint (a customer chosen in the tree repaints the form): focus goes to the
    ''' phone box while it is empty and to the name box after it, as Load places it.
    ''' </summary>
    Private Sub frmCustomer_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If txtCustPhone.Text = "" Then
            txtCustPhone.Focus()
        Else
            txtCustName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Choosing a city lists its regions (a customer is read back with its city and region).
    ''' </summary>
    Private Sub Cmd_City_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmd_City.SelectedIndexChanged
        If Cmd_City.SelectedValue IsNot Nothing Then FillRegion(Cmd_City.SelectedValue)
    End Sub

    ''' <summary>
    ''' The number set by the tree (or by Load for EditCust) shows that customer on the card, so that
    ''' Update saves the customer as it was read.
    ''' </summary>
    Private Sub txtCustNo_TextChanged(sender As Object, e As EventArgs) Handles txtCustNo.TextChanged
        Dim ds As DataSet = Customer.GetCustomerInformations_ByID(Val(txtCustNo.Text), CompID, cmbBranches.SelectedValue)
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = ds.Tables(0).Rows(0)
        cmbCustGrp.SelectedValue = row("Cust_Grp_No")
        txtCustSSN.Text = row("Cust_SSN").ToString
        txtCustName.Text = row("Cust_Name").ToString
        txtCustPhone.Text = row("Cust_Phone").ToString
        txtCustFax.Text = row("Cust_Fax").ToString
        txtCustAddress.Text = row("Cust_Address").ToString
        txtCustEMail.Text = row("Cust_Email").ToString
        txtNotes.Text = row("Notes").ToString
        txtContactName.Text = row("Contact_Person").ToString
        txtContactSSN.Text = row("Contact_SSN").ToString
        txtContactMob.Text = row("Contact_Mobile").ToString
        txtContactEmail.Text = row("Contact_Email").ToString
        txtMax.Text = row("Cust_Max").ToString
        cmbCustStatus.SelectedValue = row("Cust_Status_No")
        txtDiscount.Text = row("Discount").ToString
        cmbPayType.SelectedValue = row("Cust_Pay_Type")
        CB_NeedStamp.Checked = row("NeedStamp").ToString = "True"
        cmbTaxType.SelectedValue = row("TaxType")
        cmbTypePrice.SelectedValue = row("PriceType")
        tbPointCardAsVisaNumber.Text = row("PointsCard").ToString
        GetCustomerPoint()
        txt_CustPhone2.Text = row("Phone2").ToString
        Cmd_City.SelectedValue = row("CityID")
        Cmd_Region.SelectedValue = row("RegionID")
        cmbCountry.SelectedValue = row("country_ID")
    End Sub

    ''' <summary>
    ''' The search box takes part of a customer's name (GetCustomerInformations_ByPartName): the first
    ''' customer found is chosen in the tree, which shows it on the card.
    ''' </summary>
    Private Sub btn_search_Click(sender As Object, e As EventArgs) Handles btn_search.Click
        Dim dt As DataTable = Customer.GetCustomerInformations_ByPartName(Txt_Search.Text.Trim, CompID, cmbBranches.SelectedValue).Tables(0)
        If dt.Rows.Count = 0 Then Exit Sub
        Load_TreeCustomer()
        For Each group As TreeNode In TreeCustomer.Nodes
            For Each node As TreeNode In group.Nodes
                If node.Tag.ToString = dt.Rows(0)("Cust_ID").ToString Then TreeCustomer.SelectedNode = node
            Next
        Next
    End Sub

    ''' <summary>
    ''' The region link opens the regions' card for the chosen city (saving a region there closes it),
    ''' then the city's regions are read anew with the saved one chosen.
    ''' </summary>
    Private Sub lbl_Region_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl_Region.LinkClicked
        Dim frm As New Frm_Region(If(Cmd_City.SelectedValue, -1))
        frm.ShowDialog()
        FillRegion(Cmd_City.SelectedValue)
        Cmd_Region.SelectedValue = frm.RegionId
    End Sub

    ''' <summary>
    ''' The group link opens the customer groups' card, then the groups are read anew.
    ''' </summary>
    Private Sub ll_CustomerGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ll_CustomerGroup.LinkClicked
        Dim frm As New frm_CustomerGroup
        frm.ShowDialog()
        FillCustomerGroupsCombos(cmbCustGrp)
        Load_TreeCustomer()
    End Sub
End Class
