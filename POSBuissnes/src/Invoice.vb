' Business layer for point-of-sale invoices. It holds sale-level values (cashier, customer,
' payment, delivery, cards) and per-item values in instance properties, then passes them, together
' with a DataTable of order rows, to InvoiceDataAcces, which stores and queries them. A final sale
' runs AddNew_SalveInv → AddNew_Invoice → AddNew_MasterInvoice. A temporary sale runs
' AddNew_SalveInvTemp → AddNew_InvoiceTemp, and an edit runs Update_SalveInv → Update_Invoice;
' these last two first total the rows into iPaid_Value and iPayment_Value. The AddNew_Slave*Table
' methods write table, waiter and delivery orders one row at a time, reusing the item properties
' as per-row scratch state. Many shared wrappers take the company and branch from
' PrintCrystalReport.r_CompID and r_BranchID when the caller gives none.
Imports POSDataAccess
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.IO
Imports System.Data
''' <summary>
''' One instance carries the state of one sale in progress. The save methods read its master
''' properties and overwrite its item properties. Values left by one save stay in place for the next
''' unless ResetValues runs or the caller sets them again.
''' </summary>
Public Class Invoice
    Private _iInvoice_No As Integer
    Private _iTable_No As Integer
    Private _iSell_Date As Date
    Private _iSell_Time As Date
    Private _iPrint_copy As Integer
    Private _iCashier_No As Integer
    Private _ipoint_No As Integer
    Private _iCompany_No As Integer
    Private _iBranch_No As Integer
    Private _iStore_No As Integer
    Private _iCustomer_No As Integer
    Private _iYear As Integer
    Private _ipayment_type_No As Integer
    Private _iInvoice_Status_No As Integer
    Private _iDelivery_Man_No As Integer
    Private _iCapten_No As Integer
    Private _iDelivery_Status_No As Integer
    Private _iOrder_Type_No As Integer
    ''' <summary>
    ''' The card and cheque numbers start as the string "0", not Nothing. If a caller never sets
    ''' them, they reach the master insert and update calls as "0".
    ''' </summary>
    Private _iTax_free_Card_No As String = "0"
    Private _iGift_Card_No As String = "0"
    Private _iCheque_No As String = "0"
    ''' <summary>
    ''' Total of the sale. AddNew_SalveInvTemp and Update_SalveInv replace it with the total they
    ''' compute from the rows, and they use its previous value to adjust iPayment_Value.
    ''' </summary>
    Private _iPaid_Value As Double
    Private _iSell_Price As Double
    ''' <summary>
    ''' Running payment amount. The totalling methods change it by adding the old paid total and
    ''' subtracting the new total and the delivery value, so its result depends on what it held
    ''' before the call.
    ''' </summary>
    Private _Payment_Value As Double
    Private _Other_Payment_Type1 As Integer
    ''' <summary>
    ''' Rows of a split payment. The caller fills this table before the save. AddNew_SalveInv sends
    ''' it to AddNew_MultiPayments only when DoneAndSave is set and the payment type is 8, and then
    ''' disposes it.
    ''' </summary>
    Public ODTPaymentType As New DataTable
    ''' <summary>
    ''' Per-row print flag. The table loops set it to 0 when the row's NumberOfPrint cell is DBNull
    ''' and to 1 otherwise.
    ''' </summary>
    Private _iNumberOfPrint As Integer
    ''' <summary>
    ''' Hold number sent with each order row. It falls back to the table number when the row
    ''' supplies none.
    ''' </summary>
    Private _iOldHoldNumber As Double
    ''' <summary>
    ''' Held quantity sent with each order row. It falls back to that row's own Quantity when the
    ''' QtyInHold cell is null.
    ''' </summary>
    Private _iQtyInHold As Double
    ''' <summary>
    ''' Row position counted from the end of the table: row i of n rows gets n - i. With three rows,
    ''' rows 0, 1 and 2 get 3, 2 and 1.
    ''' </summary>
    Private _IndexRowHold As Integer

    Private stCompInfo As clsShared.stCompanyInfo 'define a structure object
    Private stPoint As clsShared.stPointInfo 'define a structure object
    Private oShared As New clsShared
    '//////'itemName
    Private _iInv_No As Integer
    ''' <summary>
    ''' The item fields from here to _iserial describe the current row only. The slave-table loops
    ''' overwrite them for every row, so after a loop they still hold the last row's values.
    ''' </summary>
    Private _iItem_Barcode As String
    Private _iProducts_Desc As String
    Private _iSub_Cat_ID As Integer
    Private _iUnit_Price As Double
    Private _iQty As Double
    Private _iService_Per As Double
    Private _iItem_Cost As Double
    Private _iDiscount_Per As Double
    Private _iTax_Per As Double
    Private _iserial As Double
    ''' <summary>
    ''' Data-access objects created in the constructor. PrintInvoice and DeleteTable use them, while
    ''' most other instance methods create their own InvoiceDataAcces per call.
    ''' </summary>
    Private oInvoiceDataAcces As InvoiceDataAcces
    Private oChangeQuantityDataAcces As ChangeQuantityDataAcces
    Private dtRelatedMaterialOfProduct As New DataTable
    Private dtInformationOfRelatedMaterial As New DataTable

#Region "iPayment_Value"
    Public Property iPayment_Value() As Double
        Get
            Return _Payment_Value
        End Get
        Set(ByVal Value As Double)
            _Payment_Value = Value
        End Set
    End Property

#End Region
#Region "iPaid_Value"
    Public Property iPaid_Value() As Double
        Get
            Return _iPaid_Value
        End Get
        Set(ByVal Value As Double)
            _iPaid_Value = Value
        End Set
    End Property
#End Region
#Region "iCheque_No"
    Public Property iCheque_No() As String
        Get
            Return _iCheque_No
        End Get
        Set(ByVal Value As String)
            _iCheque_No = Value
        End Set
    End Property
#End Region
#Region "iGift_Card_No"
    Public Property iGift_Card_No() As String
        Get
            Return _iGift_Card_No
        End Get
        Set(ByVal Value As String)
            _iGift_Card_No = Value
        End Set
    End Property
#End Region
#Region "iTax_free_Card_No"
    Public Property iTax_free_Card_No() As String
        Get
            Return _iTax_free_Card_No
        End Get
        Set(ByVal Value As String)
            _iTax_free_Card_No = Value
        End Set
    End Property
#End Region
#Region "iOrder_Type_No"
    Public Property iOrder_Type_No() As Integer
        Get
            Return _iOrder_Type_No
        End Get
        Set(ByVal Value As Integer)
            _iOrder_Type_No = Value
        End Set
    End Property
#End Region
#Region "iDelivery_Status_No"
    Public Property iDelivery_Status_No() As Integer
        Get
            Return _iDelivery_Status_No
        End Get
        Set(ByVal Value As Integer)
            _iDelivery_Status_No = Value
        End Set
    End Property
#End Region
#Region "iCapten_No"
    Public Property iCapten_No() As Integer
        Get
            Return _iCapten_No
        End Get
        Set(ByVal Value As Integer)
            _iCapten_No = Value
        End Set
    End Property
#End Region
#Region "iDelivery_Man_No"
    Public Property iDelivery_Man_No() As Integer
        Get
            Return _iDelivery_Man_No
        End Get
        Set(ByVal Value As Integer)
            _iDelivery_Man_No = Value
        End Set
    End Property
#End Region
#Region "iInvoice_No"
    ''' <summary>
    ''' The save methods take a parameter of the same name that hides this property inside them. The
    ''' number they pass on therefore comes from iInv_No or their own argument, never from here.
    ''' </summary>
    Public Property iInvoice_No() As Integer
        Get
            Return _iInvoice_No
        End Get
        Set(ByVal Value As Integer)
            _iInvoice_No = Value
        End Set
    End Property
#End Region
#Region "iInvoice_Status_No"
    Public Property iInvoice_Status_No() As Integer
        Get
            Return _iInvoice_Status_No
        End Get
        Set(ByVal Value As Integer)
            _iInvoice_Status_No = Value
        End Set
    End Property
#End Region
#Region "ipayment_type_No"
    ''' <summary>
    ''' Update_Invoice and AddNew_InvoiceTemp send this value as the payment type. AddNew_Invoice
    ''' sends its iPaymenttype argument instead.
    ''' </summary>
    Public Property ipayment_type_No() As Integer
        Get
            Return _ipayment_type_No
        End Get
        Set(ByVal Value As Integer)
            _ipayment_type_No = Value
        End Set
    End Property
#End Region
#Region "iYear"
    Public Property iYear() As Integer
        Get
            Return _iYear
        End Get
        Set(ByVal Value As Integer)
            _iYear = Value
        End Set
    End Property
#End Region
#Region "iCustomer_No"
    Public Property iCustomer_No() As Integer
        Get
            Return _iCustomer_No
        End Get
        Set(ByVal Value As Integer)
            _iCustomer_No = Value
        End Set
    End Property
#End Region
#Region "iStore_No"
    Public Property iStore_No() As Integer
        Get
            Return _iStore_No
        End Get
        Set(ByVal Value As Integer)
            _iStore_No = Value
        End Set
    End Property
#End Region
#Region "iBranch_No"
    Public Property iBranch_No() As Integer
        Get
            Return _iBranch_No
        End Get
        Set(ByVal Value As Integer)
            _iBranch_No = Value
        End Set
    End Property
#End Region
#Region "iCompany_No"
    Public Property iCompany_No() As Integer
        Get
            Return _iCompany_No
        End Get
        Set(ByVal Value As Integer)
            _iCompany_No = Value
        End Set
    End Property
#End Region
#Region "iPrint_copy"

    Public Property iPrint_copy() As Integer
        Get
            Return _iPrint_copy
        End Get
        Set(ByVal Value As Integer)
            _iPrint_copy = Value
        End Set
    End Property

#End Region
#Region "iCashier_No"
    Public Property iCashier_No() As Integer
        Get
            Return _iCashier_No
        End Get
        Set(ByVal Value As Integer)
            _iCashier_No = Value
        End Set
    End Property
#End Region
#Region "ipoint_No"
    Public Property ipoint_No() As Integer
        Get
            Return _ipoint_No
        End Get
        Set(ByVal Value As Integer)
            _ipoint_No = Value
        End Set
    End Property
#End Region
#Region "iSell_Date"
    Public Property iSell_Date() As Date
        Get
            Return _iSell_Date
        End Get
        Set(ByVal Value As Date)
            _iSell_Date = Value
        End Set
    End Property
#End Region
#Region "iSell_Time"
    Public Property iSell_Time() As Date
        Get
            Return _iSell_Time
        End Get
        Set(ByVal Value As Date)
            _iSell_Time = Value
        End Set
    End Property
#End Region
#Region "iserial"
    ''' <summary>
    ''' The table loops set this to True, which VB stores in the Double as -1. ResetValues assigns
    ''' False, which stores 0.
    ''' </summary>
    Public Property iserial() As Double
        Get
            Return _iserial
        End Get
        Set(ByVal Value As Double)
            _iserial = Value
        End Set
    End Property
#End Region
#Region "iTax_Per"
    ''' <summary>
    ''' The table loops fill this from the row's Tax cell and turn a stored -1 into 0.
    ''' </summary>
    Public Property iTax_Per() As Double
        Get
            Return _iTax_Per
        End Get
        Set(ByVal Value As Double)
            _iTax_Per = Value
        End Set
    End Property
#End Region
#Region "iDiscount_Per"
    Public Property iDiscount_Per() As Double
        Get
            Return _iDiscount_Per
        End Get
        Set(ByVal Value As Double)
            _iDiscount_Per = Value
        End Set
    End Property
#End Region
#Region "iItem_Cost"
    Public Property iItem_Cost() As Double
        Get
            Return _iItem_Cost
        End Get
        Set(ByVal Value As Double)
            _iItem_Cost = Value
        End Set
    End Property
#End Region
#Region "iService_Per"
    Public Property iService_Per() As Double
        Get
            Return _iService_Per
        End Get
        Set(ByVal Value As Double)
            _iService_Per = Value
        End Set
    End Property
#End Region
#Region "iQty"
    ''' <summary>
    ''' Because each loop sets iQty before reading QtyInHold, a null hold quantity falls back to the
    ''' quantity of the same row.
    ''' </summary>
    Public Property iQty() As Double
        Get
            Return _iQty
        End Get
        Set(ByVal Value As Double)
            _iQty = Value
        End Set
    End Property
#End Region
#Region "iUnit_Price"
    Public Property iUnit_Price() As Double
        Get
            Return _iUnit_Price
        End Get
        Set(ByVal Value As Double)
            _iUnit_Price = Value
        End Set
    End Property
#End Region
#Region "iSell_Price"
    Public Property iSell_Price() As Double
        Get
            Return _iSell_Price
        End Get
        Set(ByVal Value As Double)
            _iSell_Price = Value
        End Set
    End Property
#End Region
#Region "iProducts_Desc"
    Public Property iProducts_Desc() As String
        Get
            Return _iProducts_Desc
        End Get
        Set(ByVal Value As String)
            _iProducts_Desc = Value
        End Set
    End Property
#End Region
#Region "iSub_Cat_ID"
    Public Property iSub_Cat_ID() As Integer
        Get
            Return _iSub_Cat_ID
        End Get
        Set(ByVal Value As Integer)
            _iSub_Cat_ID = Value
        End Set
    End Property
#End Region

#Region "iItem_Barcode"
    Public Property iItem_Barcode() As String
        Get
            Return _iItem_Barcode
        End Get
        Set(ByVal Value As String)
            _iItem_Barcode = Value
        End Set
    End Property
#End Region
#Region "iInv_No"
    ''' <summary>
    ''' Invoice number computed by the save methods: the next number in AddNew_SalveInv and
    ''' AddNew_SalveInvTemp, and the given existing number in Update_SalveInv.
    ''' </summary>
    Public Property iInv_No() As Integer
        Get
            Return _iInv_No
        End Get
        Set(ByVal Value As Integer)
            _iInv_No = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Key for the table-order reads, deletes and inserts (GetTableOrders, DeleteTableOrders,
    ''' Get_SlaveTable, Get_DSlaveTable). Set it before calling any of them.
    ''' </summary>
    Public Property iTable_No() As Integer
        Get
            Return _iTable_No
        End Get
        Set(ByVal Value As Integer)
            _iTable_No = Value
        End Set
    End Property

    Public Property iNumberOfPrint() As Integer
        Get
            Return _iNumberOfPrint
        End Get
        Set(ByVal Value As Integer)
            _iNumberOfPrint = Value
        End Set
    End Property

    Public Property iOldHoldNumber() As Double
        Get
            Return _iOldHoldNumber
        End Get
        Set(ByVal Value As Double)
            _iOldHoldNumber = Value
        End Set
    End Property

    Public Property iQtyInHold() As Double
        Get
            Return _iQtyInHold
        End Get
        Set(ByVal Value As Double)
            _iQtyInHold = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds n - i for the row being written by the slave-table loops.
    ''' </summary>
    Public Property IndexRowHold As Integer
        Get
            Return _IndexRowHold
        End Get
        Set(value As Integer)
            _IndexRowHold = value
        End Set
    End Property

    ''' <summary>
    ''' The driver-dispatch and driver-availability wrappers below each build a fresh
    ''' InvoiceDataAcces and return the integer that call gives back, unchanged.
    ''' </summary>
    Public Function InsertDriverDispatch(OrderNo As String, D_Address As String, D_PhoneNo As String, D_Date As DateTime, D_Time As String, Status As Integer, DriverID As Integer, DriverName As String, NetTotal1 As Double, CustID As Integer, CustName As String) As Integer
        Dim ID As Integer
        Dim oInvoice As New InvoiceDataAcces
        ID = oInvoice.InsertDriverDispatch(OrderNo, D_Address, D_PhoneNo, D_Date, D_Time, Status, DriverID, DriverName, NetTotal1, CustID, CustName)
        Return ID
    End Function
    ''' <summary>
    ''' IsDelete defaults to False and is passed through to the data layer as given.
    ''' </summary>
    Public Function UpdateDriversAvailable(ID As Integer, Status As Integer, Optional IsDelete As Boolean = False) As Integer
        Dim ID1 As Integer
        Dim oInvoice As New InvoiceDataAcces
        ID1 = oInvoice.UpdateDriversAvailable(ID, Status, IsDelete)
        Return ID1
    End Function
    Public Function InsertDriversAvailable(ID As Integer, DriverName As String, Status As Integer) As Integer
        Dim ID0 As Integer
        Dim oInvoice As New InvoiceDataAcces
        ID0 = oInvoice.InsertDriversAvailable(ID, DriverName, Status)
        Return ID0
    End Function

    ''' <summary>
    ''' The shared lookups hold no instance state and go straight to the shared members of
    ''' InvoiceDataAcces.
    ''' </summary>
    Public Shared Function GetLastInvoiceNo() As Integer
        Return InvoiceDataAcces.GetLastInvoiceNo()
    End Function

    Public Shared Function GetCustomerIdOfInvoice(ByVal lastInvNo As Integer) As Integer
        Return InvoiceDataAcces.GetCustomerIdOfInvoice(lastInvNo)
    End Function

    Public Shared Function GetInformationInvoiceForLScreenFromSlaveInvoice(Inv_Id As Integer) As DataTable
        Return InvoiceDataAcces.GetInformationInvoiceForLScreenFromSlaveInvoice(Inv_Id)
    End Function
    Public Shared Function GetInvoiceMasterInformationByInvNO(ByVal InvNo As Integer, Optional ByVal CompID As Integer = -1, Optional ByVal BranchID As Integer = -1) As System.Data.DataTable
        ' A company or branch of -1 means "not given" and is replaced by the global r_CompID or
        ' r_BranchID. For example, CompID 3 with BranchID omitted queries company 3 in branch
        ' r_BranchID.
        Return InvoiceDataAcces.GetInvoiceMasterInformationByInvNO(InvNo, If(CompID = -1, PrintCrystalReport.r_CompID, CompID), If(BranchID = -1, PrintCrystalReport.r_BranchID, BranchID))
    End Function
    Public Shared Function GetInvoiceSlaveInformationByInvNO(ByVal InvNo As Integer, Optional ByVal CompID As Integer = -1, Optional ByVal BranchID As Integer = -1) As DataTable
        ' Uses the same -1 substitution as the master lookup above, so master and slave rows of
        ' one invoice come from the same company and branch.
        Return InvoiceDataAcces.GetInvoiceSlaveInformationByInvNO(InvNo, If(CompID = -1, PrintCrystalReport.r_CompID, CompID), If(BranchID = -1, PrintCrystalReport.r_BranchID, BranchID))
    End Function
    ''' <summary>
    ''' qrBytes and InvoiceNo have no declared type, so they arrive as Object and are handed on as
    ''' they are.
    ''' </summary>
    Public Shared Function Update_QRAfterTransferInvoiceNewToTax(qrBytes, InvoiceNo) As Boolean
        Return InvoiceDataAcces.Update_QRAfterTransferInvoiceNewToTax(qrBytes, InvoiceNo)
    End Function
    Public Shared Function Update_QRAfterTransferInvoiceReturnToTax(qrBytes, InvoiceNo) As Boolean
        Return InvoiceDataAcces.Update_QRAfterTransferInvoiceReturnToTax(qrBytes, InvoiceNo)
    End Function
    Public Function UpdateDriverDispatch(OrderNo As String, D_OutTime As String, Status As Integer, DriverID As Integer, DriverName As String) As Integer
        Dim ID3 As Integer
        Dim oInvoice As New InvoiceDataAcces
        ID3 = oInvoice.UpdateDriverDispatch(OrderNo, D_OutTime, Status, DriverID, DriverName)
        Return ID3
    End Function
    Public Function UpdateDriverID(OrderNo As String, DriverID As Integer) As Integer
        Dim ID4 As Integer
        Dim oInvoice As New InvoiceDataAcces
        ID4 = oInvoice.UpdateDriverID(OrderNo, DriverID)
        Return ID4
    End Function

    ''' <summary>
    ''' Saves the master record of a new invoice. It stamps the sell date, time and year on the
    ''' instance, counts the P1 rows, and returns whatever AddNew_MasterInvoice returns;
    ''' AddNew_SalveInv treats exactly 1 as success. The payment type sent is the iPaymenttype
    ''' argument, which is -1 when omitted.
    ''' </summary>
    Public Function AddNew_Invoice(ByVal iInvoice_No As String, dt As DataTable, GiftId As String, GiftValue As String, StoreNo As Integer, ByVal point_No As Integer, CardType As String, CustomerCardNo As String,
                                   CustomerPointCount As String, CustomerPointPayed As String, PointValue As String, ByVal N_Set As Integer, Cust_CarNumber As String, ByVal CarOdometer As Double,
                                   CompID As Integer, ByVal TableNRIDBlack As Integer, Bypass As Boolean, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean,
                                   Optional iPaymenttype As Integer = -1, Optional VisitrsNo As Integer = -1, Optional ID_Transaction As Integer = -1) As Integer

        Dim oInvoice As New InvoiceDataAcces
        iSell_Date = Date.Now
        iSell_Time = Date.Now
        iYear = Date.Now.Year
        '========================Get count
        Dim rowP1(), rowP2() As DataRow
        ' A row with IsReplP1P2 = 0 is a P1 row. Only the P1 count reaches the data layer, as
        ' N_Master. For example, five rows with two of them flagged 1 give N_Master = 3.
        rowP1 = dt.Select("IsReplP1P2 = 0") ' P1 items   
        rowP2 = dt.Select("IsReplP1P2 = 1") ' P2 items    

        Dim N_Master As Integer = rowP1.Length
        ' An array length is zero or more, so this branch runs for every table, including one with
        ' no P1 rows. The master insert is therefore attempted every time.
        If rowP1.Length >= 0 Then
            ' The sell time properties set above and the Date.Now values passed here are read from
            ' the clock separately.
            AddNew_Invoice = oInvoice.AddNew_MasterInvoice(iInvoice_No, Date.Now, Date.Now, iPrint_copy, iCashier_No, point_No, iCompany_No, iBranch_No, StoreNo, iCustomer_No,
                                                           iYear, iPaid_Value, iPaymenttype, iInvoice_Status_No, iOrder_Type_No,
                                                           iDelivery_Man_No, iTax_free_Card_No, iGift_Card_No, iCheque_No, iCapten_No,
                                                           iDelivery_Status_No, iPayment_Value, nR_ID, dt, GiftId, GiftValue, CardType, CustomerCardNo,
                                                           CustomerPointCount, CustomerPointPayed, PointValue, N_Master, N_Set, Cust_CarNumber, CarOdometer, CompID, iBranch_No,
                                                           TableNRIDBlack, Bypass, TotalOfPointWithoutTax, ActiveCustPoint, VisitrsNo, ID_Transaction)

        Else
        End If

    End Function

    ''' <summary>
    ''' Mirror of AddNew_Invoice for an invoice that already exists. It calls Update_MasterInvoice,
    ''' sends the DtUpdate table, the branch and the quantity-change flag, and takes the payment
    ''' type from ipayment_type_No.
    ''' </summary>
    Public Function Update_Invoice(ByVal iInvoice_No As String, dt As DataTable, GiftId As String, GiftValue As String, StoreNo As Integer, ByVal point_No As Integer, CardType As String, CustomerCardNo As String,
                                   CustomerPointCount As String, CustomerPointPayed As String, PointValue As String, ByVal N_Set As Integer, Cust_CarNumber As String, ByVal CarOdometer As Double,
                                   DtUpdate As DataTable, CompID As Integer, BranchID As Integer, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean,
                                   Optional ChanhQtyWhenUpdate As Boolean = False) As Integer

        Dim oInvoice As New InvoiceDataAcces

        Dim N_Master As Integer

        ' The flag is copied into a local variable and passed on with its value unchanged.
        Dim ChanhQtyWhenUpdate_ As Boolean = ChanhQtyWhenUpdate
        iSell_Date = Date.Now
        iSell_Time = Date.Now
        iYear = Date.Now.Year

        '========================Get count
        Dim rowP1(), rowP2() As DataRow
        rowP1 = dt.Select("IsReplP1P2 = 0") ' P1 items   
        rowP2 = dt.Select("IsReplP1P2 = 1") ' P2 items    
        ' N_Master is the number of P1 rows, counted the same way as in AddNew_Invoice.
        N_Master = rowP1.Length
        If rowP1.Length >= 0 Then
            Update_Invoice = oInvoice.Update_MasterInvoice(iInvoice_No, Date.Now, Date.Now, iPrint_copy, iCashier_No, point_No, iCompany_No, iBranch_No, StoreNo, iCustomer_No,
                                                           iYear, iPaid_Value, ipayment_type_No, iInvoice_Status_No, iOrder_Type_No,
                                                           iDelivery_Man_No, iTax_free_Card_No, iGift_Card_No, iCheque_No, iCapten_No,
                                                           iDelivery_Status_No, iPayment_Value, nR_ID, dt, GiftId, GiftValue, CardType, CustomerCardNo,
                                                           CustomerPointCount, CustomerPointPayed, PointValue, N_Master, N_Set, Cust_CarNumber, CarOdometer,
                                                           DtUpdate, CompID, BranchID, TotalOfPointWithoutTax, ActiveCustPoint, ChanhQtyWhenUpdate_)

        Else
        End If
    End Function

    ''' <summary>
    ''' Temporary counterpart of AddNew_Invoice. It passes no black-table number, bypass flag,
    ''' visitor count or transaction ID, and it reads the payment type from ipayment_type_No.
    ''' </summary>
    Public Function AddNew_InvoiceTemp(ByVal iInvoice_No As String, dt As DataTable, GiftId As String, GiftValue As String, StoreNo As Integer, ByVal point_No As Integer, CardType As String, CustomerCardNo As String,
                                       CustomerPointCount As String, CustomerPointPayed As String, PointValue As String, ByVal N_Set As Integer, Cust_CarNumber As String, ByVal CarOdometer As Double,
                                       ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean) As Integer

        Dim oInvoice As New InvoiceDataAcces
        iSell_Date = Date.Now
        iSell_Time = Date.Now
        iYear = Date.Now.Year

        '========================Get count
        Dim rowP1(), rowP2() As DataRow
        rowP1 = dt.Select("IsReplP1P2 = 0") ' P1 items   
        rowP2 = dt.Select("IsReplP1P2 = 1") ' P2 items    

        Dim N_Master As Integer = rowP1.Length
        ' Val turns the length into a Double with the same count, and the test holds for every
        ' table.
        If Val(rowP1.Length) >= 0 Then
            AddNew_InvoiceTemp = oInvoice.AddNew_MasterInvoiceTemp(iInvoice_No, Date.Now, Date.Now, iPrint_copy, iCashier_No, point_No, iCompany_No, iBranch_No, StoreNo, iCustomer_No,
                                                           iYear, iPaid_Value, ipayment_type_No, iInvoice_Status_No, iOrder_Type_No,
                                                           iDelivery_Man_No, iTax_free_Card_No, iGift_Card_No, iCheque_No, iCapten_No,
                                                           iDelivery_Status_No, iPayment_Value, nR_ID, dt, GiftId, GiftValue, CardType, CustomerCardNo,
                                                           CustomerPointCount, CustomerPointPayed, PointValue, N_Master, N_Set, Cust_CarNumber, CarOdometer, TotalOfPointWithoutTax, ActiveCustPoint)

        Else
        End If

    End Function

    ''' <summary>
    ''' Creates the two data-access objects kept in fields for the lifetime of the instance.
    ''' </summary>
    Public Sub New()
        oInvoiceDataAcces = New InvoiceDataAcces
        oChangeQuantityDataAcces = New ChangeQuantityDataAcces
    End Sub

    ''' <summary>
    ''' Overload with untyped (Object) parameters that calls GetMaxInvoice. A call with two Integer
    ''' arguments binds to the more specific Integer overload further down, which calls
    ''' GetMaxInvoiceSh instead.
    ''' </summary>
    Public Shared Function MaxInvoice(ByVal CompId, ByVal BranchNo) As Integer
        Return InvoiceDataAcces.GetMaxInvoice(CompId, BranchNo)
    End Function

    '========================================================================================
    Public Function AddNew_SalveInv(ByRef dtInformation As DataTable, ByVal StoreNo As Integer, ByVal DeliveryValue As Double, ByVal GiftId As String, ByVal GiftValue As Double, ByVal point_No As Integer, ByVal CardType As String, ByVal CustomerCardNo As String,
                                    ByVal CustomerPointCount As String, ByVal CustomerPointPayed As String, ByVal PointValue As String, waterID As Integer,
                                    ByVal Cust_CarNumber As String, ByVal CarOdometer As Double, CompID As Integer, TableNRIDBlack As Integer, ByVal InvTransTaxType As Integer,
                                    ByVal LinkTransTax As String, ByVal UserNmTransTax As String, ByVal PasswordTransTax As String, Bypass As Boolean, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean,
                                    Optional ByVal iDelevry As Integer = -1, Optional ByVal iPaymenttype As Integer = -1, Optional ByVal VisitrsNo As Integer = -1, Optional ByVal OBranchNo As Integer = -1, Optional DoneAndSave As Boolean = False, Optional ByVal Delevry As Integer = 0, Optional ByVal CustumerID As Integer = 0, Optional ByVal NetTotal As Double = 0.0,
                                    Optional ByVal Driverdate As Date = Nothing, Optional ByVal DriverTime As String = "",
                                    Optional ByVal Addresess As String = "", Optional ByVal PhoneNo As String = "", Optional ByVal CustName As String = "",
                                    Optional ByVal ID_Transaction As Integer = -1, Optional ByVal _CompTaxID As String = "", Optional ByVal ClientID As String = "", Optional ByVal SecretKey As String = "") As Integer
        ' Entry point for saving a finished sale. It works out the next invoice number, refreshes
        ' the point number, sends the rows to AddNew_Invoice, and on success clears the rows and
        ' optionally writes dispatch and split-payment records.
        Dim oInvoice As New InvoiceDataAcces
        ' The next number is the highest stored number for CompID and OBranchNo plus one. If that
        ' maximum is 120, the invoice becomes 121. When OBranchNo is left at -1, -1 is passed as
        ' the branch.
        iInv_No = InvoiceDataAcces.GetMaxInvoice(CompID, OBranchNo)
        iInv_No += 1
        ' The point number comes from the point info of branch r_BranchID. If that lookup throws,
        ' the error is swallowed, ipoint_No keeps its earlier value, and the save continues.
        Try
            stPoint = clsShared.Get_PointInfo(PrintCrystalReport.r_BranchID)
            ipoint_No = stPoint.pointNo
        Catch ex As Exception
        End Try

        ' When the payment type is 11 or 8 and the customer number is 1000000, the rows pass
        ' through Rest.ResetTaxFreeIfEBT before saving, so the rows saved are the ones it leaves.
        If (iPaymenttype = 11 Or iPaymenttype = 8) And iCustomer_No = 1000000 Then
            Rest.ResetTaxFreeIfEBT(dtInformation)
        End If
        ' The master row gets ipoint_No rather than the point_No argument, and waterID is passed
        ' in AddNew_Invoice's N_Set position. Any result other than 1 leaves the caller's rows in
        ' place and returns 0.
        If AddNew_Invoice(iInv_No, dtInformation, GiftId, GiftValue, StoreNo, ipoint_No, CardType, CustomerCardNo,
                                                                   CustomerPointCount, CustomerPointPayed, PointValue, waterID, Cust_CarNumber, CarOdometer,
                                                                    CompID, TableNRIDBlack, Bypass, TotalOfPointWithoutTax, ActiveCustPoint, iPaymenttype, VisitrsNo, ID_Transaction) = 1 Then
            ' The caller's table is emptied only after a successful save, so the order grid starts
            ' empty for the next sale.
            dtInformation.Rows.Clear()
            If DoneAndSave Then
                ' A non-zero Delevry adds a dispatch row keyed by the new invoice number, with
                ' status 0, driver 0 and an empty driver name. UpdateDriverDispatch and
                ' UpdateDriverID can later change it by that order number.
                If Delevry <> 0 Then
                    oInvoice.InsertDriverDispatch(iInv_No, Addresess, PhoneNo, Driverdate, DriverTime, 0, 0, "", NetTotal,
                                                  CustumerID, CustName)
                End If

                ' Payment type 8 saves the rows of ODTPaymentType against the new invoice, point,
                ' OBranchNo and company, then disposes the table.
                If iPaymenttype = 8 Then
                    RestDataAcces.AddNew_MultiPayments(iPaymenttype, iInv_No, ODTPaymentType, ipoint_No, OBranchNo, CompID)
                    ODTPaymentType.Dispose()
                    iPaymenttype = -1
                End If

            End If

            ' The return values of the dispatch and split-payment calls are not checked; once the
            ' master save returned 1, this method returns 1.
            Return 1
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' The points card and invoice number default to "" and 0 and are passed unchanged to the
    ''' shared CalcPoints.
    ''' </summary>
    Public Function CalcPoints(Optional ByVal PointsCard As Object = "", Optional ByVal Invoice_No As Object = 0) As Integer
        Dim oInvoiceDataAcces As New InvoiceDataAcces
        Return InvoiceDataAcces.CalcPoints(PointsCard, Invoice_No)
    End Function

    ''' <summary>
    ''' Clears the item fields and also the point, branch, company and paid total. Customer,
    ''' cashier, payment type, payment value, card numbers and table number keep their values.
    ''' </summary>
    Public Sub ResetValues()
        _iInv_No = 0
        _ipoint_No = 0
        _iBranch_No = 0
        _iItem_Barcode = ""
        _iUnit_Price = 0
        _iQty = 0
        _iItem_Cost = 0
        _iDiscount_Per = 0
        _iTax_Per = 0
        _iProducts_Desc = ""
        _iService_Per = 0
        _iSub_Cat_ID = 0
        _iSell_Price = 0
        _iserial = False
        _iPaid_Value = 0
        _iCompany_No = 0
    End Sub
    ''' <summary>
    ''' Both parameters are untyped and go unchanged to UpdateSlaveInvoice, whose result is
    ''' returned.
    ''' </summary>
    Public Function Update_Salve(iInvoice_No, ByVal dtInformation) As Integer
        Dim oInvoice As New InvoiceDataAcces
        Return oInvoice.UpdateSlaveInvoice(iInvoice_No, dtInformation)
    End Function
    ''' <summary>
    ''' Saves a temporary invoice. It first totals the P1 rows with offer-bundle pricing into
    ''' iPaid_Value and adjusts iPayment_Value, then takes the next temporary number for BranchID,
    ''' reads the point number from Pos.txt, and calls AddNew_InvoiceTemp. On a result of 1 it
    ''' clears the rows and returns 1.
    ''' </summary>
    Public Function AddNew_SalveInvTemp(ByRef dtInformation As DataTable, ByVal StoreNo As Integer, ByVal DeliveryValue As Double, ByVal GiftId As String, ByVal GiftValue As Double, ByVal point_No As Integer, ByVal CardType As String, ByVal CustomerCardNo As String,
                                         ByVal CustomerPointCount As String, ByVal CustomerPointPayed As String, ByVal PointValue As String, waterID As Integer,
                                         ByVal Cust_CarNumber As String, ByVal CarOdometer As Double, ByVal BranchID As Integer, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean, Optional ByVal iDelevry As Integer = -1) As Integer

        Dim oInvoice As New InvoiceDataAcces
        Dim oldPaid_Value As Double
        Dim TPrice As Double = 0
        For i = 0 To dtInformation.Rows.Count - 1
            ' P2 rows (IsReplP1P2 True) add nothing to the total.
            If dtInformation.Rows(i)("IsReplP1P2") = False Then

                Dim offerBundles As Double = 0
                Dim leftoverQty As Double = 0
                If Val(dtInformation.Rows(i)("OfferQty").ToString()) > 0 Then
                    ' Fix truncates, so offerBundles is the number of whole offer bundles and leftoverQty is
                    ' the units left at the normal price. Example: Quantity 7 with OfferQty 3
                    ' gives offerBundles = 2 and leftoverQty = 1. Quantity 2 gives 0 bundles and 2 leftover
                    ' units.
                    offerBundles = Fix(Val(dtInformation.Rows(i)("Quantity")) / Val(dtInformation.Rows(i)("OfferQty")))
                    leftoverQty = Val(dtInformation.Rows(i)("Quantity")) - offerBundles * Val(dtInformation.Rows(i)("OfferQty"))
                Else
                    offerBundles = 0
                    leftoverQty = Val(dtInformation.Rows(i)("Quantity"))
                End If

                ' Each whole bundle is charged at OfferPrice. With 2 bundles and OfferPrice 10,
                ' this adds 20.
                If offerBundles > 0 Then
                    TPrice = TPrice + (Val(dtInformation.Rows(i)("OfferPrice")) * offerBundles)
                End If
                ' If the expression below throws, that row's leftover part is left out of TPrice,
                ' while any bundle price already added stays in.
                Try
                    ' With at least one full offer bundle, tax on the leftover units is worked out
                    ' from the Tax column, as in Update_SalveInv. Below one bundle TaxV is added.
                    If Val(dtInformation.Rows(i)("OfferQty").ToString()) > 0 And offerBundles > 0 Then
                        ' Worked example with Quantity 7, OfferQty 3, OfferPrice 10, SalePrice 4,
                        ' Tax 0.1 and no services or discount: the bundles added 20, this line
                        ' adds 4 + 0.4, and the row totals 24.4. The Tax cell is multiplied
                        ' directly, without Val.
                        TPrice = TPrice + (Val(dtInformation.Rows(i)("SalePrice")) * leftoverQty + Val(dtInformation.Rows(i)("ServicesV")) - Val(dtInformation.Rows(i)("DiscountV")) + (leftoverQty * Val(dtInformation.Rows(i)("SalePrice"))) * dtInformation.Rows(i)("Tax"))
                    Else
                        ' With no whole bundle, the full quantity is charged at SalePrice plus the
                        ' stored TaxV and ServicesV minus DiscountV. For example, Quantity 2,
                        ' SalePrice 4 and TaxV 0.8 give 8.8.
                        TPrice = TPrice + (Val(dtInformation.Rows(i)("SalePrice")) * leftoverQty + Val(dtInformation.Rows(i)("TaxV")) + Val(dtInformation.Rows(i)("ServicesV")) - Val(dtInformation.Rows(i)("DiscountV")))
                    End If

                Catch ex As Exception

                End Try
            End If
        Next

        ' The previous total is kept before being replaced, because the payment adjustment below
        ' needs both values.
        oldPaid_Value = Me.iPaid_Value
        Me.iPaid_Value = TPrice

        If Me.iPaid_Value <> oldPaid_Value Then
            ' Both branches apply the same formula. With iPayment_Value 100, an old total of 0,
            ' TPrice 24.4 and DeliveryValue 5, the result is 70.6. A second call with the same
            ' rows gives 65.6, because the delivery value is subtracted again on each call.
            Me.iPayment_Value = Me.iPayment_Value + oldPaid_Value - TPrice - DeliveryValue
        Else
            Me.iPayment_Value = Me.iPayment_Value + oldPaid_Value - TPrice - DeliveryValue
        End If

        ' Temporary invoices have their own numbering per branch. A stored maximum of 41 gives 42.
        iInv_No = oInvoice.GetMaxInvoiceTemp(BranchID)
        iInv_No += 1
        Try
            ' The first line of Pos.txt in the current directory replaces point_No. A missing file
            ' or a line that cannot become an Integer throws, the error is caught, and the
            ' argument value is kept.
            Dim sr As StreamReader = New StreamReader(System.IO.Directory.GetCurrentDirectory & "\Pos.txt")
            Dim posT As String = sr.ReadLine
            sr.Close()
            point_No = posT
        Catch ex As Exception
        End Try
        If AddNew_InvoiceTemp(iInv_No, dtInformation, GiftId, GiftValue, StoreNo, point_No, CardType, CustomerCardNo,
                                                                   CustomerPointCount, CustomerPointPayed, PointValue, waterID, Cust_CarNumber, CarOdometer, TotalOfPointWithoutTax, ActiveCustPoint) = 1 Then
            ' As in AddNew_SalveInv, the rows are cleared only on a result of 1.
            dtInformation.Rows.Clear()
            Return 1
        Else
            Return 0
        End If
    End Function
#Region "offerprice"
    ''' <summary>
    ''' Filled from the row's TotalPrice cell in AddNew_SlaveWTable and sent with each waiter-table
    ''' row.
    ''' </summary>
    Private _OfferPrice As Double = 0
    Public Property OfferPrice() As Double
        Get
            Return _OfferPrice
        End Get
        Set(ByVal Value As Double)
            _OfferPrice = Value
        End Set
    End Property
#End Region
#Region "offerqty"
    ''' <summary>
    ''' Filled from the row's OfferQty cell in AddNew_SlaveWTable.
    ''' </summary>
    Private _Offerqty As Double = 0
    Public Property Offerqty() As Double
        Get
            Return _Offerqty
        End Get
        Set(ByVal Value As Double)
            _Offerqty = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Writes one table-order row per data row for iTable_No, for the waiter screen. The item
    ''' properties serve as scratch state for each row, and the waiter, set, car and customer values
    ''' are the same for every row.
    ''' </summary>
    Public Sub AddNew_SlaveWTable(ByRef dtInformation As DataTable, ByVal CustomerName As String, ByVal WithService As Boolean,
                                  ByVal TableOrder_No As Integer, ByVal WaterID As Integer, ByVal TabelSetNo As Integer, ByVal Mt As Integer, ByVal Cust_CarNumber As String, ByVal OldCarOdometer As Double, ByVal CurrentCarOdometer As Double, ByVal CustomerID As Integer, ByVal WaiterIdBeforeSpliit As Integer, ByVal BranchID As Integer)
        Dim oInvoice As New InvoiceDataAcces
        Dim IsDispatch As Boolean
        ' IsDispatch is True only when GetTableOrders returns 0 for this table. It is read before
        ' any delete, so it reflects the orders stored before this call.
        If oInvoice.GetTableOrders(iTable_No) = 0 Then IsDispatch = True Else IsDispatch = False
        ' Mt = 0 replaces the table's stored orders by deleting them first, using the global
        ' company and CallCenter False. Any other Mt keeps the stored orders and writes the rows
        ' under the waiter from before the split.
        If Mt = 0 Then
            oInvoice.DeleteTableOrders(iTable_No, BranchID, PrintCrystalReport.r_CompID, False)
        Else
            WaterID = WaiterIdBeforeSpliit
        End If
        Dim PItemID As String
        For i = 0 To dtInformation.Rows.Count - 1
            Me.iItem_Barcode = dtInformation.Rows(i)("Barcode")
            Me.iProducts_Desc = dtInformation.Rows(i)("ItemName")
            Me.iSub_Cat_ID = dtInformation.Rows(i)("G_ID")
            Me.iUnit_Price = dtInformation.Rows(i)("Unit_No")
            Me.iQty = dtInformation.Rows(i)("Quantity")
            Me.iService_Per = dtInformation.Rows(i)("Services")
            Me.iSell_Price = dtInformation.Rows(i)("SalePrice")
            Me.iItem_Cost = dtInformation.Rows(i)("P_Cost")
            ' Any non-null NumberOfPrint, including 0, becomes 1.
            If dtInformation.Rows(i)("NumberOfPrint").Equals(DBNull.Value) Then
                Me.iNumberOfPrint = 0
            Else
                Me.iNumberOfPrint = 1
            End If
            ' Unlike the other two loops, this one always uses the table number and never reads an
            ' OldHoldNumber cell.
            Me.iOldHoldNumber = iTable_No
            If dtInformation.Rows(i)("QtyInHold").Equals(DBNull.Value) Then
                Me.iQtyInHold = iQty
            Else
                Me.iQtyInHold = dtInformation.Rows(i)("QtyInHold")
            End If
            Me.iDiscount_Per = dtInformation.Rows(i)("Discount")
            PItemID = dtInformation.Rows(i)("P_ID")

            If dtInformation.Rows(i)("Tax") <> -1 Then
                Me.iTax_Per = dtInformation.Rows(i)("Tax")
            Else
                Me.iTax_Per = 0
            End If
            Me.iserial = True
            Me.OfferPrice = dtInformation.Rows(i)("TotalPrice")
            Me.Offerqty = dtInformation.Rows(i)("OfferQty")
            ' For example, the first of four rows gets 4 and the last gets 1.
            Me.IndexRowHold = dtInformation.Rows.Count - i
            oInvoice.AddNew_SlaveWTable(Me.iSell_Price, Me.iTable_No, Me.iItem_Barcode, Me.iProducts_Desc, Me.iSub_Cat_ID, Me.iUnit_Price, Me.iQty,
                                        Me.iService_Per, Me.iItem_Cost, Me.iDiscount_Per, Me.iTax_Per, Me.iserial,
                                            dtInformation.Rows(i)("Price_Type"), PItemID, Me.iNumberOfPrint, Me.iOldHoldNumber, Me.iQtyInHold, Me.IndexRowHold,
                                            dtInformation.Rows(i)("isFamilyCombo"), CustomerName, WithService, TableOrder_No, WaterID,
                                           TabelSetNo, Cust_CarNumber, OldCarOdometer, CurrentCarOdometer, CustomerID, Me.OfferPrice, Me.Offerqty, IsDispatch, BranchID)
        Next
    End Sub
    ''' <summary>
    ''' Replaces the stored orders of iTable_No with the given rows: it deletes them first, then
    ''' inserts one row per data row. WaterID defaults to -1 and no dispatch flag is sent.
    ''' </summary>
    Public Sub AddNew_SlaveTable(ByRef dtInformation As DataTable, ByVal CustomerName As String, ByVal WithService As Boolean,
                                  ByVal TableOrder_No As Integer, ByVal BranchID As Integer, ByVal CompID As Integer, Optional ByVal WaterID As Integer = -1)

        Dim oInvoice As New InvoiceDataAcces
        oInvoice.DeleteTableOrders(iTable_No, BranchID, CompID, False)
        Dim PItemID As String
        For i = 0 To dtInformation.Rows.Count - 1
            Me.iItem_Barcode = dtInformation.Rows(i)("Barcode")
            Me.iProducts_Desc = dtInformation.Rows(i)("ItemName")
            Me.iSub_Cat_ID = dtInformation.Rows(i)("G_ID")
            Me.iUnit_Price = dtInformation.Rows(i)("Unit_No")
            Me.iQty = dtInformation.Rows(i)("Quantity")
            Me.iService_Per = dtInformation.Rows(i)("Services")
            Me.iSell_Price = dtInformation.Rows(i)("SalePrice")
            Me.iItem_Cost = dtInformation.Rows(i)("P_Cost")
            If dtInformation.Rows(i)("NumberOfPrint").Equals(DBNull.Value) Then
                Me.iNumberOfPrint = 0
            Else
                Me.iNumberOfPrint = 1
            End If
            ' A row that carries its own hold number keeps it; otherwise the table number is used.
            If dtInformation.Rows(i)("OldHoldNumber").Equals(DBNull.Value) Then
                Me.iOldHoldNumber = iTable_No
            Else
                Me.iOldHoldNumber = dtInformation.Rows(i)("OldHoldNumber")
            End If
            If dtInformation.Rows(i)("QtyInHold").Equals(DBNull.Value) Then
                Me.iQtyInHold = iQty
            Else
                Me.iQtyInHold = dtInformation.Rows(i)("QtyInHold")
            End If

            Me.iDiscount_Per = dtInformation.Rows(i)("Discount")
            PItemID = dtInformation.Rows(i)("P_ID")
            If dtInformation.Rows(i)("Tax") <> -1 Then
                Me.iTax_Per = dtInformation.Rows(i)("Tax")
            Else
                Me.iTax_Per = 0
            End If
            Me.iserial = True
            ' Same end-counted position as in AddNew_SlaveWTable.
            Me.IndexRowHold = dtInformation.Rows.Count - i
            oInvoice.AddNew_SlaveTable(Me.iSell_Price, Me.iTable_No, Me.iItem_Barcode, Me.iProducts_Desc, Me.iSub_Cat_ID, Me.iUnit_Price, Me.iQty, Me.iService_Per, Me.iItem_Cost,
                                       Me.iDiscount_Per, Me.iTax_Per, Me.iserial, dtInformation.Rows(i)("Price_Type"),
                                       PItemID, Me.iNumberOfPrint, Me.iOldHoldNumber, Me.iQtyInHold, Me.IndexRowHold, dtInformation.Rows(i)("isFamilyCombo"), CustomerName,
                                       WithService, TableOrder_No, WaterID)
        Next
    End Sub
    ''' <summary>
    ''' Saves a delivery order in two phases. First it writes the rows for BranchCallCenterID,
    ''' stopping at the first failed row. Then, for a connected branch, it may copy the customer and
    ''' the order over a linked server. Returns True only if every step that ran succeeded.
    ''' </summary>
    Public Function AddNew_SlaveDTable(ByRef dtInformation As DataTable, ByVal CustomerName As String, ByVal WithService As Boolean,
                                      ByVal TableOrder_No As Integer, ByVal Phone1 As String, ByVal Phone2 As String, ByVal Cadress As String,
                                       ByVal Ddate As Date, ByVal Dtime As Date, ByVal Dinssu As String, ByVal Dnote As String, ByVal IPAdress As String, ByVal DbName As String, ByVal DbNameServer As String,
                                       ByVal CustomerID As Integer, ByVal IsLocalOrder As Boolean, ByVal PhoneNo As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal BranchCallCenterID As Integer) As Boolean

        Dim oInvoice As New InvoiceDataAcces
        Dim SucssedForLocal As Boolean = True
        Dim SucssedForCallCenterBranch As Boolean = True
        ' Both the delete and the inserts use BranchCallCenterID, not BranchID.
        oInvoice.DeleteDTableOrders(iTable_No, CompID, BranchCallCenterID)
        Dim PItemID As String
        For i = 0 To dtInformation.Rows.Count - 1
            Me.iItem_Barcode = dtInformation.Rows(i)("Barcode")
            Me.iProducts_Desc = dtInformation.Rows(i)("ItemName")
            Me.iSub_Cat_ID = dtInformation.Rows(i)("G_ID")
            Me.iUnit_Price = dtInformation.Rows(i)("Unit_No")
            Me.iQty = dtInformation.Rows(i)("Quantity")
            Me.iService_Per = dtInformation.Rows(i)("Services")
            Me.iSell_Price = dtInformation.Rows(i)("SalePrice")
            Me.iItem_Cost = dtInformation.Rows(i)("P_Cost")
            If dtInformation.Rows(i)("NumberOfPrint").Equals(DBNull.Value) Then
                Me.iNumberOfPrint = 0
            Else
                Me.iNumberOfPrint = 1
            End If
            If dtInformation.Rows(i)("OldHoldNumber").Equals(DBNull.Value) Then
                Me.iOldHoldNumber = iTable_No
            Else
                Me.iOldHoldNumber = dtInformation.Rows(i)("OldHoldNumber")
            End If
            If dtInformation.Rows(i)("QtyInHold").Equals(DBNull.Value) Then
                Me.iQtyInHold = iQty
            Else
                Me.iQtyInHold = dtInformation.Rows(i)("QtyInHold")
            End If
            Me.iDiscount_Per = dtInformation.Rows(i)("Discount")
            PItemID = dtInformation.Rows(i)("P_ID")
            If dtInformation.Rows(i)("Tax") <> -1 Then
                Me.iTax_Per = dtInformation.Rows(i)("Tax")
            Else
                Me.iTax_Per = 0
            End If
            Me.iserial = True
            Me.IndexRowHold = dtInformation.Rows.Count - i
            SucssedForCallCenterBranch = oInvoice.AddNew_SlaveDTable(Me.iSell_Price, Me.iTable_No, Me.iItem_Barcode, Me.iProducts_Desc, Me.iSub_Cat_ID, Me.iUnit_Price, Me.iQty, Me.iService_Per, Me.iItem_Cost,
                                       Me.iDiscount_Per, Me.iTax_Per, Me.iserial, dtInformation.Rows(i)("Price_Type"),
                                       PItemID, Me.iNumberOfPrint, Me.iOldHoldNumber, Me.iQtyInHold, Me.IndexRowHold, dtInformation.Rows(i)("isFamilyCombo"),
                                       CustomerName, WithService, TableOrder_No, Phone1, Phone2, Cadress, Ddate, Dtime, Dinssu, Dnote,
                                       CustomerID, IsLocalOrder, PhoneNo, CompID, BranchCallCenterID)

            ' Leaves the loop at the first row the data layer rejects. Rows written before it are
            ' not removed here, and the method returns False.
            If SucssedForCallCenterBranch = False Then Exit For
        Next
        If SucssedForCallCenterBranch = True Then

            'add the selected customer to table in The branch the order will delivered from
            'First check if the branch it is not connected branch in Linked Server
            '(if not connected branch must add the customer again *** becuace just data linked  *** in the linked server)
            'if not exist will add it ... if connected the customer in the connected branch will get the same data for this customer in the original branch
            Dim oBranch As New DataTable
            ' When the branch lookup returns no rows, nothing is copied and the result stays True.
            oBranch = Branchs.GetBranchsInformations_ByID(BranchCallCenterID, CompID)
            If oBranch.Rows.Count <> 0 Then
                ' Only whether IsConnected is null is tested. Any stored value, even False, counts
                ' as connected, while a null makes the method return False.
                If IIf(IsDBNull(oBranch.Rows(0)("IsConnected")), False, True) = True Then

                    Dim oCusomter As Customer
                    Dim dCustoemrInfo As New DataSet
                    Dim CustomerResult As Integer = 0
                    ' The customer row must exist. Rows(0) on an empty result throws, and nothing
                    ' in this method catches it.
                    dCustoemrInfo = Customer.SelectAll_CustomerInformationByID2(CustomerID)
                    ' The branch's IPAdress and DBName cells go through Decrypt before use, both
                    ' here and in the order copy below.
                    oCusomter = New Customer(dCustoemrInfo.Tables(0).Rows(0)("Cust_ID"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Grp_No"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_SSN"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Name"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Address"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Phone"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Fax"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Email"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Notes"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Contact_Person"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Contact_SSN"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Contact_Mobile"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Contact_Email"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Max"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Status_No"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Discount"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Cust_Pay_Type"),
                                       dCustoemrInfo.Tables(0).Rows(0)("NeedStamp"),
                                       dCustoemrInfo.Tables(0).Rows(0)("TaxType"),
                                       dCustoemrInfo.Tables(0).Rows(0)("PriceType"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Client_Identifier_ID"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Register_Date"),
                                       dCustoemrInfo.Tables(0).Rows(0)("PointsCard"),
                                       dCustoemrInfo.Tables(0).Rows(0)("StartDate"),
                                       dCustoemrInfo.Tables(0).Rows(0)("EndDate"),
                                       dCustoemrInfo.Tables(0).Rows(0)("Phone2"),
                                       dCustoemrInfo.Tables(0).Rows(0)("CityID"),
                                       dCustoemrInfo.Tables(0).Rows(0)("RegionID"),
                                       dCustoemrInfo.Tables(0).Rows(0)("BranchIDCallCenter"),
                                       dCustoemrInfo.Tables(0).Rows(0)("ExpirationCard"),
                                       dCustoemrInfo.Tables(0).Rows(0)("CVV2"),
                                       dCustoemrInfo.Tables(0).Rows(0)("country_ID"),
                                       dCustoemrInfo.Tables(0).Rows(0)("ZIP_ID"),
                                       dCustoemrInfo.Tables(0).Rows(0)("ApiVendor_id"),
                                       dCustoemrInfo.Tables(0).Rows(0)("BranchIDCallCenter"),
                                       Decrypt(oBranch.Rows(0)("IPAdress")),
                                       Decrypt(oBranch.Rows(0)("DBName")),
                                       dCustoemrInfo.Tables(0).Rows(0)("CompID"),
                                       "")
                    ' The copy happens only when the calling BranchID differs from the customer's
                    ' BranchIDCallCenter. When they are equal, the method returns True and the
                    ' rows stay where the first phase wrote them.
                    If BranchID <> dCustoemrInfo.Tables(0).Rows(0)("BranchIDCallCenter") Then
                        Try
                            ' An exception here sets CustomerResult to -1, so the order copy is
                            ' skipped and the method returns False.
                            CustomerResult = oCusomter.AddNewCustomer_LinkedServer()
                        Catch ex As Exception
                            CustomerResult = -1
                        End Try
                        ' AddNewCustomer_LinkedServer returning 0 means success. Any other value,
                        ' including -1 from a caught exception, skips the order copy.
                        If CustomerResult <> 0 Then
                            SucssedForCallCenterBranch = False
                        Else
                            ' After the rows are copied to the target branch, the copies stored
                            ' under BranchCallCenterID are deleted. The result of that delete is
                            ' not checked.
                            SucssedForCallCenterBranch = oInvoice.AddNewLinkedServer_SlaveDTable(iTable_No, Decrypt(oBranch.Rows(0)("IPAdress")),
                                                                   Decrypt(oBranch.Rows(0)("DBName")), DbNameServer, CompID, BranchCallCenterID)
                            If SucssedForCallCenterBranch = True Then
                                oInvoice.DeleteOrderLinkedServer_SlaveDTable(iTable_No, CompID, BranchCallCenterID)
                                SucssedForCallCenterBranch = True
                            Else
                                SucssedForCallCenterBranch = False
                            End If

                        End If
                    End If

                Else
                    SucssedForCallCenterBranch = False
                End If
            End If
        End If
        Return SucssedForCallCenterBranch
    End Function
    Public Shared Function Get_MinInvoiceNoTranferedToTax() As Integer
        Get_MinInvoiceNoTranferedToTax = InvoiceDataAcces.Get_MinInvoiceNoTranferedToTax
    End Function
    Public Function DeleteOrderLinkedServer_SlaveDTable(ByVal iTable_No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim oInvoice As New InvoiceDataAcces
        Return oInvoice.DeleteOrderLinkedServer_SlaveDTable(iTable_No, CompID, BranchID)
    End Function
    Public Shared Function CheckOrders() As DataTable
        Dim oInvoice As New InvoiceDataAcces
        ' Calls the shared CheckOrders and returns its table.
        CheckOrders = InvoiceDataAcces.CheckOrders()
    End Function
    '===================Get All data by PK================================================================
    Public Function Get_DSlaveTable() As DataTable
        Dim oInvoice As New InvoiceDataAcces
        ' Reads the delivery-order rows of iTable_No, so that property must be set first.
        Get_DSlaveTable = oInvoice.Get_DSlaveTable(iTable_No)
    End Function
    '===================Get All data by PK================================================================
    Public Function Get_SlaveTable(bSysIsAutoRepair) As DataTable
        Dim oInvoice As New InvoiceDataAcces
        ' The company and branch always come from the globals r_CompID and r_BranchID.
        Return oInvoice.Get_SlaveTable(iTable_No, bSysIsAutoRepair, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Function Get_DispatchDriversByStatus(ByVal Status) As DataTable
        Dim oInvoice As New InvoiceDataAcces
        Return oInvoice.Get_DispatchDriversByStatus(Status)
    End Function
    Public Function Get_ItemsByBarcodeNo(BarcodeNo) As Boolean
        Dim oInvoice As New InvoiceDataAcces
        Return oInvoice.Get_ItemsByBarcodeNo(BarcodeNo)
    End Function
    Public Function Get_Minuets(OrderNo) As DataTable
        Dim oInvoice As New InvoiceDataAcces
        Get_Minuets = oInvoice.Get_Minuets(OrderNo)
    End Function
    Public Function Get_DispatchOutDriversByDriverIDandStatus(DriverID, Status) As Integer
        Dim oInvoice As New InvoiceDataAcces
        Get_DispatchOutDriversByDriverIDandStatus = oInvoice.Get_DispatchOutDriversByDriverIDandStatus(DriverID, Status)
    End Function
    Public Function Get_DispatchOutDriversByDriverID(DriverID) As DataTable
        Dim oInvoice As New InvoiceDataAcces
        Get_DispatchOutDriversByDriverID = oInvoice.Get_DispatchOutDriversByDriverID(DriverID)
    End Function
    Public Function Get_DriversByStatus(ByVal Status) As DataTable
        Dim oInvoice As New InvoiceDataAcces
        Return oInvoice.Get_DriversByStatus(Status)
    End Function
    Public Function Get_DispatchItemsByOrderNo(ByVal OrderNo) As DataTable
        Dim oInvoice As New InvoiceDataAcces
        Return oInvoice.Get_DispatchItemsByOrderNo(OrderNo)
    End Function
    ''' <summary>
    ''' Call after an invoice has been saved. It returns the current order number, the highest
    ''' invoice number for the company and branch (the latest saved), and that invoice's rows,
    ''' through the ByRef arguments. The rows are read with fixed "Select All" filters for PosNo and
    ''' Sub_Cat_ID.
    ''' </summary>
    Public Sub PrintInvoice(ByRef OrderNumber As Integer, ByRef InvoiceNumber As Integer, ByRef dtAllAnformationAboutTheInvoice As DataTable, ByVal PosNo As Integer,
                            ByVal Sub_Cat_ID As Integer, ByVal CompId As Integer, ByVal BranchID As Integer)
        OrderNumber = oInvoiceDataAcces.Get_OrderNumber(CompId, BranchID)
        InvoiceNumber = InvoiceDataAcces.GetMaxInvoice(CompId, BranchID)
        dtAllAnformationAboutTheInvoice = SalesReportMakerDataAcces.dtGetSlaveInvInformation(InvoiceNumber, "Select All", " ",
                                                                                                      False, PosNo, "", "", Sub_Cat_ID, 0)

    End Sub
    ''' <summary>
    ''' Two Integer arguments bind to this overload rather than the Object one above.
    ''' </summary>
    Public Shared Function MaxInvoice(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return InvoiceDataAcces.GetMaxInvoiceSh(CompID, BranchID)
    End Function
    ''' <summary>
    ''' The cash-drawer wrappers pass their untyped arguments unchanged to the data layer.
    ''' </summary>
    Public Shared Function CashDrawe_Action(ByVal UserID) As Integer
        Return InvoiceDataAcces.CashDrawe_Action(UserID)
    End Function
    Public Shared Function CashDrawe_ActionSearch(ByVal StartDate, ByVal EndDate, ByVal StartTime, ByVal EndTime, ByVal UserID) As DataTable
        Return InvoiceDataAcces.CashDrawe_ActionSearch(StartDate, EndDate, StartTime, EndTime, UserID)

    End Function
    ''' <summary>
    ''' Passes the reference invoice and barcode to GetRQty and returns its integer result.
    ''' </summary>
    Public Shared Function GetRQty(ReferanceInvoiceNo As Integer, ItemBarcode As String) As Integer
        Return InvoiceDataAcces.GetRQty(ReferanceInvoiceNo, ItemBarcode)
    End Function
    ''' <summary>
    ''' Uses the data-access object made in the constructor, with CallCenter defaulting to False.
    ''' The iTable_No parameter hides the property of the same name.
    ''' </summary>
    Public Function DeleteTable(ByVal iTable_No, ByVal BranchID, ByVal CompID, Optional ByVal CallCenter = False)
        oInvoiceDataAcces.DeleteTableOrders(iTable_No, BranchID, CompID, CallCenter)
    End Function
    Public Function DeleteTempTableOrders(ByVal iTable_No)
        InvoiceDataAcces.DeleteTempTableOrders(iTable_No)
    End Function

    Public Shared Function Get_SlaveInvoice(InvoiceNo As Integer, point_No As Integer) As DataTable
        ' The company and branch come from the globals, as in Get_SlaveTable.
        Return InvoiceDataAcces.Get_SlaveInvoice(InvoiceNo, point_No, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function UserOfInvoice(InvoiceNo As Integer) As DataTable
        Return InvoiceDataAcces.UserOfInvoice(InvoiceNo)
    End Function
    ''' <summary>
    ''' The points-card wrappers up to InsertPointCounter pass the card number and counts as given.
    ''' </summary>
    Public Shared Function GetPointCard(ByVal PointCardNo As String) As DataTable
        Return InvoiceDataAcces.GetPointCard(PointCardNo)
    End Function
    Public Shared Function UpdateCustomerPoints_PointsBack(ByVal PointCardNo As String, ByVal TotalOfPoint As String) As Boolean
        Return InvoiceDataAcces.UpdateCustomerPoints_PointsBack(PointCardNo, TotalOfPoint)
    End Function
    Public Shared Function GetCountPoint(ByVal PointCardNo As String) As DataTable
        Return InvoiceDataAcces.GetCountPoint(PointCardNo)
    End Function
    Public Shared Function UpdatePointCounter(ByVal CountPoint, ByVal PointCardNo) As Integer
        Return InvoiceDataAcces.UpdatePointCounter(CountPoint, PointCardNo)
    End Function
    Public Shared Function InsertPointCounter(ByVal CountPoint, ByVal PointCardNo) As Integer
        Return InvoiceDataAcces.InsertPointCounter(CountPoint, PointCardNo)
    End Function
    Public Shared Function GetInvoiceInformation(ByVal InvoiceNo As Integer, SalePriceType As Integer, ByVal WithTax As Boolean) As DataTable
        ' The company and branch are taken from the globals; the price type and tax flag come from
        ' the caller.
        Return InvoiceDataAcces.GetInvoiceInformation(InvoiceNo, SalePriceType, WithTax, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function GetMaxOrderNo(ByVal TableNo As Integer) As Integer
        Return InvoiceDataAcces.GetMaxOrderNo(TableNo)
    End Function
    Public Shared Function GetMaxDOrderNo(ByVal TableNo As Integer) As Integer
        Return InvoiceDataAcces.GetMaxDOrderNo(TableNo)
    End Function

    Public Shared Function AddNew_DTabel() As Integer
        ' Returns the value of AddNew_DTabel2.
        Return InvoiceDataAcces.AddNew_DTabel2
    End Function
    Public Shared Function UpdateIsSelectSlaveInv(ByVal InvoiceNo As Integer, ByVal IsSelect As Integer, ByVal RowIndex As Integer)
        InvoiceDataAcces.UpdateIsSelectSlaveInv(InvoiceNo, IsSelect, RowIndex)
    End Function
    ''' <summary>
    ''' CheckReSequenceInvoices returns an integer from the data layer; ReSequenceInvoices below
    ''' runs the renumbering itself.
    ''' </summary>
    Public Shared Function CheckReSequenceInvoices() As Integer
        Return InvoiceDataAcces.CheckReSequenceInvoices
    End Function
    Public Shared Function ReSequenceInvoices()
        InvoiceDataAcces.ReSequenceInvoices()
    End Function
    ''' <summary>
    ''' Updates the existing invoice p1. It totals the rows and adjusts the payment value exactly as
    ''' AddNew_SalveInvTemp does, reads the point number from Pos.txt, and calls Update_Invoice. The
    ''' rows are cleared and 1 is returned only when that call returns 1.
    ''' </summary>
    Public Function Update_SalveInv(ByVal p1 As Integer, ByRef dtInformation As DataTable, ByVal StoreNo As Integer, ByVal DeliveryValue As Double, ByVal GiftId As String, ByVal GiftValue As Double, ByVal point_No As Integer, ByVal CardType As String, ByVal CustomerCardNo As String,
                                    ByVal CustomerPointCount As String, ByVal CustomerPointPayed As String, ByVal PointValue As String, waterID As Integer, ByVal Cust_CarNumber As String, ByVal CarOdometer As Double, ByVal DtUpdate As DataTable,
                                    CompID As Integer, BranchID As Integer, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean,
                                    Optional ByVal iDelevry As Integer = -1,
                                    Optional ChanhQtyWhenUpdate As Boolean = False) As Integer
        Dim oInvoice As New InvoiceDataAcces
        Dim oldPaid_Value As Double
        Dim TPrice As Double = 0
        Dim Qty As Integer = 0
        Dim ChanhQtyWhenUpdate_ As Boolean = ChanhQtyWhenUpdate
        For i = 0 To dtInformation.Rows.Count - 1
            ' The total is built the same way as in AddNew_SalveInvTemp.
            If dtInformation.Rows(i)("IsReplP1P2") = False Then
                Dim offerBundles As Double = 0
                Dim leftoverQty As Double = 0
                If Val(dtInformation.Rows(i)("OfferQty").ToString()) > 0 Then
                    offerBundles = Fix(Val(dtInformation.Rows(i)("Quantity")) / Val(dtInformation.Rows(i)("OfferQty")))
                    leftoverQty = Val(dtInformation.Rows(i)("Quantity")) - offerBundles * Val(dtInformation.Rows(i)("OfferQty"))
                Else
                    offerBundles = 0
                    leftoverQty = Val(dtInformation.Rows(i)("Quantity"))
                End If

                If offerBundles > 0 Then
                    TPrice = TPrice + (Val(dtInformation.Rows(i)("OfferPrice")) * offerBundles)
                End If
                Try
                    If Val(dtInformation.Rows(i)("OfferQty").ToString()) > 0 And offerBundles > 0 Then

                        ' Tax on the leftover units only. With 1 unit left, SalePrice 4 and Tax
                        ' 0.1, this is 0.4.
                        Dim taxWhenOfferAndSlidingScale As Double = (leftoverQty * Val(dtInformation.Rows(i)("SalePrice"))) * dtInformation.Rows(i)("Tax")
                        ' Company.bCompUnderTaxStatuse is called, and both of its branches add the
                        ' same sum.
                        If Company.bCompUnderTaxStatuse() = True Then
                            TPrice = TPrice + (Val(dtInformation.Rows(i)("SalePrice")) * leftoverQty + Val(dtInformation.Rows(i)("ServicesV")) - Val(dtInformation.Rows(i)("DiscountV")) + taxWhenOfferAndSlidingScale)
                        Else
                            TPrice = TPrice + (Val(dtInformation.Rows(i)("SalePrice")) * leftoverQty + Val(dtInformation.Rows(i)("ServicesV")) - Val(dtInformation.Rows(i)("DiscountV")) + taxWhenOfferAndSlidingScale)
                        End If
                    Else
                        ' With no whole bundle, the stored TaxV is used, as in the temporary save.
                        TPrice = TPrice + (Val(dtInformation.Rows(i)("SalePrice")) * leftoverQty + Val(dtInformation.Rows(i)("TaxV")) + Val(dtInformation.Rows(i)("ServicesV")) - Val(dtInformation.Rows(i)("DiscountV")))


                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        oldPaid_Value = Me.iPaid_Value
        Me.iPaid_Value = TPrice
        If Me.iPaid_Value <> oldPaid_Value Then
            ' Same formula in both branches. DeliveryValue is subtracted on every call.
            Me.iPayment_Value = Me.iPayment_Value + oldPaid_Value - TPrice - DeliveryValue
        Else
            Me.iPayment_Value = Me.iPayment_Value + oldPaid_Value - TPrice - DeliveryValue
        End If

        ' No new number is taken; the invoice keeps the number the caller passed.
        iInv_No = p1
        Try
            Dim sr As StreamReader = New StreamReader(System.IO.Directory.GetCurrentDirectory & "\Pos.txt")
            Dim posT As String = sr.ReadLine
            sr.Close()
            ' As in AddNew_SalveInvTemp, a failed read of Pos.txt leaves the point_No argument in
            ' use.
            point_No = posT
        Catch ex As Exception
        End Try
        If Update_Invoice(iInv_No, dtInformation, GiftId, GiftValue, StoreNo, point_No, CardType, CustomerCardNo,
                                                                   CustomerPointCount, CustomerPointPayed, PointValue, waterID, Cust_CarNumber, CarOdometer, DtUpdate, CompID, BranchID, TotalOfPointWithoutTax, ActiveCustPoint, ChanhQtyWhenUpdate_) = 1 Then
            dtInformation.Rows.Clear()
            Return 1
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' The duplicate and repair wrappers below return the data layer's results unchanged.
    ''' </summary>
    Public Shared Function GetPayType(ByVal InvNo As Integer) As Integer
        Return InvoiceDataAcces.GetPayType(InvNo)
    End Function
    Public Shared Function GetDuplicateInvoices() As DataTable
        Return InvoiceDataAcces.GetDuplicateInvoices()
    End Function
    Public Shared Function DeleteDuplicateInvoice(ByVal Inv As Integer) As Integer
        Return InvoiceDataAcces.DeleteDuplicateInvoice(Inv)
    End Function
    Public Shared Function FixError() As Integer
        Return InvoiceDataAcces.FixError

    End Function
    ''' <summary>
    ''' Forwards the invoice number and returns the integer result.
    ''' </summary>
    Public Shared Function ChangeInvoiceToVisa(ByVal InvNo As Integer) As Integer
        Return InvoiceDataAcces.ChangeInvoiceToVisa(InvNo)
    End Function
    Public Shared Function GetIpPing(ByVal IpAddress As String) As Boolean

    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns Object. It hands all arguments, including the
    ''' ByRef TableSavedNo, to the data-layer method of the same name.
    ''' </summary>
    Public Function AddNew_SlaveWTableMasterBlack(ByRef dtInformation As DataTable, ByVal CustomerName As String, ByVal WithService As Boolean, ByVal WaterID As Integer, ByVal TabelSetNo As Integer, ByVal Mt As Integer, ByVal Cust_CarNumber As String, ByVal OldCarOdometer As Double, ByVal CurrentCarOdometer As Double, ByVal CustomerID As Integer, ByVal WaiterIdBeforeSpliit As Integer, ByVal CashierNo As Integer, ByVal PointNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal BlackStart As Integer, ByVal Store_No As Integer, ByVal GiftValue As String, ByVal CardType As String, ByVal CustomerCardNo As String, ByVal CustomerPointCount As String, ByVal CustomerPointPayed As String, ByVal PointValue As String, ByVal CarOdometer As Double, ByVal GiftId As String, ByVal TotalOfPointWithoutTax As String, ByVal ActiveCustPoint As Boolean, Optional ByRef TableSavedNo As Integer = 0)
        Dim oInvoice As New InvoiceDataAcces
        Return oInvoice.AddNew_SlaveWTableMasterBlack(dtInformation, CustomerName, WithService, WaterID, TabelSetNo, Mt, Cust_CarNumber, OldCarOdometer, CurrentCarOdometer, CustomerID, WaiterIdBeforeSpliit, CashierNo, PointNo, CompID, BranchID, BlackStart, Store_No, GiftValue, CardType, CustomerCardNo, CustomerPointCount, CustomerPointPayed, PointValue, CarOdometer, GiftId, TotalOfPointWithoutTax, ActiveCustPoint, TableSavedNo)
    End Function

    ''' <summary>
    ''' this function for get max number for Invoice Return by invoiceNo for Invoice Type 
    ''' </summary>
    ''' <param name="invoiceNo">invoice no</param>
    ''' <returns>Max number for Invoice Return</returns>
    Public Shared Function Get_ReturnIncoiceNo(invoiceNo As Integer) As Integer
        ' Same lookup as Get_ReturnInvcoiceNo, but with the company and branch taken from the
        ' globals.
        Return InvoiceDataAcces.Get_ReturnInvcoiceNo(invoiceNo, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function Get_ReturnInvcoiceNo(invoiceNo As Integer, CompID As Integer, BranchID As Integer) As Integer
        Return InvoiceDataAcces.Get_ReturnInvcoiceNo(invoiceNo, CompID, BranchID)
    End Function

    ''' <summary>
    ''' Friend, so only code in the same assembly can call this and the slave lookup below.
    ''' </summary>
    Friend Shared Function GetInvoiceMasterReturnInformationByInvNO(invoiceNo As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Return InvoiceDataAcces.GetInvoiceMasterReturnInformationByInvNO(invoiceNo, CompID, BranchID)
    End Function

    Friend Shared Function GetInvoiceSlaveReturnInformationByInvNO(invoiceNo As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Return InvoiceDataAcces.GetInvoiceSlaveReturnInformationByInvNO(invoiceNo, CompID, BranchID)
    End Function

End Class
