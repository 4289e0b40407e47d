' Shows a customer's point transactions in a grid, with summed value, summed count and row count,
' and reloads them on form load and after a recalculation. Keys typed on the button build a
' string; a match with either Branchs value turns the button green, and the click then
' recalculates with an empty card instead of this customer's.
Imports POSBuissnes
Public Class Frm_HistoryPoints
    Dim CustPointCard As String = ""
    Dim CustNo As String = ""
    ''' <summary>
    ''' Key characters collected on Btn_Repair; only Backspace clears them.
    ''' </summary>
    Dim keyDownStrting As String = ""
    Public Sub New(P_CustPointCard As String, P_CustNo As String)
        InitializeComponent()
        CustPointCard = P_CustPointCard
        CustNo = P_CustNo
    End Sub
    Private Sub FilldgvTransactionPointCustomer()

        Dim dt As DataTable = Customer.Get_CustomerTransactionInfo(CustPointCard, CustNo)
        dgv_TransactionPoints.DataSource = dt
        ' With no rows, the three total labels are reset to zero.
        If dt.Rows.Count > 0 Then
            PointValue.Text = Convert.ToDecimal(dt.Compute("SUM(PointsValue)", ""))
            TotalPointCount.Text = Convert.ToDecimal(dt.Compute("SUM(PointsCount)", ""))
            Count.Text = dt.Rows.Count.ToString

        Else
            PointValue.Text = "0"
            TotalPointCount.Text = "0"
            Count.Text = "0"
        End If
    End Sub

    Private Sub Frm_HistoryPoints_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FilldgvTransactionPointCustomer()
    End Sub

    Private Sub Btn_Repair_Click(sender As Object, e As EventArgs) Handles Btn_Repair.Click
        Dim Inv As New Invoice
        ' Only the KeyDown match sets green, so the colour acts as the mode flag here.
        If Btn_Repair.BackColor = Color.Green Then

            Inv.CalcPoints("", 0)
        Else
            Inv.CalcPoints(CustPointCard, 0)
        End If

        ' Reloads so the grid and totals show the recalculated points.
        FilldgvTransactionPointCustomer()
        Dim frmMassage1 As frm_Msg = New frm_Msg(SharedFunction.ChangeMessages("Approved"), False, 0)
        frmMassage1.ShowDialog()
    End Sub

    Private Sub Btn_Repair_KeyDown(sender As Object, e As KeyEventArgs) Handles Btn_Repair.KeyDown
        If e.KeyCode = Keys.Back Then
            keyDownStrting = ""
            Btn_Repair.BackColor = Color.White
        Else
            ' Each key code becomes its character, e.g. Keys.A (65) appends "A".
            keyDownStrting &= Convert.ToChar(e.KeyCode)
        End If
        ' Checked after every key; later keys stop the match, but green stays until Backspace.
        If keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer Or keyDownStrting.Trim.ToUpper = Branchs.DownloadFromServer2 Then
            Btn_Repair.BackColor = Color.Green
        End If
    End Sub
End Class
