Partial Public Class frm_ProgramSettings
    ''' <summary>
    ''' Each colour button picks the colour of the box beside it; the box shows it as its back
    ''' colour and holds it as a signed ARGB number, the form in which the settings store it.
    ''' </summary>
    Private Sub ColorButton_Click(sender As Object, e As EventArgs) Handles BackGruandColor1.Click, btnItemColor1.Click, btnItemColor2.Click, btnSelectionItemColor1.Click, btnSelectionItemColor2.Click, btnChangeColor.Click, btnBackGoundColor3.Click, btnForeColor3.Click, btnBackColor4.Click, btnForeColor4.Click, btnBackColor5.Click, btnForeColor5.Click, btnBackColor6.Click, btnForeColor6.Click, btnBackColor7.Click, btnForeColor7.Click, btnbavkgroundtext1.Click, Button1.Click, Button2.Click, Button3.Click, Button9.Click, Button7.Click, Button8.Click, Button5.Click, Button6.Click, Button4.Click
        ' The map is rebuilt on every click and matches the sender by reference. All 26 handled
        ' buttons have an entry, so a button added to the Handles list without one here would
        ' throw KeyNotFoundException when clicked.
        Dim boxes As New Dictionary(Of Object, TextBox) From {
            {BackGruandColor1, txtBackGruandColor1},
            {btnItemColor1, txtItemColor1},
            {btnItemColor2, txtItemColor2},
            {btnSelectionItemColor1, txtSelectionItemColor1},
            {btnSelectionItemColor2, txtSelectionItemColor2},
            {btnChangeColor, txtChangeColor},
            {btnBackGoundColor3, txtbackGroundColor3},
            {btnForeColor3, txtForeColor3},
            {btnBackColor4, txtbackColor4},
            {btnForeColor4, txtforColor4},
            {btnBackColor5, txtbackColor5},
            {btnForeColor5, txtForeColor5},
            {btnBackColor6, txtBackColor6},
            {btnForeColor6, txtForeColor6},
            {btnBackColor7, txtbackColor7},
            {btnForeColor7, txtForeColor7},
            {btnbavkgroundtext1, txtbackgroundtext1},
            {Button1, txtbackGroundColor2},
            {Button2, txtItemPriceColor2},
            {Button3, txtItemSelectionTextColor2},
            {Button9, txtItemDescColor2},
            {Button7, txtBGColor3},
            {Button8, txtBGCSelectedItems},
            {Button5, txtselectionColorText2},
            {Button6, txtbackgroundtext2},
            {Button4, txtSelectionColorText1}}
        ' Cancel leaves the box's text and colour unchanged. The dialog keeps its last colour
        ' between opens, so it starts from the previous pick, not from this box's colour.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' ToArgb puts alpha in the high byte, so any opaque colour is negative: opaque red is
            ' &HFFFF0000, which is -65536.
            boxes(sender).Text = ColorDialog1.Color.ToArgb()
            ' The colour is rebuilt from that same number, so the box shows exactly what the
            ' stored text will give back.
            boxes(sender).BackColor = Color.FromArgb(ColorDialog1.Color.ToArgb())
        End If
    End Sub
End Class
