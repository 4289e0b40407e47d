' Exposes currency setup as shared methods that delegate to POSDataAccess.CurrencyDataSetting.
' That module is imported, so the short calls below resolve there. Reads return a DataSet or the
' last serial number. Add, edit and delete are Subs, so callers get no result value from them.
Imports System.Data.SqlClient
Imports POSDataAccess.CurrencyDataSetting


Public Class CurrencySetting

    ''' <summary>
    ''' The value comes straight from SelectLastSrl_Currency with no adjustment.
    ''' </summary>
    Public Shared Function GetLastSrl_Currency() As Integer
        Return SelectLastSrl_Currency()
    End Function
    ''' <summary>
    ''' This is an overload. With an ID it asks GetCurrency for that one currency. The version below
    ''' has no parameter and calls the parameterless GetCurrency.
    ''' </summary>
    Public Shared Function GetCurrencyInformation(ID As Integer) As DataSet
        Return GetCurrency(ID)
    End Function

    Public Shared Function GetCurrencyInformation() As DataSet
        Return GetCurrency()
    End Function

    ''' <summary>
    ''' Edit and add take the same seventeen values in the same order and pass them by position. A
    ''' field added or moved must be changed in both methods and in their data-layer targets
    ''' together. PartPrecision travels as a String.
    ''' </summary>
    Public Shared Sub EditCurrency(CurrencyID As Integer, CurrencyCode As String, IsCurrencyNameFeminine As Boolean, EnglishCurrencyName As String, EnglishPluralCurrencyName As String, EnglishCurrencyPartName As String, EnglishPluralCurrencyPartName As String, Arabic1CurrencyName As String, Arabic2CurrencyName As String, Arabic310CurrencyName As String, Arabic1199CurrencyName As String, Arabic1CurrencyPartName As String, Arabic310CurrencyPartName As String, Arabic2CurrencyPartName As String, Arabic1199CurrencyPartName As String, PartPrecision As String, IsCurrencyPartNameFeminine As Boolean)
        ' The call is fully qualified because Visual Basic names ignore case. A bare EditCurrency
        ' here would bind to this Sub itself and recurse without end.
        POSDataAccess.CurrencyDataSetting.EditCurrency(CurrencyID, CurrencyCode, IsCurrencyNameFeminine, EnglishCurrencyName, EnglishPluralCurrencyName, EnglishCurrencyPartName, EnglishPluralCurrencyPartName, Arabic1CurrencyName, Arabic2CurrencyName, Arabic310CurrencyName, Arabic1199CurrencyName, Arabic1CurrencyPartName, Arabic310CurrencyPartName, Arabic2CurrencyPartName, Arabic1199CurrencyPartName, PartPrecision, IsCurrencyPartNameFeminine)
    End Sub

    Public Shared Sub addCurrency(CurrencyID As Integer, CurrencyCode As String, IsCurrencyNameFeminine As Boolean, EnglishCurrencyName As String, EnglishPluralCurrencyName As String, EnglishCurrencyPartName As String, EnglishPluralCurrencyPartName As String, Arabic1CurrencyName As String, Arabic2CurrencyName As String, Arabic310CurrencyName As String, Arabic1199CurrencyName As String, Arabic1CurrencyPartName As String, Arabic310CurrencyPartName As String, Arabic2CurrencyPartName As String, Arabic1199CurrencyPartName As String, PartPrecision As String, IsCurrencyPartNameFeminine As Boolean)
        ' It is qualified for the same reason, since addCurrency and AddCurrency are one name to
        ' the compiler.
        POSDataAccess.CurrencyDataSetting.AddCurrency(CurrencyID, CurrencyCode, IsCurrencyNameFeminine, EnglishCurrencyName, EnglishPluralCurrencyName, EnglishCurrencyPartName, EnglishPluralCurrencyPartName, Arabic1CurrencyName, Arabic2CurrencyName, Arabic310CurrencyName, Arabic1199CurrencyName, Arabic1CurrencyPartName, Arabic310CurrencyPartName, Arabic2CurrencyPartName, Arabic1199CurrencyPartName, PartPrecision, IsCurrencyPartNameFeminine)
    End Sub

    Public Shared Sub deleteCurrency(CurrencyID As Integer)
        ' This call is also qualified, so it does not bind to deleteCurrency itself.
        POSDataAccess.CurrencyDataSetting.DeleteCurrency(CurrencyID)
    End Sub

End Class
