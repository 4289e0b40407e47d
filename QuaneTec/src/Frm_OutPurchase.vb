Imports POSBuissnes
''' <summary>
''' The extra costs of a purchase (shipping, insurance, fees...). Save hands the purchase screen
''' one row of them (DtOutPurchase), their sum (SumTotal) and how the sum is spread over the lines
''' (SortedBy: 1 by line value, 2 by quantity, 3 evenly).
''' </summary>
Public Class Frm_OutPurchase
    Public PurchaseNo As Integer
    Public DtOutPurchase As DataTable
    Public SortedBy As Integer = 3
    Public SumTotal As Double = 0
    ''' <summary>
    ''' Each name is both a column of the saved row and, prefixed with "txt", the name of its text
    ''' box, so a new cost needs both.
    ''' </summary>
    ReadOnly Fields As String() = {"Shipping", "Insurance", "Customsfees", "Clearance", "Transportation", "Workers", "Tax", "Storage"}

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Looks only among the form's own controls, so a box placed inside a panel would not be found.
    ''' </summary>
    Private Function FieldBox(ByVal Field As String) As TextBox
        Return CType(Me.Controls("txt" & Field), TextBox)
    End Function

    Private Sub Frm_OutPurchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        Dim dtSort As New DataTable
        dtSort.Columns.Add("ID", GetType(Integer))
        dtSort.Columns.Add("Name", GetType(String))
        dtSort.Rows.Add(1, "Value")
        dtSort.Rows.Add(2, "Quantity")
        dtSort.Rows.Add(3, "Equal")
        cmbSortedBy.DisplayMember = "Name"
        cmbSortedBy.ValueMember = "ID"
        cmbSortedBy.DataSource = dtSort
        cmbSortedBy.SelectedValue = 3
        ' PurchaseNo must be set before the form loads; a saved row fills the boxes, otherwise
        ' they keep their designer text.
        Dim dt As DataTable = OutPurchase._Select(PurchaseNo)
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            For Each f In Fields
                FieldBox(f).Text = dt.Rows(0)(f).ToString
            Next
        End If
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        ' A fresh table on every save keeps a second click from adding the columns twice.
        DtOutPurchase = New DataTable
        SumTotal = 0
        For Each f In Fields
            DtOutPurchase.Columns.Add(f, GetType(Double))
        Next
        Dim row As DataRow = DtOutPurchase.NewRow()
        For Each f In Fields
            ' Val reads a blank or non-numeric box as 0, so 10 shipping and 5.5 tax with the rest
            ' blank give SumTotal 15.5.
            row(f) = Val(FieldBox(f).Text)
            SumTotal += row(f)
        Next
        DtOutPurchase.Rows.Add(row)
        SortedBy = cmbSortedBy.SelectedValue
        ' Setting DialogResult closes the modal dialog with OK; the three public results are
        ' filled only on this path.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
End Class
