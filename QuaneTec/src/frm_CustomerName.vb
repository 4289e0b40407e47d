' Lets the user pick a customer from a combo box bound to the stored customers for the current
' company and branch, or type a name that is not stored. Done returns the selected name and ID.
' When the typed name matches no customer, Done offers to open the customer form; after a save the
' list is reloaded with the new customer selected, and the user presses Done again. A name kept
' without saving is returned with ID -1.
Imports System.IO
Imports System.Windows.Forms
Imports ValroNex
Imports POSBuissnes
Public Class frm_CustomerName
    ''' <summary>
    ''' Parent folder of the working directory; button images are loaded from its Images subfolder.
    ''' </summary>
    Private mypath As New DirectoryInfo(System.IO.Path.Combine(Environment.CurrentDirectory, ".."))
    Public sCustomerName As String
    Public nCustomerID As Integer
    Public Sub New()
        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Set only when Done completes; Exit leaves it False, so callers should check it before
    ''' reading sCustomerName and nCustomerID.
    ''' </summary>
    Public IsDoneAndSave As Boolean = False
    Private Sub frmCustomerName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Binds the first table of the result; Cust_ID becomes SelectedValue and Cust_Name the
        ' shown text.
        cmdCustumerName.DataSource = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
        cmdCustumerName.DisplayMember = "Cust_Name"
        cmdCustumerName.ValueMember = "Cust_ID"

        ' Each image load has its own Try, so a missing or unreadable file only leaves that one
        ' button without an image.
        Try
            Btn_Done.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\Done.png")

        Catch ex As Exception

        End Try
        Try
            Btn_NewCust.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\NewCustomer.png")

        Catch ex As Exception

        End Try
        Try
            Btn_Exist.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\Exist.png")

        Catch ex As Exception

        End Try
        SharedFunction.ChangeLanguage(Me)
    End Sub
    Private Sub btnNewCustomer_Click(sender As Object, e As EventArgs) Handles Btn_NewCust.Click
        Using frmcust As New frm_Customer(False, False)
            frmcust.CloseWhenSave = True
            frmcust.ShowDialog()
            ' The list is reloaded even if the dialog was closed without saving, so any customer
            ' saved there appears; the selection changes only when the save succeeded.
            cmdCustumerName.DataSource = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
            cmdCustumerName.DisplayMember = "Cust_Name"
            cmdCustumerName.ValueMember = "Cust_ID"
            If frmcust.isDoneAndSave Then
                cmdCustumerName.SelectedValue = frmcust.CustomerIDReturn
            End If
        End Using
    End Sub

    Private Sub btnExist_Click(sender As Object, e As EventArgs) Handles Btn_Exist.Click
        Me.Close()
    End Sub
    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles Btn_Done.Click
        Try
            If cmdCustumerName.SelectedIndex > -1 Then
                sCustomerName = cmdCustumerName.Text
                nCustomerID = cmdCustumerName.SelectedValue
            ElseIf cmdCustumerName.SelectedIndex = -1 Then
                If cmdCustumerName.SelectedIndex = -1 Then

                    If (vbYes = MessageBox.Show("اسم الزبون غير مخزن قاعدة البيانات هل تريد اضافته  ", "!!!!!!!! تحذير", MessageBoxButtons.YesNo)) Then
                        Using frmcust As New frm_Customer(False, False)
                            frmcust.CloseWhenSave = True
                            frmcust.ShowDialog()
                            cmdCustumerName.DataSource = Customer.GetAll_CustomerInformations(CompID, LocalBranchNo).Tables(0)
                            cmdCustumerName.DisplayMember = "Cust_Name"
                            cmdCustumerName.ValueMember = "Cust_ID"
                            If frmcust.isDoneAndSave Then
                                cmdCustumerName.SelectedValue = frmcust.CustomerIDReturn
                            End If
                        End Using
                        ' Returning here keeps the form open, so the user confirms the newly
                        ' selected customer with a second Done.
                        Exit Sub

                    Else
                        sCustomerName = cmdCustumerName.Text
                        ' -1 marks a name kept as typed, with no stored customer record.
                        nCustomerID = -1
                    End If
                End If
            End If

            Me.IsDoneAndSave = True
            Me.Close()

        Catch ex As Exception

            ' An error here shows a message and leaves the form open; IsDoneAndSave stays False if
            ' the failure happens before it is set.
            Dim Theformmsg As New frm_Msg(ChangeMessages("Amistakeoccurredwhileperformingthelastcriticalreviewsystemadministrator"), False, 0)
            Theformmsg.ShowDialog()
        End Try

    End Sub

    Private Sub cmdCustumerName_Leave(sender As Object, e As EventArgs) Handles cmdCustumerName.Leave

    End Sub
End Class
