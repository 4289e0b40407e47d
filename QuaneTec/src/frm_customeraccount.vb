' Shows the gift entries recorded for a chosen customer. The customer combo carries an extra first
' row for all customers with ID -1. Choosing a customer writes its ID into txtCustNo, and the text
' change reloads the gift grid. The reload colours each row by the entry's age and fills the
' labels with totals and a row count. Printing fetches the same rows again for the ID in txtCustNo
' and shows them in a report viewer.
Imports POSBuissnes
Public Class frm_customeraccount

    ''' <summary>
    ''' Backing field for PrinterNameOfReportInSalesReportPage; nothing else in this class reads or
    ''' writes it.
    ''' </summary>
    Private _PrinterNameOfReportInSalesReportPage As String

    Public Sub New()
        ' Runs before InitializeComponent, so the layout it sets is in place when the controls are
        ' built.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmcustomeraccount_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub frmcustomeraccount_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frmcustomeraccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call FillCustomerGroupsCombos(cmbCustGrp)
        Call Client_Identifier(Cmb_D_Customer)

        ' Binding leaves the inserted first row selected, so txtCustNo starts at "-1" and its
        ' TextChanged handler loads the gifts for that ID.
        txtCustNo.Text = Cmb_D_Customer.SelectedValue.ToString


        SharedFunction.ChangeLanguage(Me)
        ' The gift grid is handled separately from the form-wide language change above it.
        ChangeLanguageGrid(DV_Gift)


    End Sub
    ''' <summary>
    ''' As the customer card's link: the customer groups' screen, then the groups anew.
    ''' </summary>
    Private Sub ll_CustGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles ll_CustGroup.LinkClicked
        Dim frm As New frm_InvoiceCustomerGroup
        frm.ShowDialog()
        FillCustomerGroupsCombos(cmbCustGrp)
    End Sub
    ''' <summary>
    ''' Uses the first table, with column 0 as the value and column 1 as the display text, so it
    ''' depends on the column order GetAll_CustomerGroupInformations returns.
    ''' </summary>
    Public Sub FillCustomerGroupsCombos(cmb As ComboBox)
        Dim dsCustomerGroups As DataSet
        dsCustomerGroups = CustomerGroup.GetAll_CustomerGroupInformations(CompID, LocalBranchNo)

        cmb.DataSource = dsCustomerGroups.Tables(0)
        cmb.ValueMember = dsCustomerGroups.Tables(0).Columns(0).ToString
        cmb.DisplayMember = dsCustomerGroups.Tables(0).Columns(1).ToString
        Call OneValueCombo(cmb)

    End Sub
    ''' <summary>
    ''' Binds cmb to the customer table with a synthetic first row whose name follows the interface
    ''' language.
    ''' </summary>
    Public Sub Client_Identifier(cmb As ComboBox)

        cmb.Enabled = True
        Dim DT1 As New DataTable
        DT1 = POSBuissnes.SalesReportMaker.dtAllCustomersInformation
        Dim row1 As DataRow = DT1.NewRow()
        If (InterfaceLanguage = InterfaceArabic) Then
            row1("Cust_Name") = "كافة العملاء"

        Else
            row1("Cust_Name") = "All Customers"

        End If

        ' -1 is the ID used for the all-customers row; it reaches GetCustomerGift_ByID through
        ' txtCustNo and Val.
        row1("Cust_ID") = "-1"
        DT1.Rows.InsertAt(row1, 0)
        cmb.DataSource = DT1
        cmb.DisplayMember = "Cust_Name"
        cmb.ValueMember = "Cust_ID"
    End Sub
    Public Sub OneValueCombo(cmb As ComboBox)
        ' With exactly one group, it is selected automatically; otherwise the selection is left as
        ' it is.
        If (cmb.Items.Count() = 1) Then
            cmb.SelectedIndex = 0
        End If
    End Sub
    Private Sub Cmb_D_Customer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_D_Customer.SelectedIndexChanged
        txtCustNo.Text = Cmb_D_Customer.SelectedValue.ToString
    End Sub

    Private Sub txtCustNo_TextChanged(sender As Object, e As EventArgs) Handles txtCustNo.TextChanged
        Dim elapsed As System.TimeSpan
        Dim elapsedHours, elapsedDays As String

        Dim cusgift As DataSet

        ' Val yields 0 for text that does not start with a number.
        cusgift = Customer.GetCustomerGift_ByID(Val(txtCustNo.Text), CompID, LocalBranchNo)
        DV_Gift.DataSource = cusgift.Tables(0)
        If cusgift.Tables(0).Rows.Count > 0 Then
            DV_Gift.DataSource = cusgift.Tables(0)
            ' The labels restart at 0 because the loop below adds to their text.
            LbTotal.Text = 0
            LbSub.Text = 0
            ' Grid row r and table row r are read together, so this relies on the grid keeping the
            ' table's row order.
            For r As Integer = 0 To (cusgift.Tables(0).Rows.Count - 1)
                With DV_Gift.Rows(r)
                    elapsed = DateTime.Now.Subtract(.Cells("Col_Date").Value)
                End With


                elapsedDays = elapsed.Days.ToString
                elapsedHours = elapsed.Hours.ToString

                ' Green only while less than 12 hours have passed since creation. For example, 11
                ' h 59 min is green, while 12 h 0 min or 1 day 2 h is red. elapsedDays and elapsedHours are strings
                ' that are converted back to numbers for these comparisons.
                If (elapsedDays = 0) And (elapsedHours < 12) Then

                    DV_Gift.Rows(r).Cells("Col_Barcode").Style.ForeColor = Color.Green
                    DV_Gift.Rows(r).Cells("Col_Date").Style.ForeColor = Color.Green
                    DV_Gift.Rows(r).Cells("Col_Value").Style.ForeColor = Color.Green
                    DV_Gift.Rows(r).Cells("Col_CurrentValue").Style.BackColor = Color.Green
                Else

                    DV_Gift.Rows(r).Cells("Col_Barcode").Style.ForeColor = Color.Red
                    DV_Gift.Rows(r).Cells("Col_Date").Style.ForeColor = Color.Red
                    DV_Gift.Rows(r).Cells("Col_Value").Style.ForeColor = Color.Red
                    DV_Gift.Rows(r).Cells("Col_CurrentValue").Style.ForeColor = Color.Red
                End If
                ' Text plus a number adds as numbers and stores the sum as text, for example "0" +
                ' 25 gives "25", then "25" + 10.5 gives "35.5".
                LbTotal.Text += cusgift.Tables(0).Rows(r).Item("Gift_Value")
                LbSub.Text += cusgift.Tables(0).Rows(r).Item("CurrentValue")
            Next
            LbNo.Text = cusgift.Tables(0).Rows.Count
        Else
            ' With no gift rows, the grid shows the empty table and the count and both totals are
            ' reset to 0.
            DV_Gift.DataSource = cusgift.Tables(0)
            LbNo.Text = 0

            LbTotal.Text = 0
            LbSub.Text = 0
        End If
    End Sub

    Private Sub Cmb_D_Customer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Cmb_D_Customer.SelectionChangeCommitted
        txtCustNo.Text = Cmb_D_Customer.SelectedValue.ToString
    End Sub

    Private Sub txtCustNo_Validated(sender As Object, e As EventArgs) Handles txtCustNo.Validated


    End Sub

    Private Sub BtmPrinte_Click(sender As Object, e As EventArgs) Handles Btn_Print.Click

        Dim NewfrmCrystalReportsView As New frmCrystal_ReportsViewer
        Dim DSReports As New DataSet
        ' Fetches the gifts again with the same call as the grid, so the report matches what
        ' txtCustNo currently names.
        DSReports = Customer.GetCustomerGift_ByID(Val(txtCustNo.Text), CompID, LocalBranchNo)
        Dim Cr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try
            ' The path is relative, so it resolves against the process's current directory.
            Cr.Load("Rpt\CustomerGiftArabic.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
        Catch ex As Exception
        End Try

        Try

            Cr.SetDataSource(DSReports)
        Catch ex As Exception
            Cr.SetDataSource(DSReports)

        End Try

        ' The viewer gets the report through its r member; once the modal dialog closes, the
        ' viewer, report and dataset are released.
        NewfrmCrystalReportsView.r = Cr
        NewfrmCrystalReportsView.ShowDialog()
        NewfrmCrystalReportsView.Dispose()
        Cr.Close()
        Cr.Dispose()
        GC.Collect()
        DSReports.Dispose()


    End Sub

    Public Property PrinterNameOfReportInSalesReportPage() As String
        Get
            Return _PrinterNameOfReportInSalesReportPage
        End Get
        Set(ByVal value As String)
            _PrinterNameOfReportInSalesReportPage = value
        End Set
    End Property
End Class
