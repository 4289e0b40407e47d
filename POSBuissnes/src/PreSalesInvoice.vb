' Builds and saves a pending sales invoice in two stages. First, header values are set on an
' instance through its properties. Then AddNew_SalveInv picks the next invoice number, writes the
' master row, and writes one detail row for each line of a caller-supplied DataTable. The instance
' properties act as a scratch area: the loop overwrites the line-level ones for each row before
' passing them to PreSalesInvoiceDataAcces, so after the call they hold the last row's values.
' OfferPrice and OfferQty are shared, so they are common to every instance, and the shared delete
' and copy methods work on PrintCrystalReport's current company and branch.
Imports POSDataAccess

Public Class PreSalesInvoice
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
    ''' Card and cheque numbers default to the string "0", so an invoice that never sets them still
    ''' sends "0" rather than Nothing to the master row.
    ''' </summary>
    Private _iTax_free_Card_No As String = "0"
    Private _iGift_Card_No As String = "0"
    Private _iCheque_No As String = "0"
    Private _iPaid_Value As Double
    Private _iSell_Price As Double
    Private _Payment_Value As Double
    Private _iInv_No As Integer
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
    Private _iNumberOfPrint As Integer
    Private _iOldHoldNumber As Double
    Private _iQtyInHold As Double
    Private _IndexRowHold As Integer
    ''' <summary>
    ''' These are shared rather than per instance, so every PreSalesInvoice and every caller sees
    ''' the same offer values; AddNew_SalveInv overwrites them on each row.
    ''' </summary>
    Public Shared Property OfferPrice As Double = 0
    Public Shared Property OfferQty As Double = 0

    Private dtRelatedMaterialOfProduct As New DataTable
    Private dtInformationOfRelatedMaterial As New DataTable


    ''' <summary>
    ''' Sent to the master row as its own argument, separately from iPaid_Value; each keeps whatever
    ''' the caller set, and nothing links the two.
    ''' </summary>
    Public Property iPayment_Value() As Double
        Get
            Return _Payment_Value
        End Get
        Set(ByVal value As Double)
            _Payment_Value = value
        End Set
    End Property

    Public Property iPaid_Value() As Double
        Get
            Return _iPaid_Value
        End Get
        Set(ByVal Value As Double)
            _iPaid_Value = Value
        End Set


    End Property

    Public Property iCheque_No() As String
        Get
            Return _iCheque_No
        End Get
        Set(ByVal value As String)
            _iCheque_No = value
        End Set
    End Property
    Public Property iGift_Card_No() As String
        Get
            Return _iGift_Card_No
        End Get
        Set(ByVal value As String)
            _iGift_Card_No = value
        End Set
    End Property

    Public Property iTax_free_Card_No() As String
        Get
            Return _iTax_free_Card_No
        End Get
        Set(ByVal value As String)
            _iTax_free_Card_No = value
        End Set
    End Property

    Public Property iOrder_Type_No() As Integer
        Get
            Return _iOrder_Type_No
        End Get
        Set(ByVal value As Integer)
            _iOrder_Type_No = value
        End Set
    End Property

    Public Property iDelivery_Status_No() As Integer
        Get
            Return _iDelivery_Status_No
        End Get
        Set(ByVal value As Integer)
            _iDelivery_Status_No = value
        End Set
    End Property


    Public Property iCapten_No() As Integer
        Get
            Return _iCapten_No
        End Get
        Set(ByVal value As Integer)
            _iCapten_No = value
        End Set
    End Property


    Public Property iDelivery_Man_No() As Integer
        Get
            Return _iDelivery_Man_No
        End Get
        Set(ByVal value As Integer)
            _iDelivery_Man_No = value
        End Set
    End Property


    ''' <summary>
    ''' AddNew_Invoice takes its invoice number as a parameter with this same name, which hides the
    ''' property inside that method, so saving an invoice does not update it.
    ''' </summary>
    Public Property iInvoice_No() As Integer
        Get
            Return _iInvoice_No
        End Get
        Set(ByVal Value As Integer)
            _iInvoice_No = Value
        End Set
    End Property


    Public Property iInvoice_Status_No() As Integer
        Get
            Return _iInvoice_Status_No
        End Get
        Set(ByVal value As Integer)
            _iInvoice_Status_No = value
        End Set
    End Property


    Public Property ipayment_type_No() As Integer
        Get
            Return _ipayment_type_No
        End Get
        Set(ByVal value As Integer)
            _ipayment_type_No = value
        End Set
    End Property


    Public Property iYear() As Integer
        Get
            Return _iYear
        End Get
        Set(ByVal value As Integer)
            _iYear = value
        End Set
    End Property

    Public Property iCustomer_No() As Integer
        Get
            Return _iCustomer_No
        End Get
        Set(ByVal value As Integer)
            _iCustomer_No = value
        End Set
    End Property

    Public Property iStore_No() As Integer
        Get
            Return _iStore_No
        End Get
        Set(ByVal value As Integer)
            _iStore_No = value
        End Set
    End Property


    Public Property iBranch_No() As Integer
        Get
            Return _iBranch_No
        End Get
        Set(ByVal value As Integer)
            _iBranch_No = value
        End Set
    End Property


    Public Property iCompany_No() As Integer
        Get
            Return _iCompany_No
        End Get
        Set(ByVal value As Integer)
            _iCompany_No = value
        End Set
    End Property

    Public Property iPrint_copy() As Integer
        Get
            Return _iPrint_copy
        End Get
        Set(ByVal value As Integer)
            _iPrint_copy = value
        End Set
    End Property

    Public Property iCashier_No() As Integer
        Get
            Return _iCashier_No
        End Get
        Set(ByVal value As Integer)
            _iCashier_No = value
        End Set
    End Property


    Public Property ipoint_No() As Integer
        Get
            Return _ipoint_No
        End Get
        Set(ByVal value As Integer)
            _ipoint_No = value
        End Set
    End Property

    Public Property iSell_Date() As Date
        Get
            Return _iSell_Date
        End Get
        Set(ByVal value As Date)
            _iSell_Date = value
        End Set
    End Property

    Public Property iSell_Time() As Date
        Get
            Return _iSell_Time
        End Get
        Set(ByVal value As Date)
            _iSell_Time = value
        End Set
    End Property

    Public Property iserial() As Double
        Get
            Return _iserial
        End Get
        Set(ByVal value As Double)
            _iserial = value
        End Set
    End Property

    Public Property iTax_Per() As Double
        Get
            Return _iTax_Per
        End Get
        Set(ByVal value As Double)
            _iTax_Per = value
        End Set
    End Property

    Public Property iDiscount_Per() As Double
        Get
            Return _iDiscount_Per
        End Get
        Set(ByVal value As Double)
            _iDiscount_Per = value
        End Set
    End Property

    Public Property iItem_Cost() As Double
        Get
            Return _iItem_Cost
        End Get
        Set(ByVal value As Double)
            _iItem_Cost = value
        End Set
    End Property

    Public Property iService_Per() As Double
        Get
            Return _iService_Per
        End Get
        Set(ByVal value As Double)
            _iService_Per = value
        End Set
    End Property

    Public Property iQty() As Double
        Get
            Return _iQty
        End Get
        Set(ByVal value As Double)
            _iQty = value
        End Set
    End Property

    Public Property iUnit_Price() As Double
        Get
            Return _iUnit_Price
        End Get
        Set(ByVal value As Double)
            _iUnit_Price = value
        End Set
    End Property

    Public Property iSell_Price() As Double
        Get
            Return _iSell_Price
        End Get
        Set(ByVal Value As Double)
            _iSell_Price = Value
        End Set
    End Property

    Public Property iProducts_Desc() As String
        Get
            Return _iProducts_Desc
        End Get
        Set(ByVal value As String)
            _iProducts_Desc = value
        End Set
    End Property


    Public Property iSub_Cat_ID() As Integer
        Get
            Return _iSub_Cat_ID
        End Get
        Set(ByVal value As Integer)
            _iSub_Cat_ID = value
        End Set
    End Property

    Public Property iItem_Barcode() As String
        Get
            Return _iItem_Barcode
        End Get
        Set(ByVal Value As String)
            _iItem_Barcode = Value
        End Set
    End Property


    ''' <summary>
    ''' Set by AddNew_SalveInv to the newly chosen number, so after a save it holds the number used
    ''' for the master row and all detail rows.
    ''' </summary>
    Public Property iInv_No() As Integer
        Get
            Return _iInv_No
        End Get
        Set(ByVal Value As Integer)
            _iInv_No = Value
        End Set
    End Property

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
    Public Property IndexRowHold() As Integer
        Get
            Return _IndexRowHold
        End Get
        Set(ByVal Value As Integer)
            _IndexRowHold = Value
        End Set
    End Property
    ''' <summary>
    ''' Writes the master row. The parameter is untyped, so it arrives as Object and shadows the
    ''' iInvoice_No property. Sell date, time and year are stamped from the current clock on this
    ''' instance, while the master row gets its own Date.Now reads, which can differ from the stored
    ''' properties by a few ticks.
    ''' </summary>
    Public Sub AddNew_Invoice(ByVal iInvoice_No)
        Dim objInvoiceDataAcces As New PreSalesInvoiceDataAcces
        iSell_Date = Date.Now
        iSell_Time = Date.Now
        iYear = Date.Now.Year
        ' Header values come from the properties, which must be set before this call; any integer
        ' header value the caller did not set goes as 0.
        objInvoiceDataAcces.AddNew_MasterInvoice(iInvoice_No, Date.Now, Date.Now, iPrint_copy, iCashier_No, ipoint_No, iCompany_No, iBranch_No, iStore_No, iCustomer_No, iYear, iPaid_Value, ipayment_type_No, iInvoice_Status_No, iOrder_Type_No, iDelivery_Man_No, iTax_free_Card_No, iGift_Card_No, iCheque_No, iCapten_No, iDelivery_Status_No, iPayment_Value, nR_ID)
    End Sub
    ''' <summary>
    ''' Saves a whole pending invoice. The table is taken ByRef but never reassigned, so the
    ''' caller's reference is unchanged. Every row must carry each column read below, or
    ''' DataRow.Item throws ArgumentException.
    ''' </summary>
    Public Sub AddNew_SalveInv(ByRef dtInformation As DataTable, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim objInvoiceDataAcces As New PreSalesInvoiceDataAcces
        Dim objInvoice As New InvoiceDataAcces
        Dim i As Integer
        ' The next number is the company-and-branch maximum plus one: if GetMaxInvoice returns 57,
        ' the master row and every detail row are saved under 58.
        iInv_No = InvoiceDataAcces.GetMaxInvoice(CompID, BranchID)
        iInv_No += 1
        ' The master row is written before any detail row, so an empty table still produces a
        ' header with no lines.
        AddNew_Invoice(iInv_No)
        Dim rowIndex As Integer
        ' Each column value is converted implicitly into its matching property, so a DBNull or
        ' non-numeric value in a numeric column fails at that assignment and stops the loop
        ' partway.
        For i = 0 To dtInformation.Rows.Count - 1
            iItem_Barcode = dtInformation.Rows(i).Item("Barcode")
            iProducts_Desc = dtInformation.Rows(i).Item("ItemName")
            iSub_Cat_ID = dtInformation.Rows(i).Item("G_ID")
            iUnit_Price = dtInformation.Rows(i).Item("Unit_No")
            iQty = dtInformation.Rows(i).Item("Quantity")
            iService_Per = dtInformation.Rows(i).Item("Services")
            iDiscount_Per = dtInformation.Rows(i).Item("Discount")
            iSell_Price = dtInformation.Rows(i).Item("SalePrice")
            iItem_Cost = dtInformation.Rows(i).Item("P_Cost")
            ' The row index is kept in a local and sent with the detail row; it does not go into
            ' IndexRowHold.
            rowIndex = dtInformation.Rows(i).Item("IndexRow")
            ' Written to the shared offer properties, so other instances see this row's offer
            ' values until the next row replaces them.
            OfferPrice = dtInformation.Rows(i).Item("OfferPrice")
            OfferQty = dtInformation.Rows(i).Item("OfferQty")
            ' A tax of -1 is sent as 0; any other value, such as 5, is sent as it is, including
            ' other negative values.
            If dtInformation.Rows(i).Item("Tax") <> -1 Then
                iTax_Per = dtInformation.Rows(i).Item("Tax")
            Else
                iTax_Per = 0
            End If

            iserial = True
            ' All detail rows use iInv_No from above plus the explicit company and branch
            ' arguments, not PrintCrystalReport's shared IDs.
            objInvoiceDataAcces.AddNew_SalveInv(iInv_No, iItem_Barcode, iProducts_Desc, iSub_Cat_ID, iUnit_Price, iQty, iService_Per, iItem_Cost, iDiscount_Per, iTax_Per, iserial, iSell_Price, rowIndex, OfferPrice, OfferQty, CompID, BranchID)

        Next
    End Sub
    ''' <summary>
    ''' Forwards a delete scoped by PrintCrystalReport's company and branch IDs; it has no declared
    ''' return type, so the result comes back as Object, and callers decide its order relative to
    ''' DeleteProformaMastaer.
    ''' </summary>
    Public Shared Function DeleteProformaSales()
        Return PreSalesInvoiceDataAcces.DeleteProformaSales(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    ''' <summary>
    ''' Same company and branch scoping and Object result as DeleteProformaSales.
    ''' </summary>
    Public Shared Function DeleteProformaMastaer()
        Return PreSalesInvoiceDataAcces.DeleteProformaMastaer(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Hands the whole table to the data layer with the current company and branch IDs and returns
    ''' its Boolean result.
    ''' </summary>
    Public Shared Function InsertDataFromSlaveTableToPreInvoice(ByVal dT As DataTable) As Boolean
        Return PreSalesInvoiceDataAcces.InsertDataFromSlaveTableToPreInvoice(dT, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
End Class
