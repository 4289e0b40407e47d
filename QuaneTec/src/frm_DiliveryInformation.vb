' A delivery-details form that lists call-center branches and preloads a known customer's name,
' phone, address, notes and branch. It also looks up that branch's connection address and database
' name and decrypts them. Picking a branch repeats the lookup and enables Save only when both
' values exist. Saving updates the customer, copies the entered delivery details and connection
' values into shared variables, and closes the form, so callers read the results after it closes.
Imports QuaneTec.variables
Imports POSBuissnes

Public Class frm_DiliveryInformation

    Private _IPAdress As String = ""
    Private _DbName As String = ""

    Sub New()

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The combo box shows the Arabic branch name, but its SelectedValue is the BranchNo used by
    ''' every later lookup.
    ''' </summary>
    Private Sub FillBranchesCallCenter()
        Dim dtBranchs As New DataTable
        dtBranchs = Branchs.GetAll_BranchsInformations(CompID)
        cmbBranchCallCenter.DataSource = dtBranchs
        cmbBranchCallCenter.DisplayMember = "BranchNameAr"
        cmbBranchCallCenter.ValueMember = "BranchNo"
    End Sub
    Private Sub frmDiliveryInformation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PhoneNO.Text = Cphone
        CuName.Text = Cname
        DateTimePicker1.Value = DateTime.Now

        Lb_CID.Text = DTabelCustmerID
        FillBranchesCallCenter()
        ' A customer ID of zero or less skips the lookup, so the connection fields stay empty.
        If Lb_CID.Text > 0 Then
            Dim dsCustomer = Customer.GetCustomerInformations_ByID(Lb_CID.Text, CompID, LocalBranchNo)
            CuName.Text = dsCustomer.Tables(0).Rows(0).Item("Cust_Name").ToString()
            PhoneNO.Text = dsCustomer.Tables(0).Rows(0).Item("Cust_Phone").ToString()
            txtAdress.Text = dsCustomer.Tables(0).Rows(0).Item("Cust_Address").ToString()
            txtNote.Text = dsCustomer.Tables(0).Rows(0).Item("Notes").ToString()
            ' This must be set before the lookup below, which reads SelectedValue.
            cmbBranchCallCenter.SelectedValue = dsCustomer.Tables(0).Rows(0).Item("BranchIDCallCenter")
            ' Any failure here, such as a missing row, clears both connection values and disables
            ' Save.
            Try
                Dim dt As New DataTable
                dt = Branchs.Get_IPAdressDbNameBranch(cmbBranchCallCenter.SelectedValue, CompID)

                _IPAdress = SharedFunction.Decrypt(dt.Rows(0).Item("IPAdress"))
                _DbName = SharedFunction.Decrypt(dt.Rows(0).Item("DBName"))
            Catch ex As Exception
                _IPAdress = ""
                _DbName = ""
                Btn_Save.Enabled = False
            End Try

        End If

        SharedFunction.ChangeLanguage(Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save.Click
        ' An empty name or phone shows a message and exits before anything is saved.
        If CuName.Text = "" Then
            MsgBox(" الرجاء ادخال اسم العميل")
            Exit Sub
        End If
        If PhoneNO.Text = "" Then
            MsgBox("الرجاء ادخال هاتف العميل")
            Exit Sub
        End If
        Customer.ModifyCustomerD(Lb_CID.Text, txtAdress.Text, txtNote.Text, cmbBranchCallCenter.SelectedValue, CompID, LocalBranchNo)
        Cphone = PhoneNO.Text
        Cphone2 = txtPhone2.Text
        Ddate = DateTimePicker1.Value
        Dtime = DateTimePicker2.Value
        Dnote = txtNote.Text
        Dadress = txtAdress.Text
        Dinssuer = txtInssur.Text
        CallNo = ""
        IPAdress = _IPAdress
        DBName = _DbName
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns nothing; it works only through the two fields and the Save button.
    ''' </summary>
    Private Function GetIPAdressDbName() As DataTable
        Dim dt As New DataTable
        dt = Branchs.Get_IPAdressDbNameBranch(cmbBranchCallCenter.SelectedValue, CompID)
        ' AndAlso skips reading row zero when the table is empty.
        If dt.Rows.Count <> 0 AndAlso dt.Rows(0).Item("IPAdress") <> "" AndAlso dt.Rows(0).Item("DBName") <> "" Then
            _IPAdress = SharedFunction.Decrypt(dt.Rows(0).Item("IPAdress"))
            _DbName = SharedFunction.Decrypt(dt.Rows(0).Item("DBName"))
            Btn_Save.Enabled = True
        Else
            Dim frm As New frm_Msg(SharedFunction.ChangeMessages("BranchNotDefined"), False, 0)
            frm.ShowDialog()
            Btn_Save.Enabled = False
        End If
    End Function
    ''' <summary>
    ''' Fires only on a user's choice, not when code sets SelectedValue at load.
    ''' </summary>
    Private Sub cmbBranchCallCenter_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbBranchCallCenter.SelectionChangeCommitted
        GetIPAdressDbName()
    End Sub

End Class
