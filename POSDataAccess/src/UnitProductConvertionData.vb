' Stores and reads unit conversion rows in the UnitProductConvertion SQL Server table. Each row
' links a small-unit barcode and quantity to a big-unit barcode with two name columns, a quantity
' and a price. Each method builds its own SqlConnection from ConStr, binds its arguments as
' parameters and shares no state with the others, so they can be called in any order. Writes open
' and close the connection themselves inside Try/Finally. Reads hand a closed connection to a
' SqlDataAdapter that fills and returns a DataTable. Updates and deletes are keyed by the big-unit
' barcode, and lookups can go by either barcode.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports POSBuissnes
Public Class UnitProductConvertionData
    ''' <summary>
    ''' Returns the command's return value as an Integer boxed in Object. Any exception, including
    ''' one from converting that value, is passed on to the caller.
    ''' </summary>
    Public Function UnitProductConvertion_Insert(  ByVal SmallUnitBarcod As String,   ByVal QuantityOfSmallUnit As Double,   ByVal BigUnitBarcod As String,   ByVal ItemNameOfBigUnitAr As String,   ByVal ItemNameOfBigUnitEn As String,   ByVal QuantityOfBigUnit As Double,   ByVal BigUnitPrice As Double) As Object
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim result As Integer

        cmd.Connection = cn

        cmd.CommandText =
" INSERT INTO UnitProductConvertion  " &
"(SmallUnitBarcod, QuantityOfSmallUnit, BigUnitBarcod, ItemNameOfBigUnitAr, ItemNameOfBigUnitEn, QuantityOfBigUnit, BigUnitPrice)  " &
"VALUES     (@SmallUnitBarcod,@QuantityOfSmallUnit,@BigUnitBarcod,@ItemNameOfBigUnitAr,@ItemNameOfBigUnitEn,@QuantityOfBigUnit,@BigUnitPrice) "
        cmd.Parameters.AddWithValue("@SmallUnitBarcod", SmallUnitBarcod)
        cmd.Parameters.AddWithValue("@QuantityOfSmallUnit", QuantityOfSmallUnit)
        cmd.Parameters.AddWithValue("@BigUnitBarcod", BigUnitBarcod)
        cmd.Parameters.AddWithValue("@ItemNameOfBigUnitAr", ItemNameOfBigUnitAr)
        cmd.Parameters.AddWithValue("@ItemNameOfBigUnitEn", ItemNameOfBigUnitEn)
        cmd.Parameters.AddWithValue("@QuantityOfBigUnit", QuantityOfBigUnit)
        cmd.Parameters.AddWithValue("@BigUnitPrice", BigUnitPrice)
        ' The parameter is added with result's starting value 0, which only gives it an Integer
        ' type. Once its Direction is ReturnValue, it becomes a slot that ExecuteNonQuery fills,
        ' not a value sent to the server.
        cmd.Parameters.AddWithValue("ReturnValue", result)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            ' The parameter's Value is converted implicitly to Integer on assignment, then boxed
            ' again as Object by the Return.
            result = cmd.Parameters("ReturnValue").Value()
            Return result
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace. Finally
            ' still closes the connection before the exception leaves the method.
            Throw
        Finally
            ' Close runs only when Open succeeded. If Open threw, the state is not Open and Close
            ' is skipped.
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' BigUnitBarcod is both the WHERE key and a SET value, so this cannot change a big barcode.
    ''' Every row with that barcode is overwritten. Failures are passed on, as in the insert.
    ''' </summary>
    Public Function UnitProductConvertion_Update(  ByVal SmallUnitBarcod As String,   ByVal QuantityOfSmallUnit As Double,   ByVal BigUnitBarcod As String,   ByVal ItemNameOfBigUnitAr As String,   ByVal ItemNameOfBigUnitEn As String,   ByVal QuantityOfBigUnit As Double,   ByVal BigUnitPrice As Double) As Object
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim result As Integer
        cmd.Connection = cn
        cmd.CommandText =
" UPDATE    UnitProductConvertion " &
" SET              SmallUnitBarcod = @SmallUnitBarcod, QuantityOfSmallUnit = @QuantityOfSmallUnit," &
" BigUnitBarcod = @BigUnitBarcod,  ItemNameOfBigUnitAr = @ItemNameOfBigUnitAr," &
" ItemNameOfBigUnitEn = @ItemNameOfBigUnitEn, QuantityOfBigUnit = @QuantityOfBigUnit, " &
" BigUnitPrice = @BigUnitPrice" &
" WHERE     (BigUnitBarcod = @BigUnitBarcod) "
        cmd.Parameters.AddWithValue("@SmallUnitBarcod", SmallUnitBarcod)
        cmd.Parameters.AddWithValue("@QuantityOfSmallUnit", QuantityOfSmallUnit)
        ' One parameter fills both @BigUnitBarcod occurrences, in SET and in WHERE. For example,
        ' if two rows have big barcode X, calling with X gives both rows the same seven values,
        ' including the same SmallUnitBarcod.
        cmd.Parameters.AddWithValue("@BigUnitBarcod", BigUnitBarcod)
        cmd.Parameters.AddWithValue("@ItemNameOfBigUnitAr", ItemNameOfBigUnitAr)
        cmd.Parameters.AddWithValue("@ItemNameOfBigUnitEn", ItemNameOfBigUnitEn)
        cmd.Parameters.AddWithValue("@QuantityOfBigUnit", QuantityOfBigUnit)
        cmd.Parameters.AddWithValue("@BigUnitPrice", BigUnitPrice)
        cmd.Parameters.AddWithValue("ReturnValue", result)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue


        Try
            cn.Open()
            cmd.ExecuteNonQuery()
            result = cmd.Parameters("ReturnValue").Value()
            Return result
        Catch ex As Exception
            Throw
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Matches on SmallUnitBarcod as text. No match gives an empty table, and
    ''' exceptions are not caught here.
    ''' </summary>
    Public Function selectUnitProductConvertion_ByID(ByVal SmallUnitBarcod As String) As Object
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim isSearchComplete As Boolean = False
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        cmd.Connection = cn
        cmd.CommandText =
"SELECT      SmallUnitBarcod, QuantityOfSmallUnit, BigUnitBarcod, ItemNameOfBigUnitAr, ItemNameOfBigUnitEn, QuantityOfBigUnit, BigUnitPrice " &
"FROM         UnitProductConvertion  " &
"WHERE     (SmallUnitBarcod = @SmallUnitBarcod)"


        cmd.Parameters.AddWithValue("@SmallUnitBarcod", SmallUnitBarcod)


        ' Fill opens the closed connection itself and closes it again after reading, which is why
        ' these reads need no Open call or Finally block.
        da.SelectCommand = cmd
        da.Fill(dt)
        Return dt
    End Function
    Public Function selectUnitProductConvertion() As Object
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim isSearchComplete As Boolean = False
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        ' Returns every row with no filter or ORDER BY, so row order is whatever the server
        ' returns. An empty table still yields a DataTable with the seven columns and no rows.
        cmd.Connection = cn
        cmd.CommandText =
"SELECT     SmallUnitBarcod, QuantityOfSmallUnit, BigUnitBarcod, ItemNameOfBigUnitAr, ItemNameOfBigUnitEn, QuantityOfBigUnit, BigUnitPrice " &
"FROM         UnitProductConvertion "
        da.SelectCommand = cmd
        da.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Removes every row with this big barcode, and a missing barcode changes nothing. It returns
    ''' Nothing even on success, and errors are passed on.
    ''' </summary>
    Public Function UnitProductConvertion_Delete(ByVal BigUnitBarcod As String) As Object
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandText =
"  DELETE FROM UnitProductConvertion WHERE     (BigUnitBarcod = @BigUnitBarcod) "
        cmd.Parameters.AddWithValue("@BigUnitBarcod", BigUnitBarcod)

        Try
            cn.Open()
            ' The affected-row count from ExecuteNonQuery is dropped, so callers cannot tell a
            ' deleted row from a barcode that was not there.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Uses the same query shape as the small-barcode lookup but filters on BigUnitBarcod, the
    ''' column that the update and delete key on. With the same argument, its rows are exactly the
    ''' ones either of those methods would touch.
    ''' </summary>
    Public Function selectUnitProductConvertion_ByBigProductBarcodID(ByVal BigUnitBarcod As String) As Object
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim isSearchComplete As Boolean = False
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        cmd.Connection = cn
        cmd.CommandText =
"SELECT      SmallUnitBarcod, QuantityOfSmallUnit, BigUnitBarcod, ItemNameOfBigUnitAr, ItemNameOfBigUnitEn, QuantityOfBigUnit, BigUnitPrice " &
"FROM         UnitProductConvertion  " &
"WHERE     (BigUnitBarcod = @BigUnitBarcod)"

        cmd.Parameters.AddWithValue("@BigUnitBarcod", BigUnitBarcod)

        da.SelectCommand = cmd
        da.Fill(dt)
        Return dt
    End Function
End Class
