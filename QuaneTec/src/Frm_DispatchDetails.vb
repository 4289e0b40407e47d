' Shows one dispatch order's details. Callers set the public properties before the form is shown.
' Load fills the labels from them, loads the order's items, copies flagged items into a reminder
' grid and totals the prices. One button opens a map dialog for the shown address.
Imports POSBuissnes

Public Class Frm_DispatchDetails
    Public Property OrderNo As Integer = 0
    Public Property Address As String = ""
    Public Property CustID As Integer = 0
    Public Property CustName As String = ""
    Public Property D_PhoneNo As String = ""

    Private Sub Frm_DispatchDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ChangeLanguage(Me)
        ChangeLanguageGrid(Me.gv_Items)
        ChangeLanguageGrid(Me.Gv_Remember)
        ' Appends to the caption set in the designer, so "Order" with OrderNo 12 becomes "Order
        ' #12".
        Me.lbl_OrderNo.Text = Me.lbl_OrderNo.Text & " #" & Me.OrderNo
        Me.lbl_DAddress.Text = Me.Address
        Me.lbl_CustomerName.Text = Me.CustName
        lbl_Phone.Text = D_PhoneNo

        Dim ObjInvoice As New Invoice
        Me.gv_Items.DataSource = ObjInvoice.Get_DispatchItemsByOrderNo(Me.OrderNo)

        Dim Sum As Double = 0

        For r As Integer = 0 To Me.gv_Items.Rows.Count - 1

            ' Each row's barcode is checked, and a True result copies its barcode, quantity and
            ' name into Gv_Remember.
            Dim ItemIDCount As Boolean = ObjInvoice.Get_ItemsByBarcodeNo(gv_Items.Rows(r).Cells("Col_Item_Barcode").Value)

            If ItemIDCount = True Then
                Me.Gv_Remember.Rows.Add(gv_Items.Rows(r).Cells("Col_Item_Barcode").Value, gv_Items.Rows(r).Cells("Col_CurrentQnty").Value, gv_Items.Rows(r).Cells("Col_ItemNameD").Value)
                Me.Gv_Remember.Rows(0).Selected = False
            End If

            ' Every row's price is added, whether or not it was flagged, so 1.5 and 2.25 give
            ' "Total     3.750".
            Sum = Sum + gv_Items.Rows(r).Cells("Col_PriceD").Value
        Next
        lbl_sum.Text = IIf(modGame.InterfaceLanguage = modGame.InterfaceArabic, "المجموع ", "Total ") + "    " + Format(Sum, "0.000")
        ' This guard is needed because an empty order has no row 0.
        If Me.gv_Items.Rows.Count > 0 Then
            Me.gv_Items.Rows(0).Selected = False
        End If
    End Sub
    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Obj_DriversMap As New Frm_DriversMap
        ' The map gets the address from the label, which Load filled from Address.
        Obj_DriversMap.Address = Me.lbl_DAddress.Text
        Obj_DriversMap.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
