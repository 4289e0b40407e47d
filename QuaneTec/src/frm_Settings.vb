' Shows a modal settings menu for the point-of-sale screen and reports the user's choice back to
' the caller. Most buttons store a ClickedButton value in RetVal and close the dialog with OK. A
' few buttons open their own dialogs, run maintenance, or save a tax-transfer toggle instead. The
' order-screens button starts or stops a set of secondary screen forms, using its own back color
' as the on/off state and saving that color to My.Settings so the state carries over to the next
' time the form opens.
Imports System.ComponentModel
Imports System.Threading
Imports System.Globalization
Imports System.Windows.Forms
Imports System.IO
Imports POSBuissnes


Public Class frm_Settings
     
    ''' <summary>
    ''' Read by the caller once ShowDialog returns OK; it holds one of the ClickedButton values, and
    ''' stays 0 when the dialog closes another way.
    ''' </summary>
    Public RetVal As Integer
    Public sCustomerCarNumber As String
    Public nCustID As Integer
    ''' <summary>
    ''' These numbers are what the caller compares RetVal against, so changing a value changes which
    ''' action the caller runs.
    ''' </summary>
    Private Enum ClickedButton
        RetInv = 1
        GiftVoucher = 2
        Manufacturing = 3
        RecCash = 4
        Cls = 5
        Traning = 6
        TransferOrder = 7
        Delivery = 8
        PriceChecker = 9
    End Enum

    Private Sub btnRetInv_Click(sender As Object, e As EventArgs) Handles btn_RetInv.Click
        RetVal = ClickedButton.RetInv
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnManufacturing_Click(sender As Object, e As EventArgs) Handles btn_Manufacturing.Click
        RetVal = ClickedButton.Manufacturing
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub btnGiftVoucher_Click(sender As Object, e As EventArgs) Handles btn_GiftVoucher1.Click
        RetVal = ClickedButton.GiftVoucher
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnRecepitCash_Click(sender As Object, e As EventArgs) Handles btn_RecepitCash.Click
        RetVal = ClickedButton.RecCash
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btn_Exist.Click
        RetVal = ClickedButton.Cls
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' The Boolean flags turn the matching buttons on or off. The car number and customer ID are
    ''' kept only so the car-information dialog can be given them later.
    ''' </summary>
    Public Sub New(RetInv As Boolean, Manufacturing As Boolean, GiftVoucher As Boolean, ShowOrderSecreen As Boolean, Optional CarNumber As String = "", Optional nCustomerID As Integer = 1)
        ' The UI culture is set before InitializeComponent so the designer resources load in the
        ' chosen language.
        If InterfaceLanguage = InterfaceArabic Then
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(1)
        Else
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        End If

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        btn_RetInv.Enabled = RetInv
        btn_Manufacturing.Enabled = Manufacturing
        btn_GiftVoucher1.Enabled = GiftVoucher
        btn_RetInv.Enabled = RetInv
        btn_ChangeOrderDisplay.Enabled = ShowOrderSecreen
        sCustomerCarNumber = CarNumber
        nCustID = nCustomerID
    End Sub

    Private Sub btnTraningCashier_Click(sender As Object, e As EventArgs) Handles btn_TraningCashier.Click
        RetVal = (ClickedButton.Traning)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnChangeOrderDisplay_Click(sender As Object, e As EventArgs) Handles btn_ChangeOrderDisplay.Click
        RetVal = (ClickedButton.TransferOrder)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub SetBackgroundBtnRunScreenOrders()
        ' The user-closed flag works once: it shows the alternate color and is then reset. The
        ' reset is saved by the Save call in FormClosing. The screen-orders click handler acts
        ' only on white or the running green, so any other color is not treated as on or off.
        If My.Settings.ClosedScreenOrdersFromUser = True Then
            'Run screen order from User 
            btn_ScreenOrders.BackColor = My.Settings.AlterColorBtnRunScreenOrder
            My.Settings.ClosedScreenOrdersFromUser = False
        Else
            btn_ScreenOrders.BackColor = My.Settings.btnBackColor
        End If
    End Sub
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        btn_CarInformations.Visible = bSysIsAutoRepair

        If CompanyIncludeTax = True Then
            ' The stored toggle state is read from the settings array at index 245, so the array
            ' must have at least 246 entries.
            Dim breturnAllSettings() As String = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
            lbl_TransferInvoice.Visible = True
            btnTaxTransfer.Visible = True
            btnTaxTransfer.IsToggled = breturnAllSettings(245)
        End If

        Dim dtPermissions = User.GetUserPermissionInformations_ByID(User_ID, CompID, LocalBranchNo)
        ' Uses the first permission row only, so the query must return at least one row for this
        ' user.
        If Not CBool(dtPermissions.Tables(0).Rows(0)("ReceivablesSales")) Then
            Btn_ReceivablesSales1.Enabled = False
        Else
            Btn_ReceivablesSales1.Enabled = True
        End If

        '''''''''Change BackColor btn_ScreenOrders according setting 
        SetBackgroundBtnRunScreenOrders()

    End Sub

    Private Sub btnMaintenance_Click(sender As Object, e As EventArgs) Handles btn_Maintenance.Click
        ' Updates the status of every slave table by its Table_No before the counter below is
        ' bumped.
        Dim TabelDT As New DataTable
        TabelDT = SlaveTable.SelectAllSlaveTable()
        For I = 0 To TabelDT.Rows.Count - 1
            SlaveTable.UpdateStatus(TabelDT.Rows(I).Item("Table_No"))
        Next

        ' Adds one to the counter in Count.txt in the current directory; for example, a file
        ' holding "4" is rewritten as "5". If the file is missing or its first line is not a whole
        ' number, the empty Catch hides the error and the file is not rewritten.
        Try
            Dim streamReaderObject As New StreamReader(Directory.GetCurrentDirectory + "\Count.txt")
            Dim StrLine As String = streamReaderObject.ReadLine
            streamReaderObject.Close()
            Dim storedCount As Integer = StrLine
            Dim StreamWriterObject As New StreamWriter(Directory.GetCurrentDirectory + "\Count.txt")
            Dim nextCount = storedCount + 1
            StreamWriterObject.WriteLine(CStr(nextCount))
            StreamWriterObject.Close()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnCarInformations_Click(sender As Object, e As EventArgs) Handles btn_CarInformations.Click
        Dim frmCarInfo As New frmSelectCarInformation
        frmCarInfo.sCarNumber = sCustomerCarNumber
        frmCarInfo.nCustID = nCustID
        frmCarInfo.ShowDialog()
        ' Closes this menu once the car dialog returns, without setting RetVal.
        Me.Close()

    End Sub

    Private Sub Btn_ReceivablesSales_Click(sender As Object, e As EventArgs) Handles Btn_ReceivablesSales1.Click
        Dim receivablesSales As New frm_CreditCustomer
        Try
            receivablesSales.ShowDialog()
        Catch ex As Exception
            Dim st As String = User_ID
            ErrorCs.Log_Error(Me.Name, "Btn_ReceivablesSales_Click", ex, st)
        End Try
    End Sub

    Private Sub Btn_Trans_Click(sender As Object, e As EventArgs) Handles Btn_Trans.Click

        Try
            Dim _frm As New Frm_TransQty
            _frm.ShowDialog()
        Catch ex As Exception
            Dim st As String = User_ID
            ErrorCs.Log_Error(Me.Name, "Btn_Trans_Click", ex, st)
        End Try
    End Sub

    Private Sub Btn_Dispatch_Click(sender As Object, e As EventArgs) Handles Btn_Dispatch.Click
        RetVal = (ClickedButton.Delivery)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_PriceChecker_Click(sender As Object, e As EventArgs) Handles btn_PriceChecker.Click
        RetVal = (ClickedButton.PriceChecker)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Cached screen forms keyed by name. They are filled from ControlScreens only while the cache
    ''' is empty and cleared after the screens are stopped, so the next start builds them again.
    ''' </summary>
    Dim openForms As New Dictionary(Of String, Form)

    Public Sub RunScreen()
    End Sub

    ''' <summary>
    ''' Back color is the state: white means stopped, so a click shows the screens; the green color
    ''' means running, so a click closes them. Callers that pass openFromLogin = True force a start
    ''' and keep this form open.
    ''' </summary>
    Public Sub btn_ScreenOrders_Click(sender As Object, e As EventArgs, Optional ByVal openFromLogin As Boolean = False) Handles btn_ScreenOrders.Click
        Dim CS As New ControlScreens
        If openForms.Count = 0 Then
            CS.GetScreensOfPoint()
            CS.FillArrayScreensActivation()
            openForms = CS.FillDictionaryOpenForms
        End If

        If openFromLogin = True Then
            ' Forcing white makes the start branch run whatever color was restored from settings.
            btn_ScreenOrders.BackColor = Color.White
        End If

        'if screen closed run.
        If btn_ScreenOrders.BackColor = Color.White Then
            For Each formName As String In openForms.Keys.ToList
                ' A screen is shown only if no open form already has the same Name, so a second
                ' start does not create duplicates.
                If Not openForms(formName) Is Nothing Then
                    Dim formExistenceCheck As Boolean = False
                    For Each open As Form In Application.OpenForms
                        If open.Name = openForms(formName).Name Then
                            formExistenceCheck = True
                            Exit For
                        End If
                    Next

                    If Not formExistenceCheck Then
                        Dim _Form As Form = openForms(formName)
                        _Form.Show()
                        ' SendToBack keeps each screen behind the current window, and DoEvents
                        ' lets it paint before the next one is shown.
                        _Form.SendToBack()
                        Application.DoEvents()
                    End If

                End If
            Next
            btn_ScreenOrders.BackColor = Color.FromArgb(39, 174, 96)

            ' Saving the color right away keeps the on/off state even if the application ends
            ' before this form closes.
            My.Settings.btnBackColor = btn_ScreenOrders.BackColor
            My.Settings.Save()
        ElseIf btn_ScreenOrders.BackColor = Color.FromArgb(39, 174, 96) Then
            For Each formName As String In openForms.Keys.ToList
                If Not openForms(formName) Is Nothing Then
                    Dim formExistenceCheck As Boolean = False
                    Dim open As Form = Nothing
                    ' After Exit For, open still refers to the matching form, which is the one
                    ' closed below; the formExistenceCheck guard ensures it is only used when a
                    ' match was found.
                    For Each open In Application.OpenForms
                        If open.Name = openForms(formName).Name Then
                            formExistenceCheck = True
                            Exit For
                        End If
                    Next

                    If formExistenceCheck Then
                        open.Close()
                        open.Dispose()


                    End If

                End If
            Next
            openForms.Clear()
            btn_ScreenOrders.BackColor = Color.White
            My.Settings.btnBackColor = btn_ScreenOrders.BackColor
            My.Settings.Save()
        End If

        If openFromLogin = False Then
            Me.Close()
        End If
    End Sub

    Private Sub frm_Settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the final button color together with any other settings changed on this form,
        ' including the reset user-closed flag.
        My.Settings.btnBackColor = btn_ScreenOrders.BackColor
        My.Settings.Save()
    End Sub

    Private Sub ToggleButton1_Click(sender As Object, e As EventArgs) Handles btnTaxTransfer.Click
        ' Each click saves the new toggle state at once, so it does not depend on how the dialog
        ' is later closed.
        programsettings.SaveSetting(1.ToString(), btnTaxTransfer.IsToggled, "246", DBNull.Value, CompID, LocalBranchNo)
    End Sub
End Class
