Imports POSBuissnes
''' <summary>
''' The units of measure: the list, and a new unit or a change of the selected one (Arabic and
''' English name), or its removal.
''' </summary>
Public Class frm_Units
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmUnits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        FillUnits()
        NewUnit()
    End Sub

    Private Sub FillUnits()
        gvUnits.DataSource = Unit.GetAll_UnitInformations()
    End Sub

    Private Sub NewUnit()
        txtUnitNo.Text = Unit.GetLastSrl_Unit() + 1
        txtUnitADesc.Text = ""
        txtUnitEDesc.Text = ""
    End Sub

    ''' <summary>
    ''' The list's columns are the unit number, the Arabic name and the English name.
    ''' </summary>
    Private Sub gvUnits_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvUnits.CellClick
        If e.RowIndex < 0 Then Exit Sub
        txtUnitNo.Text = gvUnits.Rows(e.RowIndex).Cells(0).Value.ToString
        txtUnitADesc.Text = gvUnits.Rows(e.RowIndex).Cells(1).Value.ToString
        txtUnitEDesc.Text = gvUnits.Rows(e.RowIndex).Cells(2).Value.ToString
    End Sub

    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        NewUnit()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        If txtUnitADesc.Text.Trim = "" Then Exit Sub
        If txtUnitEDesc.Text.Trim = "" Then txtUnitEDesc.Text = txtUnitADesc.Text
        If Unit.GetUnitInformations_ByID(Val(txtUnitNo.Text)).Rows.Count > 0 Then
            Unit.ModifyUnit(Val(txtUnitNo.Text), txtUnitADesc.Text.Trim, txtUnitEDesc.Text.Trim, False)
        Else
            Dim oUnit As New Unit(Val(txtUnitNo.Text), txtUnitADesc.Text.Trim, txtUnitEDesc.Text.Trim)
            oUnit.SaveUnit()
        End If
        FillUnits()
        NewUnit()
    End Sub

    ''' <summary>
    ''' A unit that items still use (CheckUnitChild) is kept.
    ''' </summary>
    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        If Unit.CheckUnitChild(Val(txtUnitNo.Text)) > 0 Then
            Dim msg As New frm_Msg(ChangeMessages("CannotDelete"), False, 0)
            msg.ShowDialog()
            Exit Sub
        End If
        Unit.RemoveUnit(Val(txtUnitNo.Text))
        FillUnits()
        NewUnit()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
