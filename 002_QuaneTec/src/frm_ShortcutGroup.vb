Imports POSBuissnes
''' <summary>
''' The touch groups (combos) that the sales screen shows, with the removal of the selected one.
''' </summary>
Public Class frm_ShortcutGroup
    Dim oShortcutGroup As New ShortcutGroup

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmShortcutGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        FillGroups()
    End Sub

    Private Sub FillGroups()
        gvShortcutGroup.DataSource = oShortcutGroup.ShorcutGroup_Search("", "").Tables(0)
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        If gvShortcutGroup.CurrentRow Is Nothing Then Exit Sub
        oShortcutGroup.ShorcutGroup_Delete(gvShortcutGroup.CurrentRow.Cells("Combo_Id").Value, gvShortcutGroup.CurrentRow.Cells("Sub_Cat_ID").Value)
        FillGroups()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
