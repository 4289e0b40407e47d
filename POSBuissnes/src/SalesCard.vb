''' <summary>
''' Forwards card maintenance calls to POSDataAccess.SalesCardData, and each method passes its
''' arguments unchanged. No state is kept here, so every call goes to the data layer.
''' </summary>
Public Class SalesCard
    ''' <summary>
    ''' CardRate travels as a String and is not parsed or range-checked before it is saved.
    ''' </summary>
    Public Shared Function SaveCard(CardId As String, CardName As String, CardAccount As String, CardRate As String) As Integer
        Return POSDataAccess.SalesCardData.SaveCard(CardId, CardName, CardAccount, CardRate)
    End Function

    Public Shared Function UpdateCard(CardId As String, CardName As String, CardAccount As String, CardRate As String) As Integer
        Return POSDataAccess.SalesCardData.UpdateCard(CardId, CardName, CardAccount, CardRate)
    End Function

    ''' <summary>
    ''' There is no declared return type, so the result is Object. This method and SelectCard take
    ''' CardId as an Integer, while SaveCard and UpdateCard take it as a String.
    ''' </summary>
    Public Shared Function DeleteCard(CardId As Integer)
        Return POSDataAccess.SalesCardData.DeleteCard(CardId)
    End Function

    Public Shared Function GetAll_Card() As DataSet
        Return POSDataAccess.SalesCardData.GetAll_Card()
    End Function

    Public Shared Function SelectCard(CardId As Integer) As DataSet
        Return POSDataAccess.SalesCardData.SelectCard(CardId)
    End Function
    Public Shared Function GetLastSrl_Card() As Integer
        Return POSDataAccess.SalesCardData.GetLastSrl_Card()
    End Function
End Class
