''' <summary>
''' A Windows form for linking items to alternative codes. It builds a three-level tree: a red root,
''' one node per item from the alternatives data, and that item's alternative codes beneath it.
''' Choosing a node fills the item and alternative boxes. Typing an item code looks up its
''' description, which saving requires. The toolbar switches between a read mode (DisableControls),
''' with New and Exit enabled, and an edit mode (EnableControls), with Save enabled, and the tree is
''' rebuilt after each save, delete or refresh.
''' </summary>
Public Class frm_AlternativeProducts

    Public Sub New()


        ' Called before InitializeComponent, so it runs before any control on the form exists.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

    End Sub

    Private Sub frmAlternativeProducts_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call gModule.VisibleBtn(Me, MdiParent)
    End Sub

    Private Sub frmAlternativeProducts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SharedFunction.ChangeToolStripLanguage(ToolStrip1)
        Call Load_TreeProducts()  'to add items to treelist
        ' Opens in read mode: the text boxes are locked, and of the buttons it sets only New and
        ' Exit are enabled.
        Call DisableControls()
        If modGame.bSysIsAutoRepair Then
            ' Manual start position is needed so the new Location is used; the form keeps its X
            ' and is pinned to the top edge.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
        Call SharedFunction.ChangeLanguage(Me)

    End Sub

    Private Sub Load_TreeProducts()
        TreeProduct.Nodes.Clear()

        Dim ParentNode As New TreeNode(CStr(SharedFunction.ChangeMessages("AlternativeItems")))
        ParentNode.Tag = 0

        Dim dtCategory As DataTable
        dtCategory = POSBuissnes.AlternativeItems.GetAll_BarcodeItems()
        ' In each row, column 0 is the item code (used as tag and lookup key), column 1 the name
        ' shown in Arabic and column 2 the name shown otherwise.
        For i As Integer = 0 To dtCategory.Rows.Count - 1
            Dim category As TreeNode
            If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
                category = New TreeNode(dtCategory.Rows.Item(i).Item(1).ToString)
            Else
                category = New TreeNode(dtCategory.Rows.Item(i).Item(2).ToString)
            End If
            category.Tag = dtCategory.Rows.Item(i).Item(0).ToString

            Dim dtMain As DataTable

            ' One query per item, so a list of N items costs N+1 queries per rebuild.
            dtMain = POSBuissnes.AlternativeItems.GetAlternativeItems_ByID(dtCategory.Rows.Item(i).Item(0).ToString)


            For c As Integer = 0 To dtMain.Rows.Count - 1
                ' Alternatives are shown by their code; the first column serves as both text and
                ' tag.
                Dim main As New TreeNode(dtMain.Rows.Item(c).Item(0).ToString)
                main.Tag = dtMain.Rows.Item(c).Item(0).ToString
                category.Nodes.Add(main)
            Next
            ParentNode.Nodes.Add(category)

        Next
        TreeProduct.Nodes.Add(ParentNode)
        ParentNode.ForeColor = Color.Red


    End Sub


    ''' <summary>An item chosen in the tree shows its code; one of its alternatives shows the pair, for Delete.</summary>
    Private Sub TreeUnit_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeProduct.AfterSelect
        If e.Node.Level = 0 Then Exit Sub
        DisableControls()
        ' A level-1 node is an item, so its own tag is used; a level-2 node is an alternative, so
        ' its parent's tag is used. Choosing alternative A under item X gives X and A with Delete
        ' enabled. Setting this box also fires the description lookup.
        txtP_No1.Text = If(e.Node.Level = 1, e.Node.Tag, e.Node.Parent.Tag)
        TextBox19.Text = If(e.Node.Level = 2, e.Node.Tag, "")
        btn_StripDelete.Enabled = e.Node.Level = 2
    End Sub

#Region "ToolStrip"
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click

        EnableControls()
        ClearComponetns()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripDelete.Click
        DeleteRecord()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripSave.Click
        AddNewRecord()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripRefresh.Click
        DisableControls()
        ClearComponetns()
        Load_TreeProducts()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Functions"

    ''' <summary>Links the alternative code to the item, which must be a known item.</summary>
    Private Sub AddNewRecord()
        ' Checks run in order, and the first one that fails stops the save.
        If txtP_No1.Text.Trim = "" Then
            ShowMessageFunction("PleaseEnterItemNo")
            txtP_No1.Focus()
            Exit Sub
        End If
        ' An empty description means the lookup in txtUnitID_TextChanged found no product for this
        ' code.
        If txtP_EDesc1.Text = "" Then
            ShowMessageFunction("ItemNotFound")
            txtP_No1.Focus()
            Exit Sub
        End If
        If TextBox19.Text.Trim = "" Then
            ShowMessageFunction("Analternativesubstanceshouldbeintroduced")
            TextBox19.Focus()
            Exit Sub
        End If
        ' Only a return value of 1 counts as success. Any other value shows no message and leaves
        ' the form in edit mode with its text intact.
        If New POSBuissnes.AlternativeItems().AddAlternativeItems(txtP_No1.Text.Trim, TextBox19.Text.Trim) = 1 Then
            ShowMessageFunction("SavedSuccessfully")
            DisableControls()
            ClearComponetns()
            Load_TreeProducts()
        End If
    End Sub


    ''' <summary>Removes the alternative shown from the item shown (chosen in the tree).</summary>
    Private Sub DeleteRecord()
        ' No is the default button, so pressing Enter cancels the delete.
        If MessageBox.Show(ChangeMessages("AreyousureyouwanttoDelete"), ChangeMessages("DeleteRecord"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        POSBuissnes.AlternativeItems.RemoveAlternativeItems(txtP_No1.Text, TextBox19.Text)
        ShowMessageFunction("DeleteSuccessfully")
        ClearComponetns()
        Load_TreeProducts()
        EnableButtons()
    End Sub

    Private Sub EnableControls()
        txtP_No1.Enabled = True
        TextBox19.Enabled = True
        ' Among the buttons it sets, Save is the only one left enabled, so Exit stays off until
        ' the record is saved or refreshed.
        DisableButtons()
        txtP_No1.Focus()
    End Sub

    Private Sub EnableButtons()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = True
        btn_StripSave.Enabled = False
    End Sub

    Private Sub DisableControls()
        txtP_No1.Enabled = False
        TextBox19.Enabled = False
        ' In the shown code the description box is only ever disabled; it is filled solely by the
        ' lookup on the item code.
        txtP_EDesc1.Enabled = False
        EnableButtons()
    End Sub

    Private Sub DisableButtons()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripExit.Enabled = False
        btn_StripSave.Enabled = True
    End Sub

    Private Sub ClearComponetns()
        ' Clearing the item code fires TextChanged, which runs one lookup with an empty code.
        txtP_No1.Clear()
        txtP_EDesc1.Clear()
        TextBox19.Clear()
    End Sub

#End Region

    ''' <summary>The item's description follows its code, and stays empty for an unknown code.</summary>
    Private Sub txtUnitID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtP_No1.TextChanged
        ' Runs on every change to the code, so each keystroke costs one query. Only the first
        ' table of the result is read.
        Dim dt As DataTable = POSBuissnes.Product.GetProductInformations_ByID(txtP_No1.Text.Trim, CompID, LocalBranchNo).Tables(0)
        txtP_EDesc1.Text = If(dt.Rows.Count = 0, "", dt.Rows(0)(If(modGame.InterfaceLanguage = modGame.InterfaceArabic, "P_ADesc", "P_EDesc")).ToString)
    End Sub

    Private Sub frmAlternativeProducts_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' key codes
        If e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab, moving focus to the next control.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
