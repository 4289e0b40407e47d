' Centres the form on its screen when loaded, and on print builds a net tax report for the picked
' date range and shows it modally in a report viewer.
Imports CrystalDecisions.CrystalReports.Engine
Imports POSBuissnes

Public Class frm_TaxReport

    Private Sub frmTaxReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        VisibleBtn(Me, Me.MdiParent)
    End Sub

    Private Sub frmTaxReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
        ' The form is centred inside the working area, e.g. an 800-high area and a 300-high form
        ' put it 250 below the area's top.
        Me.Top = area.Top + CInt(area.Height / 2 - Me.Height / 2)
        Me.Left = area.Left + CInt(area.Width / 2 - Me.Width / 2)
    End Sub

    Private Sub btnPrintReport_Click(sender As Object, e As EventArgs) Handles btn_PrintReport.Click
        Dim frmReport As New frmCrystal_ReportsViewer
        ' The dates go in as short date strings, so their format follows the current culture.
        frmReport.r = PrintCrystalReport.printNetTax(dtpFromDate.Value.ToShortDateString, dtpToDate.Value.ToShortDateString)
        frmReport.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        frmReport.Dispose()
    End Sub
End Class
