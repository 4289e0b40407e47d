' Gives callers shared entry points for alert records. Each method passes its arguments unchanged
' to the same-named method in POSDataAccess.AllertData and returns that result, so nothing is held
' or checked here.
Imports POSDataAccess.AllertData
Public Class Allert
    ''' <summary>
    ''' No return type is declared, so the result comes back as Object. It takes the same eight
    ''' values, in the same order, as Allert_Update.
    ''' </summary>
    Public Shared Function Allert_Insert(ID As Integer, IsActive As Boolean, ADesc As String, EDesc As String, FromDate As Date, ToDate As Date, FromTime As Date, ToTime As Date)
        Return POSDataAccess.AllertData.Allert_Insert(ID, IsActive, ADesc, EDesc, FromDate, ToDate, FromTime, ToTime)
    End Function
    Public Shared Function Allert_Update(ID As Integer, IsActive As Boolean, ADesc As String, EDesc As String, FromDate As Date, ToDate As Date, FromTime As Date, ToTime As Date) As Boolean
        Return POSDataAccess.AllertData.Allert_Update(ID, IsActive, ADesc, EDesc, FromDate, ToDate, FromTime, ToTime)
    End Function
    Public Shared Function Allert_Delete(Allert_Id As Integer) As Integer
        Return POSDataAccess.AllertData.Allert_Delete(Allert_Id)
    End Function
    ''' <summary>
    ''' Its parameter is named Offer_Id and is forwarded exactly as given.
    ''' </summary>
    Public Shared Function CheckAllertUsed(Offer_Id As Integer) As Integer
        Return POSDataAccess.AllertData.CheckAllertUsed(Offer_Id)
    End Function
    Public Shared Function selectAllert_ByID(Allert_Id As Integer) As DataTable
        Return POSDataAccess.AllertData.selectAllert_ByID(Allert_Id)
    End Function
    Public Shared Function GetMaxAllertNo() As Integer
        Return POSDataAccess.AllertData.GetMaxAllertNo()
    End Function
    Public Shared Function SelectAllert() As DataTable
        Return POSDataAccess.AllertData.selectAllert()
    End Function
    Public Shared Function SelectAllertToMain(Language As Object) As DataTable
        Return POSDataAccess.AllertData.SelectAllertToMain(Language)
    End Function
End Class
