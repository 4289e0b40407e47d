' Pairs a tax type ID with its description and offers one shared lookup that returns
' TaxTypesData's full tax list as a DataSet.
Imports POSDataAccess
Public Class TaxTypes
    Private _TaxID As Integer
    Private _TaxDesc As String

    Public ReadOnly Property TaxID() As Integer
        Get
            Return _TaxID
        End Get
    End Property


    Public ReadOnly Property TaxDesc() As String
        Get
            Return _TaxDesc
        End Get
    End Property


    Public Sub New(ByVal ID As Integer, ByVal Desc As String)
        _TaxID = ID
        _TaxDesc = Desc
    End Sub

    Public Shared Function GetAll_TaxInformations() As DataSet
        Return TaxTypesData.SelectAll_TaxInformations()
    End Function

End Class
