' Holds one store record and passes store reads and writes to StoreData in POSDataAccess. An
' instance is built from every column value and written with SaveStore. Editing, deleting and the
' lookups are shared functions that need no instance. Most lookups take the company and branch
' from PrintCrystalReport.r_CompID and r_BranchID, so those shared values must be set before
' calling them. CheckStoreNo is the one member that queries the database itself, through ConStr
' and a SqlDataAdapter.
Imports POSDataAccess
Imports System.Data.SqlClient

Public Class Store
    Private _StoreID As Integer
    Private _StoreAName, _StoreEName, _StoreAddress, _StorePhone1, _StorePhone2, _StoreNotes As String
    Private _SalesStore, _PurchasesStore As Boolean
    Private _CostAccount As String
    Private _BranchNo As Integer
    ''' <summary>
    ''' _CompID has no property; it only reaches the data layer through SaveStore's call to
    ''' StoreData.AddStore.
    ''' </summary>
    Private _CompID As Integer

    ''' <summary>
    ''' Shared by all callers and kept between calls. SelectAll_CategoriesInformationsByID copies it
    ''' into StoreData.IsScale before querying, so set it before that call.
    ''' </summary>
    Public Shared IsScale As Boolean = False
    Public ReadOnly Property StoreID() As Integer
        Get
            Return _StoreID
        End Get
    End Property
    Public ReadOnly Property BranchNo() As Integer
        Get
            Return _BranchNo
        End Get
    End Property
    Public ReadOnly Property StoreAName() As String
        Get
            Return _StoreAName
        End Get
    End Property

    Public ReadOnly Property StoreEName() As String
        Get
            Return _StoreEName
        End Get
    End Property

    Public ReadOnly Property StoreAddress() As String
        Get
            Return _StoreAddress
        End Get
    End Property

    Public ReadOnly Property StorePhone1() As String
        Get
            Return _StorePhone1
        End Get
    End Property

    Public ReadOnly Property StorePhone2() As String
        Get
            Return _StorePhone2
        End Get
    End Property

    Public ReadOnly Property StoreNotes() As String
        Get
            Return _StoreNotes
        End Get
    End Property

    Public ReadOnly Property SalesStore() As Boolean
        Get
            Return _SalesStore
        End Get
    End Property

    Public ReadOnly Property PurchasesStore() As Boolean
        Get
            Return _PurchasesStore
        End Get
    End Property

    Public ReadOnly Property CostAccount() As String
        Get
            Return _CostAccount
        End Get
    End Property

    Public Sub New(ByVal ID As Integer, ByVal AName As String, ByVal EName As String, ByVal Address As String, _
                ByVal Phone1 As String, ByVal Phone2 As String, ByVal Notes As String, ByVal SalesStore As Boolean, _
                ByVal PurchasesStore As Boolean, ByVal CostAccount As String, ByVal BranchNo As String, ByVal CompID As Integer)

        _StoreID = ID
        _StoreAName = AName
        _StoreEName = EName
        _StoreAddress = Address
        _StorePhone1 = Phone1
        _StorePhone2 = Phone2
        _StoreNotes = Notes
        _SalesStore = SalesStore
        _PurchasesStore = PurchasesStore
        _CostAccount = CostAccount
        ' BranchNo arrives as a String and is converted when it is stored in the Integer field, so
        ' it must be numeric text: "3" becomes 3, while text such as "A" throws an
        ' InvalidCastException.
        _BranchNo = BranchNo
        _CompID = CompID
    End Sub


    ''' <summary>
    ''' Inserts the values captured by the constructor, including _CompID, and returns the Integer
    ''' from StoreData.AddStore unchanged.
    ''' </summary>
    Public Function SaveStore() As Integer
        Return StoreData.AddStore(_StoreID, _StoreAName, _StoreEName, _StoreAddress, _StorePhone1, _StorePhone2, _StoreNotes, _SalesStore, _PurchasesStore, _CostAccount, _BranchNo, _CompID)
    End Function

    ''' <summary>
    ''' Works without an instance, so callers pass every column again. No return type is declared,
    ''' so the result of StoreData.UpdateStore comes back as Object.
    ''' </summary>
    Public Shared Function ModifyStore(ByVal storeID As Integer, ByVal storeAName As String, ByVal storeEName As String, ByVal storeAddress As String, ByVal storePhone1 As String, ByVal storePhone2 As String, ByVal storeNotes As String, ByVal SalesStore As Boolean, ByVal PurchasesStore As Boolean, ByVal CostAccount As String, ByVal BranchNo As String)
        Return StoreData.UpdateStore(storeID, storeAName, storeEName, storeAddress, storePhone1, storePhone2, storeNotes, SalesStore, PurchasesStore, CostAccount, BranchNo, BranchNo)
    End Function

    Public Shared Function RemoveStore(ByVal storeID As Integer)
        ' Deletes within the company and branch currently held in PrintCrystalReport.
        Return StoreData.DeleteStore(storeID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectAll_CategoriesInformations() As DataSet
        Return StoreData.SelectAll_CategoriesInformations(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectAll_CategoriesInformationsByID(M_No As Integer) As DataSet
        ' Order matters: the flag is pushed into StoreData's shared state first, so the query that
        ' follows sees it.
        StoreData.IsScale = IsScale
        Return StoreData.SelectAll_CategoriesInformationsByID(M_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectAll_MainCategoriesInformations(CompID As Integer, BranchID As Integer) As DataSet
        Return StoreData.SelectAll_MainCategoriesInformations(CompID, BranchID)
    End Function

    Public Shared Function GetAll_StoreInformations(CompID As Integer, BranchID As Integer) As DataSet
        ' The third argument is fixed at -1; only the company and branch vary here.
        Return StoreData.GetAll_StoreInformations(CompID, BranchID, -1)
    End Function

    ''' <summary>
    ''' Returns True only when the first row for the store has SalesStore set. A missing store or a
    ''' null flag ends in the empty Catch, and the function then returns False. A database error is
    ''' passed on to the caller.
    ''' </summary>
    Public Shared Function CheckStoreNo(ByVal StoreNo) As Boolean

        ' The command, adapter and table are created before the Try, so the Finally block can
        ' dispose all of them on every path, including the rethrow.
        Dim CN As New SqlConnection(ConStr)
        Dim CMD As New SqlCommand
        Dim DA As New SqlDataAdapter
        CMD.Connection = CN
        CMD.CommandText = "SELECT * FROM Stores WHERE     (Store_ID = @Store_ID) "
        CMD.Connection = CN
        CMD.Parameters.AddWithValue("@Store_ID", StoreNo)
        Dim CT As New DataTable
        Try
            DA.SelectCommand = CMD
            ' Fill opens the closed connection itself and closes it again afterwards, so no
            ' explicit Open is needed.
            DA.Fill(CT)
            If CT.Rows(0)("SalesStore") Then
                Return True
            Else
                Return False
            End If

        Catch ex As SqlException
            Throw
        Catch ex As Exception
        Finally
            ' These run after either Return, so resources are released before the caller sees True
            ' or False.
            CMD.Dispose()
            CN.Dispose()
            DA.Dispose()
            CT.Dispose()
        End Try
    End Function

    Public Shared Function GetStoresByID(ByVal StoreNo) As DataSet
        Return StoreData.GetStoresByID(StoreNo)
    End Function

    Public Shared Function GetStoreInformations_ByID(ByVal storeID As Integer) As DataSet
        Return StoreData.SelectStoreInformations_ByID(storeID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetLastSrl_Store() As Integer
        Return StoreData.SelectLastSrl_Store(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function CheckChild(StoreID As Integer) As Integer
        Return StoreData.CheckStoreChild(StoreID)
    End Function

    Public Shared Function SelectAllStoreWithOutSelected(StoreID As Integer) As DataTable
        Return StoreData.SelectAllStoreWithOutSelected(StoreID)
    End Function
    Public Shared Function SelectAllStoreFromBranch(StoreID As Integer, BranchNo As Integer) As DataTable
        ' Sends the caller's BranchNo together with the current branch from
        ' PrintCrystalReport.r_BranchID.
        Return StoreData.SelectAllStoreFromBranch(StoreID, BranchNo, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectStorePur() As DataSet
        Return StoreData.SelectStorePur(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    Public Shared Function GetAll_StoreInformationsBySalesStore(StoreID As Integer) As DataTable
        Return StoreData.GetAll_StoreInformationsBySalesStore(StoreID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectPurchaseStore(BranchNo As Integer, CompID As Integer) As Integer
        ' Takes the branch first and the company second, the reverse of the other lookups here,
        ' and returns StoreData's Integer.
        Return StoreData.SelectPurchaseStore(BranchNo, CompID)
    End Function
End Class
