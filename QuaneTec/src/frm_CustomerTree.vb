' Shows a customer's downline as a grid of buttons, one row per depth and one column per tree
' record, with a money total for the nodes shown. Each change to txt_CustID runs Level_Show, which
' builds a depth-by-record matrix from the node paths, lists it in ListBox1 and hands it to
' CreateTreeNodePanel to draw and total. Clicking a node button, choosing a customer in the combo
' or closing the settings dialog all re-root the view by going through Level_Show again. The
' panel's old buttons are disposed later, on the message loop, because a rebuild can start from
' inside a node button's own Click handler.
Imports POSBuissnes
Public Class frm_CustomerTree
    Sub New()

        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub frmCustomerTree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Client_Identifier(Cmb_D_Customer)

        SharedFunction.ChangeLanguage(Me)


    End Sub

    ''' <summary>
    ''' Binds the combo to the first table of the customer list, with column 0 as the value and
    ''' column 3 as the shown name.
    ''' </summary>
    Public Sub Client_Identifier(ByVal Cmb As ComboBox)
        Dim Client_ds As DataSet
        Client_ds = Customer.GetAll_CustomerInformations(compID, LocalBranchNo)
        Cmb.DataSource = Client_ds.Tables(0)
        Cmb.ValueMember = Client_ds.Tables(0).Columns(0).ToString
        Cmb.DisplayMember = Client_ds.Tables(0).Columns(3).ToString
        OneValueCombo(Cmb)
    End Sub

    Private Sub Level_Show()
        Dim Level(999) As String
        Dim GLevel(999) As String
        Dim GetLevel(999) As String
        Dim Y_Level As Integer = 0
        Dim X_Level As Integer = 0
        Dim SelectCustomer As DataTable
        Dim CustomerTree As DataTable
        Dim CustomerNo As Integer
        Dim Level_ID As Integer
        Dim Main_ID As Integer
        Dim customerInfo As DataSet
        Dim tree_ID As Integer
        Dim pathPrefix As String = ""
        Btn_Main.BackColor = Color.Gold
        customerInfo = Customer.GetCustomerInformations_ByID(Val(txt_CustID.Text), compID, LocalBranchNo)
        If customerInfo.Tables(0).Rows.Count > 0 Then
            Btn_Main.Text = customerInfo.Tables(0).Rows(0).Item(3).ToString
        End If
        ListBox1.Items.Clear()
        lb_Tota.Text = "0.00"
        SelectCustomer = Customer.SelectCustomer_TreeLevel(Val(txt_CustID.Text), compID, LocalBranchNo)

        CustomerTree = Customer.SelectCustomer_TreeByNode(Val(txt_CustID.Text), compID, LocalBranchNo)
        ' Rows come from the tree-level query and columns from the node query, so column i always
        ' belongs to CustomerTree row i; an unfilled cell stays 0 and is drawn later as a blank,
        ' disabled button.
        Dim Full_Arr(SelectCustomer.Rows.Count - 1, CustomerTree.Rows.Count - 1) As Integer

        Y_Level = SelectCustomer.Rows.Count - 1
        X_Level = CustomerTree.Rows.Count - 1

        If CustomerTree.Rows.Count >= 1 Then

            For i = 0 To CustomerTree.Rows.Count - 1
                Dim pathPiece As String = ""
                Dim MyNo As Integer = 0
                Dim Mylevel As Integer = 0

                CustomerNo = CustomerTree.Rows(i)("ID")
                Mylevel = CustomerTree.Rows(i)("Sub_ID")
                Level_ID = CustomerTree.Rows(i)("Level_ID")
                Main_ID = CustomerTree.Rows(i)("Main_ID")
                tree_ID = CustomerTree.Rows(i)("Tree_ID")
                Level(i) = CustomerTree.Rows(i)("Node_ID").ToString

                ' Node_ID is a dash-separated path; splitting on the customer ID leaves more than
                ' one piece only when that ID is in the path. The loop keeps only the last piece,
                ' so depth is its dash count. For example, "3-7-12-15" split on the whole element 7
                ' leaves "12-15-", which gives a depth of 2.
                GetLevel = Split("-" & Level(i) & "-", "-" & Val(txt_CustID.Text) & "-")
                ' A depth of 0 is the node whose path ends in the customer ID: "3-7" split on 7
                ' leaves an empty last piece, and VB Split of "" gives one element. A direct child
                ' such as "3-7-12" lands in row 1. A record whose path lacks the ID leaves its
                ' column all zero.
                If GetLevel.Length > 1 Then
                    For mc = 0 To GetLevel.Length - 1
                        pathPiece = ""
                        pathPiece = GetLevel(mc)
                        pathPiece = pathPrefix & GetLevel(mc)
                        GLevel = Split(pathPiece, "-")
                        MyNo = GLevel.Length - 1
                    Next
                    ' Sub_ID, not ID, is the value stored, so the button in this cell shows and
                    ' opens the Sub_ID customer.
                    Full_Arr(MyNo, i) = Mylevel
                End If
            Next
            Dim rowText As String
            For fo = 0 To SelectCustomer.Rows.Count - 1
                For Fo2 = 0 To CustomerTree.Rows.Count - 1
                    rowText = rowText & Full_Arr(fo, Fo2) & "-"
                Next
                ListBox1.Items.Add(rowText)
                rowText = ""
            Next
            Btn_Main.BackColor = Color.Gold
            CreateTreeNodePanel(Full_Arr, Y_Level, X_Level)
        Else
            ' Wheat marks a customer with no tree records; the matrix then has no columns, so the
            ' panel call below only clears old buttons and resets the total to 0.
            Btn_Main.BackColor = Color.Wheat
            Btn_Main.Text = Val(txt_CustID.Text)
            customerInfo = Customer.GetCustomerInformations_ByID(Val(txt_CustID.Text), compID, LocalBranchNo)
            If customerInfo.Tables(0).Rows.Count > 0 Then
                Btn_Main.Text = customerInfo.Tables(0).Rows(0).Item(3).ToString
            End If
            CreateTreeNodePanel(Full_Arr, Y_Level, X_Level)

        End If

    End Sub
    ''' <summary>
    ''' x is the last row index and y the last column index of Matrix. The callers pass Y_Level (the
    ''' row bound) first.
    ''' </summary>
    Private Sub CreateTreeNodePanel(ByVal Matrix As Object, ByVal x As Object _
      , ByVal y As Object)
        groupItemPNL.VerticalScroll.Visible = True
        groupItemPNL.HorizontalScroll.Visible = True

        ' Columns are laid out right to left from this edge, 95 pixels apart; with a 600-pixel
        ' panel they start at 503, 408, 313 and so on.
        Dim Pnl_Row As Integer = groupItemPNL.Size.Width - 97
        Dim Pnl_Col As Integer = 5

        Dim ColCount As Integer = 0

        Dim GetAll_NodeAtLevel(5) As Double

        Dim DT_Setting As DataTable

        Dim FromLevel As Integer = 0

        Dim Get_St As Integer = 1

        Dim SumColText As Double = 0.0

        ' With no settings row the defaults are all amounts 0, FromLevel 0 and Get_St 1, so the
        ' total stays 0.
        DT_Setting = Customer.GetAll_CustomerTreeSetting(Val(txt_CustID.Text), compID, LocalBranchNo)
        If DT_Setting.Rows.Count >= 1 Then
            GetAll_NodeAtLevel(0) = DT_Setting.Rows(0).Item("Level1")
            GetAll_NodeAtLevel(1) = DT_Setting.Rows(0).Item("Level2")
            GetAll_NodeAtLevel(2) = DT_Setting.Rows(0).Item("Level3")
            GetAll_NodeAtLevel(3) = DT_Setting.Rows(0).Item("Level4")
            GetAll_NodeAtLevel(4) = DT_Setting.Rows(0).Item("Level5")

            GetAll_NodeAtLevel(5) = DT_Setting.Rows(0).Item("All_level")
            FromLevel = DT_Setting.Rows(0).Item("Up_Tolevel")
            Get_St = DT_Setting.Rows(0).Item("G_St")

        End If
        Dim oldNodes(groupItemPNL.Controls.Count - 1) As Control
        groupItemPNL.Controls.CopyTo(oldNodes, 0)
        groupItemPNL.Controls.Clear()
        ' Disposal is queued with BeginInvoke so that the button whose Click started this rebuild
        ' isn't disposed while its handler is still running.
        If oldNodes.Length > 0 Then Me.BeginInvoke(New Action(Of Control())(AddressOf DisposeOldNodes), New Object() {oldNodes})
        For rowCount As Integer = 0 To x
            Dim difPointY As Integer = rowCount * 50
            Dim myCoulurRnom As New Random
            ' Red and green grow by 50 per row, and FromArgb accepts only 0-255, so from row 6
            ' they stay at 255.
            Dim myColurR As Integer = Math.Min(255, 0 + difPointY)
            Dim myColurG As Integer = Math.Min(255, 0 + difPointY)
            Dim myColurB As Integer = 240 + difPointY
            For i = 0 To y

                ' The inner loop runs y+1 times, so ColCount is y+1 at the start of each new row
                ' and goes back to 0 there.
                If ColCount > y Then ColCount = 0
                Dim SubNode As New Button

                SubNode.FlatStyle = FlatStyle.Popup

                SubNode.Font = New System.Drawing.Font("Aharoni", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                SubNode.ForeColor = System.Drawing.Color.Gold
                SubNode.BackColor = Color.FromArgb(myColurR, myColurG, 250)


                ' Each cell is looked up, even a 0 cell. The customer's name column 3 becomes the
                ' button text.
                Dim customerInfo As DataSet = Customer.GetCustomerInformations_ByID(Matrix(rowCount, i), compID, LocalBranchNo)
                If customerInfo.Tables(0).Rows.Count > 0 Then
                    SubNode.Text = customerInfo.Tables(0).Rows(0).Item(3).ToString
                End If
                ' The Name holds the customer ID that DynamicButtonGroup_Click writes back into
                ' txt_CustID.
                SubNode.Name = Matrix(rowCount, i)
                SubNode.Size = New System.Drawing.Size(60, 55)
                SubNode.TextAlign = System.Drawing.ContentAlignment.BottomRight
                SubNode.UseVisualStyleBackColor = True
                If Matrix(rowCount, i) <> 0 Then
                    ' With FromLevel 0 the test rowCount <= -1 never holds, so each filled node
                    ' adds All_level whatever Get_St is.
                    If FromLevel = 0 Then
                        If Get_St = 1 Then
                            SumColText = SumColText + GetAll_NodeAtLevel(5)
                        Else
                            If rowCount <= FromLevel - 1 Then
                                SumColText = SumColText + GetAll_NodeAtLevel(rowCount)

                            Else
                                SumColText = SumColText + GetAll_NodeAtLevel(5)

                            End If
                        End If
                    Else

                        ' With FromLevel above 0, only rows 0 to FromLevel-1 count. Example:
                        ' FromLevel 2, Get_St 0, Level1 10, Level2 5, with two nodes in row 0 and
                        ' three in row 1, gives 2*10 + 3*5 = 35, and nodes in deeper rows add
                        ' nothing.
                        If rowCount <= FromLevel - 1 Then
                            If Get_St = 1 Then
                                SumColText = SumColText + GetAll_NodeAtLevel(5)
                            Else
                                SumColText = SumColText + GetAll_NodeAtLevel(rowCount)

                            End If

                        End If


                    End If
                    AddHandler SubNode.Click, AddressOf DynamicButtonGroup_Click

                End If

                ' Empty cells get no Click handler and are disabled, so only real customers can
                ' re-root the tree.
                If Matrix(rowCount, i) = 0 Then
                    SubNode.Text = ""
                    SubNode.Enabled = False
                End If
                SubNode.Location = New Point((Pnl_Row - (95 * (ColCount))), Pnl_Col + (75 * rowCount))
                groupItemPNL.Controls.Add(SubNode)
                ColCount = ColCount + 1
            Next
        Next
        lb_Tota.Text = Val(SumColText)
    End Sub

    ''' <summary>
    ''' Each button got its own Font when it was created, so that font is disposed with it. The
    ''' shared default font and the panel's font are kept.
    ''' </summary>
    Private Sub DisposeOldNodes(ByVal oldNodes As Control())
        For Each oldNode As Control In oldNodes
            Dim oldFont As Font = oldNode.Font
            oldNode.Dispose()
            If oldFont IsNot Control.DefaultFont AndAlso oldFont IsNot groupItemPNL.Font Then oldFont.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Setting txt_CustID raises TextChanged, which rebuilds the tree around the clicked customer
    ''' before the two lines below run. Those lines then set the main button's text from the clicked
    ''' button.
    ''' </summary>
    Private Sub DynamicButtonGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mybtn As New Button
        mybtn = sender

        txt_CustID.Text = mybtn.Name
        Btn_Main.BackColor = Color.Gold
        Btn_Main.Text = mybtn.Text

    End Sub

    Private Sub txt_CustID_TextChanged(sender As Object, e As EventArgs) Handles txt_CustID.TextChanged
        Level_Show()
    End Sub

    Private Sub Cmb_D_Customer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cmb_D_Customer.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' SelectionChangeCommitted fires only for a selection made by the user, not when the
    ''' DataSource binding sets the index, so loading the form doesn't re-root the tree.
    ''' </summary>
    Private Sub Cmb_D_Customer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Cmb_D_Customer.SelectionChangeCommitted

        txt_CustID.Text = Cmb_D_Customer.SelectedValue.ToString
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Setting.Click
        ' The current customer ID goes to User_Tree and into the dialog's text box before the
        ' modal dialog opens.
        User_Tree = txt_CustID.Text
        Using Frm As New frm_CustomerTree_Settinges


            Frm.txtUser_Tree.Text = User_Tree
            Frm.ShowDialog()
            Frm.Dispose()
        End Using
        ' Rebuilding after the dialog closes applies any level amounts or rules changed there to
        ' the total.
        Level_Show()
    End Sub

End Class
