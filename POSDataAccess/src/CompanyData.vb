' Maintains the company profile held in Company_Informations. It inserts, updates and deletes a
' row by Comp_ID, reads all rows or one, and fetches the last serial from a stored procedure. It
' also reads the tax flag and sets the maintenance expiry date. Each shared method builds its own
' connection from ConStr and closes it before returning, so calls share no state. The insert,
' update and delete methods and the serial lookup rethrow errors to the caller, while several
' readers and UpdateMantinanceDate swallow exceptions and return Nothing or a default instead.
Imports System.Data.SqlClient
Imports POSdb
Imports sqlHelper
Imports System.Security.Cryptography
Imports POSBuissnes
Public Class CompanyData
    ''' <summary>
    ''' Inserts one profile row using the caller's CompID. Any exception is passed on to the
    ''' caller.
    ''' </summary>
    Public Shared Function AddCompany(ByVal CompID As Integer, ByVal CompAName As String, ByVal CompEName As String, ByVal CompShortName As String,
     ByVal CompAddress As String, ByVal CompPhone As String, ByVal CompFax As String, ByVal CompWebSite As String,
     ByVal CompEmail As String, ByVal CompLogo As Object, ByVal UnderTax As Boolean, ByVal TaxNumber As String,
     ByVal TaxDate As DateTime, ByVal StartWorkDate As DateTime, ByVal ReportHeader As String, ByVal ReportFooter As String,
     ByVal ServicePercent As Double, ByVal MantinanceDate As DateTime, ByVal CompanyNote As String, ByVal BranchNote As String, ByVal IncomeSourceSequence As String)

        Dim con As New SqlConnection(ConStr())
        Dim cmd As New SqlCommand()
        cmd.Connection = con
        cmd.CommandText = "Insert Into Company_Informations ( Comp_ID,Comp_AName, Comp_EName, Comp_ShortName, Comp_Address, " &
        "Comp_Phone, " &
        "  Comp_Fax, Comp_Website, Comp_Email, Comp_Logo, Comp_UnderTax, Tax_Number, " &
        "  Tax_Date, Start_WorkDate, Report_Header, Report_Footer, Service_Percent , " &
        "ExpirationMaintenanceDate,CompanyNote,BranchNote,IncomeSourceSequence" & _
        ") " &
        " Values (@CompID, @CompAName, @CompEName, @CompShortName, @CompAddress, @CompPhone, 	" &
        "  @CompFax, @CompWebsite, @CompEmail, @CompLogo, @CompUnderTax, @TaxNumber, " &
        " 	  @TaxDate, @StartWorkDate, @ReportHeader, @ReportFooter, @ServicePercent,@MantinanceDate ,@CompanyNote,@BranchNote,@IncomeSourceSequence) "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@CompAName", CompAName)
        cmd.Parameters.AddWithValue("@CompEName", CompEName)
        cmd.Parameters.AddWithValue("@CompShortName", CompShortName)
        cmd.Parameters.AddWithValue("@CompAddress", CompAddress)
        cmd.Parameters.AddWithValue("@CompPhone", CompPhone)
        cmd.Parameters.AddWithValue("@CompFax", CompFax)
        cmd.Parameters.AddWithValue("@CompWebsite", CompWebSite)
        cmd.Parameters.AddWithValue("@CompEmail", CompEmail)
        ' A missing logo is stored as a binary NULL. Any other object is passed as the binary
        ' value, so it has to be something SqlClient can convert to binary.
        If CompLogo Is Nothing Then
            cmd.Parameters.Add(New SqlParameter("@CompLogo", SqlDbType.Binary)).Value = DBNull.Value
        Else
            cmd.Parameters.Add(New SqlParameter("@CompLogo", SqlDbType.Binary)).Value = CompLogo
        End If 
        cmd.Parameters.AddWithValue("@CompUnderTax", UnderTax)
        cmd.Parameters.AddWithValue("@TaxNumber", TaxNumber)
        cmd.Parameters.AddWithValue("@TaxDate", TaxDate)
        cmd.Parameters.AddWithValue("@StartWorkDate", StartWorkDate)
        cmd.Parameters.AddWithValue("@ReportHeader", ReportHeader)
        cmd.Parameters.AddWithValue("@ReportFooter", ReportFooter)
        cmd.Parameters.AddWithValue("@ServicePercent", ServicePercent)
        cmd.Parameters.AddWithValue("@MantinanceDate", MantinanceDate)
        cmd.Parameters.AddWithValue("@CompanyNote", CompanyNote)
        cmd.Parameters.AddWithValue("@BranchNote", BranchNote)
        cmd.Parameters.AddWithValue("@IncomeSourceSequence", IncomeSourceSequence)

        ' The ReturnValue parameter is read after the insert and becomes the function's result,
        ' and the connection is closed in Finally either way.
        Dim id As Integer
        cmd.Parameters.AddWithValue("ReturnValue", id)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            con.Open()
            cmd.ExecuteNonQuery()
            id = cmd.Parameters("ReturnValue").Value
            Return id
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Overwrites every profile column of the row whose Comp_ID equals CompID, including the logo,
    ''' which becomes NULL when CompLogo is Nothing. If no row has that ID, nothing changes and no
    ''' error is raised; exceptions are rethrown.
    ''' </summary>
    Public Shared Function UpdateCompany(ByVal CompID As Integer, ByVal CompAName As String, ByVal CompEName As String, ByVal CompShortName As String,
                                          ByVal CompAddress As String, ByVal CompPhone As String, ByVal CompFax As String, ByVal CompWebSite As String,
                                          ByVal CompEmail As String, ByVal CompLogo As Object, ByVal UnderTax As Boolean, ByVal TaxNumber As String,
                                          ByVal TaxDate As DateTime, ByVal StartWorkDate As DateTime, ByVal ReportHeader As String, ByVal ReportFooter As String,
                                          ByVal ServicePercent As Double, ByVal MantinanceDate As DateTime, ByVal CompanyNote As String, ByVal BranchNote As String, ByVal IncomeSourceSequence As String)

        Dim con As New SqlConnection(ConStr())
        Dim cmd As New SqlCommand()
        cmd.Connection = con
        cmd.CommandText = "Update Company_Informations  " &
    "Set Comp_AName = @CompAName , Comp_EName = @CompEName, Comp_ShortName = @CompShortName, 	" &
    "Comp_Address = @CompAddress, Comp_Phone = @CompPhone, Comp_Fax = @CompFax,  " &
    "  Comp_Website = @CompWebsite, Comp_Email = @CompEmail, Comp_Logo = @CompLogo, Comp_UnderTax = @CompUnderTax, 	" &
    "Tax_Number = @TaxNumber, Tax_Date = @TaxDate, Start_WorkDate = @StartWorkDate, 	" &
    "Report_Header = @ReportHeader, Report_Footer = @ReportFooter, Service_Percent = @ServicePercent  , " &
    "ExpirationMaintenanceDate = @MantinanceDate , CompanyNote = @CompanyNote , " &
    " BranchNote= @BranchNote   , IncomeSourceSequence = @IncomeSourceSequence" &
    " Where (Comp_ID = @CompID)"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@CompAName", CompAName)
        cmd.Parameters.AddWithValue("@CompEName", CompEName)
        cmd.Parameters.AddWithValue("@CompShortName", CompShortName)
        cmd.Parameters.AddWithValue("@CompAddress", CompAddress)
        cmd.Parameters.AddWithValue("@CompPhone", CompPhone)
        cmd.Parameters.AddWithValue("@CompFax", CompFax)
        cmd.Parameters.AddWithValue("@CompWebsite", CompWebSite)
        cmd.Parameters.AddWithValue("@CompEmail", CompEmail)
        If CompLogo Is Nothing Then
            cmd.Parameters.Add(New SqlParameter("@CompLogo", SqlDbType.Binary)).Value = DBNull.Value
        Else
            cmd.Parameters.Add(New SqlParameter("@CompLogo", SqlDbType.Binary)).Value = CompLogo
        End If
        cmd.Parameters.AddWithValue("@CompUnderTax", UnderTax)
        cmd.Parameters.AddWithValue("@TaxNumber", TaxNumber)
        ' Only the date part of TaxDate is sent, so 5 March at 14:30 is stored as 5 March at
        ' midnight, while AddCompany sends the full value.
        cmd.Parameters.AddWithValue("@TaxDate", TaxDate.Date)
        cmd.Parameters.AddWithValue("@StartWorkDate", StartWorkDate)
        cmd.Parameters.AddWithValue("@ReportHeader", ReportHeader)
        cmd.Parameters.AddWithValue("@ReportFooter", ReportFooter)
        cmd.Parameters.AddWithValue("@ServicePercent", ServicePercent)
        cmd.Parameters.AddWithValue("@MantinanceDate", MantinanceDate)
        cmd.Parameters.AddWithValue("@CompanyNote", CompanyNote)
        cmd.Parameters.AddWithValue("@BranchNote", BranchNote)
        cmd.Parameters.AddWithValue("@IncomeSourceSequence", IncomeSourceSequence)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    Public Shared Function DeleteCompany(ByVal CompID As Integer)

        Dim con As New SqlConnection(ConStr())
        Dim cmd As New SqlCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_Delete_Company"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Fill opens and closes the connection itself and returns a DataSet whose first table holds
    ''' every profile row.
    ''' </summary>
    Public Shared Function SelectAll_CompanyInformations() As DataSet
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter

        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT * FROM Company_Informations"
        da.SelectCommand = cmd
        da.Fill(ds)
        Return ds
    End Function
    ''' <summary>
    ''' On any exception the message goes to Debug output and the function falls through without a
    ''' Return, so the caller gets Nothing rather than an empty DataSet.
    ''' </summary>
    Public Shared Function SelectCompanyInformations_ByID(CompID As Integer) As DataSet
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Try
            cmd.Connection = con
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT * FROM Company_Informations WHERE comp_Id= @CompID"
            cmd.Parameters.AddWithValue("@CompID", CompID)
            da.SelectCommand = cmd
            da.Fill(ds)
            Return ds
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function
    Public Shared Function SelectLastSrl_Company() As Integer
        Dim con As New SqlConnection(ConStr())
        Dim cmd As New SqlCommand()
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "SP_GetLastSrl_Company"
        Dim CompNo As Integer
        cmd.Parameters.AddWithValue("@CompNo", CompNo)
        cmd.Parameters("@CompNo").Direction = ParameterDirection.Output
        Try
            con.Open()
            cmd.ExecuteScalar()
            CompNo = cmd.Parameters("@CompNo").Value
            Return CompNo
        Catch ex As Exception
            Throw
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns the Comp_UnderTax value of whichever row the server returns first, and treats a NULL
    ''' value as True. With no rows, ExecuteScalar gives Nothing, which converts to False. Any
    ''' exception is swallowed, which leaves the default False.
    ''' </summary>
    Public Shared Function bCompUnderTaxStatuse() As Boolean
        Dim con As New SqlConnection(ConStr())
        Dim cmd As New SqlCommand()
        cmd.CommandText = " SELECT Comp_UnderTax FROM Company_Informations "
        cmd.Connection = con
        Try
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            ' The query runs twice: once to test for DBNull and again to read the value.
            If IsDBNull(cmd.ExecuteScalar()) Then
                bCompUnderTaxStatuse = True
            Else
                bCompUnderTaxStatuse = cmd.ExecuteScalar()
            End If
        Catch
        Finally
            con.Close()
        End Try
        cmd.Dispose()
    End Function
    ''' <summary>
    ''' There is no WHERE clause, so every row in Company_Informations gets the new expiry date.
    ''' Exceptions are swallowed, so the caller is not told whether anything changed.
    ''' </summary>
    Public Shared Function UpdateMantinanceDate(ByVal MantinanceDate As DateTime)

        Dim con As New SqlConnection(ConStr())
        Dim cmd As New SqlCommand()
        cmd.Connection = con
        cmd.CommandText = "Update Company_Informations  " &
    "Set ExpirationMaintenanceDate = @MantinanceDate  "

        cmd.Parameters.AddWithValue("@MantinanceDate", MantinanceDate)

        Try
            con.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query as SelectAll_CompanyInformations but returns a DataTable. On any
    ''' exception the function returns Nothing.
    ''' </summary>
    Public Shared Function GetAll_Companies() As DataTable
        Try
            Dim con As New SqlConnection(ConStr())
            Dim cmd As New SqlCommand()
            Dim dt As New DataTable()
            Dim da As New SqlDataAdapter()

            cmd.Connection = con
            cmd.CommandType = CommandType.Text

            cmd.CommandText = "SELECT * FROM Company_Informations"

            da.SelectCommand = cmd
            da.Fill(dt)
            Return dt
        Catch ex As Exception

        End Try
    End Function
End Class
