' Loads a chosen Excel file into a temporary SQL table through ExcelImport and previews it. The
' user then picks a destination table from the database and previews that too. For each
' destination column the form adds a label and a dropdown, and each dropdown lists the Excel
' columns. dtTableInformation is the shared link: the file handler fills it and every dropdown is
' bound to it. createTableOfItem must run on Load before anything uses that table.
Imports System.Data.SqlClient
Imports POSBuissnes

Public Class Frm_ImportExcel

    Public Sub New()
        SharedFunction.ChangeLayoutLanguage()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Full path of the most recently picked file, set just before it is imported.
    ''' </summary>
    Dim filesname As String
    ''' <summary>
    ''' One row per Excel column (ID = column index, ColumnsName = header), serving as the
    ''' DataSource of every generated dropdown.
    ''' </summary>
    Dim dtTableInformation As DataTable

    Private Sub BtnSelectFile_Click(sender As Object, e As EventArgs) Handles Btn_SelectFile.Click

        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        filesname = OpenFileDialog1.FileName
        Dim i As Integer

        ' The import must finish before GetTopFromTempTable runs, because the preview reads the
        ' temporary table this call fills.
        POSBuissnes.ExcelImport.ExcelToSql(filesname)

        Dim dfsds As New DataSet
        dfsds = POSBuissnes.ExcelImport.GetTopFromTempTable()
        GV_TempTable.DataSource = dfsds.Tables(0)

        ' The same table is emptied for each file picked, so dropdowns already shown stay bound to
        ' it. It must exist before the loop below adds rows.
        createTableOfItem()


        For i = 0 To dfsds.Tables(0).Columns.Count - 1
            ' A sheet with headers Code and Price yields rows (0, Code) and (1, Price), so a
            ' dropdown's value is the Excel column index.
            dtTableInformation.Rows.Add(i, dfsds.Tables(0).Columns(i).ColumnName)
        Next


    End Sub



    Private Sub FrmImportExcel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        createTableOfItem()
        GetTablesName()
        SharedFunction.ChangeLanguage(Me)
        Call SharedFunction.ChangeLanguageGrid(GV_TempTable)
        Call SharedFunction.ChangeLanguageGrid(GV_Table)
        Call SharedFunction.ChangeLanguageGrid(GV_Tabels)

    End Sub

    Sub GetTablesName()
        Dim Cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        With cmd
            .Connection = Cn
            ' Lists every table and view in the database that ConStr points to.
            .CommandText = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES"
            Dim dr As SqlDataReader = .ExecuteReader
            While dr.Read
                cmbTabelsName.Items.Add(dr(0))
            End While
            dr.Close()
        End With

        Cn.Close()
    End Sub

    Private Sub cmbTabelsName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTabelsName.SelectedIndexChanged
        Dim ds As New DataSet
        ds = POSBuissnes.ExcelImport.GetTopFromTabels(cmbTabelsName.Text)
        GV_Tabels.DataSource = ds.Tables(0)

        Dim i, x As Integer
        Dim ListOfLabels As New List(Of Label)
        Dim secondRowColumn As Integer = 1

        ' Iterates backwards because disposing a control removes it from Me.Controls and shifts
        ' the later indexes down.
        For i = Me.Controls.Count - 1 To 0 Step -1
            If Me.Controls(i).Name.StartsWith("MyLabel") OrElse Me.Controls(i).Name.StartsWith("MyCombo") Then
                Me.Controls(i).Dispose()
            End If
        Next

        For i = 0 To ds.Tables(0).Columns.Count - 1

            Dim lbl As New Label
            Dim MyCombo As New ComboBox
            ' With the default Label width of 100, i = 1 gives 26*2 + 1*100 = 152. For i = 0 the
            ' formula gives 26, so the first pair is placed at x = 26.
            x = 26 * (i + 1) + i * lbl.Width
            If i = 0 And x < Me.Width Then
                lbl.Location = New Point(26, 482)
                MyCombo.Location = New Point(26, 503)
            ElseIf x < Me.Width Then
                MyCombo.Location = New Point(x, 503)
                lbl.Location = New Point(x, 482)
            Else
                ' Once a position reaches the form width, the remaining pairs go on a second row.
                ' secondRowColumn counts from 1 there, giving x = 24, then 148.
                MyCombo.Location = New Point(24 * secondRowColumn + (secondRowColumn - 1) * lbl.Width, 555)
                lbl.Location = New Point(24 * secondRowColumn + (secondRowColumn - 1) * lbl.Width, 534)
                secondRowColumn = secondRowColumn + 1
            End If

            ' These prefixes let the removal loop above find and dispose this pair when another
            ' table is selected.
            lbl.Name = "MyLabel" & i.ToString()
            MyCombo.Name = "MyCombo" & i.ToString()
            MyCombo.Width = 70
            ' A separate BindingContext gives each dropdown its own current position. Under the
            ' form's shared context, all dropdowns bound to dtTableInformation would change
            ' selection together.
            MyCombo.BindingContext = New BindingContext()
            MyCombo.DataSource = dtTableInformation
            MyCombo.DisplayMember = "ColumnsName"
            ' SelectedValue therefore yields the Excel column index rather than its name.
            MyCombo.ValueMember = "ID"
            lbl.Text = ds.Tables(0).Columns(i).ColumnName
            Me.Controls.Add(lbl)
            Me.Controls.Add(MyCombo)

        Next
    End Sub

    ''' <summary>
    ''' The first call builds the two-column schema. Later calls only clear rows, so the instance
    ''' that existing dropdowns are bound to stays the same.
    ''' </summary>
    Sub createTableOfItem()
        If dtTableInformation IsNot Nothing Then
            dtTableInformation.Rows.Clear()
            Exit Sub
        End If
        dtTableInformation = New DataTable()
        dtTableInformation.Columns.Add("ID", GetType(Int32))
        dtTableInformation.Columns.Add("ColumnsName", GetType(String))
    End Sub

    Private Sub cmbDynamic_GotFocus(sender As Object, e As EventArgs)
        Dim rowCount As Integer = 0
        Dim colCount As Integer = 0
        Dim cmbdy As New ComboBox


        For colCount = 0 To Me.GV_TempTable.Columns.Count - 1

            For rowCount = 0 To Me.GV_TempTable.Rows.Count - 1

                cmbdy.Items.Add(Me.GV_Tabels.Rows(rowCount).Cells(colCount).Value)

            Next
        Next
    End Sub
End Class
