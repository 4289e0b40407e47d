Imports POSBuissnes
''' <summary>
''' The zip codes of one region: add one, or delete the selected one. Opened without a region (from
''' the main menu), the region is the one picked in its list.
''' </summary>
Public Class frm_ZipCode
    Dim RegionID As Integer

    ''' <summary>
    ''' ZipID is the zip code to select, -1 for none.
    ''' </summary>
    Public Sub New(ByVal RegionID As Integer, ByVal ZipID As Integer)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        Me.RegionID = RegionID
    End Sub

    Private Sub frmZipCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        cmbRegion.ValueMember = "ID"
        cmbRegion.DisplayMember = If(InterfaceLanguage = InterfaceArabic, "ArName", "EnName")
        cmbRegion.DataSource = POSBuissnes.Region.selectAllRegion()
        cmbRegion.Enabled = (RegionID = -1)
        If RegionID <> -1 Then
            cmbRegion.SelectedValue = RegionID
        ElseIf cmbRegion.SelectedValue IsNot Nothing Then
            RegionID = cmbRegion.SelectedValue
        End If
        FillZipCodes()
    End Sub

    Private Sub FillZipCodes()
        gvZipCode.DataSource = POSBuissnes.Region.GetZIP_ByRegionID(RegionID)
        txtZipCode.Text = ""
    End Sub

    Private Sub cmbRegion_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbRegion.SelectionChangeCommitted
        RegionID = cmbRegion.SelectedValue
        FillZipCodes()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If txtZipCode.Text.Trim = "" OrElse RegionID = -1 Then Exit Sub
        POSBuissnes.Region.ZIPCODE_Insert(POSBuissnes.Region.GetMaxZIPNo() + 1, RegionID, txtZipCode.Text.Trim, LocalBranchNo)
        FillZipCodes()
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        If gvZipCode.CurrentRow Is Nothing Then Exit Sub
        POSBuissnes.Region.ZIP_Delete(gvZipCode.CurrentRow.Cells("ID").Value, LocalBranchNo)
        FillZipCodes()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
