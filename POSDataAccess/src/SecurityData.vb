Imports System.Data.SqlClient

''' <summary>
''' The licence rows of this point in AuthorityToUseTheProgram (start, last-run, activation and
''' remittance codes), the history of used remittance codes, the PC date and the disk check.
''' The codes are made and checked by POSBuissnes.Security; this class only reads and writes them.
''' </summary>
Public Class SecurityData

    ''' <summary>True when at least one row was changed.</summary>
    Private Shared Function Exec(ByVal Sql As String, ByVal ParamArray p() As Object) As Boolean
        Return ExecCount(Sql, p) > 0
    End Function

    Private Shared ReadOnly Property Point() As Object
        Get
            Return If(SharedModule.PointNumber, "")
        End Get
    End Property

    ''' <summary>The licence row of this point; no row when the point or the row cannot be read, which the check takes as not licensed.</summary>
    Public Shared Function AuthorityToUseTheProgramInformation() As DataTable
        Try
            Return Fill("SELECT Point_Number, StartDateCode, LastWorktDateCode, ActivationCode, RemittanceCode FROM AuthorityToUseTheProgram WHERE Point_Number = @Point", "@Point", Point)
        Catch ex As Exception
            Debug.Print(ex.Message)
            Return New DataTable
        End Try
    End Function

    ''' <summary>The database's date beside the latest sale date, so a PC date set back can be seen.</summary>
    Public Shared Function CheckDatePC() As DataTable
        Return Fill("SELECT GETDATE() AS ServerDate, MAX(Sell_Date) AS MaxSellDate FROM MasterInvoice")
    End Function

    ''' <summary>1 when this point's licence is bound to another disk, else 0.</summary>
    Public Function CheckHDD(ByVal HDNo As String) As Integer
        Dim dt As DataTable = Fill("SELECT HDNo FROM AuthorityToUseTheProgram WHERE Point_Number = @Point AND HDNo IS NOT NULL AND HDNo <> '' AND HDNo <> @HDNo",
                                   "@Point", Point, "@HDNo", If(HDNo, ""))
        Return If(dt.Rows.Count > 0, 1, 0)
    End Function

    Public Shared Function UpdateTheLastRunDate(ByVal LastWorktDateCode As String) As Boolean
        Return Exec("UPDATE AuthorityToUseTheProgram SET LastWorktDateCode = @Code WHERE Point_Number = @Point", "@Code", LastWorktDateCode, "@Point", Point)
    End Function

    Public Shared Function AddFirstDateWorkToAuthority(ByVal StartDateCode As String) As Boolean
        Return Exec("UPDATE AuthorityToUseTheProgram SET StartDateCode = @Code WHERE Point_Number = @Point", "@Code", StartDateCode, "@Point", Point)
    End Function

    ''' <summary>Stores the codes that the activation screen has verified.</summary>
    Public Shared Function UpdatePointInformationAndActiveIt(ByVal StartDateCode As String, ByVal LastWorktDateCode As String, ByVal ActivationCode As Object, ByVal RemittanceCode As Object) As Boolean
        Return Exec("UPDATE AuthorityToUseTheProgram SET StartDateCode = @Start, LastWorktDateCode = @Last, ActivationCode = @Activation, RemittanceCode = @Remittance WHERE Point_Number = @Point",
                    "@Start", StartDateCode, "@Last", LastWorktDateCode, "@Activation", ActivationCode, "@Remittance", RemittanceCode, "@Point", Point)
    End Function

    ''' <summary>How often this remittance code was used before.</summary>
    Public Shared Function nCountOfRecordOfRemittanceCode(ByVal RemittanceCode As Object) As Integer
        Return CInt(Fill("SELECT COUNT(*) FROM RemittanceCodeHistory WHERE RemittanceCode = @Code", "@Code", RemittanceCode).Rows(0)(0))
    End Function

    Public Shared Function AddNewRemittanceCodeToHistor(ByVal RemittanceCode As Object) As Boolean
        Return Exec("INSERT INTO RemittanceCodeHistory (RemittanceCode, Point_Number, UsedDate) VALUES (@Code, @Point, GETDATE())", "@Code", RemittanceCode, "@Point", Point)
    End Function

    ''' <summary>Withdraws this point's activation.</summary>
    Public Shared Function StopService() As Boolean
        Return Exec("UPDATE AuthorityToUseTheProgram SET ActivationCode = NULL WHERE Point_Number = @Point", "@Point", Point)
    End Function

    ''' <summary>Sets the last-run code of every point to this point's, so no point runs with an older date.</summary>
    Public Shared Function UpdateQty() As Boolean
        Return Exec("UPDATE AuthorityToUseTheProgram SET LastWorktDateCode = (SELECT TOP 1 LastWorktDateCode FROM AuthorityToUseTheProgram WHERE Point_Number = @Point) WHERE Point_Number <> @Point", "@Point", Point)
    End Function
End Class
