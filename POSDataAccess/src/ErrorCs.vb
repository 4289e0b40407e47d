''' <summary>
''' The error log of the forms: each call appends one framed entry (form, method, user, time, message
''' and stack) to LogFile.Log in the working folder, like WriteError, and only when that file exists.
''' </summary>
Public Class ErrorCs
    Public Shared Function Log_Error(ByVal FormName As String, ByVal MethodName As String, ByVal ex As Exception, ByVal UserID As Object) As Boolean
        Dim path As String = System.IO.Directory.GetCurrentDirectory() & "\LogFile.Log"
        If Not System.IO.File.Exists(path) Then Return False
        Try
            Using WriteLog As New System.IO.StreamWriter(path, True)
                WriteLog.WriteLine("-------------------------------------------------------")
                WriteLog.WriteLine("Form Name     :" & FormName)
                WriteLog.WriteLine("Function Name :" & MethodName)
                WriteLog.WriteLine("User          :" & CStr(UserID))
                WriteLog.WriteLine("Date and Time :" & CStr(System.DateTime.Now))
                WriteLog.WriteLine("Error Message :" & If(ex Is Nothing, "", ex.Message))
                WriteLog.WriteLine(If(ex Is Nothing, "", ex.StackTrace))
                WriteLog.WriteLine("-------------------------------------------------------")
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function
End Class
