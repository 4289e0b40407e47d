Partial Public Class MainForm
    ''' <summary>
    ''' True when a child window named FormName is already open; it is then brought to the front
    ''' (restored first when minimized), so the menu does not open a second copy.
    ''' </summary>
    Private Function IsLoaded(ByVal FormName As String) As Boolean
        For Each frm As Form In Me.MdiChildren
            If frm.Name = FormName Then
                If frm.WindowState = FormWindowState.Minimized Then frm.WindowState = FormWindowState.Normal
                frm.Activate()
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Hides the main buttons while a child window is open; gModule.VisibleBtn shows them again
    ''' when the children close. The alerts list goes too (it would stand above the child); its
    ''' badge shows it again.
    ''' </summary>
    Private Sub UnVisibleBtn()
        For Each btn As Control In {btn_PurchaseReportMaker, btn_Pucchase, btn_Products, btn_SalesReport, btn_UserInformation, btn_SettingPrograme, btn_Tranning, btnInvoice, Btn_Accounting, btn_KeyBoard, FlowLayoutPanel1, gv_data}
            btn.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' The main buttons lie over the child windows' area: when a child's close brings them back
    ''' (VisibleBtn) while another child is still open, they are hidden again once the close is done.
    ''' </summary>
    Private Sub FlowLayoutPanel1_VisibleChanged(sender As Object, e As EventArgs) Handles FlowLayoutPanel1.VisibleChanged
        If FlowLayoutPanel1.Visible AndAlso IsHandleCreated Then BeginInvoke(Sub() If ActiveMdiChild IsNot Nothing Then UnVisibleBtn())
    End Sub
End Class
