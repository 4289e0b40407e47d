' Passes offer operations straight through to the offers data layer: header insert, update, delete
' and reads, item lookups, and the table-based insert and update. Every method is shared and keeps
' no state. Company and branch come from the caller, with two exceptions: SelectOfferForItem uses
' PrintCrystalReport.r_CompID and r_BranchID, and CheckOfferChild takes only an offer number.
Imports POSDataAccess.Offer
Imports POSDataAccess.OfferDetailsData
Public Class Offer

    ''' <summary>
    ''' Each offer carries two names, a pair of From/To Date values ending in M and a pair ending in
    ''' H, an image URL and a barcode. The result is the data layer's own, typed Object.
    ''' </summary>
    Public Shared Function Offer_Insert(Offer_Id As Integer, Effective As Boolean, Show_Offer As Boolean, Offer_Name_A As String, Offer_Name_E As String, Offer_Period_M_Frome As Date, Offer_Period_M_To As Date, Offer_Period_H_Frome As Date, Offer_Period_H_To As Date, Offer_ImageURL As String, Offer_Barcode As String, CompID As Integer, BranchID As Integer) As Object
        Return POSDataAccess.Offer.Offer_Insert(Offer_Id, Effective, Show_Offer, Offer_Name_A, Offer_Name_E, Offer_Period_M_Frome, Offer_Period_M_To, Offer_Period_H_Frome, Offer_Period_H_To, Offer_ImageURL, Offer_Barcode, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Takes the same thirteen values as Offer_Insert, in the same order, and returns Boolean.
    ''' </summary>
    Public Shared Function Offer_Update(Offer_Id As Integer, Effective As Boolean, Show_Offer As Boolean, Offer_Name_A As String, Offer_Name_E As String, Offer_Period_M_Frome As Date, Offer_Period_M_To As Date, Offer_Period_H_Frome As Date, Offer_Period_H_To As Date, Offer_ImageURL As String, Offer_Barcode As String, CompID As Integer, BranchID As Integer) As Boolean
        Return POSDataAccess.Offer.Offer_Update(Offer_Id, Effective, Show_Offer, Offer_Name_A, Offer_Name_E, Offer_Period_M_Frome, Offer_Period_M_To, Offer_Period_H_Frome, Offer_Period_H_To, Offer_ImageURL, Offer_Barcode, CompID, BranchID)

    End Function
    Public Shared Function Offer_Delete(Offer_Id As Integer, CompID As Integer, BranchID As Integer) As Integer
        Return POSDataAccess.Offer.Offer_Delete(Offer_Id, CompID, BranchID)

    End Function
    ''' <summary>
    ''' Returns the data layer's Integer unchanged. Neither this method nor Offer_Delete calls the
    ''' other.
    ''' </summary>
    Public Shared Function CheckOfferUsed(Offer_Id As Integer, CompID As Integer, BranchID As Integer) As Integer
        Return POSDataAccess.Offer.CheckOfferUsed(Offer_Id, CompID, BranchID)
    End Function
    Public Shared Function selectOffer_ByID(Offer_Id As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Return POSDataAccess.Offer.selectOffer_ByID(Offer_Id, CompID, BranchID)
    End Function
    Public Shared Function GetMaxOfferNo(CompID As Integer, BranchID As Integer) As Integer
        Return POSDataAccess.Offer.GetMaxOfferNo(CompID, BranchID)
    End Function
    Public Shared Function SelectOffer(CompID As Integer, BranchID As Integer) As DataTable
        Return POSDataAccess.Offer.selectOffer(CompID, BranchID)

    End Function

    Public Shared Function CheckOfferChild(OfferID As Integer) As Integer
        CheckOfferChild = POSDataAccess.Offer.CheckOfferChild(OfferID)
    End Function

    ''' <summary>
    ''' Reads the offer for an item barcode, with company and branch taken from PrintCrystalReport.
    ''' SelectOfferForItemNew does the same kind of read through a different data method, with both
    ''' values passed in.
    ''' </summary>
    Public Shared Function SelectOfferForItem(ItemNo As String)
        SelectOfferForItem = POSDataAccess.OfferDetailsData.SelectOfferForItem(ItemNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Sends the whole detail table to the data layer in one call, along with the ActiveOfferPrice
    ''' and ChoseItems flags. Offer_UpdateNew has the same parameters.
    ''' </summary>
    Public Shared Function Offer_InsertNew(OfferNo As Integer, ActiveOfferPrice As Boolean, ChoseItems As Boolean, dtTableInformation As DataTable, CompID As Integer, BranchID As Integer)
        Return POSDataAccess.Offer.Offer_InsertNew(OfferNo, ActiveOfferPrice, ChoseItems, dtTableInformation, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Passes the tax flag and sale price type through unchanged alongside the offer number.
    ''' </summary>
    Public Shared Function GetOfferNew(OfferID As Integer, CopmanyIncludeTax As Boolean, SalePriceType As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Return POSDataAccess.Offer.GetOfferNew(OfferID, CopmanyIncludeTax, SalePriceType, CompID, BranchID)
    End Function
    Public Shared Function Offer_UpdateNew(OfferNo As Integer, ActiveOfferPrice As Boolean, ChoseItems As Boolean, dtTableInformation As DataTable, CompID As Integer, BranchID As Integer)
        Return POSDataAccess.Offer.Offer_UpdateNew(OfferNo, ActiveOfferPrice, ChoseItems, dtTableInformation, CompID, BranchID)
    End Function
    Public Shared Function SelectOfferForItemNew(ItemNo As String, CompID As Integer, BranchID As Integer)
        SelectOfferForItemNew = POSDataAccess.OfferDetailsData.SelectOfferForItemNew(ItemNo, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Returns the data layer's DataTable of active sale offers for the given company and branch.
    ''' </summary>
    Public Shared Function SelectActiveSaleOffer(CompID As Integer, BranchID As Integer) As DataTable
        Return POSDataAccess.Offer.SelectActiveSaleOffer(CompID, BranchID)

    End Function


End Class
