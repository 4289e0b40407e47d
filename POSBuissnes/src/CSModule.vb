' Holds process-wide values shared by callers. These are the main connection string, branch
' connection strings read from encrypted text files in the current working directory, a delivery
' value, and the point number of the current computer. Each read recomputes its value, and
' failures inside the getters come back as an empty string.
Imports POSDataAccess.PointOfSalesData
Imports POSDataAccess.SharedModule
Imports System.IO
Public Module CSModule
    Public _DeliveryValue As Integer
    Public IsRestart As Boolean = False


    Public ReadOnly Property ConStr As String

        Get
            Return ConnectionString()
        End Get
    End Property


    Public ReadOnly Property BranchConnectionString(ByVal CS As String) As String

        Get
            Dim line As String
            Try
                ' The file path is the current working directory, then CS, then ".txt", so CS
                ' "Main" reads Main.txt there. Only the file's first line is decrypted and
                ' returned.
                Using sr As StreamReader = New StreamReader(Directory.GetCurrentDirectory & "\" & CS & ".txt")
                    line = Decrypt(sr.ReadLine())
                    sr.Close()
                    Return line
                End Using
            Catch Err As Exception
                ' Any failure, a missing file included, yields an empty string, so callers must
                ' test for it.
                Return ""

            End Try


        End Get
    End Property
    Public Property DeliveryValue2 As Integer
        Get
            Return _DeliveryValue
        End Get
        Set(ByVal value As Integer)
            _DeliveryValue = value
        End Set
    End Property

    Public ReadOnly Property GetPos As String

        Get
            Try
                Dim dt As DataTable = SelectPointsNoByComputerName(GetComputerName, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
                If dt.Rows.Count > 0 Then

                    ' Converting through Integer normalises the first column, so "007" becomes
                    ' "7". A non-numeric value throws, and the catch returns an empty string. With
                    ' no matching row the getter reaches its end without a Return and yields
                    ' Nothing.
                    Return CStr(CInt(dt.Rows(0)(0).ToString))

                End If
            Catch err As Exception
                Return ""
            End Try


        End Get
    End Property

    Public ReadOnly Property PosFromTxt() As String


        Get
            Return GetPos

        End Get
    End Property


    Public ReadOnly Property EncrptMyCs(ByVal MyCs As String) As String

        Get
            Dim str As String = ""
            Try
                str = Encrypt(MyCs)
            Catch ex As Exception
                str = ""
            End Try
            Return str

        End Get
    End Property


End Module
