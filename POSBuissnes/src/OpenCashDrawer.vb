' Sends a fixed five-byte sequence straight to a named Windows printer through the spooler API, so
' the device receives it without driver rendering. The nested DOCINFOA class is marshalled as the
' document description. OpenCashDrawerFunction makes the spooler calls in strict nesting: open the
' printer, start the document, start the page, write, then end the page, end the document and
' close. Each closing call runs only when its matching opening call succeeded. The Boolean result
' reflects only whether the write call reported success.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Public Class OpenCashDrawer
    ''' <summary>
    ''' Laid out sequentially with ANSI string pointers so it matches the spooler's level-1 document
    ''' info structure; the field order must stay name, output file, data type.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Public Class DOCINFOA
        <MarshalAs(UnmanagedType.LPStr)> Public pDocName As String
        <MarshalAs(UnmanagedType.LPStr)> Public pOutputFile As String
        <MarshalAs(UnmanagedType.LPStr)> Public pDataType As String
    End Class

    <DllImport("winspool.Drv", EntryPoint:="OpenPrinterA", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function OpenPrinter(<MarshalAs(UnmanagedType.LPStr)> ByVal szPrinter As String, ByRef hPrinter As IntPtr, ByVal pd As Long) As Boolean

    End Function

    <DllImport("winspool.Drv", EntryPoint:="ClosePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean

    End Function

    <DllImport("winspool.Drv", EntryPoint:="StartDocPrinterA", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function StartDocPrinter(ByVal hPrinter As IntPtr, ByVal level As Int32, <[In](), MarshalAs(UnmanagedType.LPStruct)> ByVal di As DOCINFOA) As Boolean

    End Function

    <DllImport("winspool.Drv", EntryPoint:="EndDocPrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="StartPagePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="EndPagePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="WritePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function WritePrinter(ByVal hPrinter As IntPtr, ByVal pBytes As IntPtr, ByVal dwCount As Int32, ByRef dwWritten As Int32) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetLastError", ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> Public Shared Function GetLastError() As Integer
    End Function

    Public Shared Function OpenCashDrawerFunction(ByVal printerName As String) As Boolean
        Dim dwError As New Integer()
        Dim dwWritten As New Integer()
        Dim hPrinter As IntPtr = New System.IntPtr(0)
        Dim di As New DOCINFOA()
        Dim bSuccess As Boolean = False
        ' Assume failure unless you specifically succeed.

        di.pDocName = "OpenDrawer"
        ' RAW tells the spooler to pass the bytes through unchanged rather than render them as
        ' text; pOutputFile stays Nothing, so output goes to the printer itself rather than to a
        ' file.
        di.pDataType = "RAW"
        ' The XPS Document Writer is skipped entirely, so that printer name returns False without
        ' any spooler call being made.
        If Not (printerName = "Microsoft XPS Document Writer") Then
            If OpenPrinter(printerName, hPrinter, CLng(0)) Then
                If StartDocPrinter(hPrinter, 1, di) Then
                    If StartPagePrinter(hPrinter) Then
                        ' Send the drawer kick command to the printer.

                        Dim bytes As Byte() = New Byte() {&H1B, &H70, &H30, &H37, &H79}
                        Dim len As Integer = bytes.Length
                        ' WritePrinter takes an unmanaged pointer, so the managed array is copied
                        ' into a CoTaskMem block of exactly bytes.Length (five) bytes, which is
                        ' released only after the page has been ended.
                        Dim bytesPointer As IntPtr = Marshal.AllocCoTaskMem(len)
                        Marshal.Copy(bytes, 0, bytesPointer, len)
                        bSuccess = WritePrinter(hPrinter, bytesPointer, bytes.Length, dwWritten)
                        EndPagePrinter(hPrinter)
                        Marshal.FreeCoTaskMem(bytesPointer)
                    End If
                    ' Runs whenever the document was started, even if the page could not be
                    ' started, so the spooler job is not left open.
                    EndDocPrinter(hPrinter)
                End If
                ClosePrinter(hPrinter)
            End If
        End If
        ' if you did not succeed, GetLastError may give more information
        ' about why not.
        If bSuccess = False Then
            dwError = GetLastError()
        Else
            ' Successful...
        End If
        Return bSuccess
    End Function

End Class
