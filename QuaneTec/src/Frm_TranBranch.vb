' Lets the user pick a store, shows each item's stored, invoiced and remaining quantity for it,
' and pushes the remaining quantities to a branch database. The store list fills on load, and the
' grid fills only from Btn_Update. The delete button reads back whatever the grid currently holds,
' so it should follow an update. Cs carries the branch connection string that the delete handler
' builds and uses.
Imports POSBuissnes
Public Class Frm_TranBranch
    Dim Cs As String = String.Empty
    Public Sub New()
        ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub FrmTranBranch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_QtyStoreandInvoice)
        ' The combo's SelectedValue is the Store_ID that both button handlers pass on.
        cmbAllStores.DataSource = Store.GetAll_StoreInformations(variables.CompID, variables.LocalBranchNo).Tables(0)
        cmbAllStores.DisplayMember = "Store_AName"
        cmbAllStores.ValueMember = "Store_ID"
        dsinfromation = BranchTry.TrnQtyAndinv(CInt(cmbAllStores.SelectedValue))
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If

    End Sub

    Private Sub cmbAllStores_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAllStores.SelectedIndexChanged
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click
        Try
            GV_QtyStoreandInvoice.Rows.Clear()
            dsinfromation = BranchTry.TrnQtyAndinv(CInt(cmbAllStores.SelectedValue))
            Dim dr As DataRow = dsinfromation.Tables(0).NewRow()
            ' All rows are created in one call so that grid row g1 can be addressed by the same
            ' index as table row g1.
            GV_QtyStoreandInvoice.Rows.Add(dsinfromation.Tables(0).Rows.Count)
            For g1 As Integer = 0 To dsinfromation.Tables(0).Rows.Count - 1
                GV_QtyStoreandInvoice.Rows(g1).Cells("Col_ItemName").Value = dsinfromation.Tables(0).Rows(g1).Item("P_ADesc")
                GV_QtyStoreandInvoice.Rows(g1).Cells("Col_ItemCode").Value = dsinfromation.Tables(0).Rows(g1).Item("Barcode")
                GV_QtyStoreandInvoice.Rows(g1).Cells("Col_QtyStore").Value = dsinfromation.Tables(0).Rows(g1).Item("Store_Qty")
                GV_QtyStoreandInvoice.Rows(g1).Cells("Col_QtySold").Value = dsinfromation.Tables(0).Rows(g1).Item("Invoice_Qty")
                ' Remaining is stored minus invoiced quantity; for example, 10 in store and 3 sold
                ' gives 7. Any failure while filling lands in the catch, which empties the grid.
                GV_QtyStoreandInvoice.Rows(g1).Cells("Col_QtyRem").Value = dsinfromation.Tables(0).Rows(g1).Item("Store_Qty") - dsinfromation.Tables(0).Rows(g1).Item("Invoice_Qty")
            Next

        Catch ex As Exception
            GV_QtyStoreandInvoice.Rows.Clear()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnDeleteQtyProdect_Click(sender As Object, e As EventArgs) Handles Btn_DeleteQtyProduct.Click
        Dim dtCommpBracnh As DataTable
        Try
            dtCommpBracnh = Branchs.GetBranchsInformationsToTransferPoint2(CInt(cmbAllStores.SelectedValue), variables.CompID)
        Catch ex As Exception : MessageBox.Show(ex.Message) : Exit Sub : End Try
        If dtCommpBracnh Is Nothing OrElse dtCommpBracnh.Rows.Count = 0 Then
            MessageBox.Show(ChangeMessages("BranchNotDefined"))
            Exit Sub
        End If
        For i As Integer = 0 To dtCommpBracnh.Rows.Count - 1
            ' Each pass overwrites Cs, so the updates below use the connection string of the last
            ' row returned.
            Cs = "Data Source=" & dtCommpBracnh.Rows(i)("InstanceName").ToString & ";User Id=sa;Password=" & dtCommpBracnh.Rows(i)("Password").ToString & ";Connect Timeout=45;Initial Catalog=" & dtCommpBracnh.Rows(i)("DataBaseName").ToString & ";"
        Next
        For g1 As Integer = 0 To GV_QtyStoreandInvoice.Rows.Count - 1
            ' Rows with an empty or unset item code are skipped, because VB compares a Nothing
            ' string as equal to String.Empty.
            If CStr(GV_QtyStoreandInvoice.Rows(g1).Cells("Col_ItemCode").Value) <> String.Empty Then
                Try
                    ' CInt rounds the remaining quantity. The first failing update shows its
                    ' message and stops the loop, and updates already sent stay in place.
                    BranchTry.UpdateProdect(CStr(GV_QtyStoreandInvoice.Rows(g1).Cells("Col_ItemCode").Value), CInt(GV_QtyStoreandInvoice.Rows(g1).Cells("Col_QtyRem").Value), Cs)
                Catch ex As Exception : MessageBox.Show(ex.Message) : Exit Sub : End Try

            End If
        Next
    End Sub
End Class
