' Resets one of three product price columns to a percentage markup over cost, for all products or
' only those in a category, a subcategory or both. EditPrice builds the UPDATE text and its
' parameters in nested branches. It then runs the statement on a new connection and reports the
' outcome as 0 or 1 instead of throwing.
Imports System.Data.SqlClient
Imports POSDataAccess.SharedModule
Public Class PriceDataAccess

    ''' <summary>
    ''' price picks the column: 1 for P_Price1, 2 for P_Price2, 3 for P_Price3. A cat or subcut of
    ''' -1 means that level is not filtered, and Type is the markup percent. For example, p_cost 80
    ''' with Type 25 sets the price to 80 + 80 * 25 / 100 = 100.
    ''' </summary>
    Public Shared Function EditPrice(ByVal price, ByVal cat, ByVal subcut, ByVal Type) As Integer
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = con
        ' The outer branches differ only in the target column. The four inner branches cover every
        ' combination of cat and subcut being -1 or not, so a price of 1 to 3 always builds
        ' exactly one UPDATE.
        If (price = 1) Then

            If (cat = -1 And subcut = -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price1 =(p_cost)+ (p_cost * @Type / 100 )"
                cmd.Parameters.AddWithValue("@Type", Type)

            ElseIf (cat = -1 And subcut <> -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price1 =(p_cost)+ (p_cost * @Type / 100 ) where P_SubCat_No = @subcut"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@subcut", subcut)

            ElseIf (cat <> -1 And subcut <> -1) Then
                ' Both filters must match, so a subcategory number paired with a category it
                ' doesn't belong to updates nothing.
                cmd.CommandText = " UPDATE Products SET P_Price1 =(p_cost)+ (p_cost * @Type / 100 ) where P_SubCat_No = @subcut and  P_Cat_No = @cat"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@subcut", subcut)
                cmd.Parameters.AddWithValue("@cat", cat)

            ElseIf (cat <> -1 And subcut = -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price1 =(p_cost)+ (p_cost * @Type / 100 ) where P_Cat_No = @cat"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@cat", cat)

            End If

        ElseIf (price = 2) Then
            If (cat = -1 And subcut = -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price2 =(p_cost)+ (p_cost * @Type / 100 )"
                cmd.Parameters.AddWithValue("@Type", Type)

            ElseIf (cat = -1 And subcut <> -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price2 =(p_cost)+ (p_cost * @Type / 100 ) where P_SubCat_No = @subcut"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@subcut", subcut)

            ElseIf (cat <> -1 And subcut <> -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price2 =(p_cost)+ (p_cost * @Type / 100 ) where P_SubCat_No = @subcut and  P_Cat_No = @cat"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@subcut", subcut)
                cmd.Parameters.AddWithValue("@cat", cat)

            ElseIf (cat <> -1 And subcut = -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price2 =(p_cost)+ (p_cost * @Type / 100 ) where P_Cat_No = @cat"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@cat", cat)
            End If

        ElseIf (price = 3) Then
            If (cat = -1 And subcut = -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price3 =(p_cost)+ (p_cost * @Type / 100 )"
                cmd.Parameters.AddWithValue("@Type", Type)

            ElseIf (cat = -1 And subcut <> -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price3 =(p_cost)+ (p_cost * @Type / 100 ) where P_SubCat_No = @subcut"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@subcut", subcut)

            ElseIf (cat <> -1 And subcut <> -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price3 =(p_cost)+ (p_cost * @Type / 100 ) where P_SubCat_No = @subcut and  P_Cat_No = @cat"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@subcut", subcut)
                cmd.Parameters.AddWithValue("@cat", cat)
            ElseIf (cat <> -1 And subcut = -1) Then
                cmd.CommandText = " UPDATE Products SET P_Price3 =(p_cost)+ (p_cost * @Type / 100 ) where P_Cat_No = @cat"
                cmd.Parameters.AddWithValue("@Type", Type)
                cmd.Parameters.AddWithValue("@cat", cat)
            End If

        End If

        ' If price is outside 1 to 3, CommandText stays empty, ExecuteNonQuery throws, and the
        ' method returns 1.
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            ' 0 means only that the statement ran; it is returned even when no product matched the
            ' filters.
            Return 0
        Catch ex As Exception
            ' Any failure, whether a bad price selector or a database error, is reported as 1; the
            ' caller gets neither the exception nor a row count.
            Return 1
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()

            End If
        End Try
    End Function

End Class
