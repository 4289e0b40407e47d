' Loads the session context for one company and computer into shared fields and a shared DataSet,
' which other code can read after LoadAllData runs. A single connection serves every query. The
' branch number is looked up first, because the Branchs, Country and Stores queries filter on it.
' Five tables are then filled into AppDataSet under fixed names, and last the point number is
' taken from the loaded points table.
Option Strict On

Imports System.Data
Imports System.Data.SqlClient
Imports POSBuissnes
Public Class GlobalData
    Public Shared CompanyID As Integer
    Public Shared ComputerName As String
    Public Shared BranchNo As Integer
    Public Shared PointNo As Integer
    Public Shared IsCompanyAdmin As Boolean

    ''' <summary>
    ''' Holds the tables filled by LoadAllData, keyed by the names passed to Fill, such as
    ''' Company_Informations and Stores.
    ''' </summary>
    Public Shared AppDataSet As New DataSet

    Public Shared Sub LoadAllData(ByVal compID As Integer, ByVal compName As String)

        CompanyID = compID
        ComputerName = compName

        Dim strPointsInfoTbName As String = "Points_Informations"


        Using SqlConnection1 As New SqlConnection(ConStr)
            SqlConnection1.Open()

            ' Clearing first makes a repeat call replace the tables. Without it, Fill would add
            ' rows into the tables left by the previous call.
            AppDataSet.Tables.Clear()

            ' حساب BranchNo إذا كان NULL
            Using RetBranchNo As New SqlCommand("SELECT BranchNo FROM dbo.Points_Informations WHERE CompID = @CompID AND ComputerName = @ComputerName", SqlConnection1)
                RetBranchNo.Parameters.AddWithValue("@CompID", compID)
                RetBranchNo.Parameters.AddWithValue("@ComputerName", compName)

                ' ExecuteScalar returns Nothing when no row matches and DBNull when the column is
                ' NULL, and both cases fall to 0. When several rows match, only the first row's
                ' value is used.
                Dim branchValue = RetBranchNo.ExecuteScalar()
                If branchValue IsNot Nothing AndAlso Not IsDBNull(branchValue) Then
                    BranchNo = Convert.ToInt32(branchValue)
                Else
                    BranchNo = 0 ' يمكنك تغيير هذا إلى قيمة افتراضية أخرى إذا كنت تريد
                End If
            End Using

            ' استرجاع البيانات
            Dim da As New SqlDataAdapter("SELECT * FROM dbo.Company_Informations WHERE Comp_ID = @CompID", SqlConnection1)
            da.SelectCommand.Parameters.AddWithValue("@CompID", compID)
            da.Fill(AppDataSet, "Company_Informations")

            da = New SqlDataAdapter("SELECT * FROM dbo.Points_Informations WHERE CompID = @CompID AND ComputerName = @ComputerName", SqlConnection1)
            da.SelectCommand.Parameters.AddWithValue("@CompID", compID)
            da.SelectCommand.Parameters.AddWithValue("@ComputerName", compName)
            da.Fill(AppDataSet, strPointsInfoTbName)

            da = New SqlDataAdapter("SELECT * FROM dbo.Branchs WHERE CompID = @CompID AND BranchNo = @BranchNo", SqlConnection1)
            da.SelectCommand.Parameters.AddWithValue("@CompID", compID)
            da.SelectCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
            da.Fill(AppDataSet, "Branchs")

            ' Country keys its branch on a BranchID column, which is matched here against the same
            ' BranchNo.
            da = New SqlDataAdapter("SELECT * FROM dbo.Country WHERE CompID = @CompID AND BranchID = @BranchNo", SqlConnection1)
            da.SelectCommand.Parameters.AddWithValue("@CompID", compID)
            da.SelectCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
            da.Fill(AppDataSet, "Country")

            da = New SqlDataAdapter("SELECT * FROM dbo.Stores WHERE CompID = @CompID AND BranchNo = @BranchNo", SqlConnection1)
            da.SelectCommand.Parameters.AddWithValue("@CompID", compID)
            da.SelectCommand.Parameters.AddWithValue("@BranchNo", BranchNo)
            da.Fill(AppDataSet, "Stores")

        End Using

        ' Fill creates this table even when no row matched, so the lookup does not give Nothing.
        ' For example, a computer with no points row gets BranchNo 0 above and PointNo 1 here.
        Dim PointsTable As DataTable = AppDataSet.Tables(strPointsInfoTbName)
        If PointsTable.Rows.Count > 0 Then
            PointNo = CType(PointsTable.Rows(0)("Point_ID"), Integer)
        Else
            PointNo = 1
        End If
    End Sub


End Class
