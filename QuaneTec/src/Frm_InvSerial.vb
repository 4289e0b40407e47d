' Lets the user tick serial numbers for one product barcode and writes those ticks into a shared
' serial table. Barcode, Qty and dsInformastionserialSelected are set by the caller, and Load
' reads them. Load fills the table with the serials available for the barcode, from
' purchase-return, sales-return or plain sale data depending on the constructor flags. It then
' shows the barcode's rows in the grid. Typing a serial and pressing Enter toggles its tick. Save
' accepts only when the number of ticked rows equals Qty, copies each tick back into the table and
' closes.
Imports POSBuissnes

Public Class Frm_InvSerial
    Public Sub New(IsReturn As Boolean,
                   InvoiceNo As String,
                   IsReturnPurchases As Boolean)
        ' This call is required by the designer.
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        Me.IsReturn = IsReturn
        Me.InvoiceNo = InvoiceNo
        Me.IsReturnPurchases = IsReturnPurchases
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Barcode As String = ""
    Public Qty As Integer = 0
    Dim dsInformastionserial1 As DataSet
    Public dsInformastionserialSelected As New DataSet
    Dim IsReturn As Boolean
    Dim InvoiceNo As String
    Dim IsReturnPurchases As Boolean
    Private Sub FrmInvSerial_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtSerial.Select()
        txtSerial.Focus()
        Dim dsInformastionserial1 As New DataSet
        Dim blCheck As Boolean = False
        ' The table is the caller's own DataSet object, so rows added here stay visible to the
        ' caller after the form closes.
        dsInformastionserial = dsInformastionserialSelected
        If IsReturnPurchases = True Then
            ' Purchase returns take precedence. When IsReturnPurchases is True, IsReturn is not
            ' consulted.
            dsInformastionserial1 = Serial.SelectPurchasesSerial(Barcode)
        Else
            If IsReturn = True Then
                ' InvoiceNo must hold an integer string here, or CInt throws.
                dsInformastionserial1 = Serial.SelectSalesSerial(Barcode, CInt(InvoiceNo))
            Else
                dsInformastionserial1 = Serial.SelectSerial(Barcode)
            End If

        End If

        txtBarcod.Text = Barcode
        ' If the table already has rows, fetched serials are appended only when no row for this
        ' barcode exists yet. This keeps earlier ticks when the form is reopened for the same
        ' product. An empty table gets every fetched serial.
        If dsInformastionserial Is Nothing OrElse dsInformastionserial.Tables(0).Rows.Count > 0 Then
            If dsInformastionserial.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To dsInformastionserial.Tables(0).Rows.Count - 1 Step 1
                    If dsInformastionserial.Tables(0).Rows(i).Item("ProdactID") = Barcode Then
                        blCheck = True
                        Exit For
                    End If
                Next
                If blCheck = False Then
                    For i As Integer = 0 To dsInformastionserial1.Tables(0).Rows.Count - 1 Step 1
                        ' Values fill the table's columns in order: serial, barcode, then an
                        ' unticked flag.
                        dsInformastionserial.Tables(0).Rows.Add(dsInformastionserial1.Tables(0).Rows(i).Item("SerialNumberID"), Barcode, False)
                    Next
                End If

            End If
        Else
            For i As Integer = 0 To dsInformastionserial1.Tables(0).Rows.Count - 1 Step 1
                dsInformastionserial.Tables(0).Rows.Add(dsInformastionserial1.Tables(0).Rows(i).Item("SerialNumberID"), Barcode, False)
            Next
        End If
        For i As Integer = 0 To dsInformastionserial.Tables(0).Rows.Count - 1 Step 1
            If dsInformastionserial.Tables(0).Rows(i).Item("ProdactID") = Barcode Then
                ' Grid cells take the table's tick, product and serial in that order, and only
                ' rows for the current barcode are shown.
                GV_Serial.Rows.Add(dsInformastionserial.Tables(0).Rows(i).Item("Tran"), dsInformastionserial.Tables(0).Rows(i).Item("ProdactID"), dsInformastionserial.Tables(0).Rows(i).Item("SerialNumberID"))
            End If
        Next
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(GV_Serial)

    End Sub

    Private Sub txtBarcod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcod.KeyDown

    End Sub

    Private Sub txtSerial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerial.KeyDown
        Dim blCheck As Boolean = False
        If e.KeyCode = Keys.Enter Then
            For i As Integer = 0 To GV_Serial.Rows.Count - 1 Step 1
                ' Every row with a matching serial is toggled, so a serial listed twice flips both
                ' rows.
                If txtSerial.Text = CStr(GV_Serial.Rows(i).Cells("Col_SerialNo").Value) Then
                    If GV_Serial.Rows(i).Cells("SerialTran").Value = False Then
                        GV_Serial.Rows(i).Cells("SerialTran").Value = True
                        blCheck = True
                    Else
                        GV_Serial.Rows(i).Cells("SerialTran").Value = False
                        blCheck = True
                    End If

                End If
            Next
            If blCheck = False Then
                MsgBox("ThisSerialIsNotEntered")
            End If
            ' The box is cleared after each Enter so the next serial can be typed or scanned.
            txtSerial.Text = String.Empty
        End If

    End Sub

    Private Sub btn_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Dim tickedCount As Integer = 0
        For i As Integer = 0 To GV_Serial.Rows.Count - 1 Step 1
            If GV_Serial.Rows(i).Cells("SerialTran").Value = True Then
                tickedCount = tickedCount + 1
            End If
        Next
        ' With Qty 3 and two rows ticked, the form shows a message and stays open.
        If tickedCount <> Qty Then
            MsgBox("يجب ان عدد المختار يساوي الكميه المطلوبه", vbInformation)
            Exit Sub
        End If

        For i As Integer = 0 To dsInformastionserial.Tables(0).Rows.Count - 1
            If dsInformastionserial.Tables(0).Rows(i).Item("ProdactID") = Barcode Then
                For o As Integer = 0 To GV_Serial.Rows.Count - 1
                    ' Rows are paired by serial value, so table rows with no matching grid row
                    ' keep their previous tick.
                    If dsInformastionserial.Tables(0).Rows(i).Item("SerialNumberID") = GV_Serial.Rows(o).Cells("Col_SerialNo").Value Then
                        If GV_Serial.Rows(o).Cells("SerialTran").Value = False Then
                            dsInformastionserial.Tables(0).Rows(i).Item("Tran") = False
                        Else
                            dsInformastionserial.Tables(0).Rows(i).Item("Tran") = True
                        End If
                    End If
                Next
            End If
        Next
        dsInformastionserialSelected = dsInformastionserial
        Close()

    End Sub
End Class
