' Probes SQL Server reachability and performs one server-side reset. Each probe builds a throwaway
' SqlConnection, usually cuts a 45-second connect timeout to 15 by text replacement, and tries to
' open it. A probe reports its result as a Boolean, a working connection string or an error
' message, and closes the connection in a Finally block that swallows Close errors.
' CloseAllConnections instead runs ALTER DATABASE over ConStr and rethrows failures.
' DemoConnection only inspects connection-string text.
Imports System.Data
Imports System.Data.SqlClient

Public Class CheckConniction

    Public Shared Function TestConnection() As Boolean
        Dim Conn As New SqlConnection
        ' Replace is a case-sensitive substring replacement, so Connect Timeout=45; becomes
        ' Connect Timeout=15;. A string with any other timeout value or spacing is used unchanged.
        Dim cs As String = Replace(ConnectionString, "Timeout=45", "Timeout=15")
        Conn.ConnectionString = cs
        Try
            Conn.Open()
            Return True
        Catch ex As Exception
            Return False
        Finally
            Try
                Conn.Close()
            Catch ex As Exception

            End Try

        End Try
    End Function

    Public Shared Function TestBranchConniction(ByVal Cs As String) As Boolean
        Dim Conn As New SqlConnection
        Select Case Cs
            ' A connection string in exactly this layout, with a blank Data Source and Initial
            ' Catalog, is refused without any attempt to connect. Any other text is tried.
            ' The branch screens build it without Asynchronous Processing, which .NET ignores and Mono's SqlClient refuses.
            Case "Data Source=;User Id=sa;Password=;Connect Timeout=45;Initial Catalog=;"
                Return False
            Case Else

        End Select
        Conn.ConnectionString = Cs
        Try
            Conn.Open()
            Return True
        Catch ex As Exception
            Return False
        Finally
            Try
                Conn.Close()
            Catch ex As Exception

            End Try

        End Try
    End Function

    Public Shared Function TestConnectionServer() As String
        Dim Conn As New SqlConnection
        Dim cs As String
        Dim TheConnection As String = ""
        cs = Replace(ConnectionStringServer, "Timeout=45", "Timeout=15")
        Conn.ConnectionString = cs
        Try
            Conn.Open()
            TheConnection = cs
        Catch ex As Exception
            ' This runs only when the first server fails. Reassigning ConnectionString is allowed
            ' because a failed Open leaves the connection closed. The caller gets the shortened
            ' string that opened, or an empty string if neither opened.
            cs = Replace(ConnectionStringServer2, "Timeout=45", "Timeout=15")
            Conn.ConnectionString = cs
            Try
                Conn.Open()
                TheConnection = cs
            Catch ex2 As Exception
                TheConnection = ""
            End Try

        Finally
            Try
                Conn.Close()
            Catch ex As Exception

            End Try

        End Try
        Return TheConnection
    End Function

    Public Shared Function CloseAllConnections(ByVal DBName As String)
        Dim Conn As New SqlConnection(ConStr)
        Dim Command As New SqlCommand

        Try
            Command.Connection = Conn
            ' Switching to master keeps this session out of the target database. SINGLE_USER WITH
            ' ROLLBACK IMMEDIATE rolls back and disconnects every other session, and MULTI_USER
            ' then reopens the database. Doubling ] escapes the name inside brackets, so a]b
            ' becomes [a]]b].
            Command.CommandText = " use master   " & _
                       "ALTER DATABASE [" & DBName.Replace("]", "]]") & "] " & _
                       " SET SINGLE_USER WITH ROLLBACK IMMEDIATE " & _
                       " ALTER DATABASE  [" & DBName.Replace("]", "]]") & "] SET MULTI_USER "
            Conn.Open()
            Command.ExecuteNonQuery()

        Catch ex As Exception
            Throw
        Finally
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Function

    Public Shared Function TestConnectionMdfConn() As String
        Dim Conn As New SqlConnection
        Dim cs As String = Replace(ConnectionString, "Timeout=45", "Timeout=15")
        Conn.ConnectionString = cs
        Try
            Conn.Open()
            Return ""
        Catch ex As Exception
            ' An empty string means success, so callers test for empty rather than for a message.
            Return ex.Message
        Finally
            Try
                Conn.Close()
            Catch ex As Exception

            End Try

        End Try
    End Function

    Public Shared Function DemoConnection() As Boolean
        Dim Conn As New SqlConnection
        Dim cs As String
        Dim yes As Boolean = False
        cs = Replace(ConnectionString, "Timeout=45", "Timeout=15")
        Conn.ConnectionString = cs
        Try
            ' Only the text is checked. The connection is configured but never opened, and the Try
            ' guards just this Contains call.
            If cs.Contains("Data Source=203.0.113") Then
                yes = True
            End If
        Catch ex As Exception
        End Try
        Return yes
    End Function
End Class
