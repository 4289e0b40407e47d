Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Data.Common
Imports System.IO.Ports
Imports POSDataAccess
Imports POSBuissnes
Imports System.Drawing
Imports System.Net.Http
Imports CrystalDecisions.Shared

Partial Public Class frmFrontOffice
    Inherits System.Windows.Forms.Form

#Region "Define Order Secreen"
#End Region


    ''' <summary>
    ''' Turns Nothing and DBNull into an empty string.
    ''' </summary>
    Private Function HandleNullValue(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        Else
            Return value.ToString()
        End If
    End Function
    ''' <summary>
    ''' Turns an HHmmss number into seconds since midnight.
    ''' </summary>
    Private Function HhmmssToSeconds(ByVal value As Double) As Long
        Dim v As Long = CLng(Int(value))
        Return (v \ 10000) * 3600 + ((v \ 100) Mod 100) * 60 + (v Mod 100)
    End Function
    Private Sub FillTypePrice()
        Dim DtPriceCombo As New DataTable
        DtPriceCombo = Rest.GetPriceType(False)
        cmbTypePrice.DataSource = DtPriceCombo
        If InterfaceLanguage = InterfaceArabic Then
            cmbTypePrice.DisplayMember = "PriceDecAr"
        Else
            cmbTypePrice.DisplayMember = "PriceDecEn"
        End If

        cmbTypePrice.ValueMember = "Price_ID"
        ' The gift row is added after the table is bound, so it appears in the combo.
        Dim PriceGift As DataRow = DtPriceCombo.NewRow()
        If Gifts = True Then
            PriceGift("Price_ID") = "4"
            If InterfaceLanguage = InterfaceArabic Then

                ' Only the current language's description column is filled, so the row shows blank
                ' if the language changes without refilling the list.
                PriceGift("PriceDecAr") = "هدايا"
            Else
                PriceGift("PriceDecEn") = "Gifts"

            End If

            ' The gift row goes in at position 3, which makes it the fourth entry.
            DtPriceCombo.Rows.InsertAt(PriceGift, 3)
        End If
    End Sub

    ''' <summary>
    ''' Loads what the screen reads before the first sale: the company's tax flag, the point and its
    ''' settings and colours, the currency, the group buttons, the customers, the cashier's rights,
    ''' the stores and the price types. dtCashier is set by whoever opens the screen.
    ''' </summary>
    Private Sub frmFrontOffice_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim ds As DataSet = Company.GetCompanyInformations_ByID(1)
        If ds.Tables(0).Rows.Count > 0 Then
            ' Column 10 of the company row (Comp_UnderTax) marks whether company prices include tax.
            CompanyIncludeTax = ds.Tables(0).Rows(0).Item(10).ToString
        End If
        ' PointNumber must be set before fillFromColors, which loads the settings of that point.
        PointNumber = CInt(Expense.SelectAll_PointSales(LocalBranchNo, CompID).Rows(0).Item("Point_ID").ToString)
        fillFromColors()
        oShared = New POSBuissnes.A_SharedClass
        stCompInfo = oShared.Get_CompanyInfo()
        stPoint = oShared.Get_PointInfo()
        ' Setting 194 is the currency chosen in the program settings.
        MainCurrency = New CurrencyInfo(Val(arrSetting(194))).CurrencyCode
        CreateGroupAndAddToPanel()
        dtInformation = New DataTable
        oHold_Table = New Hold_Table
        oInvoice = New Invoice

        FillAllSettings()
        ' Order screen 1's keys are those of its Screens row, while it is switched on for this point.
        For Each row As DataRow In CType(POSBuissnes.ScreensSettings.GetScreensActivation(PointNumber), DataTable).Select("ScreenNo = 1")
            F1MN = row("MoveNext").ToString : F1MP = row("MovePrev").ToString : F1P5 = row("Position5").ToString
        Next
        ' The handlers are attached once the customers are bound and the currency is known, so
        ' binding and the designer's label texts do not fire them.
        AddHandler cmdCustumerName.SelectedIndexChanged, AddressOf cmdCustumerName_SelectedValueChanged
        AddHandler lblDISCUNTTOTAL.TextChanged, AddressOf lblDISCUNTTOTAL_TextChanged
        AddHandler lblSubTotal.TextChanged, AddressOf lblSubTotal_TextChanged

        ' The cashier picker (read by returns) lists the branch's cashiers and shows who logged in.
        cmbCashier.DataSource = User.GetAll_CasherInformations(LocalBranchNo, CompID).Tables(0)
        cmbCashier.DisplayMember = "User_Full_Name"
        cmbCashier.ValueMember = "Users_ID"
        cmbCashier.SelectedValue = dtCashier.Rows(0)("Users_ID")
        ' The sales store is what the invoice is saved against (cmbStore.SelectedValue).
        StoreNo = Rest.GetSalesStore()
        cmbStore.DataSource = Store.GetAll_StoreInformations(CompID, LocalBranchNo).Tables(0)
        cmbStore.DisplayMember = If(InterfaceLanguage = InterfaceArabic, "Store_AName", "Store_EName")
        cmbStore.ValueMember = "Store_ID"
        cmbStore.SelectedValue = StoreNo
        FillTypePrice()
        ' The screen starts ready for a sale at the first price level, as after every sale.
        TypePrice = 1
        bAllowCallingbtn_Total_Click = True
        AllowToSaveInvoice = True
        AllowIncreaseQty = True
        isClick = True
        ResetLabels()
        tbBarCode.Focus()
    End Sub
    Private Sub frmFrontOffice_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If ActiveScreens = True Then
            If CSModule.PosFromTxt = "1" Then
                ' Screen 1 takes its keys while it is open on this till.
                ofrmOrderSecreen = Application.OpenForms.OfType(Of frm_OrderSecreen1X)().FirstOrDefault()
                Dim pF1KEY, pF1KP, pF2KEY, pF2KP, pF3KEY, pF3KP, pF4KEY, pF4KP, pF5KEY, pF5KP, pF6KEY, pF6KP As Keys
                Dim pF1P5, pF2P5, pF3P5, pF4P5, pF5P5, pF6P5 As Keys
                ' If a setting is empty or does not parse, TryParse leaves its key as Keys.None.
                System.Enum.TryParse(Of Keys)(F1MN, pF1KEY)
                System.Enum.TryParse(Of Keys)(F1MP, pF1KP)
                System.Enum.TryParse(Of Keys)(F2MN, pF2KEY)
                System.Enum.TryParse(Of Keys)(F2MP, pF2KP)
                System.Enum.TryParse(Of Keys)(F3MN, pF3KEY)
                System.Enum.TryParse(Of Keys)(F3MP, pF3KP)
                System.Enum.TryParse(Of Keys)(F4MN, pF4KEY)
                System.Enum.TryParse(Of Keys)(F4MP, pF4KP)
                System.Enum.TryParse(Of Keys)(F5MN, pF5KEY)
                System.Enum.TryParse(Of Keys)(F5MP, pF5KP)
                System.Enum.TryParse(Of Keys)(F6MN, pF6KEY)
                System.Enum.TryParse(Of Keys)(F6MP, pF6KP)
                System.Enum.TryParse(Of Keys)(F1P5, pF1P5)
                System.Enum.TryParse(Of Keys)(F2P5, pF2P5)
                System.Enum.TryParse(Of Keys)(F3P5, pF3P5)
                System.Enum.TryParse(Of Keys)(F4P5, pF4P5)
                System.Enum.TryParse(Of Keys)(F5P5, pF5P5)
                System.Enum.TryParse(Of Keys)(F6P5, pF6P5)
                If ofrmOrderSecreen Is Nothing Then pF1KEY = Keys.None : pF1KP = Keys.None : pF1P5 = Keys.None
                ' A key that the screen takes is not typed into the barcode box as well.
                e.SuppressKeyPress = ofrmOrderSecreen IsNot Nothing AndAlso {pF1KEY, pF1KP, pF1P5}.Contains(e.KeyCode)

                If Me.ActiveControl.Name = "tbBarCode" Then

                    ' The first matching branch wins, so a key assigned to two screens only
                    ' reaches the earlier one. A screen-3 key matches but does nothing, which also
                    ' stops later screens from receiving it.
                    If e.KeyCode = pF1KP Then
                        ofrmOrderSecreen.frmOrderSecreen_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF1KEY Then
                        ofrmOrderSecreen.frmOrderSecreen_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF1P5 Then
                        ofrmOrderSecreen.frmOrderSecreen_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF3KP Then
                    ElseIf e.KeyCode = pF3KEY Then
                    ElseIf e.KeyCode = pF3P5 Then
                    ElseIf e.KeyCode = pF4KP Then
                        ofrmOrderSecreen4.frmOrderSecreen4_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF4KEY Then
                        ofrmOrderSecreen4.frmOrderSecreen4_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF4P5 Then
                        ofrmOrderSecreen4.frmOrderSecreen4_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF5KP Then
                        ofrmOrderSecreen5.frmOrderSecreen5_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF5KEY Then
                        ofrmOrderSecreen5.frmOrderSecreen5_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF5P5 Then
                        ofrmOrderSecreen5.frmOrderSecreen5_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF6KP Then
                        ofrmOrderSecreen6.frmOrderSecreen6_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF6KEY Then
                        ofrmOrderSecreen6.frmOrderSecreen6_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF6P5 Then
                        ofrmOrderSecreen6.frmOrderSecreen6_KeyDown(sender, e)
                    End If
                Else
                    If e.KeyCode = pF1KP Then
                        ofrmOrderSecreen.frmOrderSecreen_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF1KEY Then
                        ofrmOrderSecreen.frmOrderSecreen_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF1P5 Then
                        ofrmOrderSecreen.frmOrderSecreen_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF3KP Then
                    ElseIf e.KeyCode = pF3KEY Then
                    ElseIf e.KeyCode = pF3P5 Then
                    ElseIf e.KeyCode = pF4KP Then
                        ofrmOrderSecreen4.frmOrderSecreen4_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF4KEY Then
                        ofrmOrderSecreen4.frmOrderSecreen4_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF4P5 Then
                        ofrmOrderSecreen4.frmOrderSecreen4_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF5KP Then
                        ofrmOrderSecreen5.frmOrderSecreen5_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF5KEY Then
                        ofrmOrderSecreen5.frmOrderSecreen5_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF5P5 Then
                        ofrmOrderSecreen5.frmOrderSecreen5_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF6KP Then
                        ofrmOrderSecreen6.frmOrderSecreen6_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF6KEY Then
                        ofrmOrderSecreen6.frmOrderSecreen6_KeyDown(sender, e)
                    ElseIf e.KeyCode = pF6P5 Then
                        ofrmOrderSecreen6.frmOrderSecreen6_KeyDown(sender, e)
                    End If
                End If


            End If
        End If
        ' Focus stays on the customer combo. Otherwise it returns to the phone field while caller
        ' mode is on, or else to the barcode field unless auto repair is active.
        If Me.ActiveControl.Name = "cmdCustumerName" Then
        ElseIf CallChBox.Checked Then
            PhoneNO.Focus()
        Else
            If bSysIsAutoRepair = False Then
                tbBarCode.Focus()
            End If
        End If
    End Sub

    Public Function ReceiveSerialData() As String
#Region "ExistFiles"
        Dim NowTime, DateFolder As String
        Dim Arr() As String
        Dim Arr2() As String
        'Textfile name Like(Year of date+month+day+time+minutes+sec)
        Dim Day As String
        ' Each part is padded to two digits so the folder name is yyyyMMdd and NowTime is HHmmss. For
        ' example, hour 9, minute 7 and second 3 give "090703".
        Day = Now.Day
        If Day < 10 Then
            Day = "0" + Day
        End If
        Dim Month As String
        Month = Now.Month
        If Month < 10 Then
            Month = "0" + Month
        End If
        DateFolder = Now.Year & Month & Day
        Dim Hour As String
        Hour = Now.Hour
        If Hour < 10 Then
            Hour = "0" + Hour
        End If
        Dim Minute As String
        Minute = Now.Minute
        If Minute < 10 Then
            Minute = "0" + Minute
        End If
        Dim Second As String
        Second = Now.Second
        If Second < 10 Then
            Second = "0" + Second
        End If
        NowTime = Hour + Minute + Second
#End Region
#Region "Select*_*.Dat Files"
        Dim myfiles() As String
        Dim DatFile As String
        Dim S As String
        Dim SV As String
        Try
            ' A missing date folder throws here, and the catch returns an empty string. A folder
            ' with no .Dat files skips the loop, and the function then returns Nothing rather than
            ' an empty string.
            myfiles = System.IO.Directory.GetFiles("C:\TMNData\" & DateFolder & "\1", "*.Dat")
        Catch ex As Exception

            SV = ""
            ReceiveSerialData = SV
            Exit Function
        End Try
        ' The last recent file in GetFiles order decides the result. Older files leave an
        ' earlier match in place.
        For Each S In myfiles
            DatFile = S
            ' GetFiles returns paths that start with the searched folder, so splitting on that
            ' prefix leaves the file name in Arr(1).
            Arr = Split(DatFile, "C:\TMNData\" & DateFolder & "\1\")
            DatFile = Arr(1)
            ' File names must have at least four dash-separated fields, or Arr(3) throws. The
            ' first field is read as a time and the fourth as the phone number.
            Arr = Split(DatFile, "-")
            ' Both sides are turned into seconds since midnight before they are compared, so a
            ' file counts as recent when it is less than nine seconds older than now.
            If HhmmssToSeconds(Val(Arr(0))) > HhmmssToSeconds(Val(NowTime)) - 9 Then

                ' The "0" prefix is added to the number taken from the file name.
                SV = "0" & Arr(3)
            Else
                If SV Is Nothing Then SV = ""

            End If


        Next
#End Region

        ReceiveSerialData = SV

    End Function

    Public Sub iNotifyRoutine(ByVal iEventStatus As Long)
    End Sub

    Public Function ReceiveSerialData2() As String
    End Function

    Private Sub pnpproce_KeyUp(ByVal KeyCode As Integer, ByVal Shift As Integer)
        Select Case KeyCode
            Case 13 ' enter key is pressed in Point Of Sale Form

        End Select
    End Sub



End Class
