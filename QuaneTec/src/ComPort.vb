' Form handlers for three separate jobs: writing a fixed command string to a serial port, showing
' a converted time, and normalising product barcodes in a SQL Server database. The serial port
' object is shared by the handlers, and CommPortSetup holds the line settings for it.
Imports System
Imports System.IO.Ports

Public Class ComPort
    Dim mySerialPort As New SerialPort

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The port is closed again in Finally whether or not the write succeeds, so each click
            ' opens and releases it.
            mySerialPort.Open()
            mySerialPort.Write("SB1")

        Catch ex As Exception

            Dim frmMsg As New frm_Msg(ex.Message, False, 0)
            frmMsg.ShowDialog()
        Finally
            mySerialPort.Close()
        End Try

    End Sub
    Private Sub CommPortSetup()
        With mySerialPort
            .PortName = "COM1"
            .BaudRate = 9600
            .DataBits = 8
            .Parity = Parity.None
            .StopBits = StopBits.One
            .Handshake = Handshake.None
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Convert.ToDateTime parses with the current culture, so the day and month order depends
        ' on machine settings.
        MsgBox(Convert.ToDateTime("12-07-2012 17:23").ToUniversalTime)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim conn As New SqlClient.SqlConnection("Data Source=db-host.example;Initial Catalog=DorvoRia's;Integrated Security=True")
        Dim cmdSelect As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter
        cmdSelect.Connection = conn
        cmdSelect.CommandText = "SELECT P_ID, P_Barcode FROM  Products"
        da.SelectCommand = cmdSelect
        ' Fill opens and closes the connection itself when it is closed, so the loop below starts
        ' with it closed.
        da.Fill(dt)
        Dim barcode As String
        Dim i As Integer
        Dim s As Integer



        For j = 0 To dt.Rows.Count - 1
            Try
                conn.Open()

                barcode = dt.Rows(j).Item("P_Barcode").Trim
                cmdSelect.CommandText = "UPDATE    Products SET  P_Barcode =@P_Barcode WHERE P_ID = @P_ID"
                ' The same command object is reused for every row, so old parameters must be
                ' cleared or they would pile up.
                cmdSelect.Parameters.Clear()
                ' Trims the ends and removes inner spaces, e.g. " AB 12 " becomes "AB12".
                cmdSelect.Parameters.AddWithValue("@P_Barcode", barcode.Trim.Replace(" ", ""))
                cmdSelect.Parameters.AddWithValue("@P_ID", dt.Rows(j).Item("P_ID"))
                cmdSelect.ExecuteNonQuery()
                conn.Close()
                s = s + 1
            Catch ex As Exception
                i = i + 1
            Finally
                conn.Close()
            End Try
        Next
        MsgBox("Error   " & i & "        Succes" & s)

    End Sub
End Class
