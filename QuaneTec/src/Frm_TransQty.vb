' Moves a quantity of one product, identified by its barcode, from one store to another. Load
' fills both store combo boxes from the same store query and preselects the source from QtySelect.
' The transfer button runs IsValidation, then subtracts the quantity from the source store and
' adds it to the target through Product, then shows a message dialog.
Imports POSBuissnes
Public Class Frm_TransQty
    ''' <summary>
    ''' Read by FillFromStoreQty during Load, so it must be set before the form is shown to
    ''' preselect the source store.
    ''' </summary>
    Public Property QtySelect As Integer 'From Qty Store
    Public Sub New()
        ChangeLayoutLanguage()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Frm_TransQty_Load
    ''' </summary>
    Private Sub Frm_TransQty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        FillFromStoreQty()
        FillToStoreQty()

    End Sub

    Sub FillFromStoreQty()
        ' DisplayMember and ValueMember are set after DataSource, and then SelectedValue is
        ' matched against Store_ID.
        Cmb_FromStoreQty.DataSource = Store.SelectStorePur().Tables(0)
        If InterfaceArabic = InterfaceLanguage Then
            Cmb_FromStoreQty.DisplayMember = "Store_AName"
        Else
            Cmb_FromStoreQty.DisplayMember = "Store_EName"
        End If
        Cmb_FromStoreQty.ValueMember = "Store_ID"
        Cmb_FromStoreQty.SelectedValue = QtySelect
    End Sub

    Sub FillToStoreQty()
        ' The local table is named Store, so the store class has to be reached through the full
        ' POSBuissnes.Store name.
        Dim Store As DataTable = POSBuissnes.Store.SelectStorePur().Tables(0)
        ' Appends an extra row with ID 0, filling only the name column for the current interface
        ' language, and preselects it.
        Dim row As DataRow = Store.NewRow()
        If InterfaceArabic = InterfaceLanguage Then
            row("Store_AName") = "المعرض"
        Else
            row("Store_EName") = "Store"
        End If
        row("Store_ID") = 0
        Store.Rows.Add(row)
        ''---------------------------
        Cmb_ToStoreQty.DataSource = Store
        If InterfaceArabic = InterfaceLanguage Then
            Cmb_ToStoreQty.DisplayMember = "Store_AName"
        Else
            Cmb_ToStoreQty.DisplayMember = "Store_EName"
        End If
        Cmb_ToStoreQty.ValueMember = "Store_ID"
        Cmb_ToStoreQty.SelectedValue = 0
    End Sub

    Private Sub Btn_TransQty_Click(sender As Object, e As EventArgs) Handles Btn_TransQty.Click
        Try
            If Not IsValidation() Then Return
            ' When the appended ID 0 entry is still selected, no quantity is moved and no message
            ' is shown.
            If Cmb_ToStoreQty.SelectedValue = 0 Then
            Else
                ' The subtraction runs before the addition, and both calls use the same barcode,
                ' quantity, company and branch.
                Product.UpdateTransMultQTyMinus(txtP_Barcode.Text, CInt(Cmb_FromStoreQty.SelectedValue), CInt(txt_TransQty.Text), CompID, LocalBranchNo)
                Product.UpdateTransMultQTyBlus(txtP_Barcode.Text, CInt(Cmb_ToStoreQty.SelectedValue), CInt(txt_TransQty.Text), CompID, LocalBranchNo)
                If InterfaceLanguage = InterfaceArabic Then
                    Dim form = New frm_Msg("تمت عملية تحويل الكمية بنجاح", False, 0)
                    form.ShowDialog()
                Else
                    Dim form = New frm_Msg("", False, 0)
                    form.ShowDialog()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Function IsValidation() As Boolean
        Try
            ' The checks run in order: no stock, then too much, then zero. For example, with 10 in
            ' stock, 12 fails the second check and 0 fails the third. CDbl throws on non-numeric
            ' text, while Val reads it as 0.
            If CDbl(txtQtyStore.Text) <= 0 Then
                If InterfaceLanguage = InterfaceArabic Then
                    Dim form = New frm_Msg("لا يوجد كمية في المستودع المراد التحويل منه", False, 0)
                    form.ShowDialog()
                Else
                    Dim form = New frm_Msg("", False, 0)
                    form.ShowDialog()
                End If
                Return False
            End If
            If Val(txt_TransQty.Text) > Val(txtQtyStore.Text) Then
                If InterfaceLanguage = InterfaceArabic Then
                    Dim form = New frm_Msg("يجب ان تكون الكمية المراد تحويلهااقل او يساوي الكمية الحالية", False, 0)
                    form.ShowDialog()
                Else
                    Dim form = New frm_Msg("", False, 0)
                    form.ShowDialog()
                End If
                Return False
            End If
            If Val(txt_TransQty.Text) = 0 Then
                If InterfaceLanguage = InterfaceArabic Then
                    Dim form = New frm_Msg("الرجاء ادخال الكمية المراد تحويلها", False, 0)
                    form.ShowDialog()
                Else
                    Dim form = New frm_Msg("", False, 0)
                    form.ShowDialog()
                End If
                Return False
            End If
            Return True
        Catch ex As Exception

        End Try

    End Function
End Class
