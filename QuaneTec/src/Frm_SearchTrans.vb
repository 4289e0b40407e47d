' Shows transfer master records in a grid and works as a picker. Loading fills the grid.
' Double-clicking a row copies that transfer's id, date, source and destination stores and note
' into the public properties, then closes the form with OK. Callers should read those properties
' only after an OK result.
Imports System.Data.SqlClient
Public Class Frm_SearchTrans

    Public Property ID As Integer
    Public Property dDate As Date
    Public Property FromStore As Integer
    Public Property ToStore As Integer
    Public Property Note As String

    Public Sub New()

        ChangeLayoutLanguage()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm_SearchTrans_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ChangeLanguageGrid(gv_Data)
        fillTrans()
    End Sub
    Public Sub fillTrans()
        Try

            Dim tblTrans = POSBuissnes.Trans.SelectAllMaster
            ' When no rows come back, the data source stays unset and the grid shows no data.
            If tblTrans.Rows.Count > 0 Then
                gv_Data.DataSource = tblTrans
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub gv_Data_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_Data.CellDoubleClick
        Try
            ' Double-clicking a header gives RowIndex -1, so those clicks are ignored.
            If e.RowIndex > -1 Then
                ' Cells are found by column Name, not DataPropertyName. A value that fails
                ' conversion is reported and leaves the dialog open.
                ID = gv_Data.Rows(e.RowIndex).Cells("Col_TransID").Value
                dDate = gv_Data.Rows(e.RowIndex).Cells("Col_CreateDate").Value
                FromStore = gv_Data.Rows(e.RowIndex).Cells("Col_FromStore").Value
                ToStore = gv_Data.Rows(e.RowIndex).Cells("Col_ToStore").Value
                ' Convert.ToString is used so that a null or DBNull note does not raise an error.
                Note = Convert.ToString(gv_Data.Rows(e.RowIndex).Cells("Col_Note").Value)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
