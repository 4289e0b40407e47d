' Builds a sales report over a date and time window for the customer-cars screen. Load first picks
' the window: when SelectNightShift returns rows, chkByShift is checked and the times come from
' the first user-in and last user-out records; otherwise they come from StartTime, shifted by a
' day around midnight. Load then reads settings, fills the combo boxes, expenses and master
' invoice grid, and sets which buttons and totals show. Each time one of the two masked time boxes
' is validated, the expenses and invoice grid are filled again, unless the typed time is invalid.
Imports QuaneTec.ErrorProvider

Imports System.Globalization

Imports System.Security.Cryptography
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmSalesReport_CustomerCarsMaker_CustomerCars
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid column fields, declared WithEvents so handlers in this class can attach to them with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cnnCust_CarNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Invoice_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sell_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sell_Time As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents User_Full_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Paid_Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Item_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ptoducts_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Discount_Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tax_Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sell_Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndexRow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cust_Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Order_Type_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Print_copy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_AName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_EName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_ShortName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Fax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Website As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_Logo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comp_UnderTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tax_Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Report_Header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Report_Footer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Service_Percent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit_EDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Service_Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit_ADesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Total_Cost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents serial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Profit As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim PosNo As Integer = 0
    ''' <summary>
    ''' Load replaces this table with a new empty one, so each opening of the form starts with no
    ''' slave invoice rows.
    ''' </summary>
    Dim dtSlaveInv As New DataTable
    Dim dtSlaveItem As New DataTable
    Dim SlaveInv_No As Integer = 0
    Dim SlaveInv_DateTimeOfSell As String = ""
    Dim CompanyIncludeTax As Boolean = False
    ''' <summary>
    ''' The UI culture is set before InitializeComponent because the designer code reads localized
    ''' resources for the current UI culture, so Arabic or English text is picked at that point.
    ''' </summary>
    Public Sub New()

        If modGame.InterfaceLanguage = modGame.InterfaceArabic Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("ar")
        Else
            System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        End If
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub frmSalesReport_CustomerCarsMaker_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gModule.VisibleBtn(Me, MdiParent)
    End Sub


    ''' <summary>
    ''' FirstTime is True only while Load runs, and ChngFromShift turns True once Load has finished.
    ''' </summary>
    Dim FirstTime As Boolean = False
    Dim ChngFromShift As Boolean = False
    Private Sub frmSalesReport_CustomerCarsMaker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FirstTime = True

        Try
            ' Any exception from SelectNightShift is swallowed, leaving chkByShift as it was, so
            ' the non-shift time path is used unless the box was already checked.
            Dim dt As DataTable = POSBuissnes.User.SelectNightShift(variables.CompID, variables.LocalBranchNo)
            If dt.Rows.Count > 0 Then
                chkByShift.Checked = True
            End If
        Catch ex As Exception

        End Try
        ' Company ID 1 is read and the text in column 10 is converted implicitly to Boolean, so
        ' "True" or "False" works; with no row, CompanyIncludeTax stays False.
        Dim ds As DataSet = POSBuissnes.Company.GetCompanyInformations_ByID(1)
        If ds.Tables(0).Rows.Count > 0 Then
            CompanyIncludeTax = ds.Tables(0).Rows(0).Item(10).ToString

        End If
        ' arrSetting has to be loaded here, because indexes 94, 95 and 97 are read further down in
        ' Load.
        arrSetting = POSBuissnes.programsettings.GetAllSettings(PointNumber, CompID, LocalBranchNo)
        If chkByShift.Checked = True Then
            Try
                ' Substring(11, 5) takes characters 11 to 15 of the ActionTime text, which for a
                ' "MM/dd/yyyy HH:mm:ss" layout is the "HH:mm" part. Errors are swallowed and leave
                ' the box unchanged.
                Dim dt As DataTable = POSBuissnes.UserInOut.GetFirstUserIn(dtpStartDate.Value, 0).Tables(0)
                If dt.Rows.Count > 0 Then
                    mtbStartTime.Text = dt.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                Else
                    mtbStartTime.Text = StartTime
                End If
            Catch ex As Exception

            End Try



            ' Only the current "HH:mm" is parsed and one minute is added, so at 14:07 EndTime
            ' shows 14:08 and at 23:59 it wraps to 00:00.
            Dim EndTime As Date = DateAdd(DateInterval.Minute, 1, CDate(Date.Now.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)))
            Try
                ' When the last user-out falls on today, the end is set to the current time plus
                ' one minute so that sales up to now are included. An out record from another day
                ' supplies both the end date and the end time.
                Dim dt2 As DataTable = POSBuissnes.UserInOut.GetLastUserOut(dtpEndDate.Value, 1).Tables(0)
                If dt2.Rows.Count > 0 Then
                    Dim dt2Date As Date = dt2.Rows(0).Item("ActionTime").ToString
                    If dt2Date.ToShortDateString = Now.Date.ToShortDateString Then
                        mtbEndTime.Text = EndTime.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                    Else
                        dtpEndDate.Value = dt2.Rows(0).Item("ActionTime").ToString
                        mtbEndTime.Text = dt2.Rows(0).Item("ActionTime").ToString.Substring(11, 5)
                    End If


                Else
                    ' With no out record, the window ends today at the current time plus one
                    ' minute.
                    dtpEndDate.Value = Now.Date
                    mtbEndTime.Text = EndTime.ToString("MM/dd/yyyy HH:mm:ss").Substring(11, 5)
                End If
            Catch ex As Exception

            End Try
        Else
            ' The times are compared as zero-padded "HH:mm:ss" text, so string order matches clock
            ' order. With StartTime "06:00" at 03:15, "03:15:00" is below "06:00:00", so the
            ' business day began yesterday and the start date moves back one day. At 14:00 the end
            ' date moves forward one day instead. At exactly midnight the first test fails.
            If Date.Now.ToString("HH:mm:ss") > "00:00:00" And Date.Now.ToString("HH:mm:ss") < StartTime & ":00" Then

                dtpStartDate.Value = DateAdd(DateInterval.Day, -1, dtpStartDate.Value)
            ElseIf StartTime <> "00:00" Then
                dtpEndDate.Value = DateAdd(DateInterval.Day, 1, dtpEndDate.Value)
            End If
            mtbStartTime.Text = StartTime
            mtbEndTime.Text = EndTime

        End If

        ' The combo boxes are filled before FillExpenses and FillGV_AllMasterInvoice run, and the
        ' invoice tables are reset, so the first fill starts from empty tables.
        FillAllComboBox()
        btnSalesTaxReports.Visible = bCompUnderTaxStatuse
        dtSlaveInv = New DataTable
        dtAllMasterInvoice = New DataTable

        FillExpenses()
        FillGV_AllMasterInvoice()
        ' A value of 1 in setting 94 hides the total cost and profit labels together with their
        ' values.
        If arrSetting(94) = 1 Then
            lblTotalCost.Visible = False
            lblTotalCostValue.Visible = False
            lblTotalProfit.Visible = False
            lblTotalProfitValue.Visible = False
        End If
        ' A value of 1 in setting 95 hides btnZalveRexReport. Any other value shows it.
        If arrSetting(95) = 1 Then
            btnZalveRexReport.Visible = False
        Else
            btnZalveRexReport.Visible = True
        End If

        ' This runs after the visibility set from bCompUnderTaxStatuse, so a value of 0 in setting
        ' 97 shows the tax report button even when that flag is False.
        If arrSetting(97) = 0 Then
            btnSalesTaxReports.Visible = True
        End If

        ' FirstTime is cleared only after every fill above has run.
        FirstTime = False
        ChngFromShift = True
        ' On auto-repair systems, the form is placed at the top edge of its container and keeps
        ' its current X position.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub
    ''' <summary>
    ''' Invalid text flags the box and shows a message in the interface language, and the data is
    ''' not reloaded. Text that trims to just ":" is the empty mask, so it clears the error and
    ''' reloads just like valid input does.
    ''' </summary>
    Private Sub mtbStartTime_TypeValidationCompleted(sender As Object, e As TypeValidationEventArgs) Handles mtbStartTime.TypeValidationCompleted
        If e.IsValidInput = False Then
            If mtbStartTime.Text.Trim <> ":" Then
                Me.ErrorProviderTime.SetError(mtbStartTime, "IncorrectTime")

                If InterfaceLanguage = InterfaceArabic Then
                    SharedFunction.ShowMessageFunction("وقت غير صحيح")
                Else
                    SharedFunction.ShowMessageFunction("Incorrect Time")
                End If
            Else
                Me.ErrorProviderTime.SetError(mtbStartTime, "")
                FillExpenses()
                FillGV_AllMasterInvoice()

            End If

        Else
            Me.ErrorProviderTime.SetError(mtbStartTime, "")
            FillExpenses()
            FillGV_AllMasterInvoice()

        End If
    End Sub

    ''' <summary>
    ''' This mirrors the start time handler: invalid, non-empty text is flagged without a reload,
    ''' while an empty mask or a valid time clears the error and refills the expenses and the
    ''' invoice grid.
    ''' </summary>
    Private Sub mtbEndTime_TypeValidationCompleted(sender As Object, e As TypeValidationEventArgs) Handles mtbEndTime.TypeValidationCompleted
        If e.IsValidInput = False Then
            If mtbEndTime.Text.Trim <> ":" Then
                Me.ErrorProviderTime.SetError(mtbEndTime, "IncorrectTime")

                If InterfaceLanguage = InterfaceArabic Then
                    SharedFunction.ShowMessageFunction("وقت غير صحيح")
                Else
                    SharedFunction.ShowMessageFunction("Incorrect Time")
                End If
            Else
                Me.ErrorProviderTime.SetError(mtbEndTime, "")
                FillExpenses()
                FillGV_AllMasterInvoice()

            End If

        Else
            Me.ErrorProviderTime.SetError(mtbEndTime, "")
            FillExpenses()
            FillGV_AllMasterInvoice()

        End If

    End Sub
    ''' <summary>
    ''' CashInvoice is kept as text with three decimal places. SelectedRowIndex starts at -1, which
    ''' lies outside any valid grid row index.
    ''' </summary>
    Dim CashInvoice As String = "0.000"
    Dim SelectedRowIndex As Integer = -1
    Dim SelectedItemIndexInGVSlave As Integer = 0
    Dim cryptIV() As Byte = {&HF0S, &H3S, &H2DS, &H1DS, &H0S, &H4CS, &HADS, &H3BS}
    Dim cryptKey As String = "YOUR_CRYPT_KEY"
    Private AllowToClick As Boolean = True


End Class
