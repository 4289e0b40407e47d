' Shows an outlet's invoices, or invoice dates, not yet sent to the server, depending on the type
' passed to the constructor. Load binds the grid to the matching SalesReportMaker query for type 1
' or 2, and leaves it unbound for any other type. The button reruns the invoice query and writes
' its RowGaps values into the label.
Imports POSBuissnes
Public Class Frm_DaysNotTransToServer
    Private _OutLetID As String
    Private _ConServer As String
    Dim Dt_MainDtNotTrans = New DataTable
    Dim _Typ As Short
    Public Sub New(OutLetID As String, ConServer As String, Type As Short)

        _OutLetID = OutLetID
        _ConServer = ConServer
        _Typ = Type

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Private Sub Frm_DaysNotTransToServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _Typ = 1 Then
            Dim dtInvNotTran = New DataTable
            dtInvNotTran = SalesReportMaker.Get_InvoiceNotTransToServer(_OutLetID)
            Dgv_InvNotTrans.DataSource = dtInvNotTran
        ElseIf _Typ = 2 Then
            Dim dtInvNotTran = New DataTable
            dtInvNotTran = SalesReportMaker.Get_InvoiceDatesNotTransToServer(_OutLetID)
            Dgv_InvNotTrans.DataSource = dtInvNotTran
        End If
    End Sub

    Private Sub btn_InvNoTrans_Click(sender As Object, e As EventArgs) Handles btn_InvNoTrans.Click
        Dim dtInvNotTran = New DataTable
        Dim Gaps As String = ""
        Dim i As Integer
        dtInvNotTran = SalesReportMaker.Get_InvoiceNotTransToServer(_OutLetID)
        ' An empty result leaves the label's previous text unchanged.
        If dtInvNotTran.Rows.Count <> 0 Then
            For i = 0 To dtInvNotTran.Rows.Count - 1
                ' Each value is prefixed with four spaces, so rows holding 3 and 7 give "    3
                ' 7".
                Gaps = Gaps + "    " & dtInvNotTran.Rows(i)("RowGaps")
            Next
            lblInvNotTrans.Text = Gaps
        End If

    End Sub

End Class
