Imports sqlH.SqlHelper
Module GMod

    ''' <summary>
    ''' Produces the next free number, max(Feild) + 1 within the company and branch. ISNULL turns an
    ''' empty set into 0, so the first number is 1, and a maximum of 7 gives 8. Table, Feild and
    ''' WhereStatement are spliced into the SQL as text, with WhereStatement joined by "And".
    ''' </summary>
    Public Function GetMaxNo(ByVal Table As String, ByVal Feild As String, ByVal WhereStatement As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object

        Dim SQL As String

        If WhereStatement = "" Then

            SQL = "Select ISNULL ( max(" & Feild & "),0)+1  from " & Table & " where 1=1 and  CompID = " & CompID & " and  BranchID = " & BranchID

        Else

            SQL = "Select ISNULL ( max(" & Feild & "),0)+1  from " & Table & " where 1=1 And " & WhereStatement & " and  CompID = " & CompID & " and  BranchID = " & BranchID

        End If

        Return CInt(ExecuteScalar(ConStr, CommandType.Text, SQL))

    End Function

End Module
