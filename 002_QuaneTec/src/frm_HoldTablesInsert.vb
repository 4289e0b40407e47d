Imports POSBuissnes
''' <summary>
''' Picks the table (or purchase hold slot) that the current order is held on: a button for each
''' free table; the chosen number is left in nTableNumber, -1 when none is chosen.
''' </summary>
Public Class frm_HoldTablesInsert
    ''' <summary>
    ''' The drive-thru note of the held order, entered in Frm_NoteDriveThru.
    ''' </summary>
    Public Shared Note As String = ""
    Public nTableNumber As Integer = -1
    Public sCustmerName As String = ""
    Public bIsPurchaseHold As Boolean = False

    Public Sub New(ByVal ShowTables As Boolean, ByVal IsSplitAndMarge As Boolean, ByVal SelectedBranch As Integer)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    Private Sub frmHoldTablesInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        Dim DtTable As DataTable
        If bIsPurchaseHold Then
            DtTable = Hold_Table.Get_PurchaseHoldTable()
        Else
            DtTable = New Hold_Table().Get_HoldTable("")
        End If
        For Each row As DataRow In DtTable.Rows
            If Not CBool(row("Hold_Status")) Then
                Dim btn As New Button
                btn.Size = New Size(110, 100)
                btn.Font = New Font("Tahoma", 14)
                btn.Text = LetterInTheHold & row("Hold_Number")
                btn.Tag = row("Hold_Number")
                AddHandler btn.Click, AddressOf Table_Click
                flpHoldTables.Controls.Add(btn)
            End If
        Next
    End Sub

    Private Sub Table_Click(sender As Object, e As EventArgs)
        nTableNumber = CInt(CType(sender, Button).Tag)
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        nTableNumber = -1
        Me.Close()
    End Sub
End Class
