' Maintains the CompanyAcc table with inline SQL on the ConStr database: insert, update, delete,
' two selects and a lookup of the highest CompanyID. Every statement except the insert filters on
' CompID and BranchID, so a CompanyID identifies a row only together with that company and branch
' pair. The write methods open and close their own connection and rethrow failures. The selects
' let SqlDataAdapter.Fill manage the connection, and any error from them reaches the caller
' directly.
Imports System.Data.SqlClient
Public Class CompanyAccData

    Public Shared Function AddCompanyAcc(ByVal CompanyID As Integer, ByVal CompanyNameAr As String, ByVal CompanyNameEn As String, ByVal PerCompany As Double, ByVal PerMyCompany As Double, ByVal Phone As String, ByVal Address As String, ByVal POX As String, ByVal Note As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand


        Command.Connection = Conn
        ' CommandType stays at its default, Text, so the INSERT runs as an ad hoc statement. Every
        ' value is bound as a parameter rather than spliced into the SQL.
        Command.CommandText = "INSERT INTO CompanyAcc ( CompanyID,CompanyNameAr,CompanyNameEn,PerCompany,PerMyCompany,Phone,Address,POX,Note,CompID,BranchID) VALUES(@CompanyID,@CompanyNameAr,@CompanyNameEn,@PerCompany,@PerMyCompany,@Phone,@Address,@POX,@Note,@CompID,@BranchID)"
        Command.Parameters.AddWithValue("@CompanyID", CompanyID)
        Command.Parameters.AddWithValue("@CompanyNameAr", CompanyNameAr)
        Command.Parameters.AddWithValue("@CompanyNameEn", CompanyNameEn)
        Command.Parameters.AddWithValue("@PerCompany", PerCompany)
        Command.Parameters.AddWithValue("@PerMyCompany", PerMyCompany)
        Command.Parameters.AddWithValue("@Phone", Phone)
        Command.Parameters.AddWithValue("@Address", Address)
        Command.Parameters.AddWithValue("@POX", POX)
        Command.Parameters.AddWithValue("@Note", Note)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)

        Dim Retval As Integer
        Command.Parameters.AddWithValue("ReturnValue", Retval)
        Command.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            Conn.Open()
            Command.ExecuteNonQuery()
            Retval = Command.Parameters("ReturnValue").Value
            ' If the insert throws, the exception is passed on to the caller.
            Return Retval

        Catch ex As Exception
            Throw

        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing. Callers see a failure only as an exception, and an update that matches no
    ''' row is silent.
    ''' </summary>
    Public Shared Function UpdateCompanyAcc(ByVal CompanyID As Integer, ByVal CompanyNameAr As String, ByVal CompanyNameEn As String, ByVal PerCompany As Double, ByVal PerMyCompany As Double, ByVal Phone As String, ByVal Address As String, ByVal POX As String, ByVal Note As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Conn
        ' CompanyID is set to the same @CompanyID that the WHERE clause matches on, so the key
        ' never changes. Only the names, the two Per values, the contact fields and Note actually
        ' change, while CompID and BranchID only select the row.
        Command.CommandText = "UPDATE CompanyAcc SET  CompanyID =@CompanyID , " & vbCrLf & _
                              "CompanyNameAr =@CompanyNameAr , CompanyNameEn =@CompanyNameEn , PerCompany =@PerCompany , PerMyCompany =@PerMyCompany , " & vbCrLf & _
                              "Phone =@Phone , Address =@Address , POX =@POX , Note=@Note  where CompanyID =@CompanyID and CompID = @CompID and BranchID = @BranchID "
        Command.Parameters.AddWithValue("@CompanyID", CompanyID)
        Command.Parameters.AddWithValue("@CompanyNameAr", CompanyNameAr)
        Command.Parameters.AddWithValue("@CompanyNameEn", CompanyNameEn)
        Command.Parameters.AddWithValue("@PerCompany", PerCompany)
        Command.Parameters.AddWithValue("@PerMyCompany", PerMyCompany)
        Command.Parameters.AddWithValue("@Phone", Phone)
        Command.Parameters.AddWithValue("@Address", Address)
        Command.Parameters.AddWithValue("@POX", POX)
        Command.Parameters.AddWithValue("@Note", Note)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            Conn.Open()
            Command.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function


    ''' <summary>
    ''' Removes only rows that match all three keys. The function returns Nothing, and a missing row
    ''' is not reported.
    ''' </summary>
    Public Shared Function DeleteCompanyAcc(ByVal CompanyID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.Connection = Conn
        Command.CommandText = "DELETE FROM CompanyAcc  where CompanyID =@CompanyID and CompID = @CompID and BranchID = @BranchID "
        Command.Parameters.AddWithValue("@CompanyID", CompanyID)
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            Conn.Open()
            Command.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' The result is one table with every CompanyAcc column for the given company and branch. The
    ''' table is empty when the pair has no rows.
    ''' </summary>
    Public Shared Function SelectAll_CompanyAccInformations(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim PS_Conn As New SqlConnection(ConStr)

        Dim PS_Command As New SqlCommand
        Dim PS_DataSet As New DataSet
        Dim PS_DataAdapter As New SqlDataAdapter

        PS_Command.Connection = PS_Conn

        PS_Command.CommandText = "select * FROM CompanyAcc where CompID = @CompID and BranchID = @BranchID  "

        PS_Command.Parameters.AddWithValue("@CompID", CompID)
        PS_Command.Parameters.AddWithValue("@BranchID", BranchID)

        PS_DataAdapter.SelectCommand = PS_Command
        PS_DataAdapter.Fill(PS_DataSet)
        Return PS_DataSet

    End Function

    ''' <summary>
    ''' Works like the list select with CompanyID added to the filter. The first table holds the
    ''' matching rows, or no rows when the ID is absent for that company and branch.
    ''' </summary>
    Public Shared Function SelectCompanyAccByID(ByVal CompanyID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim PS_Conn As New SqlConnection(ConStr)

        Dim PS_Command As New SqlCommand
        Dim PS_DataSet As New DataSet
        Dim PS_DataAdapter As New SqlDataAdapter


        PS_Command.Connection = PS_Conn


        PS_Command.CommandText = "select * FROM CompanyAcc  where CompanyID =@CompanyID and  CompID = @CompID and BranchID = @BranchID"
        PS_Command.Parameters.AddWithValue("@CompanyID", CompanyID)
        PS_Command.Parameters.AddWithValue("@CompID", CompID)
        PS_Command.Parameters.AddWithValue("@BranchID", BranchID)

        PS_DataAdapter.SelectCommand = PS_Command
        PS_DataAdapter.Fill(PS_DataSet)

        Return PS_DataSet

    End Function
    ''' <summary>
    ''' Returns the highest CompanyID within one company and branch; for example, IDs 1, 2 and 5
    ''' give 5. MAX over no rows yields NULL, which becomes 0, and any error is passed on to the caller.
    ''' </summary>
    Public Shared Function GetMaxCompanyID(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim MaxID As Integer
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Command.CommandText = "SELECT MAX(CompanyID) AS MaxCompanyID FROM CompanyAcc where CompID = @CompID and BranchID = @BranchID "
        Command.Parameters.AddWithValue("@CompID", CompID)
        Command.Parameters.AddWithValue("@BranchID", BranchID)
        Command.Connection = Conn
        Try
            If Conn.State = ConnectionState.Open Then Conn.Close()
            Conn.Open()

            ' This ExecuteScalar call runs the query only to test for NULL. When the result is not
            ' NULL, the Else branch runs the query a second time to fetch the value.
            If IsDBNull(Command.ExecuteScalar) = True Then
                ' The string "0" becomes the Integer 0 by implicit conversion.
                MaxID = "0"
            Else
                MaxID = Command.ExecuteScalar

            End If

        Catch ex As Exception
            Throw

        Finally
            ' Close does not throw on a connection that is already closed, so it needs no State
            ' check here.
            Conn.Close()
        End Try

        ' Dispose runs only on the normal path. When an exception is rethrown, the function leaves
        ' before reaching this line.
        Command.Dispose()

        Return MaxID
    End Function
End Class
