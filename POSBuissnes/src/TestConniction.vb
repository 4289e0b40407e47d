' Exposes CheckConniction's connection checks as shared functions with no logic of their own. Four
' return a Boolean, while the Mdf and server tests return a String. CloseAllConnections takes a
' database name, and TestSqlBranchConn takes a connection string.
Imports POSDataAccess
Public Class TestConniction

    Public Shared Function TestSqlConn() As Boolean
        Return CheckConniction.TestConnection
    End Function
    Public Shared Function TestSqlBranchConn(ByVal CS As String) As Boolean
        Return CheckConniction.TestBranchConniction(CS)
    End Function
    Public Shared Function CloseAllConnections(ByVal DBName As String) As Boolean
        Return CheckConniction.CloseAllConnections(DBName)
    End Function
    Public Shared Function TestConnictionMdfConn() As String
        Return CheckConniction.TestConnectionMdfConn
    End Function
    Public Shared Function TestConnictionServer() As String
        Return CheckConniction.TestConnectionServer
    End Function
    Public Shared Function DemoConniction() As Boolean
        Return CheckConniction.DemoConnection
    End Function
End Class
