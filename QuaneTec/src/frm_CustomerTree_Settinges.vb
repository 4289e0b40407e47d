' Edits the settings of one customer tree: a level index, five per-level values and one general
' value, saved with two flags. Typing an id into txtUser_Tree loads the stored row through
' Customer.GetCustomerTreeInformations_ByID and fills the controls. Btn_Save sends the values back
' through Customer.UpdateCustomerTree_Setting and closes the form. Paired check boxes act as
' exclusive toggles by setting each other in their CheckedChanged handlers, and paired text boxes
' and combo boxes copy values into each other, so either copy can be read at save time.
Imports POSBuissnes
Public Class frm_CustomerTree_Settinges
    Public Sub New()
        Call ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Property lbl_CalcForLevel As Label

    ''' <summary>
    ''' CB_AllLevel and CB_DetLevel form an exclusive pair. Checking CB_AllLevel unchecks
    ''' CB_DetLevel, whose handler then sets CB_AllLevel to True again. That value is already set,
    ''' so the chain stops with the general group enabled and the detail group disabled.
    ''' </summary>
    Private Sub Ch_AllLevel_CheckedChanged(sender As Object, e As EventArgs) Handles CB_AllLevel.CheckedChanged
        If CB_AllLevel.Checked = True Then
            GB_InGeneral.Enabled = True
            GB_Detail.Enabled = False
            CB_DetLevel.Checked = False
        Else
            GB_InGeneral.Enabled = False
            GB_Detail.Enabled = True
            CB_DetLevel.Checked = True


        End If
    End Sub

    Private Sub Ch_DetailsLevel_CheckedChanged(sender As Object, e As EventArgs) Handles CB_DetLevel.CheckedChanged
        If CB_DetLevel.Checked = True Then
            GB_InGeneral.Enabled = False
            GB_Detail.Enabled = True
            CB_AllLevel.Checked = False
        Else
            GB_InGeneral.Enabled = True
            GB_Detail.Enabled = False
            CB_AllLevel.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' ChangeLanguage receives the whole form here, after InitializeComponent has created the
    ''' controls.
    ''' </summary>
    Private Sub frmCustomerTree_Settinges_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' ChJD and ChPercentage are an exclusive pair for general mode: a change to one sets the other
    ''' to the opposite state.
    ''' </summary>
    Private Sub ChJD_CheckedChanged(sender As Object, e As EventArgs) Handles ChJD.CheckedChanged
        If ChJD.Checked = True Then
            ChPercentage.Checked = False
        Else
            ChPercentage.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The same exclusive toggle for detail mode, between ChJD2 and ChPercentage2.
    ''' </summary>
    Private Sub ChJD2_CheckedChanged(sender As Object, e As EventArgs) Handles ChJD2.CheckedChanged
        If ChJD2.Checked = True Then
            ChPercentage2.Checked = False
        Else
            ChPercentage2.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Chooses the character filter that numeric_ applies.
    ''' </summary>
    Enum ValidType
        Number = 1
        Srt = 2
        Dob = 3
    End Enum

    ''' <summary>
    ''' Filters one KeyPress for txt. A rejected key is swallowed by setting e.Handled, and
    ''' backspace (8) always passes.
    ''' </summary>
    Sub numeric_(txt As System.Windows.Forms.TextBox, e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal Type As ValidType = ValidType.Number)
        Dim FromRange As Integer
        Dim ToRange As Integer

        Select Case Type
            Case ValidType.Number
                FromRange = 47
                ToRange = 57
            Case ValidType.Srt
                ' Srt returns before any check, so every key is accepted.
                Exit Sub
            Case ValidType.Dob
                FromRange = 45
                ToRange = 57
            ' Any other value leaves both bounds at 0. Every code is then <= 0 or > 0, so all keys
            ' except backspace are rejected.
            Case Else
        End Select

        ' Once the text holds a ".", Dob narrows to digits only, which allows at most one decimal
        ' point. In "3.5", a further "." (46) is now <= 47 and is rejected.
        If FromRange = 45 Then
            If txt.Text.Contains(".") Then
                FromRange = 47
            End If
        End If

        Dim intKeyAscii As Short
        intKeyAscii = Asc(e.KeyChar)

        If intKeyAscii = 8 Then
            intKeyAscii = 8
        Else
            ' The test is <= FromRange, so the bound itself is excluded. Number admits 48–57 (the
            ' digits); Dob admits 46 and 48–57, which includes ".".
            If intKeyAscii <= FromRange + 0 Or intKeyAscii > ToRange Or intKeyAscii = 47 Then
                intKeyAscii = 0
            End If
            If intKeyAscii = 0 Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub ChPercentage_CheckedChanged(sender As Object, e As EventArgs) Handles ChPercentage.CheckedChanged
        If ChPercentage.Checked = True Then
            ChJD.Checked = False

        Else
            ChJD.Checked = True
        End If
    End Sub

    Private Sub ChPercentage2_CheckedChanged(sender As Object, e As EventArgs) Handles ChPercentage2.CheckedChanged
        If ChPercentage2.Checked = True Then
            ChJD2.Checked = False
        Else
            ChJD2.Checked = True
        End If
    End Sub

    Private Sub txtG_Levelval_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtG_Levelval.KeyPress
        numeric_(txtG_Levelval, e, ValidType.Dob)
    End Sub

    ''' <summary>
    ''' txtG_Levelval and txtDLevelval copy into each other, so both always show the same value.
    ''' </summary>
    Private Sub txtG_Levelval_TextChanged(sender As Object, e As EventArgs) Handles txtG_Levelval.TextChanged
        txtDLevelval.Text = txtG_Levelval.Text
    End Sub

    Private Sub txt_l1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_l1.KeyPress
        numeric_(txt_l1, e, ValidType.Dob)
    End Sub

    Private Sub txt_l2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_l2.KeyPress
        numeric_(txt_l2, e, ValidType.Dob)
    End Sub

    Private Sub txtl3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_l3.KeyPress
        numeric_(txt_l3, e, ValidType.Dob)
    End Sub

    Private Sub txt_l4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_l4.KeyPress
        numeric_(txt_l4, e, ValidType.Dob)
    End Sub

    Private Sub txt_l5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_l5.KeyPress
        numeric_(txt_l5, e, ValidType.Dob)
    End Sub

    ''' <summary>
    ''' The dot check reads txtG_Levelval's text, which the two TextChanged handlers keep equal to
    ''' this box.
    ''' </summary>
    Private Sub txtDLevelval_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDLevelval.KeyPress
        numeric_(txtG_Levelval, e, ValidType.Dob)
    End Sub

    ''' <summary>
    ''' Builds the two flags from the check boxes: General is 1 when all levels share one setting,
    ''' and Detail is 1 for percentage mode. It then saves one row and closes the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Dim General, Detail As Integer
        Dim IsOK As Integer = 0
        Dim level1, level2, level3, level4, level5 As Double


        ' With an empty id nothing is saved, no message appears and the form stays open.
        If txtUser_Tree.Text <> "" Then


            If CB_AllLevel.Checked = True Then

                General = 1
                ' In percentage mode entered values are stored as fractions, so "12.5" becomes
                ' 0.125. Val reads only the leading number, so empty text gives 0.
                If ChPercentage.Checked = True Then
                    Detail = 1
                    level1 = Val(txt_l1.Text) / 100
                    level2 = Val(txt_l2.Text) / 100
                    level3 = Val(txt_l3.Text) / 100
                    level4 = Val(txt_l4.Text) / 100
                    level5 = Val(txt_l5.Text) / 100
                    Dim valgeneral As Double = Val(txtG_Levelval.Text) / 100
                    Customer.UpdateCustomerTree_Setting(Val(txtUser_Tree.Text), ComLevel.SelectedIndex, level1, level2, level3, level4, level5, valgeneral, General, Detail)
                    IsOK = 1
                Else
                    Detail = 0

                    ' In non-percentage mode the values are stored as typed.
                    Customer.UpdateCustomerTree_Setting(Val(txtUser_Tree.Text), ComLevel.SelectedIndex, Val(txt_l1.Text), Val(txt_l2.Text), Val(txt_l3.Text), Val(txt_l4.Text), Val(txt_l5.Text), Val(txtG_Levelval.Text), General, Detail)


                    IsOK = 1
                End If
            Else
                ' Detail mode takes its percentage choice from ChPercentage2 rather than
                ' ChPercentage.
                General = 0
                If ChPercentage2.Checked = True Then

                    Detail = 1
                    level1 = Val(txt_l1.Text) / 100
                    level2 = Val(txt_l2.Text) / 100
                    level3 = Val(txt_l3.Text) / 100
                    level4 = Val(txt_l4.Text) / 100
                    level5 = Val(txt_l5.Text) / 100
                    Dim valSuupgeneral As Double = Val(txtG_Levelval.Text) / 100
                    Customer.UpdateCustomerTree_Setting(Val(txtUser_Tree.Text), ComLevel.SelectedIndex, level1, level2, level3, level4, level5, valSuupgeneral, General, Detail)
                    IsOK = 1
                Else
                    Detail = 0
                    ' ComLevel2 and txtDLevelval mirror ComLevel and txtG_Levelval, so this call
                    ' sends the same values the other branches read.
                    Customer.UpdateCustomerTree_Setting(Val(txtUser_Tree.Text), ComLevel2.SelectedIndex, Val(txt_l1.Text), Val(txt_l2.Text), Val(txt_l3.Text), Val(txt_l4.Text), Val(txt_l5.Text), Val(txtDLevelval.Text), General, Detail)
                    IsOK = 1
                End If
            End If
        End If


        ' IsOK is still 0 only when the id was empty.
        If IsOK = 1 Then
            MsgBox("OK")
            Me.Dispose()
        End If



    End Sub

    ''' <summary>
    ''' Runs on every change to the id box, so each keystroke triggers a lookup. Val turns "12a"
    ''' into 12 and empty text into 0. When no row matches, the controls keep their previous values.
    ''' </summary>
    Private Sub txtUser_Tree_TextChanged(sender As Object, e As EventArgs) Handles txtUser_Tree.TextChanged
        Dim dt As DataSet = Customer.GetCustomerTreeInformations_ByID(Val(txtUser_Tree.Text), variables.CompID, variables.LocalBranchNo)
        If dt.Tables(0).Rows.Count > 0 Then

            ' Column 12 holds the general flag. Its string is converted for the numeric comparison
            ' with 1. Setting the check box fires the toggle handlers, which enable the matching
            ' group.
            If dt.Tables(0).Rows(0).Item(12).ToString = 1 Then
                CB_AllLevel.Checked = True
            Else
                CB_DetLevel.Checked = True
            End If
            ' Column 13 holds the percentage flag and sets both pairs at once. These boxes must be
            ' set before the scaling choices below read ChPercentage and ChPercentage2.
            If dt.Tables(0).Rows(0).Item(13).ToString = 1 Then
                ChJD.Checked = False
                ChJD2.Checked = False
                ChPercentage.Checked = True
                ChPercentage2.Checked = True

            Else
                ChJD.Checked = True
                ChJD2.Checked = True
                ChPercentage.Checked = False
                ChPercentage2.Checked = False

            End If
            ' Column 5 is the level index. Assigning it fires ComLevel's handler, which copies the
            ' index into ComLevel2.
            ComLevel.SelectedIndex = dt.Tables(0).Rows(0).Item(5).ToString
            If ChPercentage.Checked = True Then
                ' Stored fractions are shown as percentages, reversing the save path: 0.125 shows
                ' as 12.5.
                txtG_Levelval.Text = dt.Tables(0).Rows(0).Item(11) * 100
            Else
                txtG_Levelval.Text = dt.Tables(0).Rows(0).Item(11).ToString
            End If

            If ChPercentage2.Checked = True Then
                txt_l1.Text = dt.Tables(0).Rows(0).Item(6) * 100
                txt_l2.Text = dt.Tables(0).Rows(0).Item(7) * 100
                txt_l3.Text = dt.Tables(0).Rows(0).Item(8) * 100
                txt_l4.Text = dt.Tables(0).Rows(0).Item(9) * 100
                txt_l5.Text = dt.Tables(0).Rows(0).Item(10) * 100
                ' Column 11 also fills txtDLevelval. Its TextChanged handler copies the value back
                ' into txtG_Levelval.
                txtDLevelval.Text = dt.Tables(0).Rows(0).Item(11) * 100
            Else
                txt_l1.Text = dt.Tables(0).Rows(0).Item(6).ToString
                txt_l2.Text = dt.Tables(0).Rows(0).Item(7).ToString
                txt_l3.Text = dt.Tables(0).Rows(0).Item(8).ToString
                txt_l4.Text = dt.Tables(0).Rows(0).Item(9).ToString
                txt_l5.Text = dt.Tables(0).Rows(0).Item(10).ToString
                txtDLevelval.Text = dt.Tables(0).Rows(0).Item(11).ToString
            End If
            ComLevel2.SelectedIndex = dt.Tables(0).Rows(0).Item(5).ToString
        Else

        End If
    End Sub

    ''' <summary>
    ''' The two level combos copy their index into each other, so ComLevel and ComLevel2 always
    ''' match.
    ''' </summary>
    Private Sub ComLevel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComLevel.SelectedIndexChanged
        ComLevel2.SelectedIndex = ComLevel.SelectedIndex
    End Sub

    Private Sub txtDLevelval_TextChanged(sender As Object, e As EventArgs) Handles txtDLevelval.TextChanged
        txtG_Levelval.Text = txtDLevelval.Text
    End Sub

    Private Sub ComLevel2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComLevel2.SelectedIndexChanged
        ComLevel.SelectedIndex = ComLevel2.SelectedIndex
    End Sub
End Class
