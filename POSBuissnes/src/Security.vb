Imports POSDataAccess
Public Class Security
    Dim SecurityObj As New POSDataAccess.SecurityData
    ''' <summary>
    ''' Passes the drive identifier straight to the data-access instance held in SecurityObj and
    ''' returns whatever it gives back; this is the only member that uses that instance field.
    ''' </summary>
    Public Function CheckHDD(ByVal HDNo As String)
        Return SecurityObj.CheckHDD(HDNo)
    End Function
    Private _Point_Number As Integer
    Public Property Point_Number() As Integer
        Get
            Return _Point_Number
        End Get
        Set(ByVal value As Integer)
            _Point_Number = value
        End Set
    End Property
    Private _ActivationCode As String
    Public Property ActivationCode() As String
        Get
            Return _ActivationCode
        End Get
        Set(ByVal value As String)
            _ActivationCode = value
        End Set
    End Property

    Private _RemittanceCode As String
    Public Property RemittanceCode() As String
        Get
            Return _RemittanceCode
        End Get
        Set(ByVal value As String)
            _RemittanceCode = value
        End Set
    End Property

    Private _StartDateCode As String
    Public Property StartDateCode() As String
        Get
            Return _StartDateCode
        End Get
        Set(ByVal value As String)
            _StartDateCode = value
        End Set
    End Property

    Private _LastWorktDateCode As String
    Public Property GenerateLastWorktDateCode() As String
        Get
            ' Builds an eight-character code from today's date, for example 15 March 2024 gives
            ' "4022" & "14" & "40" = "40221440". The part written by the setter is not read back
            ' here, so the getter always reflects the current date.
            Return ((Date.Now.Year * 2) + Date.Now.Month - Date.Now.Day &
                    CStr((Date.Now.Month + 4) * 2) & CStr((Date.Now.Day + 5) * 2))
        End Get
        Set(ByVal value As String)
            _LastWorktDateCode = value
        End Set
    End Property

    Private _StartDay As String
    Private _StartMonth As String
    Private _StartYear As String
    Private _LastWorktDate As String
    Public ReadOnly Property StartDay() As String
        Get
            ' Reads the last two characters of StartDateCode as the day part and reverses
            ' (day+5)*2, so "40" gives 40/2-5 = 15. It throws if StartDateCode is Nothing or
            ' shorter than seven characters.
            Return CDbl(StartDateCode.Substring(6)) / 2 - 5
        End Get
    End Property
    Public ReadOnly Property StartMonth() As String
        Get
            ' Reads characters 5-6 as the month part and reverses (month+4)*2, so "14" gives
            ' 14/2-4 = 3.
            Return CDbl(StartDateCode.Substring(4, 2)) / 2 - 4
        End Get
    End Property
    Public ReadOnly Property StartYear() As String
        Get
            Return (CDbl(StartDateCode.Substring(0, 4) & StartDay) - StartMonth) / 2
        End Get
    End Property

    Public ReadOnly Property GenerateStartDateCode() As String
        Get
            ' Produces the same eight-character layout as GenerateLastWorktDateCode, year part
            ' first, then month part, then day part, all taken from today's date.
            Return ((Date.Now.Year * 2) + Date.Now.Month - Date.Now.Day &
                    CStr((Date.Now.Month + 4) * 2) & CStr((Date.Now.Day + 5) * 2))

        End Get
    End Property


    ''' <summary>
    ''' Exceptions from the data layer are swallowed, so a failure reaches the caller as an empty
    ''' table and cannot be told apart from a query that returned no rows.
    ''' </summary>
    Public Shared Function CheckDatePC() As DataTable
        Dim dtResults As New DataTable
        Try
            dtResults = POSDataAccess.SecurityData.CheckDatePC
        Catch ex As Exception

        End Try
        Return dtResults
    End Function


    ''' <summary>
    ''' Uses the same data-access query as AuthorityToUseTheProgramInformation but returns the raw
    ''' table, or an empty one if the query throws.
    ''' </summary>
    Public Shared Function GetProgramInformation() As DataTable
        Dim dtResults As New DataTable
        Try
            dtResults = POSDataAccess.SecurityData.AuthorityToUseTheProgramInformation
        Catch ex As Exception

        End Try
        Return dtResults
    End Function
    ''' <summary>
    ''' Returns the remaining licensed days, or a negative status: 0 if the fetch throws, -3000 for
    ''' no row, -2000 for a missing or unmatched activation code, -4000 if the first start date
    ''' cannot be saved, and -1000 when the stored start or last-work date lies after today.
    ''' ActivateOrNot depends on these values.
    ''' </summary>
    Public Shared Function AuthorityToUseTheProgramInformation() As Integer
        Dim dtResults As New DataTable
        Try
            dtResults = POSDataAccess.SecurityData.AuthorityToUseTheProgramInformation
        Catch ex As Exception
            ' Only the fetch is guarded. The conversions below run outside the Try, so a null
            ' RemittanceCode or a non-numeric code raises to the caller.
            Return 0
        End Try
        If dtResults.Rows.Count > 0 Then
            If IsDBNull(dtResults.Rows(0)("ActivationCode")) Then
                Return -2000
            Else
                Dim sActivationCode As String = CStr(dtResults.Rows(0)("ActivationCode"))
                Dim sLastWorktDateCode As String
                If IsDBNull(dtResults.Rows(0)("LastWorktDateCode")) Then
                    sLastWorktDateCode = ""
                Else
                    sLastWorktDateCode = CStr(dtResults.Rows(0)("LastWorktDateCode"))
                End If
                Dim nStartDay As Integer
                Dim nStartMonth As Integer
                Dim nStartYear As Integer
                Dim sRemittanceCode As String
                Dim sStartDateCode As String
                ' The first run has no stored start code. Today's code is built locally and saved
                ' through AddFirstDateWorkToAuthority, which rebuilds the same code on its own, so
                ' both copies match as long as the date does not roll over between the two calls.
                If Not IsDBNull(dtResults.Rows(0)("StartDateCode")) Then
                    sStartDateCode = CStr(dtResults.Rows(0)("StartDateCode"))
                Else
                    nStartDay = Date.Now.Day
                    nStartMonth = Date.Now.Month
                    nStartYear = Date.Now.Year
                    Dim StartDay As Integer = (Date.Now.Day + 5) * 2
                    Dim StartMonth As Integer = (Date.Now.Month + 4) * 2
                    Dim StartYear As Integer = ((DateTime.Now.Year * 2) + StartMonth - StartDay)
                    sStartDateCode = CStr(StartYear)
                    sStartDateCode &= CStr(StartMonth)
                    sStartDateCode &= CStr(StartDay)
                    If Not AddFirstDateWorkToAuthority() Then
                        Return -4000
                    End If

                End If
                sRemittanceCode = CStr(dtResults.Rows(0)("RemittanceCode"))
                ' Decodes the stored start code; characters 1-4 hold year*2 + monthPart - dayPart.
                ' With "40221440" the year is (4022+40-14)/2 = 2024, the month is 14/2-4 = 3 and
                ' the day is 40/2-5 = 15. New Date throws if the decoded parts are out of range.
                Dim sStartDay As Integer = CInt((CDbl(sStartDateCode.Substring(6)) / 2) - 5)
                Dim sStartMonth As Integer = CInt((CDbl(sStartDateCode.Substring(4, 2)) / 2) - 4)
                Dim sStartYear As Integer = CInt(((Convert.ToInt64(sStartDateCode.Substring(0, 4)) + Convert.ToInt64(sStartDateCode.Substring(6)) - Convert.ToInt64(sStartDateCode.Substring(4, 2))) / 2))

                Dim StartDT As Date = New Date(sStartYear, sStartMonth, sStartDay)
                Dim TheTimeSinceFirstRun As TimeSpan = StartDT - Date.Now.Date
                ' A start date after today means the PC clock is behind the first recorded run, so
                ' the license is refused with -1000.
                If TheTimeSinceFirstRun.Days > 0 Then
                    Return -1000
                Else
                    If sLastWorktDateCode.Trim <> "" Then
                        ' Only an eight-character code can be decoded. Each part stays two digits
                        ' for every real day (12-72) and month (10-32), and the year part stays
                        ' four digits for current years.
                        If sLastWorktDateCode.Length = 8 Then
                            nStartDay = CInt((CDbl(sLastWorktDateCode.Substring(6)) / 2) - 5)
                            nStartMonth = CInt((CDbl(sLastWorktDateCode.Substring(4, 2)) / 2) - 4)
                            nStartYear = CInt(((Convert.ToInt64(sLastWorktDateCode.Substring(0, 4)) + Convert.ToInt64(sLastWorktDateCode.Substring(6)) - Convert.ToInt64(sLastWorktDateCode.Substring(4, 2))) / 2))

                            Dim nPreiousLastWorktDT As Date = New Date(nStartYear, nStartMonth, nStartDay)
                            Dim TheTimeSinceLastWorktDate As TimeSpan = Date.Now.Date - nPreiousLastWorktDT
                            ' A last-work date before today is moved forward to today's code in
                            ' storage, and the current date used below becomes today. On the same
                            ' day (0 days) the decoded last-work date is kept, which equals today.
                            If TheTimeSinceLastWorktDate.Days > 0 Then
                                ' Last Work since more than day 
                                Dim StartDay As Integer = (Date.Now.Day + 5) * 2
                                Dim StartMonth As Integer = (Date.Now.Month + 4) * 2
                                Dim StartYear As Integer = ((DateTime.Now.Year * 2) + StartMonth - StartDay)
                                Dim sCode As String = CStr(StartYear)
                                sCode &= CStr(StartMonth)
                                sCode &= CStr(StartDay)
                                Dim Value As Boolean = SecurityData.UpdateTheLastRunDate(sCode)
                                nStartDay = Date.Now.Day
                                nStartMonth = Date.Now.Month
                                nStartYear = Date.Now.Year
                            ElseIf TheTimeSinceLastWorktDate.Days < 0 Then
                                'Why last Work date is upper than data PC
                                Return -1000
                            End If
                        Else
                            'len of less then len of date 
                            nStartDay = Date.Now.Day
                            nStartMonth = Date.Now.Month
                            nStartYear = Date.Now.Year
                            Dim StartDay As Integer = (Date.Now.Day + 5) * 2
                            Dim StartMonth As Integer = (Date.Now.Month + 4) * 2
                            Dim StartYear As Integer = ((DateTime.Now.Year * 2) + StartMonth - StartDay)
                            Dim sCode As String = CStr(StartYear)
                            sCode &= CStr(StartMonth)
                            sCode &= CStr(StartDay)
                            Dim Value As Boolean = SecurityData.UpdateTheLastRunDate(sCode)

                        End If
                    Else
                        ' An empty last-work code is handled like the wrong-length case: today
                        ' becomes the current date and is stored.
                        nStartDay = Date.Now.Day
                        nStartMonth = Date.Now.Month
                        nStartYear = Date.Now.Year
                        Dim StartDay As Integer = (Date.Now.Day + 5) * 2
                        Dim StartMonth As Integer = (Date.Now.Month + 4) * 2
                        Dim StartYear As Integer = ((DateTime.Now.Year * 2) + StartMonth - StartDay)
                        Dim sCode As String = CStr(StartYear)
                        sCode &= CStr(StartMonth)
                        sCode &= CStr(StartDay)
                        Dim Value As Boolean = SecurityData.UpdateTheLastRunDate(sCode)
                    End If
                    ' Each of the five chains runs the remittance code through fixed
                    ' multiply-and-add steps. Results are held as strings, so the match below
                    ' compares the text form of the final Double with the stored activation code.
                    Dim RO2 As String = CDbl(sRemittanceCode) * 2 + 5
                    Dim RO7 As String = (CDbl(RO2) * 3) - 7
                    Dim RO5 As String = (CDbl(RO7) * 7) + 9
                    Dim RO1 As String = (CDbl(RO5) * 8) + 5

                    Dim RD4 As String = (CDbl(sRemittanceCode) * 4) - 5
                    Dim RD30 As String = (CDbl(RD4) * 2) - 6
                    Dim RD7 As String = (CDbl(RD30) * 3) + 7
                    Dim RD90 As String = (CDbl(RD7) * 6) - 3

                    Dim RJ3 As String = CDbl(sRemittanceCode) * 3 + 5
                    Dim RJ180 As String = (CDbl(RJ3) * 4) - 6
                    Dim RJ5 As String = (CDbl(RJ180) * 8) + 9
                    Dim RJ365 As String = (CDbl(RJ5) * 9) + 6

                    Dim RE1 As String = (CDbl(sRemittanceCode) * 11) + 5
                    Dim RE90 As String = (CDbl(RE1) * 4) - 6
                    Dim RE5 As String = (CDbl(RE90) * 8) + 9
                    Dim RE180 As String = (CDbl(RE5) * 9) + 6

                    Dim RVP90 As String = (CDbl(sRemittanceCode) * 5) + 7
                    Dim RVP180 As String = (CDbl(RVP90) * 2) - 6
                    Dim RVP270 As String = (CDbl(RVP180) * 3) + 8
                    Dim RVP365 As String = (CDbl(RVP270) * 4) + 4

                    ' Maps the matching chain to a licence length: RO1 gives 30 days, RD90 gives
                    ' 365, RJ365 gives 90 and RE180 gives 335. RVP365 runs until the end of the
                    ' current year. The variable names do not match the day counts.
                    Dim nNumberOfDay As Integer = 0
                    If sActivationCode = RO1 Then
                        nNumberOfDay = 30
                    ElseIf sActivationCode = RD90 Then
                        nNumberOfDay = 365
                    ElseIf sActivationCode = RJ365 Then
                        nNumberOfDay = 90
                    ElseIf sActivationCode = RE180 Then
                        nNumberOfDay = 335
                    ElseIf sActivationCode = RVP365 Then
                        Dim Dtv As Date = New Date(nStartYear, nStartMonth, nStartDay)
                        Dim StartYear As Date = Date.Now
                        Dim ldt As Date = New Date(StartYear.Year, 12, Date.DaysInMonth(StartYear.Year, 12))
                        ' Counts days from the start date to 31 December of the current year; for
                        ' example, a start of 1 March 2024 gives 305.
                        nNumberOfDay = DateDiff(DateInterval.Day, StartDT, ldt)
                    Else
                        nNumberOfDay = -2000
                        Return nNumberOfDay
                    End If
                    ' Remaining days are the period minus the days from the start date to the
                    ' current date. The current date is either today or the same-day last-work
                    ' date, so a 30-day code started on 1 March and checked on 15 March returns
                    ' 30-14 = 16.
                    Dim CurrentDt As Date = New Date(nStartYear, nStartMonth, nStartDay)
                    Dim Time As TimeSpan = CurrentDt - StartDT
                    Return nNumberOfDay - Time.Days

                End If

            End If
        Else
            Return -3000
        End If
    End Function


    ''' <summary>
    ''' Repeats the checks of AuthorityToUseTheProgramInformation on values passed in rather than
    ''' read from storage, and still writes the last-run date back. The parameters are untyped, so
    ''' string division and comparison are late-bound. Only four chains are checked, so a code
    ''' matching only the RVP chain returns -2000.
    ''' </summary>
    Public Shared Function RemainingDays(LastWorktDateCode, ActivationCode, RemittanceCode, StartDateCode) As Integer
        Dim nStartDay As Integer
        Dim nStartMonth As Integer
        Dim nStartYear As Integer
        nStartDay = CInt((StartDateCode.Substring(6) / 2) - 5)
        nStartMonth = CInt((StartDateCode.Substring(4, 2) / 2) - 4)
        nStartYear = CInt(((Convert.ToInt64(StartDateCode.Substring(0, 4)) + Convert.ToInt64(StartDateCode.Substring(6)) - Convert.ToInt64(StartDateCode.Substring(4, 2))) / 2))

        Dim StartDT As Date = New Date(nStartYear, nStartMonth, nStartDay)
        Dim TheTimeSinceFirstRun As TimeSpan = StartDT - Date.Now.Date
        ' The same clock-rollback rule applies: a start date after today returns -1000.
        If TheTimeSinceFirstRun.Days > 0 Then
            Return -1000
        Else
            If LastWorktDateCode.Trim <> "" Then
                If LastWorktDateCode.Length = 8 Then
                    nStartDay = CInt((LastWorktDateCode.Substring(6) / 2) - 5)
                    nStartMonth = CInt((LastWorktDateCode.Substring(4, 2) / 2) - 4)
                    nStartYear = CInt(((Convert.ToInt64(LastWorktDateCode.Substring(0, 4)) + Convert.ToInt64(LastWorktDateCode.Substring(6)) - Convert.ToInt64(LastWorktDateCode.Substring(4, 2))) / 2))

                    Dim nPreiousLastWorktDT As Date = New Date(nStartYear, nStartMonth, nStartDay)
                    Dim TheTimeSinceLastWorktDate As TimeSpan = Date.Now.Date - nPreiousLastWorktDT
                    If TheTimeSinceLastWorktDate.Days > 0 Then
                        ' Last Work since more than day 
                        Dim StartDay3 As Integer = (Date.Now.Day + 5) * 2
                        Dim StartMonth3 As Integer = (Date.Now.Month + 4) * 2
                        Dim StartYear3 As Integer = ((DateTime.Now.Year * 2) + StartMonth3 - StartDay3)
                        Dim sCode3 As String = CStr(StartYear3)
                        sCode3 &= CStr(StartMonth3)
                        sCode3 &= CStr(StartDay3)
                        Dim Value As Boolean = SecurityData.UpdateTheLastRunDate(sCode3)
                        nStartDay = Date.Now.Day
                        nStartMonth = Date.Now.Month
                        nStartYear = Date.Now.Year
                    ElseIf TheTimeSinceLastWorktDate.Days < 0 Then
                        'Why last Work date is upper than data PC
                        Return -1000
                    End If
                Else
                    'len of less then len of date 
                    nStartDay = Date.Now.Day
                    nStartMonth = Date.Now.Month
                    nStartYear = Date.Now.Year
                    Dim StartDay2 As Integer = (Date.Now.Day + 5) * 2
                    Dim StartMonth2 As Integer = (Date.Now.Month + 4) * 2
                    Dim StartYear2 As Integer = ((DateTime.Now.Year * 2) + StartMonth2 - StartDay2)
                    Dim sCode2 As String = CStr(StartYear2)
                    sCode2 &= CStr(StartMonth2)
                    sCode2 &= CStr(StartDay2)
                    Dim Value As Boolean = SecurityData.UpdateTheLastRunDate(sCode2)

                End If
            Else
                nStartDay = Date.Now.Day
                nStartMonth = Date.Now.Month
                nStartYear = Date.Now.Year
                Dim StartDay2 As Integer = (Date.Now.Day + 5) * 2
                Dim StartMonth2 As Integer = (Date.Now.Month + 4) * 2
                Dim StartYear2 As Integer = ((DateTime.Now.Year * 2) + StartMonth2 - StartDay2)
                Dim sCode2 As String = CStr(StartYear2)
                sCode2 &= CStr(StartMonth2)
                sCode2 &= CStr(StartDay2)
                Dim Value As Boolean = SecurityData.UpdateTheLastRunDate(sCode2)
            End If
            Dim RO2 As String = RemittanceCode * 2 + 5
            Dim RO7 As String = (CDbl(RO2) * 3) - 7
            Dim RO5 As String = (CDbl(RO7) * 7) + 9
            Dim RO1 As String = (CDbl(RO5) * 8) + 5

            Dim RD4 As String = (RemittanceCode * 4) - 5
            Dim RD30 As String = (CDbl(RD4) * 2) - 6
            Dim RD7 As String = (CDbl(RD30) * 3) + 7
            Dim RD90 As String = (CDbl(RD7) * 6) - 3

            Dim RJ3 As String = RemittanceCode * 3 + 5
            Dim RJ180 As String = (CDbl(RJ3) * 4) - 6
            Dim RJ5 As String = (CDbl(RJ180) * 8) + 9
            Dim RJ365 As String = (CDbl(RJ5) * 9) + 6

            Dim RE1 As String = (RemittanceCode * 11) + 5
            Dim RE90 As String = (CDbl(RE1) * 4) - 6
            Dim RE5 As String = (CDbl(RE90) * 8) + 9
            Dim RE180 As String = (CDbl(RE5) * 9) + 6
            ' Because no RVP branch exists here, the year-end licence is never recognized by this
            ' method.
            Dim nNumberOfDay As Integer = 0
            If ActivationCode = RO1 Then
                nNumberOfDay = 30
            ElseIf ActivationCode = RD90 Then
                nNumberOfDay = 365
            ElseIf ActivationCode = RJ365 Then
                nNumberOfDay = 90
            ElseIf ActivationCode = RE180 Then
                nNumberOfDay = 335
            Else
                nNumberOfDay = -2000
                Return nNumberOfDay
            End If
            Dim CurrentDt As Date = New Date(nStartYear, nStartMonth, nStartDay)
            Dim Time As TimeSpan = CurrentDt - StartDT
            Return nNumberOfDay - Time.Days
        End If

    End Function

    Private Sub SetAllProparteValue(ByVal DataTable)
        Dim dtResults As New DataTable
        dtResults = POSDataAccess.SecurityData.AuthorityToUseTheProgramInformation


        If dtResults.Rows.Count > 0 Then

        End If
    End Sub


    ''' <summary>
    ''' Shared flag written by bVerifyTheValidityOfActivationCode. It is True only when the last
    ''' verified code matched the RD90 chain, which is the 365-day period.
    ''' </summary>
    Public Shared Property ISYear() As Boolean = False

    ''' <summary>
    ''' Recomputes the same five chains from the remittance code and reports whether the activation
    ''' code matches any of them. It also sets ISYear as a side effect, so callers should read
    ''' ISYear only after calling this.
    ''' </summary>
    Public Shared Function bVerifyTheValidityOfActivationCode(ByVal RemittanceCode, ByVal ActivationCode) As Boolean
        Dim RO2 As String = RemittanceCode * 2 + 5
        Dim RO7 As String = (CDbl(RO2) * 3) - 7
        Dim RO5 As String = (CDbl(RO7) * 7) + 9
        Dim RO1 As String = (CDbl(RO5) * 8) + 5

        Dim RD4 As String = (RemittanceCode * 4) - 5
        Dim RD30 As String = (CDbl(RD4) * 2) - 6
        Dim RD7 As String = (CDbl(RD30) * 3) + 7
        Dim RD90 As String = (CDbl(RD7) * 6) - 3

        Dim RJ3 As String = RemittanceCode * 3 + 5
        Dim RJ180 As String = (CDbl(RJ3) * 4) - 6
        Dim RJ5 As String = (CDbl(RJ180) * 8) + 9
        Dim RJ365 As String = (CDbl(RJ5) * 9) + 6

        Dim RE1 As String = (RemittanceCode * 11) + 5
        Dim RE90 As String = (CDbl(RE1) * 4) - 6
        Dim RE5 As String = (CDbl(RE90) * 8) + 9
        Dim RE180 As String = (CDbl(RE5) * 9) + 6

        Dim RVP90 As String = (RemittanceCode * 5) + 7
        Dim RVP180 As String = (CDbl(RVP90) * 2) - 6
        Dim RVP270 As String = (CDbl(RVP180) * 3) + 8
        Dim RVP365 As String = (CDbl(RVP270) * 4) + 4

        If ActivationCode = RD90 Then
            ISYear = True
        Else
            ISYear = False
        End If
        If ActivationCode = RO1 Or ActivationCode = RD90 Or ActivationCode = RJ365 Or ActivationCode = RE180 Or ActivationCode = RVP365 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Encodes today's date once and passes that same code as both of the first two date arguments,
    ''' so activation resets the start date and the last-work date together.
    ''' </summary>
    Public Shared Function bUpdatePointInformationAndActiveIt(ByVal ActivationCode, ByVal RemittanceCode) As Boolean
        Dim LastWorktDay As Integer = (Date.Now.Day + 5) * 2
        Dim LastWorktMonth As Integer = (Date.Now.Month + 4) * 2
        Dim LastWorktYear As Integer = ((DateTime.Now.Year * 2) + LastWorktMonth - LastWorktDay)
        Dim LastWorktDateCode As String = CStr(LastWorktYear)
        LastWorktDateCode &= CStr(LastWorktMonth)
        LastWorktDateCode &= CStr(LastWorktDay)
        Return SecurityData.UpdatePointInformationAndActiveIt(LastWorktDateCode, LastWorktDateCode, ActivationCode, RemittanceCode)
    End Function
    ''' <summary>
    ''' Saves today's encoded date as the start date. AuthorityToUseTheProgramInformation calls this
    ''' on the first run and returns -4000 if it reports False.
    ''' </summary>
    Public Shared Function AddFirstDateWorkToAuthority() As Boolean
        Dim CodeStartDay As Integer = (Date.Now.Day + 5) * 2
        Dim CodeStartMonth As Integer = (Date.Now.Month + 4) * 2
        Dim CodeStartYear As Integer = ((DateTime.Now.Year * 2) + CodeStartMonth - CodeStartDay)
        Dim StartDateCode As String = CStr(CodeStartYear)
        StartDateCode &= CStr(CodeStartMonth)
        StartDateCode &= CStr(CodeStartDay)
        Return SecurityData.AddFirstDateWorkToAuthority(StartDateCode)
    End Function

    Public Shared Function nCountOfRecordOfRemittanceCode(ByVal RemittanceCode) As Integer
        Return POSDataAccess.SecurityData.nCountOfRecordOfRemittanceCode(RemittanceCode)
    End Function
    Public Shared Function AddNewRemittanceCodeToHistor(ByVal RemittanceCode) As Boolean
        Return POSDataAccess.SecurityData.AddNewRemittanceCodeToHistor(RemittanceCode)

    End Function
    Public Shared Function UpdateQty() As Boolean
        Return POSDataAccess.SecurityData.UpdateQty()
    End Function
    Public Shared Function StopService() As Boolean
        Return POSDataAccess.SecurityData.StopService()
    End Function

    ''' <summary>
    ''' Any value above -5 counts as active. All status codes are -1000 or lower and so count as
    ''' inactive, while 0, returned when the fetch throws, counts as active, as does a licence that
    ''' has run up to four days past its end.
    ''' </summary>
    Public Shared Function ActivateOrNot() As Boolean  ' False not active / True is active 

        Dim Value As Integer = AuthorityToUseTheProgramInformation()

        If Value > -5 Then
            Return True
        Else
            Return False
        End If

    End Function
End Class
