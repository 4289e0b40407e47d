' Wraps one OfferDetailsData instance for the parts of an offer: its conditions, the items of each
' condition and its gift quantity settings. Each OfferDetails creates its own data-layer object at
' construction and reuses it for every call. Nearly every method adds PrintCrystalReport.r_CompID
' and r_BranchID as the last two arguments. SelectAllProductInformations_ByID instead takes
' company and branch from the caller.
Imports POSDataAccess.OfferDetailsData

Public Class OfferDetails

    ''' <summary>
    ''' Created with the instance and never replaced, so all calls on one OfferDetails go through
    ''' the same data object.
    ''' </summary>
    Private _OfferDetailsData As New POSDataAccess.OfferDetailsData

    ''' <summary>
    ''' Condition values go in the order offer number, condition number, description, required,
    ''' order. The result is untyped.
    ''' </summary>
    Public Function OfferInsertConditions(Offer_No As Integer, Condition_No As Integer, Condition_Descreption As String, required As Integer, Condition_Order As Integer)
        Return _OfferDetailsData.Offer_Insert_Conditions(Offer_No, Condition_No, Condition_Descreption, required, Condition_Order, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Function OfferUpdateConditions(Offer_No As Integer, Condition_No As Integer, Condition_Descreption As String, required As Integer, Condition_Order As Integer)
        Return _OfferDetailsData.Offer_Update_Conditions(Offer_No, Condition_No, Condition_Descreption, required, Condition_Order, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Product reads pass the tax-inclusion flag and sale price type through unchanged, here and in
    ''' selectProduct and selectProductByBarcod.
    ''' </summary>
    Public Function selectOfferConditions_ByCondition_No(Condition_No As Integer, CompanyIncludeTax As Boolean, SalePriceType As Integer)
        Return _OfferDetailsData.selectOfferConditions_ByCondition_No(Condition_No, CompanyIncludeTax, SalePriceType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Function selectOfferConditions_ByOffer_No(Offer_No As Integer)
        Return _OfferDetailsData.selectOfferConditions_ByOffer_No(Offer_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    ''' <summary>
    ''' Removes a condition by its number. Offer_Delete_Condition_Items takes the same number but is
    ''' a separate call, so a caller wanting both removals makes both calls.
    ''' </summary>
    Public Function OfferDeleteCondition(Condition_No As Integer)
        Return _OfferDetailsData.Offer_Delete_Condition(Condition_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Each item row ties an offer and condition number to a barcode, with a quantity, a price, a
    ''' quantity mode and the show-all flag.
    ''' </summary>
    Public Function OfferInsertConditionItems(Offer_No As Integer, Condition_No As Integer, P_Barcode As String, Qty As Double, Price As Double, Offer_Qty_Mode As Integer, AllowShowAllProducts As Boolean)
        Return _OfferDetailsData.Offer_Insert_Condition_Items(Offer_No, Condition_No, P_Barcode, Qty, Price, Offer_Qty_Mode, AllowShowAllProducts, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Function OfferUpdateConditionsItems(Offer_No As Integer, Condition_No As Integer, P_Barcode As String, Qty As Double, Price As Double, Offer_Qty_Mode As Integer, AllowShowAllProducts As Boolean)
        Return _OfferDetailsData.Offer_Update_Conditions_Items(Offer_No, Condition_No, P_Barcode, Qty, Price, Offer_Qty_Mode, AllowShowAllProducts, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Function Offer_Delete_Condition_Items(Condition_No As Integer)
        Return _OfferDetailsData.Offer_Delete_Condition_Items(Condition_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function


    ''' <summary>
    ''' The insert takes four values more than OfferUpdateGiftQty (SeclecedItem, SameItem,
    ''' CustomerChoose and SameItemDiscount), so an update through OfferUpdateGiftQty does not pass
    ''' them.
    ''' </summary>
    Public Function OfferInsertGiftQty(Offer_No As Integer, P_Barcode_Gift As String, Qty_Gift As Double, Price_Gift As Double, Gift_ModePrice As Integer, Total_Offer_Price As Double, Offer_Discount_Per As Double, Gift_On_Price As Boolean, Gift_On_Qty As Boolean,
                                       SeclecedItem As Boolean, SameItem As Boolean, CustomerChoose As Boolean, SameItemDiscount As String)
        Return _OfferDetailsData.Offer_Insert_Gift_Qty(Offer_No, P_Barcode_Gift, Qty_Gift, Price_Gift, Gift_ModePrice, Total_Offer_Price, Offer_Discount_Per, Gift_On_Price, Gift_On_Qty, SeclecedItem, SameItem, CustomerChoose, SameItemDiscount, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Function OfferUpdateGiftQty(Offer_No As Integer, P_Barcode_Gift As String, Qty_Gift As Double, Price_Gift As Double, Gift_ModePrice As Integer, Total_Offer_Price As Double, Offer_Discount_Per As Double, Gift_On_Price As Boolean, Gift_On_Qty As Boolean)
        Return _OfferDetailsData.Offer_Update_Gift_Qty(Offer_No, P_Barcode_Gift, Qty_Gift, Price_Gift, Gift_ModePrice, Total_Offer_Price, Offer_Discount_Per, Gift_On_Price, Gift_On_Qty, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    ''' <summary>
    ''' Removes gift settings by offer number. The data method's name has a double underscore, which
    ''' must be kept when calling it.
    ''' </summary>
    Public Function OfferDeleteGiftQty(Offer_No As Integer)
        Return _OfferDetailsData.Offer_Delete__Gift_Qty(Offer_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Returns the data layer's maximum as an Integer, for the current company and branch.
    ''' </summary>
    Public Function GetMaxConditionNo() As Integer
        Return _OfferDetailsData.GetMaxConditionNo(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Function selectProduct(CompanyIncludeTax As Boolean, SalePriceType As Integer) As DataTable
        Return _OfferDetailsData.selectProduct(CompanyIncludeTax, SalePriceType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function

    Public Function GetAllSubCategoryInformations() As DataTable
        Return _OfferDetailsData.SelectAllSubCategoryInformations(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    ''' <summary>
    ''' Unlike the other methods here, company and branch are parameters. The data method it calls
    ''' has no _ByID in its name.
    ''' </summary>
    Public Function SelectAllProductInformations_ByID(SubCatID As Integer, CompanyIncludeTax As Boolean, SalePriceType As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Return _OfferDetailsData.SelectAllProductInformations(SubCatID, CompanyIncludeTax, SalePriceType, CompID, BranchID)

    End Function
    Public Function selectProductByBarcod(Barcod As String, CompanyIncludeTax As Boolean, SalePriceType As Integer) As DataTable
        Return _OfferDetailsData.selectProductByBarcod(Barcod, CompanyIncludeTax, SalePriceType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' Reads every condition item of an offer as a DataTable.
    ''' </summary>
    Public Function selectOfferCondition_Items_ByOfferNo(Offer_No As Integer) As DataTable
        Return _OfferDetailsData.selectOfferCondition_Items_ByOfferNo(Offer_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    ''' <summary>
    ''' This and the next method remove, respectively, the conditions and the condition items of a
    ''' whole offer number, each in its own call.
    ''' </summary>
    Public Function Offer_Delete_ConditionByOfferNo(Offer_No As Integer)
        Return _OfferDetailsData.Offer_Delete_ConditionByOfferNo(Offer_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function
    Public Function Offer_Delete_Condition_ItemsByOfferNo(Offer_No As Integer)
        Return _OfferDetailsData.Offer_Delete_Condition_ItemsByOfferNo(Offer_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)

    End Function


End Class
