' Small folder helpers that show any file system error to the user in a message box instead of
' throwing it.
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.IO

Public Class A_SharedClass
#Region "Class Meembers"

    Public Shared Function IsExistingFolder(pathFolder As String) As Boolean
        Try
            If Directory.Exists(pathFolder) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Shared Function CreateFolder(pathFolder As String) As Boolean
        Dim result As Boolean
        Try
            ' result starts False, so a failed CreateDirectory returns False. A folder that
            ' already exists still counts as success.
            result = False
            Directory.CreateDirectory(pathFolder)
            result = True
            Return result
        Catch ex As Exception
            MsgBox(ex.Message)
            Return result
        End Try

    End Function


#End Region

End Class
