''' <summary>
''' Manages company account records through CompanyAccData in POSDataAccess. Every call appends
''' PrintCrystalReport.r_CompID and r_BranchID as its last two arguments. Those shared values are
''' read at the moment of each call, so they must already hold the current company and branch.
''' AddCompanyAcc, UpdateCompanyAcc and DeleteCompanyAcc declare no return type and hand back the
''' data result as Object. The two selects return DataSets, and GetMaxCompanyID returns an Integer.
''' </summary>
Public Class CompanyAcc
    Public Shared Function AddCompanyAcc(ByVal CompanyID As Integer, ByVal CompanyNameAr As String, ByVal CompanyNameEn As String, ByVal PerCompany As Double, ByVal PerMyCompany As Double, ByVal Phone As String, ByVal Address As String, ByVal POX As String, ByVal Note As String)
        Return POSDataAccess.CompanyAccData.AddCompanyAcc(CompanyID, CompanyNameAr, CompanyNameEn, PerCompany, PerMyCompany, Phone, Address, POX, Note, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function UpdateCompanyAcc(ByVal CompanyID As Integer, ByVal CompanyNameAr As String, ByVal CompanyNameEn As String, ByVal PerCompany As Double, ByVal PerMyCompany As Double, ByVal Phone As String, ByVal Address As String, ByVal POX As String, ByVal Note As String)
        Return POSDataAccess.CompanyAccData.UpdateCompanyAcc(CompanyID, CompanyNameAr, CompanyNameEn, PerCompany, PerMyCompany, Phone, Address, POX, Note, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function DeleteCompanyAcc(ByVal CompanyID As Integer)
        Return POSDataAccess.CompanyAccData.DeleteCompanyAcc(CompanyID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectCompanyAccByID(ByVal CompanyID As Integer) As DataSet
        Return POSDataAccess.CompanyAccData.SelectCompanyAccByID(CompanyID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectAll_CompanyAccInformations() As DataSet
        Return POSDataAccess.CompanyAccData.SelectAll_CompanyAccInformations(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function GetMaxCompanyID() As Integer
        Return POSDataAccess.CompanyAccData.GetMaxCompanyID(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
End Class
