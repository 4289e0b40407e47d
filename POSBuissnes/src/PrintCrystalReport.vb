' Holds shared receipt and report settings for the point-of-sale class and resolves localized
' report captions. ChangeReports gets the language id from GetLanguageReportID, which reads it
' from the first cell of the language settings table. It then opens the matching embedded resource
' set and looks up the caption key it was given.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports System.Drawing
Imports System.Net.Sockets
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.IO.Ports
Imports System.Management
Imports System.Resources
Imports System.Reflection

Partial Public Class PrintCrystalReport

    ''' <summary>
    ''' These are Shared, so the whole application keeps one value and a change made by one caller
    ''' is seen by every later one.
    ''' </summary>
    Public Shared Property IsInHoldT As Boolean = False
    Public Shared Property TypePrice As Integer = 0
    Public Shared Property Deleteorder As Boolean = False
#Region "variables for   receipt layout setting"
    Dim dsGroupsInformation As DataSet
    Dim dsItemsOfGroupsOfTheOrder As DataSet

    'data setting
    Public Shared Property A10 As String = ""
    Public Shared Property CustNo As Integer = -1
    Public Shared Property CustCard As String = ""
    Public Shared Property PrintA4 As Boolean = False
#End Region
    Public Shared r_CompID, r_BranchID As Integer
    Public Shared LineNo As Integer = 0
    Shared stCompInfo As clsShared.stCompanyInfo
    Shared stPoint As clsShared.stPointInfo
    Shared oShared As New clsShared

    ''' <summary>
    ''' Returns the caption as Object. Any exception is swallowed and the function then returns
    ''' Nothing. This includes a language id outside 0 to 7, which leaves rm unset so that GetString
    ''' fails.
    ''' </summary>
    Public Shared Function ChangeReports(Info) As Object
        Try
            Dim rm As ResourceManager
            Dim getLanguage As Integer = GetLanguageReportID()
            ' Ids 0 and 1 both map to the English resource set. Each comparison calls
            ' GetLanguageReportID again, which reloads the language settings.
            If GetLanguageReportID() = 0 OrElse GetLanguageReportID() = 1 Then
                rm = New ResourceManager("POSBuissnes.EnReportsResources", Assembly.GetExecutingAssembly)
            ElseIf GetLanguageReportID() = 2 Then
                rm = New ResourceManager("POSBuissnes.ArReportsResources", Assembly.GetExecutingAssembly)
            ElseIf GetLanguageReportID() = 3 Then
                rm = New ResourceManager("POSBuissnes.FrReportsResources", Assembly.GetExecutingAssembly)
            ElseIf GetLanguageReportID() = 4 Then
                rm = New ResourceManager("POSBuissnes.GermanReportsResources", Assembly.GetExecutingAssembly)
            ElseIf GetLanguageReportID() = 5 Then
                rm = New ResourceManager("POSBuissnes.RussianReportsResources", Assembly.GetExecutingAssembly)
            ElseIf GetLanguageReportID() = 6 Then
                rm = New ResourceManager("POSBuissnes.UkrainianReportsResources", Assembly.GetExecutingAssembly)
            ElseIf GetLanguageReportID() = 7 Then
                rm = New ResourceManager("POSBuissnes.TurkishReportsResources", Assembly.GetExecutingAssembly)

            End If

            Dim ReportsName = rm.GetString(Info)

            ' For this key the current year is appended straight after the caption, with no
            ' separator added.
            If Info = "lblallcopyrightsreserved" Then
                ReportsName = ReportsName & Date.Today.Year.ToString
            End If
            Return ReportsName
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Returns 0, which ChangeReports treats as English, when the settings table has no rows.
    ''' </summary>
    Public Shared Function GetLanguageReportID() As Integer
        Dim _languageid = 0
        Dim dslanguage = programsettings.GetAll_Language
        If dslanguage.Tables(0).Rows.Count > 0 Then
            _languageid = (dslanguage.Tables(0).Rows(0)(0))
        End If
        Return _languageid
    End Function


End Class
