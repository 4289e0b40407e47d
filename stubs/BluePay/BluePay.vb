' Stand-in for the BluePay card gateway class (QuaneTec.BPVB.BluePay), which sends card payments to the
' gateway. Nothing is sent: every transaction is declined. Only a test's own call to ApproveForTests may
' make it approve; no setting, file or start option does.
Namespace QuaneTec.BPVB
    Public Class BluePay
        Private Shared approve As Boolean

        Private cardNumber As String = ""
        Private amount As String = ""
        Private approved As Boolean

        ''' <summary>For tests only: whether later transactions are approved (declined unless a test says so).</summary>
        Public Shared Sub ApproveForTests(ByVal value As Boolean)
            approve = value
        End Sub

        Public Sub setCustomerInformation(ByVal name1 As String, ByVal name2 As String, ByVal addr1 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal addr2 As String, ByVal country As String, ByVal phone As String, ByVal email As String, ByVal customId As String)
        End Sub

        Public Sub setCCInformation(ByVal cardNum As String, ByVal expDate As String, ByVal cvv2 As String)
            cardNumber = cardNum
        End Sub

        Public Sub auth(ByVal amount As String)
            Me.amount = amount
        End Sub

        Public Sub process()
            approved = approve AndAlso cardNumber <> "" AndAlso Val(amount) > 0
        End Sub

        Public ReadOnly Property isSuccessfulTransaction As Boolean
            Get
                Return approved
            End Get
        End Property
    End Class
End Namespace
