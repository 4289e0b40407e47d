' Carries one supplier's contact, tax, debt and account settings. Writes and most lookups go to
' SupplierData, scoped to PrintCrystalReport.r_CompID and r_BranchID. The constructor takes every
' column and turns the sales-man text into an Integer; SaveSupplier then inserts from those
' fields. Modify, delete and the lookups are shared and take their values as arguments. The
' supplier and customer name searches each build their own SqlCommand against ConStr and return
' Nothing on any error, so callers must test for Nothing before using the DataSet.
Imports POSDataAccess
Imports System.Data.SqlClient

Public Class Supplier
    Private _SupID As Integer
    Private _SupName, _SupAddress, _SupPhone1, _SupPhone2, _SupFax, _SupEmail, _Notes As String
    Private _ContactName, _ContactSSN, _ContactMobile, _ContactEmail As String
    Private _ShowUnbiddenValue As Integer
    Private _DebtCount As Integer
    ''' <summary>
    ''' _Acc and the AccountDetai fields below have no property, so they can only be read inside the
    ''' class.
    ''' </summary>
    Private _Acc As String
    Private _AccountDetaiSalesMan, _Cust_Max, _AccountDetaiAge As Integer
    ''' <summary>
    ''' Starts as empty text, but the constructor always overwrites both this field and
    ''' _DisableAccount.
    ''' </summary>
    Private _AccountDetaiNotes As String = ""
    Private _DisableAccount As String = ""
    Private _DebtRoof As Double
    Private _UnderTax As Boolean
    Private _TaxNumber As String

    Public ReadOnly Property DebtCount() As Integer
        Get
            Return _DebtCount
        End Get
    End Property
    Public ReadOnly Property ShowUnbiddenValue() As Integer
        Get
            Return _ShowUnbiddenValue
        End Get
    End Property
    Public ReadOnly Property SupID() As Integer
        Get
            Return _SupID
        End Get
    End Property

    Public ReadOnly Property SupName() As String
        Get
            Return _SupName
        End Get
    End Property

    Public ReadOnly Property SupAddress() As String
        Get
            Return _SupAddress
        End Get
    End Property

    Public ReadOnly Property SupPhone1() As String
        Get
            Return _SupPhone1
        End Get
    End Property

    Public ReadOnly Property SupPhone2() As String
        Get
            Return _SupPhone2
        End Get
    End Property

    Public ReadOnly Property SupFax() As String
        Get
            Return _SupFax
        End Get
    End Property

    Public ReadOnly Property SupEmail() As String
        Get
            Return _SupEmail
        End Get
    End Property
    Public ReadOnly Property Notes() As String
        Get
            Return _Notes
        End Get
    End Property
    Public ReadOnly Property ContactName() As String
        Get
            Return _ContactName
        End Get
    End Property
    Public ReadOnly Property ContactSSN() As String
        Get
            Return _ContactSSN
        End Get
    End Property
    Public ReadOnly Property ContactMobile() As String
        Get
            Return _ContactMobile
        End Get
    End Property
    Public ReadOnly Property ContactEmail() As String
        Get
            Return _ContactEmail
        End Get
    End Property


    Public ReadOnly Property DebtRoof() As Double
        Get
            Return _DebtRoof
        End Get
    End Property


    ''' <summary>
    ''' Declared as String over a Boolean field, so callers receive the text "True" or "False"
    ''' rather than a Boolean.
    ''' </summary>
    Public ReadOnly Property UnderTax() As String
        Get
            Return _UnderTax
        End Get
    End Property

    Public ReadOnly Property TaxNumber() As String
        Get
            Return _TaxNumber
        End Get
    End Property

    Public Sub New(ByVal ID As Integer, ByVal Name As String, ByVal Address As String,
                ByVal Phone1 As String, ByVal Phone2 As String, ByVal Fax As String, ByVal SupEmail As String, ByVal Notes As String,
                   ByVal CName As String, ByVal CSSN As String, ByVal CMobile As String, ByVal CEmail As String,
                   ByVal DebtRoof As Double, ByVal UnderTax As Boolean, ByVal TaxNumber As String, ByVal ShowUnbiddenValue As Integer, ByVal DebtCount As Integer, ByVal Acc As String,
                   ByVal AccountDetaiSalesMan As String, ByVal Cust_Max As Integer, ByVal AccountDetaiAge As Integer, ByVal AccountDetaiNotes As String, ByVal DisableAccount As Integer, ByVal CRno As String)
        _SupID = ID
        _SupName = Name
        _SupAddress = Address
        _SupPhone1 = Phone1
        _SupPhone2 = Phone2
        _SupFax = Fax
        _SupEmail = SupEmail
        _Notes = Notes
        _ContactName = CName
        _ContactSSN = CSSN
        _ContactMobile = CMobile
        _ContactEmail = CEmail

        _DebtRoof = DebtRoof
        _UnderTax = UnderTax
        _TaxNumber = TaxNumber
        _ShowUnbiddenValue = ShowUnbiddenValue
        _DebtCount = DebtCount
        _Acc = Acc
        ' Val reads the leading number from the text and CInt rounds it. "12" gives 12, "7abc"
        ' gives 7, "" or "abc" gives 0, and "2.5" rounds to even, giving 2.
        _AccountDetaiSalesMan = CInt(Val(AccountDetaiSalesMan))
        _Cust_Max = Cust_Max
        _AccountDetaiAge = AccountDetaiAge
        _AccountDetaiNotes = AccountDetaiNotes
        ' DisableAccount arrives as an Integer and is stored as its text, so 1 becomes "1".
        _DisableAccount = DisableAccount
    End Sub

    Private Shared Property SelectSupplierInformations_BySupNm As DataSet

    ''' <summary>
    ''' Sends the fields in order up to _Acc, then the company and branch from PrintCrystalReport.
    ''' No return type is declared, so the result is Object.
    ''' </summary>
    Public Function SaveSupplier()
        Return SupplierData.AddSupplier(_SupID, _SupName, _SupAddress, _SupPhone1, _SupPhone2, _SupFax, _SupEmail, _Notes, _ContactName, _ContactSSN, _ContactMobile, _ContactEmail, _DebtRoof, _UnderTax, _TaxNumber, _ShowUnbiddenValue, _DebtCount, _Acc, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' The parameters stop at DebtCount; the company and branch are added from PrintCrystalReport.
    ''' </summary>
    Public Shared Function ModifySupplier(ByVal supID As Integer, ByVal supName As String, ByVal supAddress As String, ByVal supPhone1 As String, ByVal supPhone2 As String, ByVal supFax As String, ByVal supEmail As String, ByVal notes As String, ByVal contractName As String, ByVal contactSSN As String, ByVal contractMobile As String, ByVal contactEmail As String, DebtRoof As Double, UnderTax As Boolean, TaxNumber As String, ShowUnbiddenValue As Integer, ByVal DebtCount As Integer)
        Return SupplierData.UpdateSupplier(supID, supName, supAddress, supPhone1, supPhone2, supFax, supEmail, notes, contractName, contactSSN, contractMobile, contactEmail, DebtRoof, UnderTax, TaxNumber, ShowUnbiddenValue, DebtCount, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function RemoveSupplier(ByVal supID As Integer)
        Return SupplierData.DeleteSupplier(supID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetAll_SupplierInformations(ByVal SupType As String) As DataSet
        Return SupplierData.SelectAll_SupplierInformations(SupType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetSupplierInformations_BySupNm(ByVal SupNm As String) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim theDataSet As New DataSet
        Dim theDataAdapter As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text

        ' In Visual Basic, Nothing compares equal to "", so both a null name and an empty name
        ' take the Else branch and return every supplier.
        If SupNm <> "" Then
            ' The name is matched anywhere in Sup_Name, so "ab" finds "Cabin". A % or _ typed by
            ' the user acts as a LIKE wildcard. This query has no company or branch condition.
            cmd.CommandText = "SELECT     Sup_ID, Sup_Name, Sup_Address, Sup_Phone1, Sup_Phone2, Sup_Fax, Sup_Email, Notes, Contact_Name, Contact_SSN, Contact_Mobile, Contact_Email, Sup_UnderTax, Sup_TaxNumber, DebtRoof, ShowUnbiddenValue, DebtCount FROM Suppliers WHERE Sup_Name like '%' + @SupNm + '%'"
            cmd.Parameters.AddWithValue("@SupNm", SupNm)
        Else
            cmd.CommandText = "SELECT     Sup_ID, Sup_Name, Sup_Address, Sup_Phone1, Sup_Phone2, Sup_Fax, Sup_Email, Notes, Contact_Name, Contact_SSN, Contact_Mobile, Contact_Email, Sup_UnderTax, Sup_TaxNumber, DebtRoof, ShowUnbiddenValue, DebtCount FROM Suppliers "
        End If
        Try
            theDataAdapter.SelectCommand = cmd
            ' Fill opens and closes the connection on its own.
            theDataAdapter.Fill(theDataSet)
            cmd.Dispose()
            cn.Dispose()
            theDataAdapter.Dispose()
            Return theDataSet
        Catch ex As Exception
            ' Any failure, such as a bad ConStr or an SQL error, yields Nothing instead of an
            ' exception.
            Return Nothing
        Finally

        End Try

    End Function

    Public Shared Function GetSupplierInformations_ByID(ByVal supID As Integer) As DataSet
        Return SupplierData.SelectSupplierInformations_ById(supID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function SelectSupplierInformations_ByIDAcc(ByVal supID As Integer) As DataTable
        Return SupplierData.SelectSupplierInformations_ByIDAcc(supID)
    End Function

    Public Shared Function GetLastSrl_Supplier(IsExternalSupplier As Boolean) As Integer
        Return SupplierData.SelectLastSrl_Supplier(IsExternalSupplier, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetSupplierVistDays_ByID(ByVal supID As Integer) As DataTable
        Return SupplierData.GetSupplierVistDays_ByID(supID)
    End Function
    ''' <summary>
    ''' The day flags are untyped and reach SupplierData in the order given. Thursday sits before
    ''' Tuesday, so callers must pass their arguments in exactly this order.
    ''' </summary>
    Public Shared Function bUpdateVistDaysOfSupplier(ByVal Sup_ID, bSaturday, bSunday, bMonday, bThursday, bTuesday, bWednesday, bFriday, bAllDays) As Boolean
        Return SupplierData.bUpdateVistDaysOfSupplier(Sup_ID, bSaturday, bSunday, bMonday, bThursday, bTuesday, bWednesday, bFriday, bAllDays, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Uses the same day order as the update, but passes no company or branch.
    ''' </summary>
    Public Shared Function bInsertVistDaysOfSupplier(ByVal Sup_ID, bSaturday, bSunday, bMonday, bThursday, bTuesday, bWednesday, bFriday, bAllDays) As Boolean
        Return SupplierData.bInsertVistDaysOfSupplier(Sup_ID, bSaturday, bSunday, bMonday, bThursday, bTuesday, bWednesday, bFriday, bAllDays)
    End Function


    Public Shared Function GetCustomers_BySupNm(ByVal VCust_Name As String) As DataSet
        Dim cn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim theDataSet As New DataSet
        Dim theDataAdapter As New SqlDataAdapter
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        ' Reads the Customers table and returns Cust_Phone a second time under the name
        ' Sup_Phone2, so the result has a column with the supplier query's name.
        cmd.CommandText = "SELECT     Cust_ID, Cust_Name, Cust_Address, Cust_Phone, Cust_Phone as Sup_Phone2, Cust_Fax, Cust_Email, Notes, Contact_Person, Contact_SSN, Contact_Mobile, Contact_Email FROM Customers WHERE Cust_Name like '%' + @Cust_Name + '%'"
        ' If turns Nothing into "", and '%' + '' + '%' matches every non-null Cust_Name, so a
        ' missing name lists all customers except those whose name is NULL.
        cmd.Parameters.AddWithValue("@Cust_Name", If(VCust_Name, ""))
        Try
            theDataAdapter.SelectCommand = cmd
            theDataAdapter.Fill(theDataSet)
            cmd.Dispose()
            cn.Dispose()
            theDataAdapter.Dispose()
            Return theDataSet
        Catch ex As Exception
            ' As in the supplier search, errors are swallowed and Nothing is returned.
            Return Nothing
        Finally

        End Try

    End Function
End Class
