Imports System.Reflection
Imports Microsoft.Win32
Module Unrar
    Public Sub UnRar(ByVal WorkingDirectory As String, ByVal filepath As String)
        Dim rkWinrarKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("WinRAR\Shell\Open\Command")
        Dim WinrarNamePath As Object = rkWinrarKey.GetValue("")
        Dim NamePathOnly As String = WinrarNamePath.ToString
        ' Drops the first character and the last six, so a command such as "C:\W\WinRAR.exe" "%1"
        ' (path plus 7 characters) becomes C:\W\WinRAR.exe, the bare program path.
        NamePathOnly = NamePathOnly.Substring(1, NamePathOnly.Length - 7)

        rkWinrarKey.Close()
        ' WinRAR's X command extracts the quoted archive with its folder paths into
        ' WorkingDirectory.
        Dim arguments As String = " X  """ + filepath + """  """ + WorkingDirectory + """"
        Dim StInfo As New System.Diagnostics.ProcessStartInfo
        StInfo.UseShellExecute = False
        StInfo.FileName = NamePathOnly
        StInfo.Arguments = arguments
        StInfo.WindowStyle = ProcessWindowStyle.Hidden
        StInfo.WorkingDirectory = WorkingDirectory + "\"
        Dim Proc As New System.Diagnostics.Process
        Proc.StartInfo = StInfo
        ' Returns as soon as the process starts, without waiting for extraction to finish.
        Proc.Start()
    End Sub
End Module
