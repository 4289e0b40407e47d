Public Class Frm_PointSettings2
    Dim _BackForm As Form
    Dim obj_frmSupermasketSettings As Frm_SuperMarketSettings
    Dim keyDownStrting As String = ""


    Sub New(ByVal BackForm As Form)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _BackForm = BackForm

    End Sub
    Private Sub Frm_PointSettings2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ' Computer name comes from the local host name and is disabled below, so the user cannot
        ' edit it.
        Dim CPUName As String = System.Net.Dns.GetHostName()
        Me.Text = ChangeMessages("SettingCaption")
        txtComputerName.Text = CPUName
        txtComputerName.Enabled = False
        txtPontNo.Enabled = False
        txtPointDescption.Focus()
        Me.txtPointDescption.SelectAll()
    End Sub

    Private Sub btn_Next_Click(sender As Object, e As EventArgs) Handles btn_Next.Click


        If txtPontNo.Text = "" Or txtPointDescption.Text.Trim = "" Then
            Dim frm As New frm_Msg(ChangeMessages("SaveFail"), False, 0)
            frm.ShowDialog()
            Exit Sub
        End If

        'Update Setting 
        Dim RetVal As Integer

        'update the stored Settings in place, so a failed save leaves them as they were
        If POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(Val(txtPontNo.Text.Trim), 1, Val(txtBranchNo.Text)).Rows.Count > 0 Then
            RetVal = POSBuissnes.PointOfSales.UpdatePoints_Informations(txtPontNo.Text, txtPointDescption.Text, txtPointDescption.Text, txtBranchNo.Text, txtComputerName.Text, txtComputerName.Text.Trim(), "", "", "", "", "", 1)
        Else
            'insert new Settings 
            RetVal = POSBuissnes.PointOfSales.AddPoints_Informations(txtPontNo.Text, txtPointDescption.Text, txtPointDescption.Text, txtBranchNo.Text, txtComputerName.Text, txtComputerName.Text.Trim(), "", "", "", "", "", 1)
        End If


        ' Only the update or add result decides this. Any value other than 1 is reported as a
        ' duplicate ID.
        If RetVal <> 1 Then
            Dim frm As New frm_Msg("Duplicate point ID", False, 0)
            frm.ShowDialog()


        Else

            ' Hidden, not closed, so the next form can return here through the reference it
            ' receives.
            Me.Hide()
            Dim Frm As New Frm_SuperMarketSettings(Me)
            Frm.ShowDialog()
            Frm.Dispose()
        End If

    End Sub


    Private Sub btn_Back7_Click(sender As Object, e As EventArgs) Handles btn_Back7.Click
        Me.Hide()
        _BackForm.Show()

    End Sub

End Class
