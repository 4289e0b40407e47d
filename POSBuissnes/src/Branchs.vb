' Branch records and branch connection settings pass through this class to BranchsData in
' POSDataAccess; each method hands its arguments over unchanged and returns the data layer's
' result. Read-only properties in the first region expose fixed strings. Some methods take a CS
' string, or a server name and password, alongside the usual company and branch IDs, and the data
' layer receives these exactly as given.
Imports POSDataAccess
Imports System.Net.Http

Public Class Branchs
#Region ""
    ''' <summary>
    ''' Every property in this region returns the same literal on each read, and nothing in the
    ''' class sets them, so editing a literal changes what every caller receives.
    ''' </summary>
    Public Shared ReadOnly Property KeyDownTransfer As String
        Get
            Return "KEYTRN"
        End Get
    End Property
    Public Shared ReadOnly Property DownloadFromServer As String
        Get
            Return "MASTER"
        End Get
    End Property
    ''' <summary>
    ''' Returns a fixed non-ASCII string that differs from DownloadFromServer's value; keep its
    ''' characters exactly as written, because nothing here derives one from the other.
    ''' </summary>
    Public Shared ReadOnly Property DownloadFromServer2 As String
        Get
            Return "ةشسفثق"
        End Get
    End Property
    Public Shared ReadOnly Property DisposeLogin As String
        Get
            ' The value is the text "1", a String rather than a number, so callers compare it as a
            ' string.
            Return "1"
        End Get
    End Property
    Public Shared ReadOnly Property SetDatabaseConnection As String
        Get
            Return "FENRORO"
        End Get
    End Property
    Public Shared ReadOnly Property SetDatabaseConnection2 As String
        Get
            Return "ةشسسحخس"
        End Get
    End Property
    Public Shared ReadOnly Property DateDown As String
        Get
            Return "date"
        End Get
    End Property
#End Region


    ''' <summary>
    ''' The fourteen arguments go to the data layer in this exact order. BranchNo is a String here
    ''' and in UpdateBranchs, but an Integer in DeleteBranchs and GetBranchsInformations_ByID. With
    ''' no declared return type, the result comes back as Object.
    ''' </summary>
    Public Shared Function AddBranchs(ByVal BranchNo As String, ByVal BranchNameAr As String, ByVal BranchNameEn As String, ByVal BranchType As Integer, ByVal PurchasesStore As Integer, ByVal SalesStore As Integer, ByVal AdmainPoint As Integer,
                                      ByVal AlterNativePoint As Integer, ByVal CompNote As String, ByVal BranchNote As String, ByVal IPAdress As String, ByVal DBName As String, ByVal Pass As String, ByVal CompID As Short)
        Return BranchsData.AddBranchs(BranchNo, BranchNameAr, BranchNameEn, BranchType, PurchasesStore, SalesStore, AdmainPoint, AlterNativePoint, CompNote, BranchNote, IPAdress, DBName, Pass, CompID)
    End Function


    ''' <summary>
    ''' Takes the same fourteen arguments in the same order as AddBranchs, so the two signatures
    ''' move together.
    ''' </summary>
    Public Shared Function UpdateBranchs(ByVal BranchNo As String, ByVal BranchNameAr As String, ByVal BranchNameEn As String, ByVal BranchType As Integer, ByVal PurchasesStore As Integer, ByVal SalesStore As Integer, ByVal AdmainPoint As Integer,
                                      ByVal AlterNativePoint As Integer, ByVal CompNote As String, ByVal BranchNote As String, ByVal IPAdress As String, ByVal DBName As String, ByVal Pass As String, ByVal CompID As Short)
        Return BranchsData.UpdateBranchs(BranchNo, BranchNameAr, BranchNameEn, BranchType, PurchasesStore, SalesStore, AdmainPoint, AlterNativePoint, CompNote, BranchNote, IPAdress, DBName, Pass, CompID)
    End Function

    Public Shared Function DeleteBranchs(ByVal BranchNo As Integer, ByVal CompID As Integer) As Integer
        Return BranchsData.DeleteBranchs(BranchNo, CompID)
    End Function

    Public Shared Function GetAll_BranchsInformations(ByVal CompID As Integer, Optional ByVal BranchID As Integer = -1) As DataTable
        ' No user is named (-1), so BranchID -1 gives every branch of the company.
        Return BranchsData.GetAll_BranchsInformations(CompID, BranchID, -1)
    End Function
    Public Shared Function GetBranchsInformationsToTransferPoint(ByVal CompID As Integer) As DataTable
        Return BranchsData.GetBranchsInformationsToTransferPoint(CompID)
    End Function
    ''' <summary>
    ''' When AllBranch is omitted it is False, and that value is passed to the data layer.
    ''' </summary>
    Public Shared Function GetAll_BranchsInformationsBranches(ByVal CompID As Integer, Optional ByVal AllBranch As Boolean = False) As DataTable
        Return BranchsData.GetAll_BranchsInformationsBranches(CompID, AllBranch)
    End Function
    Public Shared Function GetBranchsInformations_ByID(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataTable
        Return BranchsData.SelectBranchsInformations_ByID(BranchNo, CompID)
    End Function
    Public Shared Function GetLastSrl_Branchs(ByVal CompID As Integer) As Integer
        Return BranchsData.SelectLastSrl_Branchs(CompID)
    End Function

    Public Shared Function GetAll_SalesBranchsInformations(ByVal CompID As Integer) As DataTable
        Return BranchsData.GetAll_SalesBranchsInformations(CompID)
    End Function
    Public Shared Function GetBranchsInformationsToTransferPoint2(branch As Integer, ByVal CompID As Integer) As DataTable
        Return BranchsData.GetBranchsInformationsToTransferPoint2(branch, CompID)
    End Function
    ''' <summary>
    ''' This parameterless overload sends no company ID, so any filtering is left entirely to
    ''' BranchsData.
    ''' </summary>
    Public Shared Function GetBranchsInformationsToTransferPoint() As DataTable
        Return BranchsData.GetBranchsInformationsToTransferPoint()
    End Function
#Region "Get Repair Data(New) From Branch To Main"
    ''' <summary>
    ''' CS and prvSTR are passed through untouched, and the DataTable from the data layer is
    ''' returned as is.
    ''' </summary>
    Public Shared Function DoQueryInBranch(CS As String, prvSTR As String) As DataTable
        Return BranchsData.DoQueryInBranch(CS, prvSTR)
    End Function
#End Region

#Region "Download And Upload Tables Point Local With Server Without Open HeadDb"
    Public Shared Function Get_IPAdressDbNameBranch(ByVal BranchId As Integer, ByVal CompID As Integer) As DataTable
        ' CType throws InvalidCastException if the data layer returns something other than a
        ' DataTable; a Nothing result passes through as Nothing.
        Return CType(BranchsData.Get_IPAdressDbNameBranch(BranchId, CompID), DataTable)
    End Function

    Public Shared Function Get_IPAdressDbNameServer(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataTable
        Return CType(BranchsData.Get_IPAdressDbNameServer(BranchNo, CompID), DataTable)
    End Function

    Public Shared Function UpdateBranchsDB(ByVal DBName As String, ByVal ServerNm As String, ByVal CompID As Integer, ByVal BranchId As Integer) As Boolean
        Return BranchsData.UpdateBranchsDB(DBName, ServerNm, CompID, BranchId)
    End Function

    ''' <summary>
    ''' This is a Sub, so no success or failure result reaches the caller.
    ''' </summary>
    Public Shared Sub WriteErrorMessag(ByVal ErrorMessage As String)
        BranchsData.WriteErrorMessag(ErrorMessage)
    End Sub

#End Region
#Region "update Length Tables With Server"
    Public Shared Function GetAll_BranchsInfoFromServer(ByVal CompID As Integer, ByVal Cs As String) As DataTable
        Return BranchsData.GetAll_BranchsInfoFromServer(CompID, Cs)
    End Function

    ''' <summary>
    ''' CompID and BranchID are Strings here, unlike the Integer IDs elsewhere in the class, so
    ''' callers convert them before calling.
    ''' </summary>
    Public Shared Function UpdateBranchsServer(ByVal ComNote As String, ByVal CompID As String, ByVal BranchID As String) As Boolean
        Return BranchsData.UpdateBranchsServer(ComNote, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Returns an Integer from the data layer. ExecuteQuery, below, also receives the server name,
    ''' password and database name, plus a filePath.
    ''' </summary>
    Public Shared Function CreateDB(ByVal ServerName As String, ByVal ServerPWD As String, ByVal DBName As String) As Integer
        Return POSDataAccess.BranchsData.CreateDB(ServerName, ServerPWD, DBName)
    End Function
    Public Shared Function ExecuteQuery(ByVal ServerName As String, ByVal ServerPWD As String, ByVal DBName As String, ByVal filePath As String) As Boolean
        Return POSDataAccess.BranchsData.ExecuteQuery(ServerName, ServerPWD, DBName, filePath)
    End Function
    Public Shared Function InsertData(ByVal DBName As String, ByVal CompNote As String, ByVal ComputerName As String, ByVal IPAdress As String) As Boolean
        Return POSDataAccess.BranchsData.InsertData(DBName, CompNote, ComputerName, IPAdress)
    End Function
    ''' <summary>
    ''' The server address, database name and password travel with the new IP and both IDs.
    ''' UpdateLocalBranchIP, by contrast, takes only the IP and the IDs.
    ''' </summary>
    Public Shared Function UpdateBranchsIP(ByVal IPServer As String, ByVal DbNameServer As String, ByVal NewPublicIP As String, ByVal CompID As Integer, ByVal LocalBranchID As Integer, ByVal PwdServer As String) As Boolean
        Return BranchsData.UpdateBranchsIP(IPServer, DbNameServer, NewPublicIP, CompID, LocalBranchID, PwdServer)
    End Function
    Public Shared Function UpdateLocalBranchIP(ByVal BranchIP As String, ByVal CompID As Integer, ByVal BranchId As Integer) As Boolean
        Return BranchsData.UpdateLocalBranchIP(BranchIP, CompID, BranchId)
    End Function

#End Region
End Class
