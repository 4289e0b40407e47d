' Shows held sales orders, or purchase holds when bIsPurchaseHold is set, as a grid of buttons
' built from a hold-table query, and hands the user's pick back to the caller. The pick comes back
' through the public fields nTableNumber and nTablebtnPrintProfoma and the shared globals nR_ID
' and hVisitorNo, after which the form closes. CreateFlavers rebuilds the buttons on load, on
' Enter in the customer box and on refresh, and each button's click runs
' DynamicbtnTableHold_Click. The first line of water.txt in the current directory decides whether
' a hold owned by another user (its waterID) may be opened and whether owner colours are shown.
' With IsAutomatic set, the load handler clicks the first enabled button itself, and a timer
' recolours buttons whose order number matches the completed order.
#Region "Imports"

Imports System.IO
Imports System.Runtime.InteropServices


#End Region

Public Class frm_HoldTablesRetrieval
    ''' <summary>
    ''' Stays -1 until a hold is picked, and is set back to -1 when the owner check refuses the
    ''' pick.
    ''' </summary>
    Public nTableNumber As Integer = -1
    ''' <summary>
    ''' Set to 1 only when the clicked button is LawnGreen, which CreateFlavers uses for rows with a
    ''' nonzero btnPrintProfoma.
    ''' </summary>
    Public nTablebtnPrintProfoma As Integer = 0

    Dim oHold_Table As POSBuissnes.Hold_Table
    ''' <summary>
    ''' Sums SumTotal over the rows CreateFlavers builds; the load handler shows it in
    ''' lblTotalValue.
    ''' </summary>
    Dim TotalHold As Decimal = 0
    Dim NumberOfLayers As Integer = 3
    Dim LayerIndex As Integer = 1

    Dim StartX As Integer = 3
    Dim StartY As Integer = 3
    Dim SkipX = 113
    Dim SkipY = 130
    Dim LocationPanel As Integer = 3

    Public TotalFlavors As Double = 0
    Public sNewName As String = String.Empty
    Dim EnableCallCreatFlavers As Boolean

    ''' <summary>
    ''' Parent of the current directory; button images are loaded from its Images subfolder.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    Public bIsPurchaseHold As Boolean = False
    Dim ContentBtn As String = ""

    Sub New(ShowTotals As Boolean)
        Try
            '1 To make the Screen Fit any Language Direction
            SharedFunction.ChangeLayoutLanguage()
            InitializeComponent()


        Catch ex As Exception
            ErrorCs.Log_Error(Name, "New", ex, User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' When True, the load handler picks the first enabled hold and closes without waiting for the
    ''' user.
    ''' </summary>
    Public Property IsAutomatic As Boolean = False
    Private Sub DynamicbtnTableHold_Click(sender As Object, e As EventArgs)
        Try
            Dim btnTableHold As New Button
            btnTableHold = DirectCast(sender, Button)
            ' The button name is "H" followed by SortedNo, so stripping "H" recovers the number;
            ' for example "H12" becomes 12 through implicit conversion.
            nTableNumber = btnTableHold.Name.ToString.Replace("H", "")
            Dim ObjInvoice As New POSBuissnes.Invoice
            Dim WaterFileReader As StreamReader

            ' water.txt is read on every click. If it is missing, the exception goes to the catch
            ' and the form stays open with nothing chosen.
            WaterFileReader = New StreamReader(IO.Directory.GetCurrentDirectory() & "\water.txt")
            Dim WaterRestriction As String
            Dim ObjHoldTable As New POSBuissnes.Hold_Table

            WaterRestriction = WaterFileReader.ReadLine

            WaterFileReader.Close()

            ObjInvoice.iTable_No = nTableNumber
            ' nR_ID and hVisitorNo are shared globals that the caller reads along with
            ' nTableNumber.
            nR_ID = nTableNumber
            hVisitorNo = POSBuissnes.Hold_Table.Get_VisitorNo(nR_ID)
            Dim DtAutoRepair As DataTable

            ' The waterID in the first row of this table marks the hold's owner.
            DtAutoRepair = ObjInvoice.Get_SlaveTable(bSysIsAutoRepair)


            ' The string is compared numerically, so a first line of "1" turns on the owner check.
            ' Only the owner may then open the hold: with User_ID 5, waterID 5 passes, while
            ' waterID 0 or 7 resets all three outputs to -1 and returns with the form still open.
            If WaterRestriction = 1 Then
                Dim waterID As Integer
                Try
                    ' An empty table or a missing column leaves waterID at 0, which counts as an
                    ' unowned hold and is refused.
                    waterID = Val(DtAutoRepair.AsEnumerable.ElementAtOrDefault(0)("waterID"))
                Catch ex As Exception

                End Try

                If waterID = 0 Then
                    If WaterRestriction = 0 Then
                    Else
                        nR_ID = -1
                        nTableNumber = -1
                        hVisitorNo = -1

                        Exit Sub
                    End If
                ElseIf waterID = User_ID Then
                ElseIf waterID <> 0 And waterID <> User_ID Then
                    If WaterRestriction = 0 Then
                    Else
                        nR_ID = -1
                        nTableNumber = -1
                        hVisitorNo = -1

                        Exit Sub
                    End If
                End If
            End If

            If btnTableHold.BackColor = Color.LawnGreen Then
                nTablebtnPrintProfoma = 1
            Else

            End If

            ' Disposing closes the form and returns control to the caller; under Mono the dialog is
            ' closed first, or the sales screen behind it stays disabled.
            Me.Close()
            Me.Dispose()

        Catch ex As Exception
            ErrorCs.Log_Error(Name, "DynamicbtnTableHold_Click", ex, User_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Disposes the previous buttons and then queries holds. Sales holds are filtered by the
    ''' customer box text through GetCustNameFromCard, and purchase holds are queried instead when
    ''' bIsPurchaseHold is set. One button per row goes into a fresh FlowLayoutPanel, which is added
    ''' to flpHoldTables.
    ''' </summary>
    Sub CreateFlavers()
        Try
            Dim flpHoldTable As New FlowLayoutPanel ' NewflowLayoutPanel         
            Dim waterID As Integer
            Dim WaterFileReader As StreamReader

            WaterFileReader = New StreamReader(Directory.GetCurrentDirectory & "\water.txt")
            Dim WaterRestriction As String
            WaterRestriction = WaterFileReader.ReadLine

            WaterFileReader.Close()
            Dim k As Integer = 0

            flpHoldTable.AutoSize = True
            flpHoldTable.Location = New Point(3, 3)
            flpHoldTable.Name = "flpHoldTable"
            flpHoldTable.Size = New Size(1015, 145)
            Dim DtTable As New DataTable

            ' The ToList snapshot lets panels be disposed while the loop runs, since disposing
            ' removes them from the live collection. Background images are disposed because
            ' Image.FromFile keeps the file open until then.
            For Each oldPanel As Control In flpHoldTables.Controls.Cast(Of Control)().ToList()
                For Each oldBtn As Control In oldPanel.Controls
                    If oldBtn.BackgroundImage IsNot Nothing Then oldBtn.BackgroundImage.Dispose()
                Next
                oldPanel.Dispose()
            Next
            flpHoldTables.Controls.Clear()
            If bIsPurchaseHold = False Then
                Dim objhold As New POSBuissnes.Hold_Table
                DtTable = objhold.Get_HoldTable(GetCustNameFromCard(cmdCustumerName.Text))
            Else
                DtTable = POSBuissnes.Hold_Table.Get_PurchaseHoldTable()

            End If

            Dim groupbox As New GroupBox
            groupbox.Location = New Point(StartX, StartY)
            groupbox.TabStop = False

            Dim nCounter As Integer = 0
            Dim ContentBtn As String
            For i As Integer = 0 To DtTable.Rows.Count - 1

                Dim DynamicbtnTableHold As Button = New Button
                DynamicbtnTableHold.Font = New Font("Tahoma", 9.5)
                DynamicbtnTableHold.Size = New System.Drawing.Size(110, 100)
                DynamicbtnTableHold.TabIndex = i
                DynamicbtnTableHold.TextAlign = ContentAlignment.BottomCenter


                ' Rows whose Hold_Status is False get a disabled "Not Used" button.
                If DtTable.Rows(i)("Hold_Status") Then
                    Try
                        ' A blank customer name or one of the listed cash names is treated as a
                        ' walk-in sale, so the label leads with the hold number instead of the
                        ' customer.
                        If DtTable.Rows(i)("CustomerName").ToString() = "" Or DtTable.Rows(i)("CustomerName").ToString() = "Cash Box" Or DtTable.Rows(i)("CustomerName").ToString() = "Cash" Or DtTable.Rows(i)("CustomerName").ToString() = "كاش" Then
                            If bIsPurchaseHold = False Then
                                ' Gives, for example, prefix + "4  2.500  " + HoldTime, then a new
                                ' line with CasheerNo. The "/ " separator appears only when
                                ' OrderNotes is non-empty.
                                DynamicbtnTableHold.Text = LetterInTheHold & DtTable.Rows(i)("Hold_Number") & "  " & Val(DtTable.Rows(i)("SumTotal")).ToString("0.000") & "  " & DtTable.Rows(i)("HoldTime").ToString() & vbNewLine & DtTable.Rows(i)("CasheerNo") & IIf(DtTable.Rows(i)("OrderNotes") = "", "", "/ ") & DtTable.Rows(i)("OrderNotes")
                                ' Kept so the owner's login name can be appended to this text
                                ' further down.
                                ContentBtn = DynamicbtnTableHold.Text
                            Else
                                ' Hold_Number is read as a Boolean here: a nonzero value shows the
                                ' transfer number and supplier, and zero shows a generic label.
                                If DtTable.Rows(i)("Hold_Number") Then
                                    Dim txt As String = SharedFunction.ChangeMessages("PurchaseOrderTransfNo") & DtTable.Rows(i)("MasterTransNo") & " / " & DtTable.Rows(i)("Sup_Name")
                                    DynamicbtnTableHold.Text = txt

                                Else
                                    DynamicbtnTableHold.Text = SharedFunction.ChangeMessages("PurchaseOrder")
                                End If
                                ContentBtn = DynamicbtnTableHold.Text
                            End If

                        Else
                            If bSysIsAutoRepair Then
                                If Trim(DtTable.Rows(i)("Cust_CarNumber").ToString) <> "" Then
                                    DynamicbtnTableHold.Text = DtTable.Rows(i)("CustomerName").ToString & vbNewLine & DtTable.Rows(i)("CarType").ToString & vbNewLine & DtTable.Rows(i)("Cust_CarNumber").ToString
                                    ContentBtn = DynamicbtnTableHold.Text
                                Else
                                    DynamicbtnTableHold.Text = DtTable.Rows(i)("CustomerName").ToString & "  " & Val(DtTable.Rows(i)("SumTotal")).ToString("0.000") & "   " & DtTable.Rows(i)("HoldTime").ToString()
                                    ContentBtn = DynamicbtnTableHold.Text
                                End If
                            Else
                                DynamicbtnTableHold.Text = LetterInTheHold & DtTable.Rows(i)("Hold_Number") & "  " & DtTable.Rows(i)("CustomerName").ToString() & "  " & Val(DtTable.Rows(i)("SumTotal")).ToString("0.000") & "   " & DtTable.Rows(i)("HoldTime").ToString() & vbNewLine & DtTable.Rows(i)("CasheerNo") & IIf(DtTable.Rows(i)("OrderNotes") = "", "", "/ ") & DtTable.Rows(i)("OrderNotes")
                                ContentBtn = DynamicbtnTableHold.Text
                            End If

                        End If
                    Catch ex As Exception
                        ' A failure while building the text shows a message, but the button is
                        ' still created and added.
                        Dim frmMSG As New frm_Msg(Err.Description, False, 0)
                        frmMSG.ShowDialog()
                        Debug.Print(ex.Message)
                    End Try

                    TotalHold = Val(DtTable.Rows(i)("SumTotal")) + TotalHold
                    ' The click handler parses this name back into the hold number.
                    DynamicbtnTableHold.Name = "H" & DtTable.Rows(i)("SortedNo").ToString

                    waterID = 0
                    Try
                        Dim oInvoice As New POSBuissnes.Invoice
                        ' Each row costs one extra query to find its owner.
                        oInvoice.iTable_No = DtTable.Rows(i)("Hold_Number")
                        Dim dtSlave As DataTable = oInvoice.Get_SlaveTable(bSysIsAutoRepair)
                        Try
                            waterID = Val(dtSlave.AsEnumerable.ElementAtOrDefault(0)("waterID"))
                        Catch ex As Exception

                        End Try
                        Dim objUser As New POSBuissnes.User
                        objUser.UserID = waterID
                        If waterID = 0 Then
                            DynamicbtnTableHold.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\Table.png")

                        Else
                            Dim dtuserInfo As DataSet = POSBuissnes.User.GetUserInformations_ByID(waterID, LocalBranchNo, CompID)
                            Dim img_Path = dtuserInfo.Tables(0).Rows(0)("img_Path").ToString

                            ' An owner with no name colour only gets an image, from img_Path or
                            ' the default. An owner with a name colour gets no image, and the
                            ' owner's colours and login name appear only when the restriction is
                            ' off or the owner is the current user.
                            If IsDBNull(dtuserInfo.Tables(0).Rows(0)("CaptenNameHoldColor")) Then
                                If img_Path = "" Then
                                    DynamicbtnTableHold.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\Table.png")
                                Else
                                    DynamicbtnTableHold.BackgroundImage = Image.FromFile(mypath.FullName & "\Images\" & img_Path)

                                End If

                            Else

                                If WaterRestriction = 0 Or (User_ID = waterID) Then

                                    If IsDBNull(dtuserInfo.Tables(0).Rows(0)("CaptenNameHoldColor")) Then
                                    Else
                                        DynamicbtnTableHold.Text = ContentBtn & " " & dtuserInfo.Tables(0).Rows(0)("User_Login_Name")
                                        ' The stored integer is turned into an ARGB colour through
                                        ' Val.
                                        DynamicbtnTableHold.ForeColor = Color.FromArgb(Val(dtuserInfo.Tables(0).Rows(0)("CaptenNameHoldColor")))
                                    End If
                                    If IsDBNull(dtuserInfo.Tables(0).Rows(0)("CaptenBackgroundHoldColor")) Then
                                    Else
                                        DynamicbtnTableHold.BackColor = Color.FromArgb(Val(dtuserInfo.Tables(0).Rows(0)("CaptenBackgroundHoldColor")))
                                    End If

                                End If

                            End If
                        End If

                        DynamicbtnTableHold.FlatStyle = FlatStyle.Standard
                        ' LawnGreen is set after the owner's background, so it overrides that
                        ' colour. The click handler relies on this colour to report a proforma
                        ' hold.
                        If DtTable.Rows(i)("btnPrintProfoma") <> 0 Then
                            DynamicbtnTableHold.BackgroundImageLayout = ImageLayout.Stretch
                            DynamicbtnTableHold.BackColor = Color.LawnGreen
                        Else
                            DynamicbtnTableHold.BackgroundImageLayout = ImageLayout.Stretch
                        End If


                    Catch ex As Exception
                        ' Any failure in the owner lookup leaves the button with its default image
                        ' and standard style.
                        DynamicbtnTableHold.FlatStyle = FlatStyle.Standard
                    End Try

                    ' GreenYellow overrides LawnGreen, so a completed proforma hold does not set
                    ' nTablebtnPrintProfoma when clicked.
                    If DtTable.Rows(i)("OrderStatus") = "Completed" Then
                        DynamicbtnTableHold.BackColor = Color.GreenYellow
                    End If
                Else
                    DynamicbtnTableHold.Text = "Not Used"
                    DynamicbtnTableHold.Enabled = False
                End If
                ' For i = 7 this gives X = 3 + 3×2 = 9 and Y = 3 + 130×1 = 133, because 1.4 is
                ' formatted to "1"; for i = 8, 1.6 rounds to "2". The FlowLayoutPanel arranges its
                ' children in add order, so this location does not decide where a button appears.
                DynamicbtnTableHold.Location = New System.Drawing.Point(StartX + StartX * (i Mod 5), StartY + SkipY * (i / 5).ToString("N0"))

                AddHandler DynamicbtnTableHold.Click, New EventHandler(AddressOf DynamicbtnTableHold_Click)
                AddHandler DynamicbtnTableHold.MouseHover, Sub(sender As Object, e As EventArgs) DynamicBtnTableHold_MouseHover(sender, e)

                If bIsPurchaseHold = False Then
                    DynamicbtnTableHold.Tag = 0
                End If

                flpHoldTable.Controls.Add(DynamicbtnTableHold)
            Next

            flpHoldTables.Controls.Add(flpHoldTable)

            LayerIndex += 1

            ' Focus goes back to the customer box so Enter can filter again right away.
            cmdCustumerName.Select()


        Catch ex As Exception
            ErrorCs.Log_Error(Name, "CreateFlavers", ex, User_ID)
        End Try
    End Sub

    Private Sub DynamicBtnTableHold_MouseHover(sender As Object, e As EventArgs)


    End Sub
    Private Sub DynamicBtnTableHold_MouseLeave(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Returns "" for Nothing or DBNull and the value's text otherwise.
    ''' </summary>
    Private Function HandleNullValue(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        Else
            Return value.ToString()
        End If
    End Function

    Private Sub frmHoldTablesInsert_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            cmdCustumerName.DataSource = POSBuissnes.Customer.SelectAll_CustomerInformationsByIsHold(LocalBranchNo, CompID).Tables(0)
            cmdCustumerName.DisplayMember = "Cust_Name"
            cmdCustumerName.ValueMember = "Cust_ID"
            ' With no item selected, the box text starts empty, so the first CreateFlavers call
            ' uses empty text as its customer filter.
            cmdCustumerName.SelectedIndex = -1
            CreateFlavers()

            Try
                Dim TotalHoldTable As DataTable = POSBuissnes.Hold_Table.GetSumOfTablesValues()
                If TotalHoldTable.Rows.Count > 0 Then
                    ' Shows TotalHold from the CreateFlavers call above, not a value from the
                    ' query; the query's rows only decide whether the label is updated.
                    lblTotalValue.Text = TotalHold.ToString("0.000")
                End If

                Dim TotalBlackCoffeeTable As DataTable = POSBuissnes.Hold_Table.GetSumOfTablesValuesBlack(BlackStart)
                If TotalBlackCoffeeTable.Rows.Count > 0 Then
                End If

            Catch ex As Exception
                ErrorCs.Log_Error(Name, "frmHoldTablesInsert_Load", ex, User_ID)
            End Try

            ' Takes the first panel that has an enabled button. The click handler closes and
            ' disposes the form on success, and Me.Close covers the case where the owner check
            ' refused the pick.
            If IsAutomatic Then
                For Each holdPanel As Control In flpHoldTables.Controls
                    Dim firstHold As Button = holdPanel.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Enabled)
                    If firstHold IsNot Nothing Then
                        DynamicbtnTableHold_Click(firstHold, e)
                        Exit For
                    End If
                Next
                Me.Close()
            End If

        Catch ex As Exception
            ErrorCs.Log_Error(Name, "frmHoldTablesInsert_Load", ex, User_ID)
        End Try
        SharedFunction.ChangeLanguage(Me)
    End Sub


    ''' <summary>
    ''' Enter rebuilds the buttons for whatever customer text is typed.
    ''' </summary>
    Private Sub cmdCustumerName_KeyDown(sender As Object, e As KeyEventArgs) Handles cmdCustumerName.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then
                CreateFlavers()
            End If
        Catch ex As Exception
            ErrorCs.Log_Error(Name, "cmdCustumerName_KeyDown", ex, User_ID)
        End Try

    End Sub

    Private Sub cmdCustumerName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmdCustumerName.KeyPress
        ' Blocks these three characters in the customer box.
        If e.KeyChar = "+" OrElse e.KeyChar = "." OrElse e.KeyChar = "-" Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmdCustumerName_Enter(sender As Object, e As EventArgs) Handles cmdCustumerName.Enter
        If InterfaceLanguage = InterfaceArabic Then
            ChangeLang("Ar")

        Else
            ChangeLang("En")

        End If
    End Sub

    ''' <summary>
    ''' Applies only when no list item is selected and the text is longer than 15 characters. The
    ''' text is split on "^", and there must be more than two parts with a first part of at least 16
    ''' characters. The last 16 characters of that part are used as the card number; for example, an
    ''' 18-character first part drops its first 2 characters. Returns the matched customer's name,
    ''' or the input unchanged when there is no match.
    ''' </summary>
    Private Function GetCustNameFromCard(CadId As String) As String
        Dim card_no() As String
        If cmdCustumerName.SelectedIndex = -1 Then
            If cmdCustumerName.Text.Trim.Length > 15 Then
                card_no = CadId.Split("^")
                If card_no.Length > 2 AndAlso card_no(0).Trim.Length >= 16 Then

                    Dim TbCust As New DataTable
                    TbCust = POSBuissnes.Customer.SelectCustByCard(card_no(0).Trim.Substring(card_no(0).Trim.Length - 16, 16))
                    If TbCust.Rows.Count > 0 Then
                        GetCustNameFromCard = TbCust.Rows(0)("Cust_Name")
                        Return GetCustNameFromCard
                    End If
                End If
            Else

            End If
        End If
        Return CadId
    End Function
    ''' <summary>
    ''' Queries the completed order number once per panel, then reads characters 4 to 6 of each
    ''' button's text, strips spaces and compares the result. For example, " 12" matches order 12
    ''' and turns the button green. A result of 0 skips the panel.
    ''' </summary>
    Private Sub TimerOrderInScreen_Tick(sender As Object, e As EventArgs) Handles TimerOrderInScreen.Tick
        For Each ctrl As Control In flpHoldTables.Controls


            If TypeOf ctrl Is FlowLayoutPanel Then
                Dim OrderNumberCompleted As Integer = Get_OrderNoCompleted()

                For Each ctrlInPanel As Control In ctrl.Controls
                    If TypeOf ctrlInPanel Is Button Then

                        If OrderNumberCompleted = 0 Then Exit For
                        Dim nString As String = ctrlInPanel.Text.Substring(4, 3).Replace(" ", "")

                        If nString = OrderNumberCompleted.ToString Then
                            ctrlInPanel.BackColor = Color.FromArgb(46, 204, 113)
                        End If

                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks ScreenTransactions for the completed order number under "Table_No"; 0 means no
    ''' completed order.
    ''' </summary>
    Private Function Get_OrderNoCompleted() As Integer
        Dim result As Integer = 0

        result = POSBuissnes.ScreenTransactions.Get_OrderNoCompleted("Table_No")

        Return result
    End Function
    Private Sub frm_HoldTablesRetrieval_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Stopping the timer ends the recolouring ticks once the form has closed.
        TimerOrderInScreen.Stop()

    End Sub

    ''' <summary>
    ''' Rebuilds the buttons with the current customer filter.
    ''' </summary>
    Private Sub btn_Refresh_Click(sender As Object, e As EventArgs) Handles btnRefresh12.Click
        CreateFlavers()
    End Sub
End Class
