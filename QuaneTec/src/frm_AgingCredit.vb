''' <summary>
''' Fills a grid with aging-credit rows for the SDate to EDate range on load, and shows the same
''' range as a Crystal report in a modal viewer.
''' </summary>
Public Class frm_AgingCredit
    ''' <summary>
    ''' Set both dates before showing the form, because Load reads them only once.
    ''' </summary>
    Public SDate As Date, EDate As Date

    Private Sub frm_AgingCredit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable = POSBuissnes.ReceiptVoucher.AgingCredit(SDate, EDate)

        DataGridViewAgingCredit.DataSource = dt

    End Sub

    Private Sub btn_AgingCreditA4_Click(sender As Object, e As EventArgs) Handles btn_AgingCreditA4.Click
        Dim frmView As New frmCrystal_ReportsViewer

        Dim Crystal_Report = POSBuissnes.PrintCrystalReport.FillTheCrystal_AgingCredit(SDate, EDate)

        frmView.r = Crystal_Report

        frmView.ShowDialog()
        frmView.Dispose()

    End Sub

End Class
