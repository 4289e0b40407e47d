' Lets the user pick one of three combinations of two on/off settings, keyed "163" and "164", and
' closes the dialog with OK once they are saved. On load, it reads the settings for the current
' company and branch and preselects the button that matches them.
Imports POSBuissnes

Public Class frm_OrderDisplay
    Private arrsetting() As String

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub btnActivePrinters_Click(sender As Object, e As EventArgs) Handles Btn_ActivePrinters.Click
        ' Both keys are written on every choice, so the pair never keeps a stale value. Setting
        ' DialogResult closes the form when it is shown modally.
        programsettings.SaveSetting("1", 1, "163", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting("1", 0, "164", DBNull.Value, CompID, LocalBranchNo)
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub btnActiveScreens_Click(sender As Object, e As EventArgs) Handles Btn_ActiveScreens.Click
        programsettings.SaveSetting("1", 0, "163", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting("1", 1, "164", DBNull.Value, CompID, LocalBranchNo)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnActivePrintersAndScreens_Click(sender As Object, e As EventArgs) Handles Btn_ActivePrintersAndScreens.Click
        programsettings.SaveSetting("1", 1, "163", DBNull.Value, CompID, LocalBranchNo)
        programsettings.SaveSetting("1", 1, "164", DBNull.Value, CompID, LocalBranchNo)
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub frmOrderDisplay_Load(sender As Object, e As EventArgs) Handles Me.Load
        SharedFunction.ChangeLanguage(Me)
        ' The array is indexed by position, so the entries read below must exist in the returned
        ' array.
        arrsetting = programsettings.GetAllSettings(1, CompID, LocalBranchNo)
        ' Only the exact pairs 1/0 and 0/1 pick a single button. Any other pair, such as 1/1 or
        ' 0/0, falls through to the combined button.
        If arrsetting(162) = 1 And arrsetting(163) = 0 Then
            Btn_ActivePrinters.Select()
        ElseIf arrsetting(162) = 0 And arrsetting(163) = 1 Then
            Btn_ActiveScreens.Select()
        Else
            Btn_ActivePrintersAndScreens.Select()
        End If
    End Sub

End Class
