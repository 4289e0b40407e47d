''' <summary>
''' Edits a car record and its list of parts. The toolstrip switches between a browsing state, where
''' New, Update and Delete are enabled, and an editing state, where only Save is enabled. New,
''' Update and Delete store a mode in Flag and enter the editing state. Save converts the numeric
''' header fields, sends one call per grid row, and then returns to browsing. Refresh also returns
''' to browsing and empties the text fields.
''' </summary>
Public Class Frm_CarInformation
    ''' <summary>
    ''' Edit mode: 0 browsing, 1 new, 2 update, 3 delete. Only the toolstrip handlers change it.
    ''' </summary>
    Private Flag As Integer = 0
    Public Sub New()
        ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub Fill()
        Dim Msel As POSBuissnes.SelseMan = New POSBuissnes.SelseMan()
        Dim ABCTable As DataTable = Msel.getAllSelseMan()
        CmbCust.DataSource = ABCTable
        CmbCust.DisplayMember = "SelseManName"
        CmbCust.ValueMember = "SelseManNO"
        Dim Dt As DataTable = POSBuissnes.Customer.GetAll_CustomerInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
        CmbCust.DataSource = Dt
        CmbCust.DisplayMember = "Cust_Name"
        CmbCust.ValueMember = "Cust_ID"
    End Sub
    ''' <summary>
    ''' Editing state: only Save is clickable, so another New, Update or Delete cannot start until
    ''' Save or Refresh ends the edit.
    ''' </summary>
    Private Sub EnableBtnChange()
        btn_StripNew.Enabled = False
        btn_StripUpdate.Enabled = False
        btn_StripDelete.Enabled = False
        btn_StripSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Browsing state, the exact reverse of EnableBtnChange.
    ''' </summary>
    Private Sub disableBtnChange()
        btn_StripNew.Enabled = True
        btn_StripUpdate.Enabled = True
        btn_StripDelete.Enabled = True
        btn_StripSave.Enabled = False
    End Sub
    Private Sub Clear()
        txtCarNumber.Text = ""
        txtCarType.Text = ""
        txtColorOfCar.Text = ""
        txtCost.Text = ""
        btnNext.Text = ""
        txtName.Text = ""
        txtQuantity.Text = ""
        txtTheProgressOfEngine.Text = ""
        txtYear.Text = ""
        tbBarCode.Text = ""
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StripNew.Click
        Flag = 1
        EnableBtnChange()
        Clear()
        txtCarNumber.Focus()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_StripUpdate.Click
        ' Update needs a car number on screen, so an empty form stays in browsing mode.
        If txtCarNumber.Text <> "" Then
            Flag = 2
            EnableBtnChange()
            txtCarNumber.Focus()
        End If
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_StripDelete.Click
        If txtCarNumber.Text <> "" Then
            Flag = 3
            EnableBtnChange()
            txtCarNumber.Focus()
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_StripSave.Click
        ' With an empty grid Save does nothing, and Flag and the buttons stay in the editing
        ' state.
        If Gv_CarDetails.Rows.Count > 0 Then
            Dim carType, carYear, typeNo As Integer
            Try
                carType = CInt(txtCarType.Text)
                carYear = CInt(txtYear.Text)
                typeNo = CInt(txtTypeNo.Text)
            Catch ex As Exception
                ' When a conversion fails, the form stays in the editing state, so the user can
                ' correct the field and press Save again.
                Dim fmsg As New frm_Msg(ChangeMessages("PleaseEnterNumbersOnly"), False, 0)
                fmsg.ShowDialog()
                Exit Sub
            End Try
            ' With three part rows, three calls go out, each repeating the same car number,
            ' customer and header fields.
            For i As Integer = 0 To Gv_CarDetails.Rows.Count - 1
                ' The header values go out again with every part row. Type, year and type number
                ' are checked as numbers before any row is saved.
                POSBuissnes.CarHD.CarInsertHeaderAndDetial(txtCarNumber.Text, carType, carYear, txtTheProgressOfEngine.Text, txtColorOfCar.Text, txtNoteH.Text, CInt(CmbCust.SelectedValue), typeNo, CStr(Gv_CarDetails.Rows(i).Cells("Barcod").Value), CStr(Gv_CarDetails.Rows(i).Cells("PName").Value), CDbl(Gv_CarDetails.Rows(i).Cells("QTY").Value), CDbl(Gv_CarDetails.Rows(i).Cells("Price").Value), 0, CStr(Gv_CarDetails.Rows(i).Cells("Note").Value))
            Next
            Flag = 0
            disableBtnChange()
        End If

    End Sub
    Private Sub Frm_CarInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeToolStripLanguage(ToolStrip1)

        If bSysIsAutoRepair Then
            ' In auto-repair mode the form is moved to the top edge of the screen and keeps its
            ' horizontal position. Manual start position lets that location take effect.
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If

        ChangeLanguage(Me)
        ChangeLanguageGrid(Gv_CarDetails)
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_StripRefresh.Click
        ' Refresh ends the edit without saving anything.
        Flag = 0
        disableBtnChange()
        Clear()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_StripExit.Click
        Close()
    End Sub
End Class
