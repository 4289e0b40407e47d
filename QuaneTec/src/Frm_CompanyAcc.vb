' Maintains insurance company records through a tree of companies and a set of text boxes.
' filltree loads every company under one red root node, and selecting a node loads that company's
' fields into the text boxes. New, Update and Delete set the flag field and switch the toolbar
' into edit mode. Save then acts on the flag, and afterwards clears the fields, restores browse
' mode and rebuilds the tree. Save is enabled only by EnableBtnChange, so a mode button must be
' pressed before saving.
Imports POSBuissnes

Public Class Frm_CompanyAcc
    ''' <summary>
    ''' Save reads this mode: 1 adds, 2 updates and 3 deletes. Save does not reset it, but it also
    ''' disables itself, so the next mode button always sets the flag again.
    ''' </summary>
    Dim flag As Integer = 0

    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub FrmCompanyAcc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)
        lbl_Status.Text = ""

        filltree()
        ' In auto-repair mode the form keeps its X position and moves to the top edge of its
        ' container.
        If bSysIsAutoRepair = True Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub

    Private Sub filltree()
        Dim i As Integer
        TreeCompany.Nodes.Clear()
        Dim rowparent As New TreeNode(ChangeMessages("insurancecompanies"))
        ' The root's Tag is 0, so selecting it asks for company 0. If no row comes back, Rows(0)
        ' throws and the Catch clears the text boxes.
        rowparent.Tag = 0

        ' Column 0 is the company ID that goes into each node's Tag as a string, and columns 1 and
        ' 2 hold the names.
        Dim OBJ As DataTable = CompanyAcc.SelectAll_CompanyAccInformations.Tables(0)

        For i = 0 To OBJ.Rows.Count - 1
            ' The interface language decides which name column labels each child node.
            If InterfaceLanguage = InterfaceArabic Then
                Dim row2 As New TreeNode(OBJ.Rows(i)(1).ToString) 'Arabic name column 
                row2.Tag = OBJ.Rows(i)(0).ToString
                rowparent.Nodes.Add(row2)
            Else
                Dim row2 As New TreeNode(OBJ.Rows(i)(2).ToString) 'English name column 
                row2.Tag = OBJ.Rows(i)(0).ToString
                rowparent.Nodes.Add(row2)
            End If
        Next

        TreeCompany.Nodes.Add(rowparent)
        rowparent.ForeColor = Color.Red
    End Sub

    Private Sub TreeCompany_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeCompany.AfterSelect
        ' Any selection drops an unsaved New, Update or Delete by returning the toolbar to browse
        ' mode.
        disableBtnChange()
        Try
            ' The node's Tag is used as the company ID, so selecting a child loads that company's
            ' row.
            Dim objCompany As DataTable = CompanyAcc.SelectCompanyAccByID(TreeCompany.SelectedNode.Tag).Tables(0)
            txtC_No.Text = objCompany.Rows(0).Item("CompanyID").ToString
            txtCNameAr.Text = objCompany.Rows(0).Item("CompanyNameAr").ToString
            txtCNameEn.Text = objCompany.Rows(0).Item("CompanyNameEn").ToString
            txtCompanyCust.Text = objCompany.Rows(0).Item("POX").ToString
            txtPerCompany.Text = objCompany.Rows(0).Item("PerCompany").ToString
            txtPerMyCompany.Text = objCompany.Rows(0).Item("PerMyCompany").ToString
            txtPhone.Text = objCompany.Rows(0).Item("Phone").ToString
            txtAddress.Text = objCompany.Rows(0).Item("Address").ToString
        Catch ex As Exception
            Clear()
        End Try
    End Sub

    Private Sub FrmCompanyAcc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs when the form closes and passes the form and its MDI parent to VisibleBtn.
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripUpdate.Click
        ' Update edits the company already shown, keyed by its ID in txtC_No, so a node should be
        ' selected first.
        flag = 2
        EnableBtnChange()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        flag = 3
        EnableBtnChange()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        Select Case flag
            Case 1
                ' Rejects only when all five editable fields are empty, so a single filled field lets the
                ' save go ahead. Phone and address are never checked, and the message appears only
                ' on the Arabic interface.
                If txtCNameAr.Text = "" AndAlso txtCNameEn.Text = "" AndAlso txtPerCompany.Text = "" AndAlso txtPerMyCompany.Text = "" AndAlso txtCompanyCust.Text = "" Then
                    If InterfaceLanguage = InterfaceArabic Then
                        lbl_Status.Text = ChangeMessages("placefillrequierd")
                    End If
                    Exit Sub
                Else
                    Try
                        ' The ID comes from txtC_No, which btnNew_Click fills, and the final
                        ' argument is always an empty string.
                        CompanyAcc.AddCompanyAcc(txtC_No.Text, txtCNameAr.Text, txtCNameEn.Text, txtPerCompany.Text, txtPerMyCompany.Text, txtPhone.Text, txtAddress.Text, txtCompanyCust.Text, "")

                        lbl_Status.Text = ChangeMessages("Operationhassuccessfully")
                    Catch ex As Exception
                        lbl_Status.Text = ChangeMessages("Operationhasnotsuccessfully")
                    End Try
                End If
            Case 2
                ' Unlike the add check, this one also tests txtC_No and shows its message in every
                ' interface language.
                If txtC_No.Text = "" AndAlso txtCNameAr.Text = "" AndAlso txtCNameEn.Text = "" AndAlso txtPerCompany.Text = "" AndAlso txtPerMyCompany.Text = "" AndAlso txtCompanyCust.Text = "" Then
                    lbl_Status.Text = ChangeMessages("placefillrequierd")
                    Exit Sub
                Else
                    ' As in the add branch, the outcome is shown in lbl_Status.
                    Try
                        CompanyAcc.UpdateCompanyAcc(txtC_No.Text, txtCNameAr.Text, txtCNameEn.Text, txtPerCompany.Text, txtPerMyCompany.Text, txtPhone.Text, txtAddress.Text, txtCompanyCust.Text, "")

                        lbl_Status.Text = ChangeMessages("Operationhassuccessfully")
                    Catch ex As Exception
                        lbl_Status.Text = ChangeMessages("Operationhasnotsuccessfully")
                    End Try
                End If
            Case 3
                ' An empty ID skips the call. Unlike the other branches, this one sets no status
                ' message.
                If txtC_No.Text <> "" Then
                    CompanyAcc.DeleteCompanyAcc(txtC_No.Text)
                End If
        End Select

        ' Each validation failure returns through Exit Sub before this point, so the entered text
        ' stays and Save stays enabled. After any completed branch, the tree is rebuilt to show
        ' the change.
        Clear()
        disableBtnChange()
        filltree()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        ' Refresh clears the fields and leaves the tree as it is.
        Clear()
        disableBtnChange()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        flag = 1
        EnableBtnChange()

        Clear()
        Dim OBJ As New SelseMan
        ' The next ID is the current maximum plus one, so a maximum of 7 gives 8. The box is then
        ' locked so the ID cannot be edited.
        txtC_No.Text = CompanyAcc.GetMaxCompanyID() + 1
        txtC_No.Enabled = False
    End Sub

    Private Sub Clear()
        txtAddress.Clear()
        txtC_No.Clear()
        txtCNameAr.Clear()
        txtCNameEn.Clear()
        txtCompanyCust.Clear()
        txtPerCompany.Clear()
        txtPerMyCompany.Clear()
        txtPhone.Clear()
    End Sub

    ''' <summary>
    ''' Edit mode: only Save can be used until the operation finishes.
    ''' </summary>
    Private Sub EnableBtnChange()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: the three mode buttons are enabled again and Save is disabled.
    ''' </summary>
    Private Sub disableBtnChange()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
End Class
