' Sends branch update requests to UpdateBranchsDA, with one forwarding method per data area, and
' returns the data layer's Integer result unchanged. All but the first UpdateBranch overload take
' the same five arguments in the same order: company and branch IDs, a server name, the branch IP
' and the branch database name. A caller can therefore run several areas in a row with one set of
' values. No state is held between calls, and no call order is enforced here.
Imports POSDataAccess

''' <summary>
''' Only shared methods and no fields, so separate callers share nothing through this class.
''' </summary>
Public Class UpdateBranchs
    ''' <summary>
    ''' This overload is chosen when the caller supplies the CS string and a stored procedure name
    ''' instead of the five branch values. Both are passed through as given.
    ''' </summary>
    Public Shared Function UpdateBranch(ByVal CS As String, ByVal StoredProcedureName As String) As Integer
        Return UpdateBranchsDA.UpdateBranch(CS, StoredProcedureName)
    End Function
    ''' <summary>
    ''' Overload resolution picks this one for the Integer, Integer, String, String, String
    ''' signature. Nothing is validated here, so an empty BranchIP or BranchDBNm reaches the data
    ''' layer as is.
    ''' </summary>
    Public Shared Function UpdateBranch(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    ''' <summary>
    ''' From here on, each method differs only in the UpdateBranchsDA method it calls, and the
    ''' arguments stay in the same order.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateMultiStore(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateMultiStore(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateMainCategory(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateMainCategory(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateSubCategory(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateSubCategory(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateAltratvItem(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateAltratvItem(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateSalesCards(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateSalesCards(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateFlavors(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateFlavors(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateOffer(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateOffer(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateOffersDetails(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateOffersDetails(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    ''' <summary>
    ''' Like the other area methods, it returns the data layer's Integer directly, and any exception
    ''' from that call reaches the caller unhandled.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateCustomers(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateCustomers(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateUsers(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateUsers(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    Public Shared Function UpdateBranch_UpdateUserPremissions(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateUserPremissions(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
    ''' <summary>
    ''' To add a new area, add a matching UpdateBranchsDA method and a forwarder here with the same
    ''' five parameters in the same order.
    ''' </summary>
    Public Shared Function UpdateBranch_UpdateGiftVoucher(ByVal CompID As Integer, ByVal BranchID As Integer, ByVal DBNameServer As String, ByVal BranchIP As String, ByVal BranchDBNm As String) As Integer
        Return UpdateBranchsDA.UpdateBranch_UpdateGiftVoucher(CompID, BranchID, DBNameServer, BranchIP, BranchDBNm)
    End Function
End Class
