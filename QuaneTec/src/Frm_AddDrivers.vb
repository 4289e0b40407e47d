' Offers a pick list of drivers that are not already in use and records the one the user clicks.
' Load fetches every driver from Drivers.GetDrivers. It then drops any row whose ID appears in
' DtDrivers (column ID) or in DtOut (column DriverID). The caller must set those two tables before
' the form loads, or call CreatDatatable to get empty ones. A click on a row stores ID and
' DriverName and calls Invoice.InsertDriversAvailable with flag 1. The form then closes with
' DialogResult OK, so the caller can read ID and DriverName.
Imports POSBuissnes
Public Class Frm_AddDrivers

    ''' <summary>
    ''' Stays -1 until a grid row is clicked, so a caller reading ID after Cancel gets -1.
    ''' </summary>
    Dim _ID As Integer = -1
    Dim _DriverName As String = ""
    Dim _DtDrivers As New DataTable
    Dim _DtOut As New DataTable
    ''' <summary>
    ''' Builds an empty two-column table (ID, DriverName) and replaces any DtDrivers the caller had
    ''' set.
    ''' </summary>
    Public Sub CreatDatatable()
        Dim dtTemp As New DataTable
        dtTemp.Columns.Add("ID", GetType(Integer))
        dtTemp.Columns.Add("DriverName", GetType(String))
        _DtDrivers = dtTemp
        ' After this call, DtOut is a separate table with the same columns, so a row added
        ' through DtDrivers does not show in DtOut.
        _DtOut = dtTemp.Clone()

    End Sub

    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(ByVal value As Integer)
            _ID = value
        End Set
    End Property
    Public Property DriverName As String
        Get
            Return _DriverName
        End Get
        Set(ByVal value As String)
            _DriverName = value
        End Set
    End Property
    Public Property DtDrivers As DataTable
        Get
            Return _DtDrivers
        End Get
        Set(ByVal value As DataTable)
            _DtDrivers = value
        End Set
    End Property
    Public Property DtOut As DataTable
        Get
            Return _DtOut
        End Get
        Set(ByVal value As DataTable)
            _DtOut = value
        End Set
    End Property
    Private Sub Frm_AddDrivers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ChangeLanguage(Me)

        Call ChangeLanguageGrid(gv_Drivers)
        Dim objDriver As New Drivers
        Dim ds As DataSet = objDriver.GetDrivers()

        ' Hides drivers already listed in DtDrivers. The inner loop runs backwards so RemoveAt(j)
        ' only shifts rows already checked: with three rows, removing index 2 then index 1 leaves
        ' index 0 still valid.
        If IsNothing(DtDrivers) = False Then
            For i As Integer = 0 To DtDrivers.Rows.Count - 1
                For j As Integer = ds.Tables(0).Rows.Count - 1 To 0 Step -1
                    If DtDrivers.Rows(i).Item("ID") = ds.Tables(0).Rows(j).Item("ID") Then
                        ds.Tables(0).Rows.RemoveAt(j)
                    End If
                Next
            Next
        End If
        ' Same filter for DtOut, except that it matches DtOut's DriverID column against the driver
        ' ID.
        If IsNothing(DtOut) = False Then
            For i As Integer = 0 To DtOut.Rows.Count - 1
                For j As Integer = ds.Tables(0).Rows.Count - 1 To 0 Step -1
                    If DtOut.Rows(i).Item("DriverID") = ds.Tables(0).Rows(j).Item("ID") Then
                        ds.Tables(0).Rows.RemoveAt(j)
                    End If
                Next
            Next
        End If
        gv_Drivers.DataSource = ds.Tables(0)


    End Sub

    Private Sub gv_Drivers_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_Drivers.CellClick

        ' A RowIndex of -1 is a click on the column header row, which selects nothing.
        If e.RowIndex > -1 Then
            ID = gv_Drivers.CurrentRow.Cells("Col_ID").Value
            DriverName = gv_Drivers.CurrentRow.Cells("Col_DriverNameD").Value
            Dim obj As New Invoice
            ' Saves the chosen driver before closing, so an OK result means the insert call has
            ' already run.
            obj.InsertDriversAvailable(ID, DriverName, 1)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closing without setting DialogResult leaves it as Cancel for a modal form, and ID keeps its
    ''' earlier value.
    ''' </summary>
    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
End Class
