' Shows held orders as a grid of buttons so the user can pick one and hand its number back to the
' caller. CreatFlavers builds the grid, and it runs on load and again whenever the user commits a
' customer choice or presses Enter in the customer box. Clicking an active button stores its
' number in nTableNumber and closes the form, so the caller reads that field after the form
' closes. Set bIsPurchaseHold before the form loads, because it decides which data source fills
' the grid.
Imports DrawingFont = System.Drawing.Font
Imports POSBuissnes
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Public Class frm_DTablesRetrieval
    ''' <summary>
    ''' Stays at -1 unless a held-order button is clicked, so a caller can treat -1 as "nothing
    ''' chosen".
    ''' </summary>
    Public nTableNumber As Integer = -1
    ''' <summary>
    ''' Branch passed in by the caller; on load it is preselected in the branch combo, which is then
    ''' locked.
    ''' </summary>
    Dim SelectedBranch As Integer
    Dim oHold_Table As Hold_Table
    Dim NumberOfLayers As Integer = 3
    Dim LayerIndex As Integer = 1
    Dim StartX As Integer = 3
    Dim StartY As Integer = 3
    Dim SkipX As Object = 113
    Dim SkipY As Object = 130
    Dim LocationPanel As Integer = 3
    Public TotalFlavors As Double = 0.0
    Public sNewName As String = String.Empty 'This Is Value For Add New Name For Customer At Pos
    Dim EnableCallCreatFlavers As Boolean
    ''' <summary>
    ''' Parent of the process's current working directory, not of the executable; the "Not Used"
    ''' button image is loaded from its Images subfolder, so a different working directory changes
    ''' which file is read.
    ''' </summary>
    Dim mypath As DirectoryInfo = New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    ''' <summary>
    ''' Switches CreatFlavers from the customer and branch filtered list to the purchase hold list,
    ''' and stops the per-button IsOrder tag from being written.
    ''' </summary>
    Public bIsPurchaseHold As Boolean = False
    ''' <summary>
    ''' Applies the layout language before the designer controls are created, then shows or hides
    ''' both total labels together according to ShowTotals.
    ''' </summary>
    Sub New(ShowTotals As Boolean, ByVal _SelectedBranch As Integer)


        ' This call is required by the designer
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Label1.Visible = ShowTotals
        lblTableTotalValue.Visible = ShowTotals
        SelectedBranch = _SelectedBranch
    End Sub
    ''' <summary>
    ''' Button names are "H" followed by the row's SortedNo, so stripping "H" leaves that number,
    ''' which is converted implicitly to Integer for the caller.
    ''' </summary>
    Private Sub DynamicbtnTableHold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim item As Button = New Button()
        item = CType(sender, Button)

        nTableNumber = item.Name.ToString.Replace("H", "")
        Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the whole button grid from the database; if the connection test fails it only shows
    ''' a message and leaves the existing grid in place.
    ''' </summary>
    Public Sub CreatFlavers()
        Try
            If TestConniction.TestSqlConn() = True Then
                Dim flp As FlowLayoutPanel = New FlowLayoutPanel()
                flp.AutoSize = True
                flp.Location = New Point(3, 3)
                flp.Name = "flpHoldTable"
                flp.Size = New System.Drawing.Size(904, 130)
                Dim dtHoldTables As DataTable = New DataTable()

                ' The controls are copied to an array before clearing, so the old panels can still
                ' be reached after they are removed from the container.
                Dim oldPanels(flpHoldTables.Controls.Count - 1) As Control
                flpHoldTables.Controls.CopyTo(oldPanels, 0)
                flpHoldTables.Controls.Clear()
                For Each oldPanel As Control In oldPanels
                    For Each oldButton As Control In oldPanel.Controls
                        ' Every button gets its own Font object and may hold an image loaded from
                        ' a file, so both are released here; otherwise each rebuild would leak
                        ' them and keep the image file open.
                        If oldButton.BackgroundImage IsNot Nothing Then oldButton.BackgroundImage.Dispose()
                        If oldButton.Font IsNot oldPanel.Font Then oldButton.Font.Dispose()
                    Next
                    oldPanel.Dispose()
                Next
                If bIsPurchaseHold = False Then
                    Dim oHold_Table As Hold_Table = New Hold_Table()
                    ' The customer value is -1 when the "all" row added on load is selected.
                    dtHoldTables = oHold_Table.Get_DTable(cmdCustumerName.SelectedValue, cmbBranchCallCenter.SelectedValue)
                Else
                    dtHoldTables = Hold_Table.Get_PurchaseHoldTable()
                End If

                Dim gp = New GroupBox()
                gp.Location = New Point(StartX, StartY)
                gp.TabStop = False
                Dim h As Integer = 0

                For i As Integer = 0 To dtHoldTables.Rows.Count - 1
                    Dim DynamicbtnTableHold As Button = New Button()
                    DynamicbtnTableHold.Font = New DrawingFont("Tahoma", CSng(8))
                    DynamicbtnTableHold.Size = New Size(100, 95)

                    DynamicbtnTableHold.TabIndex = i
                    DynamicbtnTableHold.TextAlign = ContentAlignment.BottomCenter

                    ' Rows whose Hold_Status is true become clickable buttons; all other rows
                    ' become disabled "Not Used" placeholders.
                    If dtHoldTables.Rows(i)("Hold_Status") Then
                        Try

                            ' Walk-in or cash customers, meaning an empty name or one of the
                            ' listed cash names, are labelled with the hold letter, the hold
                            ' number and the total to three decimals, for example hold 12 with
                            ' total 4.5 shows as the letter, 12, then 4.500.
                            If dtHoldTables.Rows(i)("CustomerName").ToString = "" Or dtHoldTables.Rows(i)("CustomerName").ToString = "Cash Box" Or dtHoldTables.Rows(i)("CustomerName").ToString = "Cash" Or dtHoldTables.Rows(i)("CustomerName").ToString = "كاش" Then
                                DynamicbtnTableHold.Text = LetterInTheHold & dtHoldTables.Rows(i)("Hold_Number") & "  " & Val(dtHoldTables.Rows(i)("SumTotal")).ToString("0.000")
                            Else
                                If dtHoldTables.Rows(i)("IsLocalOrder") Then
                                    ' Local orders whose NumberOfPrint is exactly 10 are drawn in
                                    ' green with different label wording; all other local orders
                                    ' are drawn in black.
                                    If (dtHoldTables.Rows(i)("NumberOfPrint") = 10) Then
                                        DynamicbtnTableHold.ForeColor = Color.Green
                                        DynamicbtnTableHold.Tag = dtHoldTables.Rows(i)("CustomerName").ToString() & "  " & dtHoldTables.Rows(i)("Phone1").ToString() & " تاريخ التسليم  هاتفيا " & Format(dtHoldTables.Rows(i)("Ddate"), "dd/MM/yyyy") & " " & Format(dtHoldTables.Rows(i)("Dtime"), "hh:mm tt")
                                        DynamicbtnTableHold.Text = dtHoldTables.Rows(i)("CustomerName").ToString() & "  " & dtHoldTables.Rows(i)("Phone1").ToString() & " تاريخ التسليم هاتفيا " & Format(dtHoldTables.Rows(i)("Ddate"), "dd/MM/yyyy") & " " & Format(dtHoldTables.Rows(i)("Dtime"), "hh:mm tt")
                                    Else
                                        DynamicbtnTableHold.ForeColor = Color.Black
                                        DynamicbtnTableHold.Tag = dtHoldTables.Rows(i)("CustomerName").ToString() & "  " & dtHoldTables.Rows(i)("Phone1").ToString() & "    تاريخ التسليم  " & Format(dtHoldTables.Rows(i)("Ddate"), "dd/MM/yyyy") & " " & Format(dtHoldTables.Rows(i)("Dtime"), "hh:mm tt")
                                        DynamicbtnTableHold.Text = dtHoldTables.Rows(i)("CustomerName").ToString() & "  " & dtHoldTables.Rows(i)("Phone1").ToString() & "    تاريخ التسليم  " & Format(dtHoldTables.Rows(i)("Ddate"), "dd/MM/yyyy") & " " & Format(dtHoldTables.Rows(i)("Dtime"), "hh:mm tt")
                                    End If

                                    Dim dt As DataTable = New DataTable()
                                    Dim oCustBranchTable As Hold_Table = New Hold_Table()
                                    ' The branch is looked up by the customer's phone and its name
                                    ' is appended in the interface language; an empty result makes
                                    ' Rows(0) throw, which the inner Catch turns into a message
                                    ' while the button is still added.
                                    dt = oCustBranchTable.Get_CustBranch(dtHoldTables.Rows(i)("Phone1"))
                                    If InterfaceLanguage = InterfaceArabic Then
                                        DynamicbtnTableHold.Tag = DynamicbtnTableHold.Tag & " " & dt.Rows(0)("BranchNameAr")
                                        DynamicbtnTableHold.Text = DynamicbtnTableHold.Text & " " & dt.Rows(0)("BranchNameAr")
                                    Else

                                        DynamicbtnTableHold.Tag = DynamicbtnTableHold.Tag & " " & dt.Rows(0)("BranchNameEn")
                                        DynamicbtnTableHold.Text = DynamicbtnTableHold.Text & " " & dt.Rows(0)("BranchNameEn")
                                    End If

                                Else
                                    DynamicbtnTableHold.Tag = dtHoldTables.Rows(i)("CustomerName").ToString() & "  " & dtHoldTables.Rows(i)("Phone1").ToString() & "    تاريخ التسليم  " & Format(dtHoldTables.Rows(i)("Ddate"), "dd/MM/yyyy") & " " & Format(dtHoldTables.Rows(i)("Dtime"), "hh:mm tt")
                                    DynamicbtnTableHold.Text = dtHoldTables.Rows(i)("CustomerName").ToString() & "  " & dtHoldTables.Rows(i)("Phone1").ToString() & "    تاريخ التسليم  " & Format(dtHoldTables.Rows(i)("Ddate"), "dd/MM/yyyy") & " " & Format(dtHoldTables.Rows(i)("Dtime"), "hh:mm tt")
                                    DynamicbtnTableHold.ForeColor = Color.Black
                                End If
                            End If
                        Catch ex As Exception
                            Dim msg As frm_Msg = New frm_Msg(Err.Description, False, 0)
                            msg.ShowDialog()
                        End Try
                        ' The name carries SortedNo, which the click handler converts back into
                        ' the number it returns.
                        DynamicbtnTableHold.Name = "H" & dtHoldTables.Rows(i)("SortedNo").ToString()
                        Try
                            DynamicbtnTableHold.BackgroundImageLayout = ImageLayout.Stretch
                            DynamicbtnTableHold.FlatStyle = FlatStyle.Standard
                        Catch
                            DynamicbtnTableHold.FlatStyle = FlatStyle.Standard
                        End Try
                    Else
                        DynamicbtnTableHold.BackgroundImageLayout = ImageLayout.Stretch
                        DynamicbtnTableHold.BackgroundImage = Bitmap.FromFile(mypath.FullName & "\Images\Delivery.jpg")

                        DynamicbtnTableHold.Text = "Not Used"
                        DynamicbtnTableHold.Enabled = False
                    End If

                    ' Position is 3 plus 3 times the column (i Mod 5) across, and 3 plus 130 times
                    ' the rounded value of i/5 down; for example i = 7 gives (9, 133), and because
                    ' "N0" rounds, i = 8 gives a row factor of 2.
                    DynamicbtnTableHold.Location = New Point(StartX + StartX * (i Mod 5), StartY + SkipY * ((i / 5).ToString("N0")))
                    AddHandler DynamicbtnTableHold.MouseHover, AddressOf DynamicbtnTableHold_MouseHover
                    AddHandler DynamicbtnTableHold.MouseLeave, AddressOf DynamicbtnTableHold_MouseLeave
                    AddHandler DynamicbtnTableHold.Click, AddressOf DynamicbtnTableHold_Click
                    If bIsPurchaseHold = False Then
                        ' In normal mode this replaces the customer text stored in Tag, so the
                        ' descriptive Tag survives only in purchase hold mode.
                        DynamicbtnTableHold.Tag = dtHoldTables.Rows(i)("IsOrder").ToString()
                    End If
                    flp.Controls.Add(DynamicbtnTableHold)
                Next i

                flpHoldTables.Controls.Add(flp)
                ' Counts the rebuilds done in this form's lifetime.
                LayerIndex += 1
            Else
                Dim msg As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("ConnectLinkedServer"), False, 0)
                msg.ShowDialog()
            End If

        Catch ex As Exception
            Branchs.WriteErrorMessag(ex.Message)
            Dim msg As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("ConnectLinkedServer"), False, 0)
            msg.ShowDialog()
        End Try
    End Sub
    Private Sub FillBranchesCallCenter()
        'fill comBox Branches
        Dim dt As New DataTable
        ' Only the call-center branch list is shown, with Arabic names as display text and
        ' BranchNo as the value that is passed to the hold-table query.
        dt = Branchs.GetAll_BranchsInformationsBranches(variables.CompID, False)
        cmbBranchCallCenter.DataSource = dt
        cmbBranchCallCenter.DisplayMember = "BranchNameAr"
        cmbBranchCallCenter.ValueMember = "BranchNo"
    End Sub

    Private Sub frmHoldTablesInsert_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try

            Dim dt As New DataTable

            ' A placeholder row with id -1, labelled "all", is inserted first so the default
            ' selection asks for holds of every customer.
            dt = Customer.GetAll_CustomerInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
            Dim dr As DataRow = dt.NewRow()
            dr("Cust_ID") = "-1"
            dr("Cust_Name") = "الكل"
            dt.Rows.InsertAt(dr, 0)
            cmdCustumerName.DataSource = dt
            cmdCustumerName.DisplayMember = "Cust_Name"
            cmdCustumerName.ValueMember = "Cust_ID"


            FillBranchesCallCenter()
            ' The branch must be set before CreatFlavers runs, because the query reads it; the
            ' combo is then disabled so the user cannot change it.
            cmbBranchCallCenter.SelectedValue = SelectedBranch
            cmbBranchCallCenter.Enabled = False
            CreatFlavers()

            Try
                ' The first cell of the result is the overall total, and Val turns a null or
                ' non-numeric value into 0.000; any failure here is ignored so the form still
                ' opens.
                Dim dtTableTotalValue As DataTable = Hold_Table.GetSumOfTablesDValues()
                If dtTableTotalValue.Rows.Count > 0 Then
                    lblTableTotalValue.Text = Val(dtTableTotalValue.Rows(0)(0).ToString()).ToString("0.000")
                Else
                    lblTableTotalValue.Text = "0.000"
                End If
            Catch ex As Exception

            End Try
            ' In auto-repair mode the form is moved to the top of the screen, keeping its
            ' horizontal position.
            If bSysIsAutoRepair = True Then
                StartPosition = FormStartPosition.Manual
                Location = New Point(Location.X, 0)
            End If
            Call SharedFunction.ChangeLanguage(Me)
        Catch ex As Exception
            Branchs.WriteErrorMessag(ex.Message)
            Dim msg As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("ConnectLinkedServer"), False, 0)
            msg.ShowDialog()
            ' Any other load failure is logged, reported as a connection problem and closes the
            ' form, so nTableNumber stays at -1.
            Me.Close()
        End Try


    End Sub

    Private Sub lblTableTotalValue_Click(sender As Object, e As EventArgs) Handles lblTableTotalValue.Click

    End Sub

    Private Sub cmdCustumerName_KeyDown(sender As Object, e As KeyEventArgs) Handles cmdCustumerName.KeyDown
        If e.KeyCode = Keys.Enter Then
            CreatFlavers()
        End If
    End Sub

    Private Sub cmdCustumerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmdCustumerName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Hovering highlights the button and clears its Tag text.
    ''' </summary>
    Private Sub DynamicbtnTableHold_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim item As Button = New Button()
        item = CType(sender, Button)
        item.BackColor = Color.Green
        item.Tag = ""

    End Sub

    Private Sub DynamicbtnTableHold_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim item As Button = New Button()
        item = CType(sender, Button)
        item.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user selection, not on the programmatic data binding
    ''' in Load, so the grid is not rebuilt several times during startup.
    ''' </summary>
    Private Sub cmdCustumerName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmdCustumerName.SelectionChangeCommitted
        CreatFlavers()
    End Sub

    Private Sub cmbBranchCallCenter_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBranchCallCenter.SelectionChangeCommitted
        CreatFlavers()
    End Sub
End Class
