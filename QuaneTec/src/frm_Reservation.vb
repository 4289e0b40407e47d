Imports POSBuissnes
''' <summary>
''' The reservation tables: a free table is reserved for the customer (for the minutes that
''' frm_TimeOfReservation asks when it is rented per hour); a used one is opened again. The
''' chosen table is left in nR_ID.
''' </summary>
Public Class frm_Reservation
    ''' <summary>
    ''' Passed as it stands to Get_AllReservationTables, which decides which tables get a button.
    ''' </summary>
    Public ShowAvailableJust As Boolean = False
    Public bIsNewOrder As Boolean = True
    Public bDoneAndSave As Boolean = False
    Public nCustomerID As Integer
    Public sCustomerName As String = ""

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmReservation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        For Each row As DataRow In ReservationTables.Get_AllReservationTables(ShowAvailableJust).Rows
            Dim btn As New Button
            btn.Size = New Size(110, 100)
            btn.Font = New Font("Tahoma", 10)
            btn.Text = row("R_Name").ToString & vbNewLine & row("C_Name").ToString
            ' Used tables are light coral and free ones light green. The whole DataRow goes in
            ' Tag, so the click reads R_IsUsed, R_IsPerHour and R_ID without another query.
            btn.BackColor = If(CBool(row("R_IsUsed")), Color.LightCoral, Color.LightGreen)
            btn.Tag = row
            AddHandler btn.Click, AddressOf Table_Click
            flpReservationTables.Controls.Add(btn)
        Next
    End Sub

    Private Sub Table_Click(sender As Object, e As EventArgs)
        Dim row As DataRow = CType(CType(sender, Button).Tag, DataRow)
        ' A used table is opened again. Nothing is written, and bIsNewOrder = False tells the
        ' caller that the order already exists.
        If CBool(row("R_IsUsed")) Then
            bIsNewOrder = False
        Else
            Dim Minutes As Integer = 0
            ' Only per-hour tables ask for a time. Other tables are reserved with Minutes = 0.
            ' Cancelling the time dialog leaves without reserving, and the form stays open.
            If CBool(row("R_IsPerHour")) Then
                Using frm As New frm_TimeOfReservation
                    frm.ShowDialog()
                    If Not frm.isDoneAndSave Then Exit Sub
                    Minutes = frm.TotalMinut
                End Using
            End If
            ReservationTables.Update_ReservationTableData(row("R_ID"), Minutes, True, sCustomerName, nCustomerID)
        End If
        ' nR_ID is set on both paths, so the caller always receives the chosen table. Setting
        ' DialogResult then closes the modal form.
        nR_ID = row("R_ID")
        bDoneAndSave = True
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
