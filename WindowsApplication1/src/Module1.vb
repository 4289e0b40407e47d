Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Reads the database connection string from the first line of CS.txt in the current working
''' directory. It decrypts that line with TripleDES, using the MD5 hash of cryptKey in UTF-8 as the
''' key and cryptIV as the IV. Encrypt is the inverse and produces the Base64 text that Decrypt
''' expects, so both must keep the same key, IV and encoding. Each read of ConnectionString or
''' ConStr opens and decrypts the file anew. TestConnection opens a connection from that string to
''' report whether the server answers.
''' </summary>
Module Module1
    Private cryptKey As String = "CRYPT_KEY_PLACEHOLDER"
    Private cryptIV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
    'CONNECTION STRING DECRYPT
    Public Function Decrypt(ByVal myText As String) As String
        Dim iv() As Byte = cryptIV
        Dim encoding As New System.Text.UTF8Encoding
        Dim tripleDES As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Try
            If myText.Length = 0 Then
                Return ""
            End If
            Dim encryptedBytes As Byte() = Convert.FromBase64String(myText)
            tripleDES.Key = md5.ComputeHash(encoding.GetBytes(cryptKey))
            tripleDES.IV = iv
            myText = encoding.GetString(tripleDES.CreateDecryptor().TransformFinalBlock(encryptedBytes, 0, encryptedBytes.Length))
            Return myText
        Catch ex As Exception
            ' Bad Base64, a wrong key, bad padding or a Nothing argument all end here, so callers
            ' cannot tell a failed decryption from empty input.
            Return ""
        End Try
    End Function
    Public ReadOnly Property ConnectionString() As String
        Get
            Dim s As String
            Try
                ' The path follows the current directory, not the program's folder, so changing
                ' the directory changes which file is read. An empty file makes ReadLine return
                ' Nothing, and the result is then empty.
                Dim r As New Global.System.IO.StreamReader(Directory.GetCurrentDirectory + "\CS.txt")
                s = Decrypt(r.ReadLine)
                r.Close()
                Return s
            Catch ex As Exception
                Global.System.Diagnostics.Trace.TraceError("Connection string file could not be read: " & ex.ToString())
                Return Nothing
            End Try
        End Get
    End Property
    Public ReadOnly Property ConStr() As String
        Get
            Return ConnectionString
        End Get
    End Property

    Function TestConnection() As Boolean
        Dim OrConnection As New SqlConnection
        ' The wait is shortened only when the text holds exactly Timeout=45, which becomes
        ' Timeout=15; any other timeout passes through unchanged.
        OrConnection.ConnectionString = Replace(ConnectionString, "Timeout=45", "Timeout=15")
        Try
            OrConnection.Open()
            Return True
        Catch ex As Exception
            Return False
        Finally
            Try : OrConnection.Close() : Catch ex As Exception : End Try
        End Try
    End Function
    Public Function Encrypt(ByVal myText As String) As String

        Dim iv() As Byte = cryptIV
        Dim encoding As New System.Text.UTF8Encoding
        Dim tripleDES As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider

        Try
            If myText.Length = 0 Then
                Return ""
            End If

            Dim toEncryptArray() As Byte = encoding.GetBytes(myText)
            tripleDES.Key = md5.ComputeHash(encoding.GetBytes(cryptKey))
            tripleDES.IV = iv
            myText = Convert.ToBase64String(tripleDES.CreateEncryptor().TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length))

            tripleDES.Clear()
            md5.Clear()
            tripleDES = Nothing
            md5 = Nothing

            Return myText

        Catch ex As Exception
            Return ""
        End Try

    End Function
End Module
