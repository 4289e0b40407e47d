' Records wasted and sample documents, whose kind is set by the MaterType value. AddNew_SalveInv
' reduces stock for an item table, takes the next master number for that kind and writes the
' header through AddNew_Invoice. It then writes one detail row per table row and empties the
' table. The instance properties form a plain holder of sale, payment and item values; the shared
' methods read none of them and take everything as parameters.
Imports POSDataAccess.MasterWastedAndSampleDataAccess
Public Class MasterWastedAndSample

    ''' <summary>
    ''' Both names are Integer fields; they back iInvoice_No and iTable_No.
    ''' </summary>
    Private _iInvoice_No, _iTable_No As Integer
    ''' <summary>
    ''' Backed by _Payment_Value, which lacks the i prefix that the other fields carry.
    ''' </summary>
    Public Property iPayment_Value As Double
        Get
            Return _Payment_Value
        End Get
        Set(value As Double)
            _Payment_Value = value
        End Set
    End Property
    Public Property iPaid_Value As Double
        Get
            Return _iPaid_Value
        End Get
        Set(value As Double)
            _iPaid_Value = value
        End Set
    End Property
    ''' <summary>
    ''' The property is Integer while its backing field is declared String. Each get therefore
    ''' converts the stored text to Integer, and each set stores the number as text. The same holds
    ''' for iGift_Card_No and iTax_free_Card_No.
    ''' </summary>
    Public Property iCheque_No As Integer
        Get
            Return _iCheque_No
        End Get
        Set(value As Integer)
            _iCheque_No = value
        End Set
    End Property
    Public Property iGift_Card_No As Integer
        Get
            Return _iGift_Card_No
        End Get
        Set(value As Integer)
            _iGift_Card_No = value
        End Set
    End Property
    Public Property iTax_free_Card_No As Integer
        Get
            Return _iTax_free_Card_No
        End Get
        Set(value As Integer)
            _iTax_free_Card_No = value
        End Set
    End Property
    ''' <summary>
    ''' The order type, delivery status, captain and delivery man numbers are plain Integers, and
    ''' their setters store any value as given.
    ''' </summary>
    Public Property iOrder_Type_No As Integer
        Get
            Return _iOrder_Type_No
        End Get
        Set(value As Integer)
            _iOrder_Type_No = value
        End Set
    End Property
    Public Property iDelivery_Status_No As Integer
        Get
            Return _iDelivery_Status_No
        End Get
        Set(value As Integer)
            _iDelivery_Status_No = value
        End Set
    End Property
    Public Property iCapten_No As Integer
        Get
            Return _iCapten_No
        End Get
        Set(value As Integer)
            _iCapten_No = value
        End Set
    End Property
    Public Property iDelivery_Man_No As Integer
        Get
            Return _iDelivery_Man_No
        End Get
        Set(value As Integer)
            _iDelivery_Man_No = value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from iInv_No; each property has its own field.
    ''' </summary>
    Public Property iInvoice_No As Integer
        Get
            Return _iInvoice_No
        End Get
        Set(value As Integer)
            _iInvoice_No = value
        End Set
    End Property

    Public Property iInvoice_Status_No As Integer
        Get
            Return _iInvoice_Status_No
        End Get
        Set(value As Integer)
            _iInvoice_Status_No = value
        End Set
    End Property


    Public Property ipayment_type_No As Integer
        Get
            Return _ipayment_type_No
        End Get
        Set(value As Integer)
            _ipayment_type_No = value
        End Set
    End Property

    Private _iInvoice_Status_No As Integer
    Private _ipayment_type_No As Integer

    Private _iDelivery_Man_No As Integer

    Private _iCapten_No As Integer

    Private _iDelivery_Status_No As Integer

    Private _iOrder_Type_No As Integer

    ''' <summary>
    ''' The single As String applies to all three names on this line.
    ''' </summary>
    Private _iTax_free_Card_No, _iGift_Card_No, _iCheque_No As String
    Private _iPaid_Value As Double
    Private _iSell_Price As Double
    Private _Payment_Value As Double


    Public Property iYear As Integer
        Get
            Return _iYear
        End Get
        Set(value As Integer)
            _iYear = value
        End Set
    End Property


    Public Property iCustomer_No As Integer
        Get
            Return _iCustomer_No
        End Get
        Set(value As Integer)
            _iCustomer_No = value
        End Set
    End Property
    Public Property iStore_No As Integer
        Get
            Return _iStore_No
        End Get
        Set(value As Integer)
            _iStore_No = value
        End Set
    End Property
    Public Property iBranch_No As Integer
        Get
            Return _iBranch_No
        End Get
        Set(value As Integer)
            _iBranch_No = value
        End Set
    End Property

    Public Property iCompany_No As Integer
        Get
            Return _iCompany_No
        End Get
        Set(value As Integer)
            _iCompany_No = value
        End Set
    End Property
    Public Property iPrint_copy As Integer
        Get
            Return _iPrint_copy
        End Get
        Set(value As Integer)
            _iPrint_copy = value
        End Set
    End Property
    Public Property iCashier_No As Integer
        Get
            Return _iCashier_No
        End Get
        Set(value As Integer)
            _iCashier_No = value
        End Set
    End Property
    Public Property ipoint_No As Integer
        Get
            Return _ipoint_No
        End Get
        Set(value As Integer)
            _ipoint_No = value
        End Set
    End Property

    ''' <summary>
    ''' Date and time are held as two full Date values in separate fields, and neither setter strips
    ''' the other part. A caller needing only one part must take it out itself.
    ''' </summary>
    Public Property iSell_Date As Date
        Get
            Return _iSell_Date
        End Get
        Set(value As Date)
            _iSell_Date = value
        End Set
    End Property
    Public Property iSell_Time As Date
        Get
            Return _iSell_Time
        End Get
        Set(value As Date)
            _iSell_Time = value
        End Set
    End Property


    ''' <summary>
    ''' The serial is held as a Double rather than an Integer.
    ''' </summary>
    Public Property iserial() As Double
        Get
            Return _iserial
        End Get
        Set(ByVal value As Double)
            _iserial = value
        End Set
    End Property

    ''' <summary>
    ''' Tax, discount and service values are stored exactly as set; nothing in this class applies,
    ''' limits or combines them.
    ''' </summary>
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

    ''' <summary>
    ''' The quantity is a Double so fractional amounts are kept, while iQtyInHold below is an
    ''' Integer.
    ''' </summary>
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
        Set(ByVal Value As Double)
            _iUnit_Price = Value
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

    Public Property iSub_Cat_ID As Integer
        Get
            Return _iSub_Cat_ID
        End Get
        Set(value As Integer)
            _iSub_Cat_ID = value
        End Set
    End Property


    Private _iSell_Date, _iSell_Time As Date
    Private _iPrint_copy As Integer
    Private _iCashier_No As Integer
    Private _ipoint_No As Integer
    Private _iCompany_No As Integer
    Private _iBranch_No As Integer
    Private _iStore_No As Integer

    Private _iCustomer_No As Integer

    Private _iYear As Integer

    Private _iItem_Barcode As String
    Public Property iItem_Barcode() As String
        Get
            Return _iItem_Barcode
        End Get
        Set(ByVal value As String)
            _iItem_Barcode = value
        End Set
    End Property
    Private _iProducts_Desc As String
    Private _iSub_Cat_ID As Integer
    Private _iInv_No As Integer

    Private _iUnit_Price As Double


    Private _iQty As Double

    Private _iService_Per As Double

    Private _iItem_Cost As Double


    Private _iDiscount_Per As Double

    Private _iTax_Per As Double
    Private _iserial As Double
    ''' <summary>
    ''' An empty constructor: every field starts at its type's default value until a property is
    ''' set.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Property iInv_No As Integer
        Get
            Return _iInv_No
        End Get
        Set(value As Integer)
            _iInv_No = value
        End Set
    End Property

    Public Property iTable_No As Integer
        Get
            Return _iTable_No
        End Get
        Set(value As Integer)
            _iTable_No = value
        End Set
    End Property
    Private _iNumberOfPrint As Integer
    Public Property iNumberOfPrint As Integer
        Get
            Return _iNumberOfPrint
        End Get
        Set(value As Integer)
            _iNumberOfPrint = value
        End Set
    End Property
    Private _iOldHoldNumber As Integer
    Public Property iOldHoldNumber As Integer
        Get
            Return _iOldHoldNumber
        End Get
        Set(value As Integer)
            _iOldHoldNumber = value
        End Set
    End Property
    Private _iQtyInHold As Integer
    Public Property iQtyInHold As Integer
        Get
            Return _iQtyInHold
        End Get
        Set(value As Integer)
            _iQtyInHold = value
        End Set
    End Property
    ''' <summary>
    ''' Parameters declared without As are Object and reach the data layer unchanged. Both date
    ''' arguments are separate clock reads, and the year is the clock's calendar year. Unlike the
    ''' staff-meals version this is a Sub, so no result tells the caller whether the header was
    ''' written.
    ''' </summary>
    Public Shared Sub AddNew_Invoice(iInvoice_No, MaterType, iPrint_copy, ipoint_No, _
                                          iCompany_No, iBranch_No, iStore_No, iCustomer_No)

        Dim Invdata As New POSDataAccess.InvoiceDataAcces
        Dim d As Date = Date.Now
        Dim dd As Date = Date.Now
        Dim FinYear As Integer
        FinYear = Date.Now.Year
        AddNew_MasterWastedAndSample(iInvoice_No, Date.Now, Date.Now, iPrint_copy, iCustomer_No, ipoint_No, iCompany_No,
                                        iBranch_No, iStore_No, FinYear, MaterType)

    End Sub
    Public Shared Sub AddNew_SalveInv(ByRef dtInformation As DataTable, MaterType As Integer, iPrint_copy As Integer, ipoint_No As Integer, _
                                           iCompany_No As Integer, iBranch_No As Integer, iStore_No As Integer, iCustomer_No As Integer)
        Dim quantityData = New POSDataAccess.ChangeQuantityDataAcces

        ' Stock is reduced from the whole table first, using the caller's branch together with
        ' PrintCrystalReport's branch and company.
        quantityData.ReducingQuantityOfProduct(dtInformation, iBranch_No, PrintCrystalReport.r_BranchID, PrintCrystalReport.r_CompID)
        ' Numbering is per kind. With a maximum of 9 for the given MaterType, the new header and
        ' all its rows get 10.
        Dim Master_No As Integer = GetMaxMaster_NoForWS(MaterType)
        Master_No = Master_No + 1
        Dim Row As Integer
        ' Called as a statement, so the detail loop below runs regardless of what the header
        ' insert did.
        AddNew_Invoice(Master_No, MaterType, iPrint_copy, ipoint_No, iCompany_No, iBranch_No, iStore_No, iCustomer_No)

        For index As Integer = 0 To dtInformation.Rows.Count - 1
            ' IndexRow is converted to Integer before it is passed, so every row must hold a whole
            ' number there.
            Row = dtInformation.Rows(index)("IndexRow")
            ' Each row must carry every column named here. True is fixed for every row, and
            ' MaterType tags each detail row as well as the header.
            AddNew_SlaveWastedAndSample(Master_No, dtInformation.Rows(index)("Barcode"), dtInformation.Rows(index)("ItemName"), dtInformation.Rows(index)("G_ID"), dtInformation.Rows(index)("Unit_No"), _
                                        dtInformation.Rows(index)("Quantity"), dtInformation.Rows(index)("Services"), _
                                    dtInformation.Rows(index)("P_Cost"), dtInformation.Rows(index)("Discount"), dtInformation.Rows(index)("Tax"), True _
                                    , dtInformation.Rows(index)("SalePrice"), Row, MaterType)
        Next

        ' dtInformation is ByRef and is emptied here, so the caller's table is empty afterwards.
        dtInformation.Rows.Clear()

    End Sub
    ''' <summary>
    ''' Delegates to the data layer. The Object parameter lets callers pass the kind value untyped.
    ''' </summary>
    Public Shared Function GetMaxMaster_NoForWS(nTypeOfWS As Object) As Integer
        GetMaxMaster_NoForWS = POSDataAccess.MasterWastedAndSampleDataAccess.GetMaxMaster_NoForWS(nTypeOfWS)

    End Function

End Class
