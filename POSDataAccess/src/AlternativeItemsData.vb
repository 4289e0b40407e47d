' Stores, deletes and looks up pairs that link an item barcode to an extra barcode in the
' AlternativeBarcode table, and joins them to Products for descriptions. Every method is shared
' and builds its own SqlConnection from ConStr, so no state is kept between calls. The select
' methods hand their command to a SqlDataAdapter, whose Fill opens and closes the connection
' itself. The insert and delete open and close the connection explicitly.
Imports System.Data.SqlClient
Public Class AlternativeItemsData

#Region "AlternativeBarcode"


#Region "Insert"
    ''' <summary>
    ''' Returns 1 when the insert runs and 0 when any exception is raised, so a failure such as a
    ''' constraint violation reaches the caller only as 0. No result type is declared, so the number
    ''' comes back as Object.
    ''' </summary>
    Public Shared Function AddAlternativeBarcode(ByVal ItemBarcode As String, ByVal AlternativeBarcode As String)
        Dim con As SqlConnection = New SqlConnection(ConStr)
        Dim com As New SqlCommand()
        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "INSERT INTO AlternativeBarcode (ItemBarcode, AlternativeBarcode) VALUES (@ItemBarcode, @AlternativeBarcode)"

        com.Parameters.AddWithValue("@ItemBarcode", ItemBarcode)
        com.Parameters.AddWithValue("@AlternativeBarcode", AlternativeBarcode)

        Try
            con.Open()
            com.ExecuteNonQuery()
            Return 1
        Catch ex As Exception
            Return 0
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
#End Region

#Region "Delete"
    ''' <summary>
    ''' Removes only the row that matches both barcodes and returns the affected-row count, for
    ''' example 1 for an existing pair and 0 when the pair is absent. SQL errors are rethrown after
    ''' the Finally block disposes the command and closes the connection.
    ''' </summary>
    Public Shared Function DeleteAlternativeBarcode(ByVal ItemBarcode As String, ByVal AlternativeBarcode As String) As Integer
        Dim i As Integer = 0
        Dim cn As New SqlConnection(ConStr())
        Dim cmd As New SqlCommand()

        Try
            cn.Open()
            cmd.CommandType = System.Data.CommandType.Text
            cmd = New SqlCommand("DELETE AlternativeBarcode WHERE ItemBarcode = @ItemBarcode AND AlternativeBarcode = @AlternativeBarcode", cn)
            cmd.Parameters.Add("@AlternativeBarcode", SqlDbType.NVarChar, 50)
            cmd.Parameters("@AlternativeBarcode").Value = AlternativeBarcode

            cmd.Parameters.Add("@ItemBarcode", SqlDbType.NVarChar, 50)
            cmd.Parameters("@ItemBarcode").Value = ItemBarcode

            ' Begin and End are called back to back, so the call still waits for the delete to
            ' finish before the count is read.
            i = cmd.EndExecuteNonQuery(cmd.BeginExecuteNonQuery())
        Catch sqlException As SqlException
            Throw sqlException
        Finally
            cmd.Dispose()
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
            cn.Dispose()
        End Try
        Return i
    End Function
#End Region

#Region "Select"
    ''' <summary>
    ''' Lists each item barcode that has at least one alternative, with its two product
    ''' descriptions. Because of DISTINCT, an item with three alternatives still gives one row. A
    ''' barcode with no Products row whose P_ID matches is dropped by the inner join.
    ''' </summary>
    Public Shared Function SelectItemBarcode() As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim com As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "SELECT DISTINCT AlternativeBarcode.ItemBarcode, Products.P_ADesc, Products.P_EDesc FROM AlternativeBarcode INNER JOIN Products ON AlternativeBarcode.ItemBarcode = Products.P_ID"

        da.SelectCommand = com
        da.Fill(dt)
        Return dt
    End Function
#End Region

#Region "select Alternative"
    ''' <summary>
    ''' Returns one column of alternatives for the item; an unknown barcode gives an empty table
    ''' rather than an error.
    ''' </summary>
    Public Shared Function SelectAlternativeBarcode(ByVal ItemBarcode As String) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim com As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "SELECT AlternativeBarcode FROM AlternativeBarcode WHERE ItemBarcode = @ItemBarcode"

        com.Parameters.AddWithValue("@ItemBarcode", ItemBarcode)
        da.SelectCommand = com
        da.Fill(dt)
        Return dt
    End Function
#End Region

#Region "select informationForAlternativeBarcode"
    ''' <summary>
    ''' Returns the given pair with its product descriptions, or no rows when either the pair or its
    ''' product is missing.
    ''' </summary>
    Public Shared Function SelectInformationForAlternativeBarcode(ByVal ItemBarcode As String, ByVal AlternativeBarcode As String) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim com As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        com.Connection = con
        com.CommandType = CommandType.Text
        com.CommandText = "SELECT AlternativeBarcode.ItemBarcode, AlternativeBarcode.AlternativeBarcode, Products.P_ADesc, Products.P_EDesc FROM AlternativeBarcode INNER JOIN Products ON AlternativeBarcode.ItemBarcode = Products.P_ID WHERE ItemBarcode = @ItemBarcode AND AlternativeBarcode = @AlternativeBarcode "

        com.Parameters.AddWithValue("@ItemBarcode", ItemBarcode)
        com.Parameters.AddWithValue("@AlternativeBarcode", AlternativeBarcode)

        da.SelectCommand = com
        da.Fill(dt)
        Return dt
    End Function
#End Region

#End Region
End Class
