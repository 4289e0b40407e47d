' Holds shared state for the data-access layer and hands out connection strings, which it reads
' from small text files in the process's current working directory and decrypts with Triple DES.
' Each connection-string property opens its file, decrypts the first line through Decrypt and
' closes the reader. Encrypt produces text that Decrypt reads back, so files like CS.txt can be
' written with Encrypt. The point-of-sale number comes from database lookups rather than from
' configuration, and several integer settings are kept as module properties for callers to set.
Imports POSBuissnes
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Configuration
Imports System.Data
Imports System.Net

Public Module SharedModule
    ''' <summary>
    ''' Loads localized strings from the "POSDataAccess.resources" resource set embedded in this
    ''' assembly.
    ''' </summary>
    Public RM As System.Resources.ResourceManager = New System.Resources.ResourceManager("POSDataAccess.resources", System.Reflection.Assembly.GetExecutingAssembly)
    Private _ConStr As String = ConfigurationManager.AppSettings("POSconStr")
    Private _PointNumber As String = ConfigurationManager.AppSettings("PointNumber")
    ''' <summary>
    ''' Encrypt uses these module-level values, while Decrypt declares local copies with the same
    ''' literals. Output from Encrypt decrypts only while both pairs match.
    ''' </summary>
    Private cryptIV As Byte() = {0, 0, 0, 0, 0, 0, 0, 0}
    Private cryptKey As String = "CRYPT_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Asks PointInformationsData on every read, so nothing is cached here.
    ''' </summary>
    Public ReadOnly Property PointNumber() As String
        Get
            Return GetPosNo()
        End Get
    End Property
    Private Function GetPosNo() As String
        Return PointInformationsData.GetPosNo()
    End Function
    Public Property BranchIPAddress() As String = ""
    Public Property BranchDBName() As String = ""
    Public Property BranchPass() As String = ""
    ''' <summary>
    ''' Reads the first line of "CS.txt" under Directory.GetCurrentDirectory, so it depends on the
    ''' working directory rather than the executable's folder. If opening or reading throws, the
    ''' Catch swallows it and the getter returns Nothing. Bad file content yields "" from Decrypt
    ''' instead.
    ''' </summary>
    Public ReadOnly Property ConnectionString(Optional ByVal IsLocalConn As Boolean = False) As String
        Get
            Try

                Dim s As New StreamReader(Directory.GetCurrentDirectory & "\CS.txt")
                Dim Line As String = Decrypt(s.ReadLine)
                s.Close()
                Return Line

            Catch ex As Exception
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Reads the same "CS.txt" file as ConnectionString, with the same failure behaviour.
    ''' </summary>
    Public ReadOnly Property ConnectionStringAccount() As String
        Get
            Try

                Dim s As New StreamReader(Directory.GetCurrentDirectory & "\CS.txt")
                Dim Line As String = Decrypt(s.ReadLine)
                s.Close()
                Return Line

            Catch ex As Exception
            End Try
        End Get
    End Property
    ''' <summary>
    ''' CS names the file without its extension, so "Branch1" reads "&lt;working
    ''' dir&gt;\Branch1.txt". Unlike the other readers, any failure returns "".
    ''' </summary>
    Public ReadOnly Property BranchConnectionString(ByVal CS As String) As String
        Get
            Try
                Dim s As New StreamReader(Directory.GetCurrentDirectory & "\" & CS & ".txt")
                Dim Line As String = Decrypt(s.ReadLine)
                s.Close()
                Return Line
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    Public Function GetComputerName() As String
        Return Dns.GetHostName()
    End Function
    ''' <summary>
    ''' Finds this machine's point number by host name, company and branch. CInt then converts the
    ''' first cell, and the result goes back to String, so "007" becomes "7". A non-numeric cell or
    ''' a failed query gives "". No rows falls through and returns Nothing.
    ''' </summary>
    Public ReadOnly Property GetPos(CompID, BranchID) As String
        Get
            Try
                Dim dt As DataTable = PointOfSalesData.SelectPointsNoByComputerName(GetComputerName(), CompID, BranchID)
                If dt.Rows.Count > 0 Then
                    Return CInt(dt.Rows(0)(0).ToString)
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property
    Public ReadOnly Property ConStr(Optional ByVal IsLocalConn As Boolean = False) As String
        Get
            Return ConnectionString(IsLocalConn)
        End Get
    End Property
    ''' <summary>
    ''' Gives Duplicate the value -1, Failed 0 and Successfully 1.
    ''' </summary>
    Public Enum ResultExecuteQuery
        Duplicate = -1
        [Failed] = 0
        Successfully = 1
    End Enum
    ''' <summary>
    ''' Returns ConnectionString, which reads CS.txt with IsLocalConn left at False.
    ''' </summary>
    Public ReadOnly Property ConStrAccount As String
        Get
            Return ConnectionString
        End Get
    End Property
    ''' <summary>
    ''' Returns GetPos, which is a database lookup; no text file is read here.
    ''' </summary>
    Public ReadOnly Property PosFromTxt(CompID, BranchID) As String
        Get
            Return GetPos(CompID, BranchID)
        End Get
    End Property
    ''' <summary>
    ''' These integer settings start at 0 until a caller assigns them.
    ''' </summary>
    Public Property Delivery() As Integer
    Public Property IncludesTaxInInvoice() As Integer
    Public Property StatusOfkitchenPrinter() As Integer
    Public Property StatusOfHoldPrinter() As Integer
    Public Property EnglishInterfac() As Integer
    Public Property LanguageOfInvoice() As Integer

    ''' <summary>
    ''' Base64-decodes the text and decrypts it with Triple DES. The key is the 16-byte MD5 hash of
    ''' the UTF-8 key string, and the IV is 8 bytes. Any error, including bad Base64 or bad padding,
    ''' returns "".
    ''' </summary>
    Public Function Decrypt(ByVal myText As String) As String
        Dim myTripleDESCSP As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()
        Dim myToHashMD5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        Dim myEncryptedByte As Byte()
        Dim utf8Encoder As UTF8Encoding = New UTF8Encoding()
        Dim cryptKey As String = "CRYPT_KEY_PLACEHOLDER"
        Dim cryptIV As Byte() = {0, 0, 0, 0, 0, 0, 0, 0}

        Try
            ' A Nothing argument throws here; the Catch turns that into "".
            If myText.Length = 0 Then
                Return ""
            Else
                myEncryptedByte = Convert.FromBase64String(myText)

                myTripleDESCSP.Key = myToHashMD5.ComputeHash(utf8Encoder.GetBytes(cryptKey))
                myTripleDESCSP.IV = cryptIV
                Return (utf8Encoder.GetString(myTripleDESCSP.CreateDecryptor.TransformFinalBlock(myEncryptedByte, 0, myEncryptedByte.Length)))

            End If
        Catch ex As Exception

            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Mirrors Decrypt. The text is UTF-8 encoded, encrypted with the MD5-derived key, then
    ''' Base64-encoded. Empty input returns "", and errors also return "".
    ''' </summary>
    Public Function Encrypt(ByVal myText As String) As String
        Dim myTripleDESCSP As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()
        Dim myToHashMD5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        Dim myPlainTextByte As Byte()
        Dim utf8Encoder As UTF8Encoding = New UTF8Encoding()

        Try
            If myText.Length = 0 Then
                Return ""
            Else
                myPlainTextByte = utf8Encoder.GetBytes(myText)
                myTripleDESCSP.Key = myToHashMD5.ComputeHash(utf8Encoder.GetBytes(cryptKey))
                myTripleDESCSP.IV = cryptIV
                myText = Convert.ToBase64String(myTripleDESCSP.CreateEncryptor.TransformFinalBlock(myPlainTextByte, 0, myPlainTextByte.Length))
                ' Sets the function's return value, so the cleanup after it still runs before
                ' returning.
                Encrypt = myText
                myTripleDESCSP.Clear()
                myToHashMD5.Clear()
                myTripleDESCSP = Nothing
                myToHashMD5 = Nothing
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Forwards to ConnectionStringServer, which reads CSS.txt.
    ''' </summary>
    Public ReadOnly Property ConStrServer() As String
        Get
            Return ConnectionStringServer
        End Get
    End Property
    ''' <summary>
    ''' Forwards to ConnectionStringServer2, which reads CSS2.txt.
    ''' </summary>
    Public ReadOnly Property ConStrServer2() As String
        Get
            Return ConnectionStringServer2
        End Get
    End Property
    ''' <summary>
    ''' Reads and decrypts the first line of "CSS.txt" in the working directory. A failure to open
    ''' or read returns Nothing.
    ''' </summary>
    Public ReadOnly Property ConnectionStringServer() As String
        Get
            Try

                Dim s As New StreamReader(Directory.GetCurrentDirectory & "\CSS.txt")
                Dim Line As String = Decrypt(s.ReadLine)
                s.Close()
                Return Line

            Catch ex As Exception
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Same as ConnectionStringServer, but reads "CSS2.txt".
    ''' </summary>
    Public ReadOnly Property ConnectionStringServer2() As String
        Get
            Try

                Dim s As New StreamReader(Directory.GetCurrentDirectory & "\CSS2.txt")
                Dim Line As String = Decrypt(s.ReadLine)
                s.Close()
                Return Line

            Catch ex As Exception
            End Try
        End Get
    End Property
End Module
