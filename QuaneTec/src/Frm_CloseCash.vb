Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports ConnectionLayer
Imports POSBuissnes
Imports POSDataAccess
Public Class Frm_CloseCash
    Dim FromDate As Date
    Dim ToDate As Date
    Dim CashInvoice As Decimal
    ''' <summary>The point's open day, while it has one (PosStatus 0), and its invoices.</summary>
    Dim dtOpenPoint As DataTable
    Dim dtInvoices As DataTable

    ''' <summary>
    ''' A closed point is opened for today by OK. An open point shows its sales since it opened by
    ''' payment type, beside the cashier's count of each; OK closes it.
    ''' </summary>
    Private Sub Frm_CloseCash_Load(sender As Object, e As EventArgs) Handles Me.Load
        lbl_History.Text &= " " & Date.Today.ToString("dd/MM/yyyy")
        lbl_location.Text &= " " & Environment.MachineName
        lbl_PosClo.Text &= " " & POSBuissnes.CSModule.GetPos
        Label1.Text = ""
        dtOpenPoint = OpenAndClosePoint.GetLastOpenAndClosePoint(POSBuissnes.CSModule.GetPos)
        If dtOpenPoint.Rows.Count = 0 Then
            lbl_Opend.Text &= " " & UserName
            lbl_ON.Text &= " " & Date.Now.ToString("dd/MM/yyyy HH:mm")
            btn_ok.Text = ChangeMessages("OpenPoint")
        Else
            FromDate = dtOpenPoint.Rows(0)("OpenTime")
            ToDate = Date.Now
            lbl_ON.Text &= " " & FromDate.ToString("dd/MM/yyyy HH:mm")
            lbl_ClosingBy.Text &= " " & UserName
            lbl_oncl.Text &= " " & ToDate.ToString("dd/MM/yyyy HH:mm")
            btn_ok.Text = ChangeMessages("ClosePoint")
            Dim cash As Double = GetCashBox()
            For Each payType As DataRow In PaymentType.GetAll_PaymentType.Tables(0).Rows
                Dim system As Double = 0
                For Each row As DataRow In dtInvoices.Select("payment_type_No = " & payType("Pymnt_Type_ID") & " AND (ISNULL(CardType, '') <> '' OR payment_type_No = " & CInt(frmPayment.PaymentsTypes.Credit) & ")")
                    system += Val(row("Paid_Value").ToString)
                Next
                Gv_multiPayment.Rows.Add(payType("Pymnt_Type_ID"), payType(If(InterfaceLanguage = InterfaceArabic, "ADesc", "EDesc")), "", If(payType("Pymnt_Type_ID") = frmPayment.PaymentsTypes.Cash, cash, system))
            Next
        End If
        ShowTotals()
    End Sub

    ''' <summary>The variance of a payment type is the cashier's count less the system's.</summary>
    Private Sub Gv_multiPayment_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles Gv_multiPayment.CellEndEdit
        ShowTotals()
    End Sub

    Private Sub ShowTotals()
        Dim manual As Double = 0, system As Double = 0
        For Each row As DataGridViewRow In Gv_multiPayment.Rows
            row.Cells(Col_Vanace.Index).Value = (Val(row.Cells(col_ManualCount.Index).Value) - Val(row.Cells(col_SystemCount.Index).Value)).ToString("N2")
            manual += Val(row.Cells(col_ManualCount.Index).Value)
            system += Val(row.Cells(col_SystemCount.Index).Value)
        Next
        lblTotalManual.Text = manual.ToString("N2")
        lblTotalSystem.Text = system.ToString("N2")
        lbl_TotalVan.Text = (manual - system).ToString("N2")
    End Sub

    ''' <summary>
    ''' Opens the point for today, or closes its open day once the cashier has counted each payment
    ''' type that has sales.
    ''' </summary>
    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        If dtOpenPoint.Rows.Count = 0 Then
            OpenAndClosePoint.AddOpenAndClosePoint(POSBuissnes.CSModule.GetPos, Date.Today)
            ShowMessageFunction(If(OpenAndClosePoint.GetLastOpenAndClosePoint(POSBuissnes.CSModule.GetPos).Rows.Count > 0, "OpenPointSucceed", "OpenPointNotSucceed"))
            Me.Close()
            Exit Sub
        End If
        For Each row As DataGridViewRow In Gv_multiPayment.Rows
            If Val(row.Cells(col_SystemCount.Index).Value) <> 0 AndAlso Trim(row.Cells(col_ManualCount.Index).Value) = "" Then
                ShowMessageFunction("Pleaseleavethefieldblank")
                Gv_multiPayment.CurrentCell = row.Cells(col_ManualCount.Index)
                Exit Sub
            End If
        Next
        OpenAndClosePoint.ModifyOpenAndClosePoint(POSBuissnes.CSModule.GetPos, dtOpenPoint.Rows(0)("TodayDate"))
        ShowMessageFunction(If(OpenAndClosePoint.GetLastOpenAndClosePoint(POSBuissnes.CSModule.GetPos).Rows.Count = 0, "ClosePointSucceed", "ClosePointNotSucceed"))
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Paint runs on every repaint, so the line is redrawn each time; its coordinates are in form
    ''' client pixels, not GroupBox1's.
    ''' </summary>
    Private Sub Frm_CloseCash_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using blackPen As New Pen(Color.Black, 3)

        ' Create coordinates for the starting point and ending point of the line.
        Dim x1 As Single = 100.0F
        Dim y1 As Single = 100.0F
        Dim x2 As Single = 500.0F
        ' Equal y values make the line horizontal, 400 pixels long (x 100 to 500).
        Dim y2 As Single = 100.0F

        ' Draw the line.
        e.Graphics.DrawLine(blackPen, x1, y1, x2, y2)
        End Using
    End Sub
    ''' <summary>
    ''' Reads the point's invoices from FromDate to the end of ToDate (the full sales search, any
    ''' bypass) and returns the cash that the box should hold, as the Z report counts it: the sales
    ''' with no card type but on credit, less the period's returns. The other payment types show
    ''' what that count leaves.
    ''' </summary>
    Private Function GetCashBox() As Double
        dtInvoices = POSBuissnes.SalesReportMaker.dtAllMasterInvoices(True, FromDate.ToString("dd/MM/yyyy"), ToDate.ToString("dd/MM/yyyy"), FromDate.ToString("HH:mm:ss"), "23:59:59", -1, -1, -1, -1, -1, -1, "Select All", 0, 0, POSBuissnes.CSModule.GetPos, -1)
        CashInvoice = 0
        For Each row As DataRow In dtInvoices.Select("ISNULL(CardType, '') = '' AND payment_type_No <> " & CInt(frmPayment.PaymentsTypes.Credit))
            CashInvoice += Val(row("Paid_Value").ToString)
        Next
        Dim RetProfit, RetValue, RetValueWithTax, RetCost As Object
        POSBuissnes.SalesReportMaker.dtAllCostAndTotalValueOfReturnProduct(FromDate.ToString("dd/MM/yyyy"), ToDate.ToString("dd/MM/yyyy"), FromDate.ToString("HH:mm:ss"), "23:59:59", RetProfit, RetValue, RetValueWithTax, RetCost, -1, modGame.CompanyIncludeTax, modGame.SalePriceType, -1, -1, -1, POSBuissnes.CSModule.GetPos)
        Return CashInvoice - Val(RetValueWithTax)
    End Function
End Class
