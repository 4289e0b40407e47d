' Forwards region and ZIP-code maintenance to RegionData, adding company and branch scope from the
' shared PrintCrystalReport.r_CompID and r_BranchID values. Those values must already be set,
' because every scoped call reads them at call time rather than taking them as arguments. ZIP
' insert, update and delete take an explicit BranchID instead. Several lookups by customer, region
' or ZIP code pass no scope at all.
Imports POSDataAccess

Public Class Region
    ''' <summary>
    ''' Delivery value, cost and copy count arrive as strings and are not parsed here. Only r_CompID
    ''' is appended; the branch comes from Cmd_Branches. With no As clause, the result is Object.
    ''' </summary>
    Public Shared Function Region_Insert(ByVal txt_No As Integer, ByVal Cmd_City As Integer, ByVal txt_ArName As String, ByVal txt_EnName As String, ByVal txt_DeleviryVal As String, ByVal txt_DeliveryCost As String, ByVal txt_DeliveryCompany As String, ByVal txt_CompanyPhone As String, ByVal txt_CopyCount As String, ByVal CB_CalculateDeliveryValueinSalesReport As Boolean, ByVal CB_CalculateDeliveryCostInSalesReport As Boolean, ByVal CB_IsActive As Boolean, ByVal Cmd_Drivers As Integer, ByVal Cmd_Branches As Integer, ByVal Cmd_Languages As Integer, ByVal Cmd_Printer As String, ByVal Cmd_ReportType As Integer, ByVal Cmd_Tax As Integer)

        Return RegionData.Region_Insert(txt_No, Cmd_City, txt_ArName, txt_EnName, txt_DeleviryVal, txt_DeliveryCost, txt_DeliveryCompany, txt_CompanyPhone, txt_CopyCount, CB_CalculateDeliveryValueinSalesReport, CB_CalculateDeliveryCostInSalesReport, CB_IsActive, Cmd_Drivers, Cmd_Branches, Cmd_Languages, Cmd_Printer, Cmd_ReportType, Cmd_Tax, PrintCrystalReport.r_CompID)
    End Function
    ''' <summary>
    ''' Same parameters and forwarding order as Region_Insert, but the result is typed Boolean.
    ''' </summary>
    Public Shared Function Region_Update(ByVal txt_No As Integer, ByVal Cmd_City As Integer, ByVal txt_ArName As String, ByVal txt_EnName As String, ByVal txt_DeleviryVal As String, ByVal txt_DeliveryCost As String, ByVal txt_DeliveryCompany As String, ByVal txt_CompanyPhone As String, ByVal txt_CopyCount As String, ByVal CB_CalculateDeliveryValueinSalesReport As Boolean, ByVal CB_CalculateDeliveryCostInSalesReport As Boolean, ByVal CB_IsActive As Boolean, ByVal Cmd_Drivers As Integer, ByVal Cmd_Branches As Integer, ByVal Cmd_Languages As Integer, ByVal Cmd_Printer As String, ByVal Cmd_ReportType As Integer, ByVal Cmd_Tax As Integer) As Boolean

        Return RegionData.Region_Update(txt_No, Cmd_City, txt_ArName, txt_EnName, txt_DeleviryVal, txt_DeliveryCost, txt_DeliveryCompany, txt_CompanyPhone, txt_CopyCount, CB_CalculateDeliveryValueinSalesReport, CB_CalculateDeliveryCostInSalesReport, CB_IsActive, Cmd_Drivers, Cmd_Branches, Cmd_Languages, Cmd_Printer, Cmd_ReportType, Cmd_Tax, PrintCrystalReport.r_CompID)
    End Function
    ''' <summary>
    ''' Delete is scoped by both company and branch, whereas insert and update pass only the
    ''' company.
    ''' </summary>
    Public Shared Function Region_Delete(ByVal ID As Integer) As Integer

        Return RegionData.Region_Delete(ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function selectAllRegion() As DataTable
        Return RegionData.selectAllRegion(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Scoped by branch alone, while GetMaxRegiontNo also passes the company.
    ''' </summary>
    Public Shared Function GetMaxZIPNo() As Integer
        Return RegionData.GetMaxZIPNo(PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetMaxRegiontNo() As Integer
        Return RegionData.GetMaxRegiontNo(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' CityID is forwarded as the first argument with company and branch appended, the same shape
    ''' as selectRegion_ByID.
    ''' </summary>
    Public Shared Function GetRegion_ByID(ByVal CityID As Integer) As DataTable
        Return RegionData.GetRegion_ByID(CityID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' CustID has no As clause and is typed Object; no company or branch scope is added.
    ''' </summary>
    Public Shared Function SelectDriverByRegion(ByVal CustID) As DataTable

        Return RegionData.SelectDriverByRegion(CustID)

    End Function

    Public Shared Function selectRegion_ByID(ByVal ID As Integer) As DataTable
        Return RegionData.selectRegion_ByID(ID, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetCustInfoBy_Region(ByVal Region_ID As Integer) As DataTable
        Return RegionData.GetCustInfoBy_Region(Region_ID)
    End Function
    Public Shared Function GetZIP_ByRegionID(ByVal ID As Integer) As DataTable
        Return RegionData.GetZIP_ByRegionID(ID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' BranchID comes from the caller rather than from r_BranchID, so the branch written here can
    ''' differ from the one GetZIP_ByRegionID and GetZIP_ID read.
    ''' </summary>
    Public Shared Function ZIPCODE_Insert(ByVal txt_No As Integer, ByVal Cmd_City As Integer, ByVal txt_ZIPCODE As String, ByVal BranchID As Integer) As Integer

        Return RegionData.ZIPCODE_Insert(txt_No, Cmd_City, txt_ZIPCODE, BranchID)
    End Function
    Public Shared Function ZIPCODE_Update(ByVal txt_No As Integer, ByVal Cmd_City As Integer, ByVal txt_ZIPCODE As String, ByVal BranchID As Integer) As Boolean

        Return RegionData.ZIPCODE_Update(txt_No, Cmd_City, txt_ZIPCODE, BranchID)

    End Function
    ''' <summary>
    ''' This also takes an explicit BranchID, unlike GetZIP_ID, which uses r_BranchID.
    ''' </summary>
    Public Shared Function ZIP_Delete(ByVal ID As Integer, ByVal BranchID As Integer) As Integer

        Return RegionData.ZIP_Delete(ID, BranchID)
    End Function
    Public Shared Function GetZIP_ID(ByVal ID As Integer) As DataTable

        Return RegionData.GetZIP_ID(ID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Matches on ZIP text and region, with no branch filter at this layer.
    ''' </summary>
    Public Shared Function GetZIPBy_Region_ZIPCode(ByVal ZIPCODE As String, ByVal Region_ID As Integer) As DataTable

        Return RegionData.GetZIPBy_Region_ZIPCode(ZIPCODE, Region_ID)
    End Function
    Public Shared Function GetCust_ZIPID(ByVal ID As Integer) As DataTable
        Return RegionData.GetCust_ZIPID(ID)
    End Function
End Class
