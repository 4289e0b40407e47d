' Runs SQL text supplied by the caller against the Master database, reached by rewriting either
' ConStr or ConStrAccount. It returns 1 on success and 0 on any failure inside the Try.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class BackupDataBase

#Region "BackupQuery Methods "
    Public Shared Function BackupDataBase(ByVal PrvStr As String) As Integer

        Dim ConStrNew As String
        Dim Pos As Integer
        ConStrNew = ConStr
        ' Relies on the database name being the last key in the string. For example, Data
        ' Source=srv;Initial Catalog=POS is cut at the last '=', and appending =Master; gives Data
        ' Source=srv;Initial Catalog=Master;. A string with no '=' makes Substring throw outside
        ' the Try.
        Pos = ConStrNew.LastIndexOf("=")
        ConStrNew = ConStrNew.Substring(0, Pos)
        ConStrNew += "=Master;"
        Dim myConn As SqlConnection = New SqlConnection(ConStrNew)

        Dim myCmd As SqlCommand = New SqlCommand
        Dim returnvalue As Integer = 0
        myCmd.Connection = myConn
        myCmd.CommandText = PrvStr
        Try

            myConn.Open()
            ' CommandTimeout is in seconds, so 3000000 lets the command run for about 34 days
            ' before it times out.
            myCmd.CommandTimeout = 3000000
            myCmd.ExecuteNonQuery()

            returnvalue = 1
        Catch ex As Exception
            returnvalue = 0
        Finally
            If myConn.State = ConnectionState.Open Then myConn.Close()

        End Try
        Return returnvalue
    End Function
    Public Shared Function BackupDataBaseAcc(ByVal PrvStr As String) As Integer


        ' When ConStrAccount is empty nothing runs and the function ends without a Return, so the
        ' caller gets 0.
        If ConStrAccount <> "" Then


            Dim ConStrNew As String
            Dim Pos As Integer
            ConStrNew = ConStrAccount
            Pos = ConStrNew.LastIndexOf("=")
            ConStrNew = ConStrNew.Substring(0, Pos)
            ConStrNew += "=Master;"
            Dim myConn As SqlConnection = New SqlConnection(ConStrNew)

            Dim myCmd As SqlCommand = New SqlCommand
            Dim returnvalue As Integer = 0
            myCmd.Connection = myConn
            myCmd.CommandText = PrvStr
            Try

                myConn.Open()
                myCmd.CommandTimeout = 3000000
                myCmd.ExecuteNonQuery()

                returnvalue = 1
            Catch ex As Exception
                returnvalue = 0
            Finally
                If myConn.State = ConnectionState.Open Then myConn.Close()

            End Try
            Return returnvalue
        Else

        End If
    End Function
#End Region
End Class
