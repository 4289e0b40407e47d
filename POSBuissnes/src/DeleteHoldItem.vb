' Writes and reads a log of hold-item actions through POSDataAccess.DeleteItemHold.
' AddDeleteItemHold stores one entry with its old and new quantity. SelectAllLog reads the entries
' between d1 and d2 for one UserAction.
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports POSDataAccess.DeleteItemHold

Public Class DeleteHoldItem

    Public Shared Function AddDeleteItemHold(Hold, UserAction, Barcode, ADesc, DateAction, OldQty, NewQty) As Integer
        Return POSDataAccess.DeleteItemHold.AddDeleteItemHold(Hold, UserAction, Barcode, ADesc, DateAction, OldQty, NewQty)
    End Function
    Public Shared Function SelectAllLog(d1 As Date, d2 As Date, UserAction As String) As DataTable
        Return POSDataAccess.DeleteItemHold.SelectAllLog(d1, d2, UserAction)
    End Function


End Class
