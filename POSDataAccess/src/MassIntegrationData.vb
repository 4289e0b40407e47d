' Reads and writes card-payment integration records for invoices in the MasterInvoiceIntegration
' and TempIntegration tables, reads an account id from CardsSettings, totals tips over an invoice
' range, and appends errors to a local log file. Every method is Shared and each database method
' creates its own SqlConnection from ConStr(False), so no connection or state carries between
' calls and they can run in any order. The read methods swallow exceptions and return an empty
' DataTable, an empty string or zero. The two save methods report failure differently:
' SaveTempIntegration returns False, while SaveMasterInvoiceIntegration logs through WriteError
' and then throws. TempIntegration is filled by SaveTempIntegration, read by GetAllTempIntegration
' and emptied as a whole by DeleteTempIntegration.
Imports System.Data.SqlClient
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging


''' <summary>
''' Holds only Shared methods and no fields, so no instance is needed and nothing is remembered
''' between calls.
''' </summary>
Public Class MassIntegrationData
    ''' <summary>
    ''' Returns the Sale rows in MasterInvoiceIntegration for one invoice number, with all columns,
    ''' leaving out Return or Void rows for that invoice. On any exception the connection is closed
    ''' and an empty DataTable with no columns is returned, so a failure looks the same to the
    ''' caller as an invoice with no sale rows.
    ''' </summary>
    Public Shared Function GetAllMasterIntegration(ByVal InvoiceNo As Integer) As DataTable
        Dim dt As New DataTable
        Dim dta As New SqlDataAdapter
        Dim comm As New SqlCommand
        Dim strQuery As String
        Dim cn As New SqlConnection(ConStr(False))
        Try
            comm.CommandType = CommandType.Text
            comm.CommandText = "select * from MasterInvoiceIntegration where Invoice_No=@InvoiceNo and TransactionType='Sale'  "
            dta.SelectCommand = comm
            ' The adapter holds a reference to comm, so adding the parameter after SelectCommand
            ' is assigned still reaches the query that Fill runs.
            comm.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            comm.Connection = cn
            Call cn.Open()
            ' ExecuteNonQuery hands no rows back for a SELECT; the rows in dt come from Fill
            ' below, which runs the same command again on this open connection.
            comm.ExecuteNonQuery()
            ' Fill leaves an already open connection open, so the explicit Close that follows is
            ' what releases it.
            dta.Fill(dt)
            cn.Close()
        Catch ex As Exception
            cn.Close()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns the AccountID of the first row of CardsSettings as a string. It returns an empty
    ''' string when the table has no rows or when the read fails. Further rows are ignored, so with
    ''' several settings rows the result depends on the order the server returns them.
    ''' </summary>
    Public Shared Function FillCardSetting() As String
        Dim con As New SqlConnection(ConStr(False))
        Dim CardsID As String = ""
        Dim dt As New DataTable
        Try
            Dim command As New SqlCommand()
            Dim DA As New SqlDataAdapter
            command.Connection = con
            command.CommandText = "SELECT * from CardsSettings"
            DA.SelectCommand = command
            ' The connection is never opened here; Fill opens the closed connection for the read
            ' and closes it again afterwards.
            DA.Fill(dt)
            If dt.Rows.Count <> 0 Then
                ' Assigning the column to a String uses implicit conversion, so a DBNull AccountID
                ' throws; the empty Catch then returns the empty string.
                CardsID = dt.Rows(0)("AccountID")
            End If
            command.Dispose()
            DA.Dispose()
        Catch ex As Exception

        End Try
        Return CardsID
    End Function

    ''' <summary>
    ''' Save Data in POS Master Integration DataBase
    ''' </summary>
    ''' <param name="Invoice_No"></param>
    ''' <param name="Reference_Id"></param>
    ''' <param name="Signature"></param>
    ''' <param name="CardType"></param>
    ''' <param name="EntryType"></param>
    ''' <param name="ExpirationDate"></param>
    ''' <param name="ClientName"></param>
    ''' <param name="Inv_NoIntegration">The response return from Integration after saving transaction in his database </param>
    ''' <param name="ResponseCode"></param>
    ''' <param name="message"></param>
    ''' <param name="PaymentType">Cash,cheque,credite</param>
    ''' <param name="TransactionType">Sale,Return,Void</param>
    ''' <param name="TotalAmount"></param>
    ''' <param name="Amount"></param>
    ''' <param name="TipAmount"></param>
    ''' <param name="TaxAmount"></param>
    ''' <param name="Fee"></param>
    ''' <param name="TransDateTime"></param>
    ''' <param name="TVR"></param>
    ''' <param name="TSI"></param>
    ''' <param name="ARC"></param>
    ''' <param name="Pos"></param>
    ''' <param name="Branch"></param>
    ''' <param name="balance"></param>
    ''' <param name="BatchNum"></param>
    ''' <param name="ID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SaveMasterInvoiceIntegration(ByVal Invoice_No As Integer, ByVal Reference_Id As String,
                                                        ByVal Signature As String, ByVal CardType As String,
                                                        ByVal EntryType As String, ByVal ExpirationDate As String,
                                                        ByVal ClientName As String, ByVal Inv_NoIntegration As String,
                                                        ByVal ResponseCode As String, ByVal message As String,
                                                        ByVal PaymentType As String, ByVal TransactionType As String,
                                                          ByVal TotalAmount As Decimal, ByVal Amount As Decimal,
                                                          ByVal TipAmount As Decimal, ByVal TaxAmount As Decimal,
                                                          ByVal Fee As Decimal, ByVal TransDateTime As String,
                                                          ByVal TVR As String, ByVal TSI As String, ByVal ARC As String,
                                                          ByVal Pos As Integer, ByVal Branch As Integer,
                                                          ByVal balance As Decimal,
                                                          ByVal BatchNum As Decimal, ByVal ID As Integer) As Boolean

        ' Values are bound by name, so each @name in the VALUES list needs a matching AddWithValue
        ' below or the insert fails. On success the method returns True; on any failure it logs
        ' and throws, so a caller never receives False.
        Dim ConMasterInvIntegration As New SqlConnection(ConStr(False))

        Dim cmd As New SqlCommand
        Dim result As Boolean = True

        Try
            cmd = New SqlCommand
            cmd.CommandText = "INSERT INTO MasterInvoiceIntegration (Invoice_No,Reference_Id,Signature,CardType,EntryType,ExpirationDate,  ClientName,Inv_NoIntegration,ResponseCode,message,PaymentType,TransactionType,TotalAmount,Amount,TipAmount,TaxAmount,TransDateTime,Fee,TVR,TSI,ARC,Pos,Branch_No,Balance,BatchNum,ID) VALUES(@Invoice_No,@Reference_Id, @Signature,@CardType," +
                "   @EntryType,  @ExpirationDate,@ClientName,@Inv_NoIntegration,@ResponseCode,@message,@PaymentType,@TransactionType,@TotalAmount,@Amount,@TipAmount,@TaxAmount,@TransDateTime,@Fee,@TVR,@TSI,@ARC,@Pos,@Branch_No,@Balance,@BatchNum,@ID)"
            cmd.Connection = ConMasterInvIntegration
            ConMasterInvIntegration.Open()
            ' AddWithValue infers SQL types from the .NET values: Integer for the ids and
            ' counters, Decimal for the amounts and batch, and NVarChar for every String,
            ' including ExpirationDate and TransDateTime.
            cmd.Parameters.AddWithValue("@Invoice_No", Invoice_No)
            cmd.Parameters.AddWithValue("@Reference_Id", Reference_Id)
            cmd.Parameters.AddWithValue("@Signature", Signature)
            cmd.Parameters.AddWithValue("@CardType", CardType)
            cmd.Parameters.AddWithValue("@EntryType", EntryType)
            cmd.Parameters.AddWithValue("@ExpirationDate", ExpirationDate)
            cmd.Parameters.AddWithValue("@ClientName", ClientName)
            cmd.Parameters.AddWithValue("@Inv_NoIntegration", Inv_NoIntegration)
            cmd.Parameters.AddWithValue("@ResponseCode", ResponseCode)
            cmd.Parameters.AddWithValue("@message", message)
            cmd.Parameters.AddWithValue("@PaymentType", PaymentType)
            cmd.Parameters.AddWithValue("@TransactionType", TransactionType)
            cmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
            cmd.Parameters.AddWithValue("@Amount", Amount)
            cmd.Parameters.AddWithValue("@TipAmount", TipAmount)
            cmd.Parameters.AddWithValue("@TaxAmount", TaxAmount)
            cmd.Parameters.AddWithValue("@Fee", Fee)
            cmd.Parameters.AddWithValue("@TransDateTime", TransDateTime)
            cmd.Parameters.AddWithValue("@TVR", TVR)
            cmd.Parameters.AddWithValue("@TSI", TSI)
            cmd.Parameters.AddWithValue("@ARC", ARC)
            cmd.Parameters.AddWithValue("@Pos", Pos)

            ' The Branch argument is stored in the Branch_No column.
            cmd.Parameters.AddWithValue("@Branch_No", Branch)
            cmd.Parameters.AddWithValue("@balance", balance)
            cmd.Parameters.AddWithValue("@BatchNum", BatchNum)
            ' ID is written exactly as passed in; this method does not generate it.
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.ExecuteNonQuery()
            ConMasterInvIntegration.Close()

        Catch ex As Exception
            result = False
            ConMasterInvIntegration.Close()
            ' The 115 passed as lineNo is a fixed number, not a position measured at run time.
            ' Invoice_No is logged so the failed row can be traced. Nothing is written if the log
            ' file does not already exist.
            WriteError(ex.Message, 115, "SaveMasterInvoiceIntegration", Invoice_No)
            ' The new Exception carries no message and no inner exception, so the cause is
            ' recorded only in the log.
            Throw New Exception
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Save in Temp data incase of saving integration return Primary key 
    ''' </summary>
    ''' <param name="Reference_Id"></param>
    ''' <param name="Signature"></param>
    ''' <param name="CardType"></param>
    ''' <param name="EntryType"></param>
    ''' <param name="ExpirationDate"></param>
    ''' <param name="ClientName"></param>
    ''' <param name="Inv_NoIntegration">The response return from Integration reponse already saved in Integration </param>
    ''' <param name="ResponseCode"></param>
    ''' <param name="message"></param>
    ''' <param name="PaymentType">Cash,cheque,credit</param>
    ''' <param name="TransactionType">Sale,Return,Void</param>
    ''' <param name="TotalAmount"></param>
    ''' <param name="Amount"></param>
    ''' <param name="TipAmount"></param>
    ''' <param name="TaxAmount"></param>
    ''' <param name="Fee"></param>
    ''' <param name="TransDateTime"></param>
    ''' <param name="TVR"></param>
    ''' <param name="TSI"></param>
    ''' <param name="ARC"></param>
    ''' <param name="Pos"></param>
    ''' <param name="Branch"></param>
    ''' <param name="balance"></param>
    ''' <param name="ID">ID return from integration </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SaveTempIntegration(ByVal Reference_Id As String,
                                               ByVal Signature As String, ByVal CardType As String,
                                               ByVal EntryType As String, ByVal ExpirationDate As String,
                                                        ByVal ClientName As String, ByVal Inv_NoIntegration As String,
                                                        ByVal ResponseCode As String, ByVal message As String,
                                                        ByVal PaymentType As String, ByVal TransactionType As String,
                                                          ByVal TotalAmount As Decimal, ByVal Amount As Decimal,
                                                          ByVal TipAmount As Decimal, ByVal TaxAmount As Decimal,
                                                          ByVal Fee As Decimal, ByVal TransDateTime As String,
                                                          ByVal TVR As String, ByVal TSI As String, ByVal ARC As String,
                                                          ByVal Pos As Integer, ByVal Branch As Integer,
                                                          ByVal balance As Decimal,
                                                          ByVal BatchNum As Decimal, ByVal ID As Integer) As Boolean

        ' Inserts one TempIntegration row with the same fields as the master insert except
        ' Invoice_No, with ID as the first column. Any failure is swallowed without logging and
        ' shows only as a False return, so callers have to check the result.
        Dim ConMasterInvIntegration As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim result As Boolean = True

        Try
            cmd = New SqlCommand
            cmd.CommandText = "INSERT INTO TempIntegration (ID,Reference_Id,Signature,CardType," +
                "EntryType,ExpirationDate,  ClientName,Inv_NoIntegration,ResponseCode,message,PaymentType" +
                ",TransactionType,TotalAmount,Amount,TipAmount,TaxAmount,TransDateTime,Fee,TVR," +
                "TSI,ARC,Pos,Branch_No,Balance,BatchNum) VALUES(@ID,@Reference_Id, @Signature,@CardType," +
                "   @EntryType,  @ExpirationDate,@ClientName,@Inv_NoIntegration,@ResponseCode,@message" +
                ",@PaymentType,@TransactionType,@TotalAmount,@Amount,@TipAmount,@TaxAmount,@TransDateTime" +
                ",@Fee,@TVR,@TSI,@ARC,@Pos,@Branch_No,@Balance,@BatchNum)"
            cmd.Connection = ConMasterInvIntegration
            ConMasterInvIntegration.Open()
            ' Binding is by name, so @ID coming first here only mirrors the column list.
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.Parameters.AddWithValue("@Reference_Id", Reference_Id)
            cmd.Parameters.AddWithValue("@Signature", Signature)
            cmd.Parameters.AddWithValue("@CardType", CardType)
            cmd.Parameters.AddWithValue("@EntryType", EntryType)
            cmd.Parameters.AddWithValue("@ExpirationDate", ExpirationDate)
            cmd.Parameters.AddWithValue("@ClientName", ClientName)
            cmd.Parameters.AddWithValue("@Inv_NoIntegration", Inv_NoIntegration)
            cmd.Parameters.AddWithValue("@ResponseCode", ResponseCode)
            cmd.Parameters.AddWithValue("@message", message)
            cmd.Parameters.AddWithValue("@PaymentType", PaymentType)
            cmd.Parameters.AddWithValue("@TransactionType", TransactionType)
            cmd.Parameters.AddWithValue("@TotalAmount", TotalAmount)
            cmd.Parameters.AddWithValue("@Amount", Amount)
            cmd.Parameters.AddWithValue("@TipAmount", TipAmount)
            cmd.Parameters.AddWithValue("@TaxAmount", TaxAmount)
            cmd.Parameters.AddWithValue("@Fee", Fee)
            cmd.Parameters.AddWithValue("@TransDateTime", TransDateTime)
            cmd.Parameters.AddWithValue("@TVR", TVR)
            cmd.Parameters.AddWithValue("@TSI", TSI)
            cmd.Parameters.AddWithValue("@ARC", ARC)
            cmd.Parameters.AddWithValue("@Pos", Pos)

            cmd.Parameters.AddWithValue("@Branch_No", Branch)
            cmd.Parameters.AddWithValue("@balance", balance)
            cmd.Parameters.AddWithValue("@BatchNum", BatchNum)
            cmd.ExecuteNonQuery()
            ConMasterInvIntegration.Close()

        Catch ex As Exception
            result = False
            ConMasterInvIntegration.Close()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Returns every Sale row in TempIntegration, whatever its branch, or an empty DataTable if the
    ''' read fails. Rows with another TransactionType stay in the table but are not returned.
    ''' </summary>
    Public Shared Function GetAllTempIntegration() As DataTable
        Dim dt As New DataTable
        Dim dta As New SqlDataAdapter
        Dim comm As New SqlCommand
        Dim strQuery As String
        Dim cn As New SqlConnection(ConStr(False))
        Try
            comm.CommandType = CommandType.Text
            comm.CommandText = "select * from TempIntegration where  TransactionType='Sale'  "
            dta.SelectCommand = comm
            comm.Connection = cn
            Call cn.Open()
            comm.ExecuteNonQuery()
            dta.Fill(dt)
            cn.Close()
        Catch ex As Exception
            cn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Deletes every row in TempIntegration, including the non-Sale rows that GetAllTempIntegration
    ''' never returns. It returns True when the statement runs, even on an already empty table, and
    ''' False on any exception.
    ''' </summary>
    Public Shared Function DeleteTempIntegration() As Boolean

        Dim ConMasterInvIntegration As New SqlConnection(ConStr(False))
        Dim cmd As New SqlCommand
        Dim result As Boolean = True
        Try
            cmd = New SqlCommand
            cmd.CommandText = " delete from  TempIntegration "
            cmd.Connection = ConMasterInvIntegration
            ConMasterInvIntegration.Open()
            cmd.ExecuteNonQuery()
            ConMasterInvIntegration.Close()
        Catch ex As Exception
            result = False
            ConMasterInvIntegration.Close()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Decodes the Base64 literal below into bytes, loads them as an Image and passes that image to
    ''' ImageToBytes, so the normal result is the bytes of the image saved again as PNG. The empty
    ''' Catch keeps whatever bytes already holds: Nothing if decoding failed, or the raw decoded
    ''' bytes if loading the image failed. If ImageToBytes fails it returns Nothing, and that
    ''' becomes the result.
    ''' </summary>
    Private Shared Function String64ToBytes() As Byte()

        Dim bytes As [Byte]() = Nothing

        'string contains base-64 representation of a PNG image
        Dim sBase64 As String = "iVBORw0KGgoAAAANSUhEUgAAAV4AAABkCAYAAADOvVhlAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAUcSURBVHhe7d3Ni1VlHAfw+RPcOsyM+Q+E+4xcu1EIaZcR7TNaREQ5uElqobSxVxKqXZDVopDIrEAosEgopehtkVpmWqHly9j3d3mOHI8j2uioM/P5wJfnufeec71z7z3fOXPvudexO2JsYMWKFU9OTU19n4suZH4h87+SD8fHx+9qiwAwV1WubXrNUsKfp5DP17pdcnomOZLLNrfFAJjNXIp3Nind4/0I7IeXnUoh72qLAixtVYxtOm9Sup8M95D7yWWVn7Lc6rYKwOJVxdemt0xuw6qU7gsp33P9Ql65cuUlBZ18lexILntdGmDBqEJr09tabueylPNTKedD3d5zv5i7eRvfzjJr26oAt5cqqzZdsCYmJu5M0W5JDuTnmanyHZZyO/1Nlnkl47pkWVsd4OaqYmrTRS8/6/pke3KoK+NeKV+SFPRzVehtVYAbp0qmTWlyn5TtKd8fMl5Wyr38mmXeStZmbg8auDZVIG3K/1Rlm6xP8b6ZfJecHu5J57xTyd9Zrt4Y3Jbc01YHlqoUgeKdJ1XKyc7k52Eh1/1eSSl/nXFfUqW8rq0KLGa18bcpt0geg9pzfiD5sl/Kw7Jul21bvnz5ioxe2oCFqjbwNuU2l8dqTbIp2Zo95Xd7ZVw5OSjorcmryca2OnC7qI22TVlE8rjWXvSq5KNWxJ/VYz0o571t3JOMtNWB+ZRtrTa8+gayb9tZLDF5/GsvuvJ4r5QP9uajl0Aq9bHunN6YeKkD5iob0Kh4+8mfsZWj9VpiW4wlKs+HeoOwXuLYWcWb58X+XiEf6813JdPJ5sSeM1yLycnJ3VW42WauKVm2vgbyt+TldhUsYXlO1EsblV0p4hN5XnzaK+XR2Du9O6k97Cr1Ve0qgKFsSGuTL5IztSH1021cV0rWqdTxrPuSLTnPHtESloe/Cnp6amrq6Tx3TvSeP+d65VzPmcNt/kcyOpqjXQUwVB+1zUb1WjacX5LTbaOaU7J+7VlXadenyN7J+JCP8s5d/rLZUffp8H5eDMnPdTjjwaSO5ng48Qse+rJNLEsJPJjx42ww9ZLFFb+v93qT6x6myrwb+zl/lZxLzraxm5/NL5ka/8m/dSbj6Zondfm/vdOj5dqyddnwurvbMLyt15XhfTFMW24mt+tkfqG9lPMWzJtmua1lOnvFP2Yc/TzdHnO319wlP+P5dl59gnB0mF3iDUKYi9p4UhobsmFtyfhBUt9A9nsyKrukSm5YaN3pruy64huWYaUryRor/fKs8Uw7PVvx1nhLi7eSf3NmfHx8Sf8PIPU8yS/6+3J/vJEC/rNfzv35IEeT95JHvMwBMI9StHUUx3RKur5m9JIy7kp6WNTt9Mnk/WSTogaYJynZeqOwjs7Ym6I+3I/mYTlXZjm/vuFuf/JM5o7wALheKdM1KdU6kqc+OXjxY92ZX8yVzqsx69bLUseS15NHc543DAFupMnJybtTsM+mX+vL+s/0C7mbD8fhvEuup8Z6D6LevN6X8cVkQ87zpiLA9UiR1n8W+3zKtY6zP9UV781IlXsvM/nF8US7WQBcSQq0jgxanTyW4tyTAj2S1FE6s5bt1dKuFoD5MjExcW9K+0BSx4Pf384GAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAJjF2Nh/5FGEKf1uw6sAAAAASUVORK5CYII="
        Try

            'Convert Base64 string to byte() 
            bytes = System.Convert.FromBase64String(sBase64)
            'Use MemoryStream to set up target array 

            Using ms As New System.IO.MemoryStream(bytes)

                'create image from array of bytes 

                Dim img As Image = System.Drawing.Image.FromStream(ms)
                'convert image to array of bytes 

                bytes = ImageToBytes(img)
            End Using

        Catch e As Exception

        End Try
        Return bytes
    End Function
    ''' <summary>
    ''' Draws the image onto a new Bitmap of the same width and height, saves that copy as PNG into
    ''' a MemoryStream and returns the stream's byte array. A Nothing image, or any failure while
    ''' copying or saving, returns Nothing instead of throwing.
    ''' </summary>
    Private Shared Function ImageToBytes(ByVal MyImage As Image) As Byte()

        Dim imgByte As [Byte]() = Nothing

        Try
            If Not MyImage Is Nothing Then

                Dim bm As New Bitmap(MyImage, MyImage.Width, MyImage.Height)
                Dim ms As New System.IO.MemoryStream
                'else it throws a "Parameter is not valid" exception
                bm.Save(ms, System.Drawing.Imaging.ImageFormat.Png)

                ' GetBuffer returns the stream's own array rather than a copy, so imgByte still
                ' holds the data after the stream is closed.
                imgByte = ms.GetBuffer

                ms.Close()
                Return imgByte
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns Sale rows from MasterInvoiceIntegration, filtered by batch number, by integration
    ''' transaction number or by both. With both defaults every Sale row comes back. No Branch_No
    ''' condition is added, whatever the arguments are.
    ''' </summary>
    Public Shared Function GetAllMasterIntegration_ByBranchNo(Optional ByVal BatchNum As Decimal = Nothing, Optional ByVal TransNo As String = "") As DataTable
        Dim dt As New DataTable
        Dim dta As New SqlDataAdapter
        Dim comm As New SqlCommand
        Dim strQuery As String
        Dim cn As New SqlConnection(ConStr(False))
        Try
            comm.CommandType = CommandType.Text
            strQuery = "Select * from MasterInvoiceIntegration where TransactionType='Sale'  "
            ' Nothing for an Optional Decimal is 0, so this test asks whether BatchNum is nonzero.
            ' For example, BatchNum 0 adds no filter, while BatchNum 12 appends the BatchNum
            ' clause and binds 12.
            If BatchNum <> Nothing Then
                strQuery = strQuery & " and BatchNum=@BatchNum "
                comm.Parameters.AddWithValue("@BatchNum", BatchNum)
            End If
            ' An empty TransNo skips this filter, and so does Nothing, because VB compares a
            ' Nothing string as equal to "". A non-empty TransNo must match Inv_NoIntegration
            ' exactly. When both filters apply they are joined with AND, so a row must match both.
            If TransNo <> "" Then
                strQuery = strQuery & " and Inv_NoIntegration=@TransNo "
                comm.Parameters.AddWithValue("@TransNo", TransNo)
            End If
            ' The command text is set only after both optional clauses are appended. Each clause
            ' binds its parameter as it is added, so the placeholders and the parameter list
            ' always agree.
            comm.CommandText = strQuery
            dta.SelectCommand = comm
            comm.Connection = cn
            Call cn.Open()
            comm.ExecuteNonQuery()
            dta.Fill(dt)
            cn.Close()
        Catch ex As Exception
            cn.Close()
        End Try
        Return dt
    End Function


    ''' <summary>
    ''' Appends one block to LogFile.Log with the function name, the current time, the message, the
    ''' line number the caller supplies and the invoice number. The file is never created here: if
    ''' it is missing the call writes nothing and gives no sign. No return type is declared and no
    ''' value is returned, so callers get Nothing.
    ''' </summary>
    Public Shared Function WriteError(ByVal ErrorMsg As String, ByVal lineNo As Integer, ByVal FunctionName As String, Optional ByVal InvNo As Integer = 0)
        ' GetCurrentDirectory is the process's working directory when the call is made, which can
        ' differ from the executable's folder.
        Dim path As String = System.IO.Directory.GetCurrentDirectory() & "\LogFile.Log"

        If System.IO.File.Exists(path) = True Then
            ' The True argument opens the file for appending, so earlier entries are kept.
            Dim objWriter As New System.IO.StreamWriter(path, True)
            objWriter.WriteLine("-------------------------------------------------------")

            objWriter.WriteLine("Function Name :" & FunctionName)
            ' Now is converted to text with the current culture's default date and time format.
            objWriter.WriteLine("Date and Time :" & System.DateTime.Now)
            objWriter.WriteLine("Error Message :" & ErrorMsg)
            objWriter.WriteLine("line number     :" & lineNo)
            objWriter.WriteLine("InvNo: " & InvNo)
            objWriter.WriteLine("-------------------------------------------------------")

            objWriter.Close()
        End If
    End Function

    ''' <summary>
    ''' Totals TipAmount over MasterInvoiceIntegration rows whose Invoice_No lies between FirstInvNo
    ''' and LastInvNo inclusive. Return and Void tips are added to the Sale tips. The result is 0
    ''' for an empty range, when FirstInvNo is greater than LastInvNo, or when the query fails.
    ''' </summary>
    Public Shared Function GetTipAmountMasterIntegration(ByVal FirstInvNo As Integer, ByVal LastInvNo As Integer) As Double
        Dim dt As New DataTable
        Dim dta As New SqlDataAdapter
        Dim comm As New SqlCommand
        Dim strQuery As String
        ' Holds the tip total; it starts at 0, which is what is returned on failure or when no
        ' value comes back.
        Dim TotalCash As Double
        Dim cn As New SqlConnection(ConStr(False))
        Try

            comm.CommandType = CommandType.Text

            ' isnull turns the sum over no rows into 0, so each subquery always yields a number.
            ' The second sum is multiplied by -1 and then subtracted, which adds it: Sale tips 10
            ' and Return/Void tips 3 give 10-(-1*3)=13.
            comm.CommandText = " select (select isnull(sum(TipAmount),0) " &
                " from  MasterInvoiceIntegration" &
                " where TransactionType='Sale' " &
                "  and Invoice_No>=@FirstInvNo and Invoice_No<=@LastInvNo  " &
                " )-(-1* ( select isnull(sum(TipAmount),0)" &
                " from MasterInvoiceIntegration " &
                " where (TransactionType='Return' or  TransactionType='Void')" &
                "   and Invoice_No>=@FirstInvNo and Invoice_No<=@LastInvNo))as TipAmount "

            dta.SelectCommand = comm
            comm.Parameters.AddWithValue("@FirstInvNo", FirstInvNo)
            comm.Parameters.AddWithValue("@LastInvNo", LastInvNo)
            comm.Connection = cn
            Call cn.Open()
            Dim obj As Object
            ' ExecuteScalar reads the single TipAmount value of the single result row. The Nothing
            ' and DBNull checks leave TotalCash at 0 if no usable value comes back.
            obj = comm.ExecuteScalar()
            If obj IsNot Nothing AndAlso Not IsDBNull(obj) Then
                TotalCash = Convert.ToDouble(obj)
            End If
            cn.Close()
        Catch ex As Exception
            cn.Close()
        End Try

        Return TotalCash
    End Function
End Class
