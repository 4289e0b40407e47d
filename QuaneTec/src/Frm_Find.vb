''' <summary>
''' A lookup dialog: the caller loads dtSource, builds grid columns with Cretegrd, sets Key and
''' shows the form. On load, and whenever the search text or mode changes, fill builds a DataView
''' over dtSource that matches the text against columns 4 and 2, and binds the view to the grid. OK,
''' a double-click or Enter copies the first two grid cells of the selected row into id and NameStr,
''' sets DialogResult to OK and closes the form.
''' </summary>
Public Class Frm_Find
    Public dtSource As New DataTable
    Public Key As String = ""
    Public id As String
    Public NameStr As String
    Public UnitName As String
    Public ColmID As String
    Public ColmName As String
    Public ColmNameE As String

    Public rowdt As New DataTable
    ''' <summary>
    ''' Grid column i binds to dtSource column 2 + 2*i, so headers "A", "B", "C" map to columns 2, 4
    ''' and 6. dtSource must therefore have at least 2*n+1 columns, or Columns(index) throws.
    ''' </summary>
    Public Sub Cretegrd(ParamArray clm() As String)
        Dim colmIndex As Integer = 2
        For i = 0 To clm.Length - 1
            Dim col As New DataGridViewTextBoxColumn
            col.HeaderText = clm(i)
            col.DataPropertyName = dtSource.Columns(colmIndex).Caption.ToString
            colmIndex = colmIndex + 2
            col.Name = "Column" & i
            grdSearch.Columns.Add(col)
        Next
        ' Set after the columns are added so that binding dtSource later does not also add its
        ' other columns.
        grdSearch.AutoGenerateColumns = False
    End Sub
    Private Sub FrmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 selects ends-with matching in fill.
        cmbSearch.SelectedIndex = 0
        fill(Key)
        ' The form keeps its X position but is moved to the top edge of the screen.
        If bSysIsAutoRepair Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(Me.Location.X, 0)
        End If
    End Sub
    ''' <summary>
    ''' Wraps [, ], * and % in brackets so LIKE matches them literally, and doubles single quotes so
    ''' they stay inside the quoted filter literal: "50%" becomes "50[%]" and "O'Neil" becomes
    ''' "O''Neil".
    ''' </summary>
    Private Shared Function EscapeFilterValue(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In value
            Select Case ch
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString
    End Function
    Public Sub fill(Optional ByVal SearchKey As String = "")
        Dim DV As New DataView
        DV.Table = dtSource
        ' An empty key sets no filter, so every row of dtSource is shown.
        If SearchKey <> "" Then
            Try
                SearchKey = EscapeFilterValue(SearchKey)
                Dim st As String
                ' With key "ab", index 1 gives '%ab%' (contains), index 2 gives 'ab%' (starts
                ' with), and any other index gives '%ab' (ends with). Each pattern is tested
                ' against both column 4 and column 2.
                Select Case cmbSearch.SelectedIndex
                    Case 1
                        st = "[" & dtSource.Columns(4).ColumnName & "] like '%" & SearchKey & "%'   or  " &
                                   "[" & dtSource.Columns(2).ColumnName & "] like '%" & SearchKey & "%'"
                    Case 2
                        st = "[" & dtSource.Columns(4).ColumnName & "] like '" & SearchKey & "%'   or  " &
                                   "[" & dtSource.Columns(2).ColumnName & "] like '" & SearchKey & "%'"

                    Case Else
                        st = "[" & dtSource.Columns(4).ColumnName & "] like '%" & SearchKey & "'   or  " &
                                   "[" & dtSource.Columns(2).ColumnName & "] like '%" & SearchKey & "'"
                End Select
                DV.RowFilter = st

            Catch ex As Exception

            End Try
        End If
        grdSearch.DataSource = DV
        Dim dvset As New DataView
        dvset.Table = dtSource
    End Sub
    ''' <summary>
    ''' Re-filters on each keystroke, using the text with its leading and trailing spaces trimmed.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        fill(Trim(txtSearch.Text))
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If grdSearch.SelectedRows.Count > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' Cells 0 and 1 are the first two grid columns, which Cretegrd binds to dtSource
            ' columns 2 and 4.
            id = grdSearch(0, grdSearch.SelectedRows.Item(0).Index).Value
            NameStr = grdSearch(1, grdSearch.SelectedRows.Item(0).Index).Value
            Me.Close()
        End If
    End Sub
    Private Sub grdSearch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSearch.CellDoubleClick
        If grdSearch.SelectedRows.Count > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            id = grdSearch(0, grdSearch.SelectedRows.Item(0).Index).Value
            NameStr = grdSearch(1, grdSearch.SelectedRows.Item(0).Index).Value
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Re-runs the current search under the newly chosen match mode.
    ''' </summary>
    Private Sub cmbSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSearch.SelectedIndexChanged
        fill(txtSearch.Text)
    End Sub
    Private Sub grdSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdSearch.KeyDown
        ' Enter confirms the selected row in the same way as OK and double-click.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If grdSearch.SelectedRows.Count > 0 Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                id = grdSearch(0, grdSearch.SelectedRows.Item(0).Index).Value
                NameStr = grdSearch(1, grdSearch.SelectedRows.Item(0).Index).Value
                Me.Close()
            End If
        End If
    End Sub
End Class
