Imports POSBuissnes
''' <summary>
''' The delivery dispatch board: the orders that wait for a driver, the drivers in the store, and
''' the drivers that are out. Assign sends the selected orders out with the chosen driver.
''' </summary>
Public Class Frm_Dispatch
    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub Frm_Dispatch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        FillData()
        AddHandler Application.Idle, AddressOf GiveOwnerModalContext
    End Sub

    Private Sub Frm_Dispatch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Application.Idle, AddressOf GiveOwnerModalContext
    End Sub

    Private Shared ReadOnly ModalContext As Reflection.FieldInfo = GetType(Form).GetField("context", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>
    ''' Mono hands a click on another window back to the modal window, here the sales screen that
    ''' owns the list, when the two have no modal context, and each dialog that closes (the settings
    ''' dialog that opened the list among them) takes the sales screen's. It gets one again as soon
    ''' as the program is idle, so that a click activates the list, and its driver box opens and
    ''' takes the keys.
    ''' </summary>
    Private Sub GiveOwnerModalContext(sender As Object, e As EventArgs)
        If Owner IsNot Nothing AndAlso Owner.Modal AndAlso ModalContext?.FieldType Is GetType(ApplicationContext) AndAlso ModalContext.GetValue(Owner) Is Nothing Then ModalContext.SetValue(Owner, New ApplicationContext())
    End Sub

    ''' <summary>
    ''' The data layer reuses one DataSet for every read, so each table is copied before the next
    ''' read.
    ''' </summary>
    Private Sub FillData()
        Dim ObjInvoice As New Invoice()
        gvOrders.DataSource = ObjInvoice.Get_DispatchDriversByStatus(0).Copy()
        gvDrivers.DataSource = ObjInvoice.Get_DispatchDriversByStatus(1).Copy()
        cmbDrivers.DataSource = ObjInvoice.Get_DriversByStatus(1).Copy()
        cmbDrivers.DisplayMember = "DriverName"
        cmbDrivers.ValueMember = "ID"
    End Sub

    Private Sub btnAssign_Click(sender As Object, e As EventArgs) Handles btnAssign.Click
        If cmbDrivers.SelectedValue Is Nothing OrElse gvOrders.SelectedRows.Count = 0 Then Exit Sub
        Dim ObjInvoice As New Invoice()
        For Each row As DataGridViewRow In gvOrders.SelectedRows
            ObjInvoice.UpdateDriverDispatch(row.Cells("OrderNo").Value, Date.Now, 1, cmbDrivers.SelectedValue, cmbDrivers.Text)
        Next
        FillData()
    End Sub

    Private Sub gvOrders_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvOrders.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = gvOrders.Rows(e.RowIndex)
        Using frm As New Frm_DispatchDetails
            frm.OrderNo = Val(row.Cells("OrderNo").Value)
            frm.Address = row.Cells("D_Address").Value.ToString
            frm.CustID = Val(row.Cells("CustID").Value.ToString)
            frm.CustName = row.Cells("CustName").Value.ToString
            frm.D_PhoneNo = row.Cells("D_PhoneNo").Value.ToString
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub gvDrivers_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvDrivers.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = gvDrivers.Rows(e.RowIndex)
        Using frm As New Frm_OutDispatch
            frm.DriverID = row.Cells("DriverID").Value
            frm.DriverName = row.Cells("DriverName").Value.ToString
            frm.DriverTime = row.Cells("D_OutTime").Value.ToString
            frm.ShowDialog()
        End Using
        FillData()
    End Sub

    ''' <summary>
    ''' Adds a driver to the store's drivers: the drivers in and out are left out of the choice.
    ''' </summary>
    Private Sub btn_Add_Click(sender As Object, e As EventArgs) Handles btn_Add.Click
        Using frm As New Frm_AddDrivers
            frm.DtDrivers = cmbDrivers.DataSource
            frm.DtOut = gvDrivers.DataSource
            If frm.ShowDialog() = DialogResult.OK Then FillData()
        End Using
    End Sub

    ''' <summary>
    ''' A dialog disables the other windows while it is open: the list leaves the top to it then.
    ''' </summary>
    Private Sub Frm_Dispatch_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        TopMost = Enabled
    End Sub

    Private Sub btn_Refresh_Click(sender As Object, e As EventArgs) Handles btn_Refresh.Click
        FillData()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
