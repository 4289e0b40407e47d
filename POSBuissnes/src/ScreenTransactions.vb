Imports POSDataAccess
''' <summary>
''' Business layer for the orders shown on the kitchen and order screens. Every member hands its
''' arguments to ScreenTransactionsDataAccess.
''' </summary>
Public Class ScreenTransactions
    ''' <summary>
    ''' No company, branch or screen filter is passed, so whatever rows the data layer selects come
    ''' back unfiltered here.
    ''' </summary>
    Public Shared Function Get_AllScreenTransactions() As DataTable
        Return ScreenTransactionsDataAccess.Get_AllScreenTransactions()
    End Function
    ''' <summary>
    ''' The parameters have no declared type, so each is an Object and any value passes through
    ''' unchecked. Conversion to column types happens only in the data layer. Company and branch are
    ''' supplied by the caller.
    ''' </summary>
    Public Shared Function Insert_ScreenTransaction(ByVal ScreenNo, ByVal OrderStatus, ByVal OrderDate, ByVal Inv_id, ByVal Table_No, ByVal Point_id, ByVal Comp_id, ByVal Branch_id, ByVal Note) As Boolean
        Return ScreenTransactionsDataAccess.Insert_ScreenTransaction(ScreenNo, OrderStatus, OrderDate, Inv_id, Table_No, Point_id, Comp_id, Branch_id, Note)
    End Function
    ''' <summary>
    ''' Takes no arguments, so which rows count as old is decided entirely by
    ''' ScreenTransactionsDataAccess.
    ''' </summary>
    Public Shared Function Delete_OldScreenTransaction() As Boolean
        Return ScreenTransactionsDataAccess.Delete_OldScreenTransaction()
    End Function
    ''' <summary>
    ''' destinations is handed over unchanged as a single string.
    ''' </summary>
    Public Shared Function Get_OrderNoCompleted(ByVal destinations As String) As Integer
        Return ScreenTransactionsDataAccess.Get_OrderNoCompleted(destinations)
    End Function
    Public Shared Function Get_InfoOrder(ByVal Id As String) As DataTable
        Return ScreenTransactionsDataAccess.Get_InfoOrder(Id)
    End Function
    Public Shared Function Get_TransByTableNo(ByVal TableNo As String) As DataTable
        Return ScreenTransactionsDataAccess.Get_TransByTableNo(TableNo)
    End Function
    ''' <summary>
    ''' Trans_id is an Integer here, while Get_InfoOrder takes its Id as a String.
    ''' </summary>
    Public Shared Function DistinctionOrderUpLoadedToScreenInDatabase(ByVal Trans_id As Integer) As Boolean
        Return ScreenTransactionsDataAccess.DistinctionOrderUpLoadedToScreenInDatabase(Trans_id)
    End Function
    ''' <summary>
    ''' Sets the status as text. Update_ScreenTransactionUpload sets a Boolean flag instead, and
    ''' both take destinationUpdate alongside the Id.
    ''' </summary>
    Public Shared Function Update_ScreenTransaction(ByVal Id As Integer, ByVal OrderStatus As String, ByVal destinationUpdate As String) As Boolean
        Return ScreenTransactionsDataAccess.Update_ScreenTransaction(Id, OrderStatus, destinationUpdate)
    End Function
    Public Shared Function Update_ScreenTransactionUpload(ByVal Id As Integer, ByVal Status As Boolean, ByVal destinationUpdate As String) As Boolean
        Return ScreenTransactionsDataAccess.Update_ScreenTransactionUpload(Id, Status, destinationUpdate)
    End Function
End Class
