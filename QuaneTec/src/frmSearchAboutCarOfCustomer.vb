' Lets the user pick a customer and one of that customer's cars, enter the car's current odometer
' reading, and see the distance since the last invoiced reading along with per-item service
' information. A car can be chosen through the customer combo, a click on the car grid, a typed
' car number, or a swiped card string. The handlers share nCutomerID, sCarNumber, CurrentCounter
' and dtCustomerCars, and each new car selection resets CurrentCounter to 0. While a nonzero car
' number is held and no reading has been accepted, both the select button and closing the form are
' blocked. Otherwise isDoneAndSave is set and the form disposes itself.
Imports POSBuissnes

Public Class frmSearchAboutCarOfCustomer
    ''' <summary>
    ''' Set by the caller before the form loads. Load selects it in the combo, and every later
    ''' change of customer or car overwrites it.
    ''' </summary>
    Public nCutomerID As Integer
    ''' <summary>
    ''' Holds the selected car number. It is 0 when nothing is selected and -1 after an unknown
    ''' card. Together with CurrentCounter it decides whether the form may close.
    ''' </summary>
    Public sCarNumber As String
    ''' <summary>
    ''' Becomes True only on the close path that passes the counter check, so the caller can tell a
    ''' completed selection from a blocked one.
    ''' </summary>
    Public isDoneAndSave As Boolean = False
    ''' <summary>
    ''' Holds the odometer reading accepted by CalculateTheDistance. It goes back to 0 on every car
    ''' change, so each car needs its own reading.
    ''' </summary>
    Public CurrentCounter As Integer = 0
    Dim dtAllCustomer As DataTable
    Dim dtCustomerCars As DataTable
    ''' <summary>
    ''' Both images are loaded on first use in GridFormat and then shared by every row.
    ''' </summary>
    Private happyFaceImage As Image
    Private sadFaceImage As Image

    Private Sub frmSearchAboutCarOfCustomer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' Repeats the btnGetSelected check for closing by any other means. If a car is selected but no
    ''' reading has been accepted, e.Cancel keeps the form open.
    ''' </summary>
    Private Sub frmSearchAboutCarOfCustomer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If sCarNumber <> 0 And CurrentCounter = 0 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("shouldentercurrentcounter"), False, 0)
            frmMsg.ShowDialog()
            Txt_CurrentCounter.Focus()
            frmMsg.Dispose()
            e.Cancel = True
        Else

            isDoneAndSave = True
            ' These tables are assigned in Load, so this path depends on Load having run first.
            dtAllCustomer.Dispose()
            dtCustomerCars.Dispose()
            Me.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' The customer list must be bound before SelectedValue is set, because the combo can only
    ''' select a value that exists in its data source.
    ''' </summary>
    Private Sub frmSearchAboutCarOfCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(gvItemInformationByName)
        SharedFunction.ChangeLanguageGrid(GridVeiwInfo)

        Call FillAllCustomer()
        cmbCustomerName.SelectedValue = nCutomerID

        Call FillAllCarOfCustomer(nCutomerID)

        ' When the global auto-repair flag is on, the form moves to the top of the screen and
        ' keeps its horizontal position.
        If bSysIsAutoRepair Then
            StartPosition = FormStartPosition.Manual
            Location = New Point(Location.X, 0)
        End If
        ' Preselects the customer's first car. The TabIndex swap puts the counter box ahead of the
        ' car number box.
        If dtCustomerCars.Rows.Count <> 0 Then

            txt_carno.Text = dtCustomerCars.Rows(0).Item("Cust_CarNumber")
            sCarNumber = Val(txt_carno.Text)
            Txt_CurrentCounter.TabIndex = 0
            txt_carno.TabIndex = 1
        End If
        CurrentCounter = 0

    End Sub

    ''' <summary>
    ''' Reloads the car grid for the current nCutomerID and rebinds the info grid to a query for
    ''' customer -1 with car and distance 0. It also empties the distance and previous-odometer
    ''' boxes.
    ''' </summary>
    Private Sub ClearItems()
        Txt_Distance.Text = Nothing
        Txt_CarOdometer.Text = Nothing
        dtCustomerCars = CustomerCars.SelectAll_CustomerCars_ByCustID(nCutomerID)
        gvItemInformationByName.DataSource = dtCustomerCars

        Dim dtCustCar As DataTable
        dtCustCar = CustomerCars.SelectAll_CustomerCarsInfo_ByCustID(-1, 0, 0)
        GridVeiwInfo.DataSource = (dtCustCar)

    End Sub

    ''' <summary>
    ''' Loads only customers that have cars, filtered by company and branch. Cust_ID is the combo
    ''' value and Cust_Name is the displayed text.
    ''' </summary>
    Private Sub FillAllCustomer()

        dtAllCustomer = POSBuissnes.Customer.SelectAll_CustomerInformations_HaveCar(CompID, LocalBranchNo)
        cmbCustomerName.DataSource = dtAllCustomer
        cmbCustomerName.ValueMember = dtAllCustomer.Columns("Cust_ID").ToString
        cmbCustomerName.DisplayMember = dtAllCustomer.Columns("Cust_Name").ToString

    End Sub
    ''' <summary>
    ''' The previous odometer comes from the last invoice of the first car in the list.
    ''' CalculateTheDistance later uses that reading as its baseline.
    ''' </summary>
    Private Sub FillAllCarOfCustomer(ByVal CustomerID As Object)
        dtCustomerCars = CustomerCars.SelectAll_CustomerCars_ByCustID(CustomerID)
        gvItemInformationByName.DataSource = dtCustomerCars
        If dtCustomerCars.Rows.Count > 0 Then
            Txt_CarOdometer.Text = CustomerCars.GetLast_MasterInvoice_CustCarOdometer(dtCustomerCars.Rows(0).Item("Cust_CarNumber"))
            txt_carno.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Fires only on a user-committed choice, so setting SelectedValue in code does not trigger it.
    ''' An empty car list leaves the earlier car and reading state in place.
    ''' </summary>
    Private Sub cmbCustomerName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerName.SelectionChangeCommitted

        FillAllCarOfCustomer(cmbCustomerName.SelectedValue)
        If dtCustomerCars.Rows.Count <> 0 Then
            txt_carno.Text = dtCustomerCars.Rows(0).Item("Cust_CarNumber")
            sCarNumber = Val(txt_carno.Text)
            CurrentCounter = 0
            nCutomerID = cmbCustomerName.SelectedValue
            ClearGridInfo()
            Txt_Distance.Text = Nothing
            arrangeIndex()
            Txt_CurrentCounter.Focus()

        End If

    End Sub

    ''' <summary>
    ''' A reading counts as entered only after Enter in the counter box has passed
    ''' CalculateTheDistance.
    ''' </summary>
    Private Sub btnGetSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSelected.Click

        If sCarNumber <> 0 And CurrentCounter = 0 Then
            Dim frmMsg As New frm_Msg(SharedFunction.ChangeMessages("shouldentercurrentcounter"), False, 0)
            frmMsg.ShowDialog()
            Txt_CurrentCounter.Focus()
            frmMsg.Dispose()
        Else

            isDoneAndSave = True
            dtAllCustomer.Dispose()
            dtCustomerCars.Dispose()
            Me.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Takes the car and owner from the clicked row, skipping header clicks where RowIndex is -1.
    ''' It then reloads dtCustomerCars for that car number and fetches that car's baseline odometer.
    ''' </summary>
    Private Sub gvItemInformationByName_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvItemInformationByName.CellClick

        If e.RowIndex = -1 Then Exit Sub
        Txt_CurrentCounter.Text = Nothing
        Txt_Distance.Text = Nothing

        txt_carno.Text = gvItemInformationByName.Rows(e.RowIndex).Cells("Cust_CarNumber").Value
        dtCustomerCars = CustomerCars.CustomerCars_ByCarNumber(txt_carno.Text.Trim)
        nCutomerID = gvItemInformationByName.Rows(e.RowIndex).Cells("Cust_ID").Value
        sCarNumber = gvItemInformationByName.Rows(e.RowIndex).Cells("Cust_CarNumber").Value
        CurrentCounter = 0
        Txt_CarOdometer.Text = CustomerCars.GetLast_MasterInvoice_CustCarOdometer(sCarNumber)

        Txt_CurrentCounter.Focus()

    End Sub

    ''' <summary>
    ''' Passes each keystroke through numeric_ with ValidType.Dob.
    ''' </summary>
    Private Sub Txt_CurrentCounter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_CurrentCounter.KeyPress
        numeric_(sender, e, ValidType.Dob)
    End Sub

    ''' <summary>
    ''' Wired to KeyDown despite its name. Only Enter does anything, and the empty-counter message
    ''' takes precedence over the empty car-number message.
    ''' </summary>
    Private Sub Txt_CurrentCounter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_CurrentCounter.KeyDown

        If e.KeyCode = Keys.Enter And Txt_CurrentCounter.Text <> Nothing And txt_carno.Text <> Nothing Then

            sCarNumber = txt_carno.Text
            Call CalculateTheDistance()

        ElseIf e.KeyCode = Keys.Enter And Txt_CurrentCounter.Text = Nothing Then

            Dim FrmMsg As New frm_Msg(SharedFunction.ChangeMessages("Shouldentercurrentcounter"), False, 0)
            FrmMsg.ShowDialog()
            FrmMsg.Dispose()

            Txt_CurrentCounter.Focus()

        ElseIf e.KeyCode = Keys.Enter And txt_carno.Text = Nothing Then
            Dim FrmMsg As New frm_Msg(SharedFunction.ChangeMessages("Shouldentercarnumber"), False, 0)
            FrmMsg.ShowDialog()
            FrmMsg.Dispose()

            txt_carno.Focus()
        End If
    End Sub

    Private Sub Txt_CurrentCounter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_CurrentCounter.Leave

    End Sub

    ''' <summary>
    ''' Rejects a reading lower than the previous odometer by clearing the counter box, leaving
    ''' CurrentCounter unchanged. For example, a previous reading of 12000 and an entered 12500 give
    ''' a distance of 500. CurrentCounter becomes 12500, and the info grid loads for this customer
    ''' and car with distance 500.
    ''' </summary>
    Private Sub CalculateTheDistance()

        If Val(Txt_CurrentCounter.Text) < Val(Txt_CarOdometer.Text) Then

            Dim FrmMsg As New frm_Msg(SharedFunction.ChangeMessages("Theenterdeddistancelowerthancuurentcounter"), False, 0)
            FrmMsg.ShowDialog()
            FrmMsg.Dispose()
            Txt_CurrentCounter.Text = Nothing
            Txt_CurrentCounter.Focus()

        Else

            Txt_Distance.Text = Val(Txt_CurrentCounter.Text) - Val(Txt_CarOdometer.Text)

            CurrentCounter = Val(Txt_CurrentCounter.Text)

            Txt_CurrentCounter.Text = Nothing

            Dim dt2 As DataTable
            dt2 = CustomerCars.SelectAll_CustomerCarsInfo_ByCustID(nCutomerID, sCarNumber, Val(Txt_Distance.Text))
            GridVeiwInfo.DataSource = (dt2)
            ' Row formatting must run after the new data source is bound.
            GridFormat()
            Txt_CurrentCounter.Text = Nothing
            txt_carno.Focus()
            ' The car number box is cleared after focusing it, ready for the next car.
            txt_carno.Text = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Input longer than 15 characters counts as a card string. It is split on '^', and the last 16
    ''' characters of the trimmed first field are taken, or the whole field if it is shorter. A
    ''' 20-character first field is read from index 4. Shorter input is treated as a car number.
    ''' </summary>
    Private Sub txt_carno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_carno.KeyDown
        Dim cardInfo As String()
        Dim splitter = New Char() {"^"c}

        If txt_carno.Text.Trim.Length > 15 And e.KeyCode = Keys.Enter Then
            cardInfo = txt_carno.Text.Split(splitter)
            Dim dt As New DataTable
            dt = Customer.SelectCustByCard(cardInfo(0).Trim.Substring(Math.Max(0, cardInfo(0).Trim.Length - 16)))
            ' Runs with the previous nCutomerID, before the card's customer is known.
            Call ClearItems()
            If dt.Rows.Count > 0 Then
                cmbCustomerName.SelectedValue = dt.Rows(0)("Cust_ID")
                nCutomerID = dt.Rows(0)("Cust_ID")
                FillAllCarOfCustomer(nCutomerID)
                If dtCustomerCars.Rows.Count > 0 Then
                    txt_carno.Text = dtCustomerCars.Rows(0).Item("Cust_CarNumber")
                    sCarNumber = Val(txt_carno.Text)
                    CurrentCounter = 0
                    Txt_CurrentCounter.Focus()
                Else
                    Dim FrmMsg1 As New frm_Msg(SharedFunction.ChangeMessages("Nocarsforthiscustomer"), False, 0)
                    FrmMsg1.ShowDialog()
                    FrmMsg1.Dispose()

                    txt_carno.Text = Nothing
                    txt_carno.Focus()
                    sCarNumber = 0
                    CurrentCounter = 0
                End If
            Else
                Dim FrmMsg As New frm_Msg(SharedFunction.ChangeMessages("Thecardnotdefined"), False, 0)
                FrmMsg.ShowDialog()
                FrmMsg.Dispose()
                ' A value of -1 is nonzero, so closing stays blocked until a reading is accepted.
                sCarNumber = -1
                CurrentCounter = 0
                txt_carno.Text = Nothing
                Call ClearItems()
                txt_carno.Focus()

                Dim dtCustomerCars1 As DataTable

                ' The car grid is bound to the result for customer ID -1.
                dtCustomerCars1 = CustomerCars.SelectAll_CustomerCars_ByCustID(-1)
                gvItemInformationByName.DataSource = dtCustomerCars1

            End If
        Else
            ' An Enter with a plain car number looks up the car directly. Its owner is then
            ' selected in the combo and the previous odometer is fetched.
            If e.KeyCode = Keys.Enter Then

                dtCustomerCars = CustomerCars.CustomerCars_ByCarNumber(txt_carno.Text.Trim)

                If dtCustomerCars.Rows.Count > 0 Then
                    sCarNumber = Val(txt_carno.Text)
                    cmbCustomerName.SelectedValue = dtCustomerCars.Rows(0).Item("Cust_ID")
                    Txt_CarOdometer.Text = CustomerCars.GetLast_MasterInvoice_CustCarOdometer(sCarNumber)
                    Txt_CurrentCounter.Focus()

                    ' This is read back from the combo after SelectedValue was set from the car's
                    ' Cust_ID.
                    nCutomerID = cmbCustomerName.SelectedValue

                    gvItemInformationByName.DataSource = dtCustomerCars
                    Call ClearGridInfo()
                    Txt_Distance.Text = Nothing
                    arrangeIndex()

                    CurrentCounter = 0
                Else
                    Dim FrmMsg As New frm_Msg(SharedFunction.ChangeMessages("Thecarnotdefined"), False, 0)
                    FrmMsg.ShowDialog()
                    FrmMsg.Dispose()
                    txt_carno.Text = Nothing
                    Call ClearItems()
                    txt_carno.Focus()
                    Dim dtCustomerCars1 As DataTable

                    dtCustomerCars1 = CustomerCars.SelectAll_CustomerCars_ByCustID(-1)
                    gvItemInformationByName.DataSource = dtCustomerCars1

                    ' An unknown car number also clears the customer selection.
                    cmbCustomerName.SelectedIndex = -1

                End If
            End If

        End If
    End Sub

    Private Sub txt_carno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_carno.KeyPress
        numeric_(sender, e, ValidType.Dob)
    End Sub

    ''' <summary>
    ''' Works like CellClick, but also rebinds the car grid to dtCustomerCars, resets the info grid
    ''' for the row's customer, and reapplies column order. It does not reset CurrentCounter.
    ''' </summary>
    Private Sub gvItemInformationByName_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvItemInformationByName.CellContentClick

        If e.RowIndex = -1 Then Exit Sub
        txt_carno.Text = gvItemInformationByName.Rows(e.RowIndex).Cells("Cust_CarNumber").Value
        nCutomerID = gvItemInformationByName.Rows(e.RowIndex).Cells("Cust_ID").Value
        sCarNumber = gvItemInformationByName.Rows(e.RowIndex).Cells("Cust_CarNumber").Value
        Txt_CarOdometer.Text = CustomerCars.GetLast_MasterInvoice_CustCarOdometer(sCarNumber)
        Txt_CurrentCounter.Focus()
        gvItemInformationByName.DataSource = dtCustomerCars
        Call ClearGridInfo()
        Txt_Distance.Text = Nothing
        arrangeIndex()

    End Sub
    ''' <summary>
    ''' Gives each row a height of 40 and picks its image from Remaining. A value of 0 or more gets
    ''' the happy face, and negatives get the sad face.
    ''' </summary>
    Private Sub GridFormat()

        For iterateRow As Integer = 0 To GridVeiwInfo.Rows.Count - 1

            GridVeiwInfo.Rows(iterateRow).Height = 40

            Dim RemaingValueImage As New DataGridViewImageCell
            Call arrangeIndex()
            If GridVeiwInfo.Rows(iterateRow).Cells("Remaining").Value >= 0 Then

                If happyFaceImage Is Nothing Then happyFaceImage = LoadFaceImage("happy face.jpg")
                RemaingValueImage.Value = happyFaceImage

            Else
                If sadFaceImage Is Nothing Then sadFaceImage = LoadFaceImage("sad face.jpg")
                RemaingValueImage.Value = sadFaceImage

            End If
            GridVeiwInfo.Rows(iterateRow).Cells("ColImage").Value = RemaingValueImage.Value
            Col_ColImage.ImageLayout = DataGridViewImageCellLayout.Stretch
        Next

    End Sub

    ''' <summary>
    ''' Image.FromFile keeps its file locked until disposed. Copying into a new Bitmap lets the
    ''' Using block release the file while the copy stays usable.
    ''' </summary>
    Private Function LoadFaceImage(ByVal sFileName As String) As Image
        Using img As Image = Image.FromFile(SharedFunction.sProjectFloders.FullName & "\Images\Car\" & sFileName)
            Return New Bitmap(img)
        End Using
    End Function
    ''' <summary>
    ''' Fixes the column display order so ColImage always ends up last, whatever order the data
    ''' source columns arrive in.
    ''' </summary>
    Private Sub arrangeIndex()
        GridVeiwInfo.Columns("ID").DisplayIndex = 0
        GridVeiwInfo.Columns("CatName").DisplayIndex = 1
        GridVeiwInfo.Columns("ProductName").DisplayIndex = 2
        GridVeiwInfo.Columns("Qty").DisplayIndex = 3
        GridVeiwInfo.Columns("Date1").DisplayIndex = 4
        GridVeiwInfo.Columns("PrevMeter").DisplayIndex = 5
        GridVeiwInfo.Columns("ValidPeriod").DisplayIndex = 6
        GridVeiwInfo.Columns("Remaining").DisplayIndex = 7
        GridVeiwInfo.Columns("Time1").DisplayIndex = 8
        GridVeiwInfo.Columns("ColImage").DisplayIndex = 9

    End Sub
    ''' <summary>
    ''' Binds the info grid to the current customer with car 0 and distance 0, then repaints it.
    ''' </summary>
    Private Sub ClearGridInfo()
        Dim dtCustCar As DataTable
        dtCustCar = CustomerCars.SelectAll_CustomerCarsInfo_ByCustID(nCutomerID, 0, 0)
        GridVeiwInfo.DataSource = (dtCustCar)
        GridVeiwInfo.Refresh()
    End Sub

    Private Sub lbl_NoteTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_NoteTitle.Click

    End Sub
End Class
