' Manages salesman records (number, name and commission) through a form that shows them in a tree,
' a combo box and text fields, reading and writing each one through SelseMan objects. The Flag
' field sets the mode: 0 for browsing, 1 for adding and 2 for editing. Save inserts or updates
' according to that mode. The combo box and number-field handlers fill the fields only while
' editing, but selecting a tree node always does. After each change, Fill and Load_TreeSalesMan
' run again so both lists match the table, and the number field is set to one above the current
' maximum.
Imports POSBuissnes
Public Class Frm_SalesManInfo
    ''' <summary>
    ''' Mode shared by all handlers: 1 is set by New, 2 by Update, and 0 by Refresh, Delete and a
    ''' Save while updating; handlers also test for 3.
    ''' </summary>
    Dim Flag As Integer = 0
    ''' <summary>
    ''' Form-level instance used only to ask for the highest existing number.
    ''' </summary>
    Dim ObjSelesMan As New SelseMan
    Public Sub New()
        ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub FrmSalesMan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)
        ChangeLanguage(Me)

        Fill()
        Load_TreeSalesMan()
        ' Proposes the next free number, for example a maximum of 7 gives 8.
        txtSalesManNo.Text = ObjSelesMan.getMaxSelseMan + 1


    End Sub

    Private Sub Load_TreeSalesMan()
        TreeSalesMan.Nodes.Clear()
        Dim rootNode, subNode As TreeNode
        rootNode = New TreeNode(ChangeMessages("SalesMan"))
        ' The root keeps Tag 0, and TreeSalesMan_AfterSelect skips it by its Level.
        rootNode.Tag = 0
        Dim SelseManBase As New SelseMan
        Dim SelseManTb As DataTable = SelseManBase.getAllSelseMan
        For I As Integer = 0 To SelseManTb.Rows.Count - 1
            ' Column 1 holds the Arabic name and column 2 the other name; column 0, the number,
            ' goes into each node's Tag as a string.
            If InterfaceLanguage = InterfaceArabic Then
                subNode = New TreeNode(SelseManTb.Rows(I)(1).ToString)
                subNode.Tag = SelseManTb.Rows(I)(0).ToString
                rootNode.Nodes.Add(subNode)
            Else
                subNode = New TreeNode(SelseManTb.Rows(I)(2).ToString)
                subNode.Tag = SelseManTb.Rows(I)(0).ToString
                rootNode.Nodes.Add(subNode)
            End If
        Next
        TreeSalesMan.Nodes.Add(rootNode)
        rootNode.ForeColor = Drawing.Color.Red
    End Sub

    Private Sub Fill()
        Dim Obj As New SelseMan
        Dim customerTb As DataTable = Obj.getAllSelseMan()
        ' The combo box binds to its own fresh table, showing names and returning SelseManNO as
        ' SelectedValue.
        CmbSalesMan.DataSource = customerTb
        CmbSalesMan.DisplayMember = "SelseManName"
        CmbSalesMan.ValueMember = "SelseManNO"

    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btn_StripNew.Click
        Flag = 1
        EnableBtnChange()
        txtSalesManNo.Text = ObjSelesMan.getMaxSelseMan + 1
        txtSalesManName.Clear()
        txtCommission.Clear()
        ' In add mode the number can't be typed; it is always the maximum plus one.
        txtSalesManNo.Enabled = False
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btn_StripUpdate.Click
        Flag = 2
        EnableBtnChange()
        ' Unlocks the number so the user can type one and, on leaving the field, load that
        ' salesman.
        txtSalesManNo.Enabled = True

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btn_StripDelete.Click
        ' DeleteItem asks for confirmation, but the steps below run whatever the answer is.
        DeleteItem()
        disableBtnChange()
        txtSalesManNo.Enabled = True
        Clear()

        Fill()
        Load_TreeSalesMan()
        txtSalesManNo.Text = ObjSelesMan.getMaxSelseMan + 1

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btn_StripSave.Click
        Dim RecordEffect As Integer = 0
        ' A failed check returns without any message and keeps the current mode.
        If Valdation() = -1 Then
            Exit Sub
        End If

        Dim ObjSalesMan As New SelseMan

        ObjSalesMan.SelseManNO = CInt(txtSalesManNo.Text)
        ObjSalesMan.SelseManName = txtSalesManName.Text
        ObjSalesMan.Commission = txtCommission.Text
        ' After an insert Flag stays 1 and Save stays enabled, so another salesman can be added at
        ' once with the next number; an update returns to browse mode.
        If Flag = 1 Then
            RecordEffect = ObjSalesMan.InsertSelseMan()
            Clear()
            txtSalesManNo.Text = ObjSalesMan.getMaxSelseMan + 1
        ElseIf Flag = 2 Then
            RecordEffect = ObjSalesMan.UpdateSelseMan()
            Clear()
            disableBtnChange()
            Flag = 0
        ElseIf Flag = 3 Then

        End If
        Fill()
        Load_TreeSalesMan()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btn_StripRefresh.Click
        Flag = 0
        disableBtnChange()
        txtSalesManNo.Enabled = False
        Load_TreeSalesMan()
        txtSalesManNo.Text = ObjSelesMan.getMaxSelseMan + 1
    End Sub

    Private Sub Clear()


        ' The number is cleared too, so callers that need a next number set it afterwards.
        CmbSalesMan.Text = ""
        txtSalesManNo.Text = ""
        txtSalesManName.Text = ""
        txtCommission.Text = ""
    End Sub

    Private Sub DeleteItem()
        Dim result As MsgBoxResult
        result = MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("Delete"),
           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        ' MsgBoxResult.Yes and DialogResult.Yes share the value 6, so comparing the MessageBox
        ' result this way works.
        If result = MsgBoxResult.Yes Then
            Dim ObjSalesMan As New SelseMan
            Dim RecordEffect As Integer
            ObjSalesMan.SelseManNO = CInt(txtSalesManNo.Text)
            ObjSalesMan.SelseManName = txtSalesManName.Text
            ObjSalesMan.Commission = txtCommission.Text
            RecordEffect = ObjSalesMan.DeleteSelseMan()
            ' Only exactly one affected row is reported as success.
            If RecordEffect = 1 Then
                ShowMessageFunction(ChangeMessages("DeleteSuccessfully"))

            Else
                ShowMessageFunction(ChangeMessages("DeleteNotCompletedSuccessfully"))

            End If
            Clear()
            disableBtnChange()
            Flag = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when the trimmed name is blank, the number is blank or zero, or the commission is
    ''' blank; otherwise it returns 1.
    ''' </summary>
    Private Function Valdation() As Integer
        If Trim(txtSalesManName.Text) = "" Then
            Return -1
        ElseIf txtSalesManNo.Text = "" OrElse txtSalesManNo.Text = 0 Then
            Return -1
        ElseIf txtCommission.Text = "" Then
            Return -1
        End If
        Return 1

    End Function
    ''' <summary>
    ''' Edit state: only Save is usable until a save, refresh or delete resets the buttons.
    ''' </summary>
    Private Sub EnableBtnChange()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
    Private Sub disableBtnChange()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
        btn_StripSave.Enabled = False


    End Sub

    Private Sub txtSalesManNo_Leave(sender As Object, e As EventArgs) Handles txtSalesManNo.Leave
        If Flag = 2 Or Flag = 3 Then

            Dim ObjSalesMan As New SelseMan
            ' Val turns text that isn't a number into 0, which the check below treats as no match.
            ObjSalesMan.SelseManNO = Val(txtSalesManNo.Text)
            Dim tb As DataTable = ObjSalesMan.getAllSelseMan
            ' A number that no salesman has (or 0, which lists them all) leaves the fields alone.
            If tb.Rows.Count = 0 Or ObjSalesMan.SelseManNO = 0 Then
                Exit Sub
            End If
            txtSalesManNo.Text = tb.Rows(0)("SelseManNO")
            txtSalesManName.Text = tb.Rows(0)("SelseManName").ToString
            txtCommission.Text = tb.Rows(0)("Commission")


        End If
    End Sub

    Private Sub TreeSalesMan_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeSalesMan.AfterSelect
        Dim Obj As New SelseMan

        ' A selected salesman's Tag is its number; the root's Tag is 0.
        Obj.SelseManNO = TreeSalesMan.SelectedNode.Tag
        Dim tb As DataTable = Obj.getAllSelseMan
        If tb.Rows.Count = 0 Or TreeSalesMan.SelectedNode.Level = 0 Then
            Exit Sub
        End If
        ' Resets the buttons to browse state but leaves Flag unchanged.
        disableBtnChange()
        txtSalesManNo.Text = tb.Rows(0)("SelseManNO")
        txtSalesManName.Text = tb.Rows(0)("SelseManName")
        txtCommission.Text = tb.Rows(0)("Commission")
    End Sub

    Private Sub txtCommission_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCommission.KeyPress
        ' Each keystroke goes to numeric_ with ValidType.Number.
        numeric_(txtCommission, e, ValidType.Number)
    End Sub

    Private Sub CmbSalesMan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSalesMan.SelectedIndexChanged
        If Flag = 2 Or Flag = 3 Then

            Dim Obj As New SelseMan
            ' SelectedValue is the chosen salesman's number, so the fields load that salesman's
            ' row.
            Obj.SelseManNO = CmbSalesMan.SelectedValue
            Dim tb As DataTable = Obj.getAllSelseMan
            txtSalesManNo.Text = tb.Rows(0)("SelseManNO")
            txtSalesManName.Text = tb.Rows(0)("SelseManName").ToString
            txtCommission.Text = tb.Rows(0)("Commission")


        End If
    End Sub
End Class
