Imports POSBuissnes
''' <summary>
''' Picks the table (or purchase hold slot) that the current order is held on: a button for each
''' free table; the chosen number is left in nTableNumber, -1 when none is chosen. In a split it
''' also picks the order's lines that go to that table.
''' </summary>
Public Class frm_HoldTablesInsert
    ''' <summary>
    ''' The drive-thru note of the held order, entered in Frm_NoteDriveThru.
    ''' </summary>
    Public Shared Note As String = ""
    Public nTableNumber As Integer = -1
    Private ReadOnly bSplit As Boolean
    Public sCustmerName As String = ""
    Public bIsPurchaseHold As Boolean = False

    Public Sub New(ByVal ShowTables As Boolean, ByVal IsSplitAndMarge As Boolean, ByVal SelectedBranch As Integer)
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
        bSplit = IsSplitAndMarge
    End Sub

    Private Sub frmHoldTablesInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SharedFunction.ChangeLanguage(Me)
        Dim DtTable As DataTable
        If bIsPurchaseHold Then
            DtTable = Hold_Table.Get_PurchaseHoldTable()
        Else
            DtTable = New Hold_Table().Get_HoldTable("")
        End If
        ' A split lists the order's lines (frmFrontOffice.dtBackFromSplitTables) beside the tables.
        If bSplit Then
            clbSplitLines.Visible = True
            Width += clbSplitLines.Width + 8
            flpHoldTables.Left += clbSplitLines.Width + 8
            btn_Close.Left += clbSplitLines.Width + 8
            For Each row As DataRow In frmFrontOffice.dtBackFromSplitTables.Rows
                clbSplitLines.Items.Add(row("Quantity") & " x " & row("ItemName"))
            Next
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

    ''' <summary>
    ''' In a split the picked lines leave the order and are handed back in dtBackFromSplitTables;
    ''' a table is taken only while some lines are picked and some stay.
    ''' </summary>
    Private Sub Table_Click(sender As Object, e As EventArgs)
        If bSplit Then
            If clbSplitLines.CheckedIndices.Count = 0 OrElse clbSplitLines.CheckedIndices.Count = clbSplitLines.Items.Count Then Exit Sub
            Dim lines As DataTable = frmFrontOffice.dtBackFromSplitTables
            frmFrontOffice.dtBackFromSplitTables = lines.Clone()
            For Each i As Integer In clbSplitLines.CheckedIndices
                frmFrontOffice.dtBackFromSplitTables.ImportRow(lines.Rows(i))
            Next
            For i As Integer = clbSplitLines.CheckedIndices.Count - 1 To 0 Step -1
                lines.Rows.RemoveAt(clbSplitLines.CheckedIndices(i))
            Next
        End If
        nTableNumber = CInt(CType(sender, Button).Tag)
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        nTableNumber = -1
        Me.Close()
    End Sub
End Class
