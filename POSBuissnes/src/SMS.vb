Imports POSDataAccess
''' <summary>
''' Business layer for the text messages sent to customers. Every member hands its arguments to
''' DA_SMS; InsertSMS is its AddSMS.
''' </summary>
Public Class SMS
    Public Shared Function GetData() As DataTable
        Return DA_SMS.GetData()
    End Function
    Public Shared Function InsertSMS(ByVal SendMsgToCust As Boolean, ByVal KeyNo As Integer, ByVal MsgText As String, ByVal LinkUrl As String, ByVal SendTime As String, ByVal SubCat As Integer) As Integer
        Return DA_SMS.AddSMS(SendMsgToCust, KeyNo, MsgText, LinkUrl, SendTime, SubCat)
    End Function
    Public Shared Function UpdateSMS(ByVal SendMsgToCust As Boolean, ByVal KeyNo As Integer, ByVal MsgText As String, ByVal LinkUrl As String, ByVal SendTime As String, ByVal SubCat As Integer) As Integer
        Return DA_SMS.UpdateSMS(SendMsgToCust, KeyNo, MsgText, LinkUrl, SendTime, SubCat)
    End Function
End Class
