' Builds an invoice XML document in the UBL Invoice layout for a sale or a sales return. It fills
' the document from the property values and the item rows in dtInvoiceDetails, saves it under
' TaxFilesFolder in the current directory, and posts it base64-encoded inside a JSON body to the
' tax service's invoice endpoint. A caller sets the properties (credentials, numbers, seller and
' buyer data, item rows), then calls PreparingElectronicInvoiceNew or
' PreparingElectronicInvoiceReturn, then calls SendRequest with the path of the saved file. Each
' builder step appends one block under the Invoice root and returns False on an error, which stops
' the build before the save. Every total is recomputed from the item rows by the Get_Sum helpers
' each time it is needed, and most backing fields are Shared, so every instance and every Shared
' method reads the same values.
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Media
Imports Newtonsoft.Json.Linq
Imports System.Xml
Imports Newtonsoft.Json
Imports System.Web

''' <summary>
''' Carries one invoice's data from the property setters through the XML builders to SendRequest.
''' Most backing fields are Shared, so values set on one instance are seen by every other instance;
''' prepare and send one invoice at a time. Only CompId, BranchId and IncomeInvoice are kept per
''' instance.
''' </summary>
Public Class TransferInvoiceToTax
    ''' <summary>
    ''' Sent as the Client-Id header by SendRequest; being Shared, it is readable there without an
    ''' instance.
    ''' </summary>
    Private Shared _clientId As String
    Public Property clientId() As String
        Get
            Return _clientId
        End Get
        Set(value As String)
            _clientId = value
        End Set
    End Property

    ''' <summary>
    ''' Sent as the Secret-Key header by SendRequest.
    ''' </summary>
    Private Shared _secretkey As String
    Public Property secretkey() As String
        Get
            Return _secretkey
        End Get
        Set(value As String)
            _secretkey = value
        End Set
    End Property



    ''' <summary>
    ''' The invoice number drives several outputs. For a new invoice it becomes the EIN-prefixed ID
    ''' and the ICV UUID, and it names the saved file for both a sale and a return. For a return it
    ''' also selects which original invoice file is read for the reference. SendRequest uses it as
    ''' the key when storing the returned QR text.
    ''' </summary>
    Private Shared _invoiceNo As Integer
    Public Property invoiceNo() As Integer
        Get
            Return _invoiceNo
        End Get
        Set(value As Integer)
            _invoiceNo = value
        End Set
    End Property

    ''' <summary>
    ''' Written as the DocumentDescription inside the return's InvoiceDocumentReference.
    ''' </summary>
    Private Shared _ValueInvoiceReturned As Integer
    Public Property ValueInvoiceReturned() As Integer
        Get
            Return _ValueInvoiceReturned
        End Get
        Set(value As Integer)
            _ValueInvoiceReturned = value
        End Set
    End Property

    Private Shared _serialNo As Integer
    Public Property serialNo() As Integer
        Get
            Return _serialNo
        End Get
        Set(value As Integer)
            _serialNo = value
        End Set
    End Property


    Private Shared _invoiceDate As Date
    Public Property invoiceDate() As Date
        Get
            Return _invoiceDate
        End Get
        Set(value As Date)
            _invoiceDate = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the name attribute of InvoiceTypeCode through SetPaymentType, and decides in
    ''' buyerInformation whether the buyer's RegistrationName is written. It is passed to Short
    ''' parameters, so a value outside the Short range throws OverflowException at the call; the
    ''' builder's Catch then returns False.
    ''' </summary>
    Private Shared _paymentType As Integer
    Public Property paymentType() As Integer
        Get
            Return _paymentType
        End Get
        Set(value As Integer)
            _paymentType = value
        End Set
    End Property

    Private Shared _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(value As String)
            _Notes = value
        End Set
    End Property

    Private Shared _counterInvoice As Integer
    Public Property counterInvoice() As Integer
        Get
            Return _counterInvoice
        End Get
        Set(value As Integer)
            _counterInvoice = value
        End Set
    End Property

    ''' <summary>
    ''' Written as the seller's PartyTaxScheme CompanyID; converted to text when passed to
    ''' sellerInformation.
    ''' </summary>
    Private Shared _sellerTaxNumber As Integer
    Public Property sellerTaxNumber() As Integer
        Get
            Return _sellerTaxNumber
        End Get
        Set(value As Integer)
            _sellerTaxNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Written as the seller's PartyLegalEntity RegistrationName.
    ''' </summary>
    Private Shared _sellerName As String
    Public Property sellerName() As String
        Get
            Return _sellerName
        End Get
        Set(value As String)
            _sellerName = value
        End Set
    End Property

    ''' <summary>
    ''' When True, each InvoiceLine gets category Z, Percent 0 and tax 0, and every Get_Sum helper
    ''' adds no tax. The return's TaxSubtotal elements still carry category S and the row's rate,
    ''' with a tax amount of 0.
    ''' </summary>
    Private Shared _buyerTaxFree As Boolean = False

    Public Property buyerTaxFree() As Boolean
        Get
            Return _buyerTaxFree
        End Get
        Set(value As Boolean)
            _buyerTaxFree = value
        End Set
    End Property


    ''' <summary>
    ''' Written as the buyer's RegistrationName, but only for payment types 1, 2, 3, 7, 9 and 13.
    ''' </summary>
    Private Shared _buyerName As String
    Public Property buyerName() As String
        Get
            Return _buyerName
        End Get
        Set(value As String)
            _buyerName = value
        End Set
    End Property

    ''' <summary>
    ''' Written as the buyer's AccountingContact Telephone for every payment type.
    ''' </summary>
    Private Shared _buyerPhone As String
    Public Property buyerPhone() As String
        Get
            Return _buyerPhone
        End Get
        Set(value As String)
            _buyerPhone = value
        End Set
    End Property

    ''' <summary>
    ''' Held as text but passed to an Integer parameter of sellerIncomeSourceSequence. A non-numeric
    ''' value throws InvalidCastException at that call, and the builder's Catch turns it into a
    ''' False result with no file saved.
    ''' </summary>
    Private Shared _incomeSequenceNo As String
    Public Property incomeSequenceNo() As String
        Get
            Return _incomeSequenceNo
        End Get
        Set(value As String)
            _incomeSequenceNo = value
        End Set
    End Property

    ''' <summary>
    ''' Item rows read by every total and line builder. Each row needs Qty, Sell_Price, discount_Per
    ''' and Tax_Per, with the last two as fractions (0.1 means 10%, since Percent is Tax_Per times
    ''' 100). The line builder also needs Item_Barcode, indexRow and Ptoducts_Desc. SendRequest
    ''' clears the rows after sending, so they must be refilled before the next build.
    ''' </summary>
    Private Shared _dtInvoiceDetails As New DataTable
    Public Property dtInvoiceDetails() As DataTable
        Get
            Return _dtInvoiceDetails
        End Get
        Set(value As DataTable)
            _dtInvoiceDetails = value
        End Set
    End Property

    ''' <summary>
    ''' The return document's own number: it forms its EIN-prefixed ID and its ICV UUID. The
    ''' referenced original is found through invoiceNo instead.
    ''' </summary>
    Private Shared _ReturnInvoiceNo As Integer
    Public Property ReturnInvoiceNo() As Integer
        Get
            Return _ReturnInvoiceNo
        End Get
        Set(value As Integer)
            _ReturnInvoiceNo = value
        End Set
    End Property


    ''' <summary>
    ''' Per-instance, unlike most fields here. Used with BranchId only for the product lookup in
    ''' Get_ItemTaxId, so it must be set on the same instance that builds the XML.
    ''' </summary>
    Private _CompId As Integer
    Public Property CompId() As Integer
        Get
            Return _CompId
        End Get
        Set(value As Integer)
            _CompId = value
        End Set
    End Property

    Private _BranchId As Integer
    Public Property BranchId() As Integer
        Get
            Return _BranchId
        End Get
        Set(value As Integer)
            _BranchId = value
        End Set
    End Property

    ''' <summary>Set when the seller is not under tax, so the invoice is sent as an income invoice.</summary>
    Public Property IncomeInvoice As Boolean

    ''' <summary>
    ''' When True, a return references the invoice number given by
    ''' Invoice.Get_MinInvoiceNoTranferedToTax instead of the invoice with invoiceNo. The flag is
    ''' reset to False once that reference is written.
    ''' </summary>
    Private Shared _ReturnInvoiceWithoutReferenceInvoice As Boolean = False
    Public Property ReturnInvoiceWithoutReferenceInvoice() As Boolean
        Get
            Return _ReturnInvoiceWithoutReferenceInvoice
        End Get
        Set(value As Boolean)
            _ReturnInvoiceWithoutReferenceInvoice = value
        End Set
    End Property


    ''' <summary>
    ''' Maps payment types 1 and 2 to "012" and every other value, including 0, to "022"; the result
    ''' becomes the name attribute of InvoiceTypeCode.
    ''' </summary>
    Private Shared Function SetPaymentType(PaymentTypeID As Integer) As String
        Dim InvoicePayType As String = ""
        If PaymentTypeID = 1 Or PaymentTypeID = 2 Then
            InvoicePayType = "012"
        Else
            InvoicePayType = "022"
        End If
        Return InvoicePayType
    End Function

    ''' <summary>
    ''' Turns the product's P_Tax value into a category letter for the UN/ECE 5305 scheme: 0 gives
    ''' O, 1 gives Z, and any other value, such as 2 or -1, gives S. Only called when the buyer is
    ''' not tax free.
    ''' </summary>
    Private Function SetTaxPercentage(Barcode As String) As String
        Dim ITmTaxTypeID As Integer = 0
        ITmTaxTypeID = Get_ItemTaxId(Barcode)
        If ITmTaxTypeID = 0 Then
            Return "O"
        ElseIf ITmTaxTypeID = 1 Then
            Return "Z"
        Else
            Return "S"
        End If
    End Function
    ''' <summary>
    ''' Reads P_Tax from the first row of the product lookup for this company and branch. If the
    ''' lookup returns no rows, Rows(0) throws, and generalInvoiceItemDetails catches it and returns
    ''' False.
    ''' </summary>
    Private Function Get_ItemTaxId(barcode As String) As Integer
        Return Product.Get_InformationProduct(barcode, _CompId, _BranchId).Rows(0)("P_Tax")
    End Function

    ''' <summary>
    ''' Returns a new random GUID in D format (36 characters, hyphen-separated), so each generated
    ''' document gets its own UUID. A return copies the original's UUID from its saved file instead.
    ''' </summary>
    Private Shared Function GenerateUniversalUniqueIdentifier() As String
        Dim uuid As String = ""
        uuid = Guid.NewGuid().ToString("D")

        Return uuid
    End Function

    ''' <summary>
    ''' Builds the sale document in a fixed order: basic data, seller, buyer, income source,
    ''' document totals, then one InvoiceLine per row. A step returning False exits with the
    ''' function's default False, and the file is saved only after every step succeeds. Returns True
    ''' once Invoice{invoiceNo}.xml is written; a save error is caught and gives False.
    ''' </summary>
    Public Function PreparingElectronicInvoiceNew() As Boolean

        Dim canPreparingElectronicInvoiceNew As Boolean = False

        Try

            Dim xmlDoc As New XmlDocument()

            ' Create XML declaration
            Dim xmlDeclaration As XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            xmlDoc.AppendChild(xmlDeclaration)

            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"

            ' Create Invoice root element
            Dim rootElement As XmlElement = xmlDoc.CreateElement("Invoice")
            xmlDoc.AppendChild(rootElement)
            rootElement.SetAttribute("xmlns", "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2")
            rootElement.SetAttribute("xmlns:cac", cac)
            rootElement.SetAttribute("xmlns:cbc", cbc)
            rootElement.SetAttribute("xmlns:ext", "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2")

            'add basic invoice information
            If Not basicInvoiceInformation(xmlDoc, rootElement, _invoiceNo, _paymentType) Then
                Exit Function
            End If

            ' add seller info in invoice element
            If Not sellerInformation(xmlDoc, rootElement, _sellerTaxNumber, _sellerName) Then
                Exit Function
            End If

            'add buyer info invoice element
            If Not buyerInformation(xmlDoc, rootElement) Then
                Exit Function
            End If

            'add Income Source Sequence 
            If Not sellerIncomeSourceSequence(xmlDoc, rootElement, _incomeSequenceNo) Then
                Exit Function
            End If

            'Sum Overhead Invoice
            If Not sumOverheadInvoice(xmlDoc, rootElement) Then
                Exit Function
            End If

            'add general Invoice Item Details
            If Not generalInvoiceItemDetails(xmlDoc, rootElement) Then
                Exit Function
            End If

            'add xml file to xml folder of programe.
            CreateInvoiceNewFileXml(xmlDoc, _invoiceNo)

            canPreparingElectronicInvoiceNew = True
        Catch ex As Exception
            Debug.Print("Preparing Electronic Invoice New " & ex.Message)
        End Try

        Return canPreparingElectronicInvoiceNew

    End Function

    ''' <summary>
    ''' Saves to TaxFilesFolder\Invoice{InvoiceNo}.xml under the process's current directory,
    ''' creating the folder first when clsShared reports it missing. A file of the same name is
    ''' replaced. ReadFileOriginalnvoice later reads this same path to build a return's reference.
    ''' </summary>
    Private Shared Sub CreateInvoiceNewFileXml(ByRef xmlDoc As XmlDocument, InvoiceNo As String)

        Dim LocalTaxFilesFolderPath As String = Directory.GetCurrentDirectory() & "\TaxFilesFolder"

        If clsShared.IsExistingFolder(LocalTaxFilesFolderPath) Then
            xmlDoc.Save(LocalTaxFilesFolderPath & "\Invoice" & InvoiceNo & ".xml")
        Else
            clsShared.CreateFolder(LocalTaxFilesFolderPath)
            xmlDoc.Save(LocalTaxFilesFolderPath & "\Invoice" & InvoiceNo & ".xml")
        End If


    End Sub

    ''' <summary>
    ''' Appends the ID (EIN plus the number, e.g. EIN125), a fresh UUID, and the build day's date as
    ''' yyyy-MM-dd. Then comes InvoiceTypeCode 388 carrying the payment-type name, a fixed Note, and
    ''' the JOD document and tax currency codes. Last is an AdditionalDocumentReference whose UUID
    ''' is the plain invoice number. IssueDate comes from the clock at build time.
    ''' </summary>
    Private Function basicInvoiceInformation(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement,
                                              InvNo As Integer, PaymentTypeID As Short)

        Dim canElementAppended As Boolean = False

        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            ' Parallel arrays: dataID(i) is the element name and dataValue(i) its text, so both
            ' must keep the same length and order.
            Dim dataID As String() = {"ID", "UUID", "IssueDate"}
            Dim dataValue As String() = {"EIN" & InvNo, GenerateUniversalUniqueIdentifier(), Date.Now.ToString("yyyy-MM-dd")}

            For i As Integer = 0 To dataID.Length - 1
                Dim ID As String = dataID(i)
                Dim Value As String = dataValue(i)

                Dim element As XmlElement = xmlDoc.CreateElement("cbc", ID, cbc)
                element.InnerText = Value
                rootElement.AppendChild(element)
            Next

            '-----------------------------------
            Dim InvoiceTypeCode As XmlElement = xmlDoc.CreateElement("cbc", "InvoiceTypeCode", cbc)
            Dim nameAttribute As XmlAttribute = xmlDoc.CreateAttribute("name")
            nameAttribute.Value = SetPaymentType(PaymentTypeID)
            InvoiceTypeCode.Attributes.Append(nameAttribute)

            InvoiceTypeCode.InnerText = 388 '388 or 381
            rootElement.AppendChild(InvoiceTypeCode)
            '-----------------------------------
            '----------------------------------- define in systerm 

            dataID = {"Note", "DocumentCurrencyCode", "TaxCurrencyCode"}
            dataValue = {"Not Notes", "JOD", "JOD"}

            For i As Integer = 0 To dataID.Length - 1
                Dim ID As String = dataID(i)
                Dim Value As String = dataValue(i)

                Dim element As XmlElement = xmlDoc.CreateElement("cbc", ID, cbc)
                element.InnerText = Value
                rootElement.AppendChild(element)
            Next
            '-----------------------------------
            Dim AdditionalDocumentReference As XmlElement = xmlDoc.CreateElement("cac", "AdditionalDocumentReference", cac)
            rootElement.AppendChild(AdditionalDocumentReference)

            ' For invoice 125 this writes ID ICV and UUID 125; the number is converted to text
            ' when stored in the String array.
            dataID = {"ID", "UUID"}
            dataValue = {"ICV", InvNo}

            For i As Integer = 0 To dataID.Length - 1
                Dim ID As String = dataID(i)
                Dim Value As String = dataValue(i)

                Dim element As XmlElement = xmlDoc.CreateElement("cbc", ID, cbc)
                element.InnerText = Value
                AdditionalDocumentReference.AppendChild(element)
            Next

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("Basic Invoive Info " & ex.Message)
        End Try

        Return canElementAppended
    End Function

    ''' <summary>
    ''' Builds AccountingSupplierParty &gt; Party with three children in this order: PostalAddress
    ''' with country JO, then PartyTaxScheme holding the seller tax number and scheme VAT, then
    ''' PartyLegalEntity with the registration name. The elements are filled first, then nested
    ''' bottom-up, and the finished block is attached to the root last.
    ''' </summary>
    Private Function sellerInformation(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement,
                                                CompTaxID As String, SellerRegistrationName As String)
        Dim canElementAppended As Boolean = False

        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim accountingSupplierParty As XmlElement = xmlDoc.CreateElement("cac", "AccountingSupplierParty", cac)
            Dim party As XmlElement = xmlDoc.CreateElement("cac", "Party", cac)

            'Postal Address------------------------------------------------ 
            Dim postalAddress As XmlElement = xmlDoc.CreateElement("cac", "PostalAddress", cac)
            Dim country As XmlElement = xmlDoc.CreateElement("cac", "Country", cac)
            Dim identificationCode As XmlElement = xmlDoc.CreateElement("cbc", "IdentificationCode", cbc)

            'Party Tax Scheme------------------------------------------------
            Dim partyTaxScheme As XmlElement = xmlDoc.CreateElement("cac", "PartyTaxScheme", cac)
            Dim companyTaxID As XmlElement = xmlDoc.CreateElement("cbc", "CompanyID", cbc) 'seller tax number
            Dim taxScheme As XmlElement = xmlDoc.CreateElement("cac", "TaxScheme", cac)
            Dim ID As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)

            'Party Legal Entity------------------------------------------------
            Dim partyLegalEntity As XmlElement = xmlDoc.CreateElement("cac", "PartyLegalEntity", cac)
            Dim registrationName As XmlElement = xmlDoc.CreateElement("cbc", "RegistrationName", cbc)

            identificationCode.InnerText = "JO"
            companyTaxID.InnerText = CompTaxID
            ID.InnerText = "VAT"
            registrationName.InnerText = SellerRegistrationName


            country.AppendChild(identificationCode)
            postalAddress.AppendChild(country)
            party.AppendChild(postalAddress)

            '-------------------------------------------------------------------------
            partyTaxScheme.AppendChild(companyTaxID)
            taxScheme.AppendChild(ID)
            partyTaxScheme.AppendChild(taxScheme)

            party.AppendChild(partyTaxScheme)

            partyLegalEntity.AppendChild(registrationName)
            party.AppendChild(partyLegalEntity)

            accountingSupplierParty.AppendChild(party)


            rootElement.AppendChild(accountingSupplierParty)

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("Seller Info " & ex.Message)
        End Try

        Return canElementAppended

    End Function

    ''' <summary>
    ''' Writes the buyer block. The NIN ID, PostalZone and CountrySubentityCode each carry a single
    ''' space, and the buyer's PartyTaxScheme CompanyID is always 1. RegistrationName is added only
    ''' for payment types 1, 2, 3, 7, 9 and 13, so type 4, for example, leaves PartyLegalEntity out.
    ''' The telephone sits in AccountingContact beside Party, not inside it.
    ''' </summary>
    Private Function buyerInformation(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement) As Boolean

        Dim canElementAppended As Boolean = False

        Try

            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim accountingCustomerParty As XmlElement = xmlDoc.CreateElement("cac", "AccountingCustomerParty", cac)
            Dim partyBuyer As XmlElement = xmlDoc.CreateElement("cac", "Party", cac)
            ''NIN
            Dim partyIdentification As XmlElement = xmlDoc.CreateElement("cac", "PartyIdentification", cac)
            Dim word1 As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
            word1.SetAttribute("schemeID", "NIN")
            word1.InnerText = " "
            partyIdentification.AppendChild(word1)
            partyBuyer.AppendChild(partyIdentification)

            Dim PartyPostalAddress As XmlElement = xmlDoc.CreateElement("cac", "PostalAddress", cac)

            Dim PostalZone As XmlElement = xmlDoc.CreateElement("cbc", "PostalZone", cbc)
            PostalZone.InnerText = " "
            PartyPostalAddress.AppendChild(PostalZone)

            Dim CountrySubentityCode As XmlElement = xmlDoc.CreateElement("cbc", "CountrySubentityCode", cbc)
            CountrySubentityCode.InnerText = " "
            PartyPostalAddress.AppendChild(CountrySubentityCode)


            Dim Country As XmlElement = xmlDoc.CreateElement("cac", "Country", cac)
            Dim IdentificationCode As XmlElement = xmlDoc.CreateElement("cbc", "IdentificationCode", cbc)
            IdentificationCode.InnerText = "JO"
            Country.AppendChild(IdentificationCode)
            PartyPostalAddress.AppendChild(Country)


            partyBuyer.AppendChild(PartyPostalAddress)


            ''Standard Tax ID
            Dim PartyTaxScheme As XmlElement = xmlDoc.CreateElement("cac", "PartyTaxScheme", cac)
            Dim word2 As XmlElement = xmlDoc.CreateElement("cbc", "CompanyID", cbc)
            word2.InnerText = "1"
            Dim word3 As XmlElement = xmlDoc.CreateElement("cac", "TaxScheme", cac)
            Dim word4 As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
            word4.InnerText = "VAT"
            word3.AppendChild(word4)
            PartyTaxScheme.AppendChild(word2)
            PartyTaxScheme.AppendChild(word3)
            partyBuyer.AppendChild(PartyTaxScheme)


            'party buyer info is required : cash - bank - Tast 13 % - all duble

            If _paymentType = 1 Or _paymentType = 2 Or _paymentType = 7 Or _paymentType = 3 Or _paymentType = 9 Or _paymentType = 13 Then
                ''Party Legal Entity
                Dim partyLegalEntity As XmlElement = xmlDoc.CreateElement("cac", "PartyLegalEntity", cac)
                Dim registrationName As XmlElement = xmlDoc.CreateElement("cbc", "RegistrationName", cbc)
                registrationName.InnerText = _buyerName 'send for this data like doubles or cach or other 
                partyLegalEntity.AppendChild(registrationName)
                partyBuyer.AppendChild(partyLegalEntity)
            End If


            accountingCustomerParty.AppendChild(partyBuyer)

            'buyer Phone----------------
            Dim accountingContact As XmlElement = xmlDoc.CreateElement("cac", "AccountingContact", cac)
            Dim telephone As XmlElement = xmlDoc.CreateElement("cbc", "Telephone", cbc)
            telephone.InnerText = _buyerPhone
            accountingContact.AppendChild(telephone)
            accountingCustomerParty.AppendChild(accountingContact)
            '------------------------
            rootElement.AppendChild(accountingCustomerParty)
            xmlDoc.AppendChild(rootElement)

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("buyer Info " & ex.Message)
        End Try

        Return canElementAppended

    End Function

    ''' <summary>
    ''' Writes SellerSupplierParty &gt; Party &gt; PartyIdentification &gt; ID holding the income
    ''' source sequence number. The block is attached to the root before it is filled. The later
    ''' AppendChild of the same element moves it to the end of the root's children, where it already
    ''' is, so one copy remains.
    ''' </summary>
    Private Function sellerIncomeSourceSequence(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, SeqIncom As Integer) As Boolean
        Dim canElementAppended As Boolean = False

        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim SellerSupplierParty As XmlElement = xmlDoc.CreateElement("cac", "SellerSupplierParty", cac)
            rootElement.AppendChild(SellerSupplierParty)

            Dim Party As XmlElement = xmlDoc.CreateElement("cac", "Party", cac)
            SellerSupplierParty.AppendChild(Party)

            Dim PartyIdentification As XmlElement = xmlDoc.CreateElement("cac", "PartyIdentification", cac)
            Party.AppendChild(PartyIdentification)

            Dim ID As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
            ID.InnerText = SeqIncom
            PartyIdentification.AppendChild(ID)

            rootElement.AppendChild(SellerSupplierParty)
            xmlDoc.AppendChild(rootElement)

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("Seller Income Source Sequence" & ex.Message)
        End Try

        Return canElementAppended
    End Function


    ''' <summary>
    ''' Writes the document-level discount, tax and monetary totals, each recomputed from all rows
    ''' and rounded to 9 decimals. Example with one row of Qty 2, Sell_Price 10, discount_Per 0.1
    ''' and Tax_Per 0.16: Amount 2, TaxAmount 2.88, TaxExclusiveAmount 20 (before discount),
    ''' TaxInclusiveAmount 20.88, AllowanceTotalAmount 2 and PayableAmount 20.88. With no rows every
    ''' amount is 0.
    ''' </summary>
    Private Function sumOverheadInvoice(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement) As Boolean

        Dim canElementAppended As Boolean = False

        Try

            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim AllowanceCharge As XmlElement = xmlDoc.CreateElement("cac", "AllowanceCharge", cac)

            Dim ChargeIndicator As XmlElement = xmlDoc.CreateElement("cbc", "ChargeIndicator", cbc)
            ChargeIndicator.InnerText = "false"
            AllowanceCharge.AppendChild(ChargeIndicator)

            Dim AllowanceChargeReason As XmlElement = xmlDoc.CreateElement("cbc", "AllowanceChargeReason", cbc)
            AllowanceChargeReason.InnerText = "discount"
            AllowanceCharge.AppendChild(AllowanceChargeReason)

            Dim Amount As XmlElement = xmlDoc.CreateElement("cbc", "Amount", cbc)
            Amount.InnerText = Decimal.Round(Get_SumDiscountInvoice(), 9)
            Amount.SetAttribute("currencyID", "JO")
            AllowanceCharge.AppendChild(Amount)

            rootElement.AppendChild(AllowanceCharge)
            '-----------------------

            Dim TaxTotal As XmlElement = xmlDoc.CreateElement("cac", "TaxTotal", cac)

            Dim _TaxAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxAmount", cbc)
            _TaxAmount.InnerText = Decimal.Round(Get_SumTax(), 9)
            _TaxAmount.SetAttribute("currencyID", "JO")

            TaxTotal.AppendChild(_TaxAmount)

            rootElement.AppendChild(TaxTotal)
            '---------------------------

            Dim LegalMonetaryTotal As XmlElement = xmlDoc.CreateElement("cac", "LegalMonetaryTotal", cac)

            Dim TaxExclusiveAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxExclusiveAmount", cbc)
            TaxExclusiveAmount.InnerText = Decimal.Round(Get_SumInvoiceBeforeDiscount(), 9)
            TaxExclusiveAmount.SetAttribute("currencyID", "JO")

            LegalMonetaryTotal.AppendChild(TaxExclusiveAmount)

            Dim TaxInclusiveAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxInclusiveAmount", cbc)
            TaxInclusiveAmount.InnerText = Decimal.Round(Get_SumInvoice(), 9)
            TaxInclusiveAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(TaxInclusiveAmount)

            Dim AllowanceTotalAmount As XmlElement = xmlDoc.CreateElement("cbc", "AllowanceTotalAmount", cbc)
            AllowanceTotalAmount.InnerText = Decimal.Round(Get_SumDiscountInvoice(), 9)
            AllowanceTotalAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(AllowanceTotalAmount)

            Dim PayableAmountAmount As Decimal = 0
            PayableAmountAmount = Get_SumInvoice()

            Dim PayableAmount As XmlElement = xmlDoc.CreateElement("cbc", "PayableAmount", cbc)
            PayableAmount.InnerText = Decimal.Round(PayableAmountAmount, 9)
            PayableAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(PayableAmount)

            rootElement.AppendChild(LegalMonetaryTotal)
            xmlDoc.AppendChild(rootElement)

            canElementAppended = True

        Catch ex As Exception
            Debug.Print("Total Overhead Invoice" & ex.Message)
        End Try


        Return canElementAppended

    End Function


    ''' <summary>
    ''' Appends one InvoiceLine per row, in row order, after all document-level blocks, so the lines
    ''' are the last children of the root. Both the sale and the return builders use it. Per row,
    ''' net is Qty times Sell_Price times (1 minus discount_Per), tax is net times Tax_Per (0 for a
    ''' tax-free buyer), and RoundingAmount is net plus tax. An exception on any row leaves the
    ''' lines appended so far in the document and returns False.
    ''' </summary>
    Private Function generalInvoiceItemDetails(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement) As Boolean

        Dim canElementAppended As Boolean = False

        Dim ItemInvoiceAmount As Decimal = 0
        Dim ItemDiscountAmount As Decimal = 0
        Dim SumNetItemInvoice As Decimal = 0
        Dim SumInvoiceAmount As Decimal = 0
        Dim RoundingAmount As Decimal = 0
        Dim Tax_Per As Decimal = 0
        Dim ItemTaxAmount As Decimal = 0
        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1


                Dim ItmTaxTypeID As String = ""

                ' For a tax-free buyer the category is Z and ItemTaxAmount below is 0.
                If _buyerTaxFree Then
                    ItmTaxTypeID = "Z"
                Else
                    ItmTaxTypeID = SetTaxPercentage(_dtInvoiceDetails.Rows(i)("Item_Barcode"))
                End If

                Tax_Per = _dtInvoiceDetails.Rows(i)("Tax_Per")

                ' Example: Qty 3, Sell_Price 5, discount_Per 0.2 and Tax_Per 0.16 give
                ' ItemInvoiceAmount 15, ItemDiscountAmount 3, SumNetItemInvoice 12, ItemTaxAmount
                ' 1.92 and RoundingAmount 13.92.
                ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")
                ItemDiscountAmount = ItemInvoiceAmount * (_dtInvoiceDetails.Rows(i)("discount_Per"))
                SumNetItemInvoice = ItemInvoiceAmount - ItemDiscountAmount
                ItemTaxAmount = If(_buyerTaxFree, 0D, SumNetItemInvoice * Tax_Per)
                RoundingAmount = SumNetItemInvoice + ItemTaxAmount

                '------------------------------------------------------------------------------

                Dim InvoiceLine As XmlElement = xmlDoc.CreateElement("cac", "InvoiceLine", cac)

                Dim ID As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
                ' The line ID comes from the indexRow column, not from the loop index, so IDs
                ' follow whatever the table holds.
                ID.InnerText = _dtInvoiceDetails.Rows(i)("indexRow")
                InvoiceLine.AppendChild(ID)

                Dim InvoicedQuantity As XmlElement = xmlDoc.CreateElement("cbc", "InvoicedQuantity", cbc)
                InvoicedQuantity.InnerText = _dtInvoiceDetails.Rows(i)("Qty")
                InvoicedQuantity.SetAttribute("unitCode", "PCE")
                InvoiceLine.AppendChild(InvoicedQuantity)

                ' LineExtensionAmount is the net after discount and before tax, 12 in the example
                ' above.
                Dim LineExtensionAmount As XmlElement = xmlDoc.CreateElement("cbc", "LineExtensionAmount", cbc)
                Dim LineExtensionAmountAmount As Decimal = 0
                LineExtensionAmountAmount = SumNetItemInvoice
                LineExtensionAmount.InnerText = Decimal.Round(LineExtensionAmountAmount, 9)
                LineExtensionAmount.SetAttribute("currencyID", "JO")
                InvoiceLine.AppendChild(LineExtensionAmount)

                ''----------------------------------------------------------------
                Dim TaxTotal As XmlElement = xmlDoc.CreateElement("cac", "TaxTotal", cac)
                Dim TaxAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxAmount", cbc)
                ' The same tax value is written both here in TaxTotal and again in TaxSubtotal
                ' below.
                TaxAmount.InnerText = Decimal.Round(ItemTaxAmount, 9)
                TaxAmount.SetAttribute("currencyID", "JO")
                TaxTotal.AppendChild(TaxAmount)

                ''----------------------------------------------------------------
                Dim RoundingAmountAmount As Decimal = 0
                RoundingAmountAmount = RoundingAmount
                ' RoundingAmount is the line total including tax, 13.92 in the example above.
                Dim RoundingAmount1 As XmlElement = xmlDoc.CreateElement("cbc", "RoundingAmount", cbc)
                RoundingAmount1.InnerText = Decimal.Round(RoundingAmountAmount, 9)
                RoundingAmount1.SetAttribute("currencyID", "JO")
                TaxTotal.AppendChild(RoundingAmount1)

                ''----------------------------------------------------------------
                Dim TaxSubtotal As XmlElement = xmlDoc.CreateElement("cac", "TaxSubtotal", cac)
                Dim TaxAmount1 As XmlElement = xmlDoc.CreateElement("cbc", "TaxAmount", cbc)
                TaxAmount1.InnerText = Decimal.Round(ItemTaxAmount, 9)
                TaxAmount1.SetAttribute("currencyID", "JO")
                TaxSubtotal.AppendChild(TaxAmount1)

                ''----------------------------------------------------------------
                Dim TaxCategory As XmlElement = xmlDoc.CreateElement("cac", "TaxCategory", cac)
                Dim ID1 As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)

                ID1.InnerText = ItmTaxTypeID
                ID1.SetAttribute("schemeAgencyID", "6")
                ID1.SetAttribute("schemeID", "UN/ECE 5305")
                TaxCategory.AppendChild(ID1)

                Dim Percent As XmlElement = xmlDoc.CreateElement("cbc", "Percent", cbc)
                ' CInt rounds half to even, so a Tax_Per of 0.165 gives 16 here.
                ' TaxTotalForInvoiceReturn writes 16.5 for the same rate. A Z line is at 0.
                Percent.InnerText = If(_buyerTaxFree, 0, CInt(_dtInvoiceDetails.Rows(i)("Tax_Per") * 100))

                TaxCategory.AppendChild(Percent)

                Dim TaxScheme As XmlElement = xmlDoc.CreateElement("cac", "TaxScheme", cac)
                Dim ID2 As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
                ID2.InnerText = "VAT"
                ID2.SetAttribute("schemeAgencyID", "6")
                ID2.SetAttribute("schemeID", "UN/ECE 5153")
                TaxScheme.AppendChild(ID2)

                TaxCategory.AppendChild(TaxScheme)
                TaxSubtotal.AppendChild(TaxCategory)
                TaxTotal.AppendChild(TaxSubtotal)
                InvoiceLine.AppendChild(TaxTotal)
                ''----------------------------------------------------------------
                ' Create cac:Item element
                Dim Item As XmlElement = xmlDoc.CreateElement("cac", "Item", cac)
                ''----------------------------------------------------------------
                Dim ITEMName As XmlElement = xmlDoc.CreateElement("cbc", "Name", cbc)
                ' The item name is read from the Ptoducts_Desc column, spelled as the table has
                ' it.
                ITEMName.InnerText = _dtInvoiceDetails.Rows(i)("Ptoducts_Desc")
                Item.AppendChild(ITEMName)
                InvoiceLine.AppendChild(Item)

                ''----------------------------------------------------------------
                Dim PRICE As XmlElement = xmlDoc.CreateElement("cac", "Price", cac)
                Dim PriceAmount As XmlElement = xmlDoc.CreateElement("cbc", "PriceAmount", cbc)
                ' The unit price as stored, unrounded and before discount; the line discount
                ' follows in Price's own AllowanceCharge.
                PriceAmount.InnerText = _dtInvoiceDetails.Rows(i)("Sell_Price")
                PriceAmount.SetAttribute("currencyID", "JO")
                PRICE.AppendChild(PriceAmount)

                ''----------------------------------------------------------------
                Dim AllowanceCharge As XmlElement = xmlDoc.CreateElement("cac", "AllowanceCharge", cac)
                Dim ChargeIndicator As XmlElement = xmlDoc.CreateElement("cbc", "ChargeIndicator", cbc)
                ChargeIndicator.InnerText = "false"
                AllowanceCharge.AppendChild(ChargeIndicator)

                Dim AllowanceChargeReason As XmlElement = xmlDoc.CreateElement("cbc", "AllowanceChargeReason", cbc)
                AllowanceChargeReason.InnerText = "DISCOUNT"
                AllowanceCharge.AppendChild(AllowanceChargeReason)

                Dim Amount As XmlElement = xmlDoc.CreateElement("cbc", "Amount", cbc)
                ' The discount for the whole line (Qty times price times discount_Per), 3 in the
                ' example above, not a per-unit amount.
                Amount.InnerText = Decimal.Round(ItemDiscountAmount, 9)

                Amount.SetAttribute("currencyID", "JO")
                AllowanceCharge.AppendChild(Amount)
                PRICE.AppendChild(AllowanceCharge)

                ''----------------------------------------------------------------
                InvoiceLine.AppendChild(PRICE)
                rootElement.AppendChild(InvoiceLine)
            Next


            canElementAppended = True
        Catch ex As Exception
            Debug.Print("general Invoice Item Details" & ex.Message)
        End Try


        Return canElementAppended

    End Function

    ''' <summary>
    ''' Builds a return document. It shares the seller, buyer, income-source and InvoiceLine
    ''' builders with a sale, but uses a basic block that references the original invoice. It adds a
    ''' fixed PaymentMeans block and writes document totals through the return-specific helpers.
    ''' Steps run in the order shown, and any False exits with False before
    ''' ReturnInvoice{invoiceNo}.xml is saved.
    ''' </summary>
    Public Function PreparingElectronicInvoiceReturn() As Boolean
        Dim canPreparingElectronicInvoiceReturn As Boolean = False
        '--------------------------------------
        Try

            Dim xmlDoc As New XmlDocument()

            ' Create XML declaration
            Dim xmlDeclaration As XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            xmlDoc.AppendChild(xmlDeclaration)

            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"

            ' Create Invoice root element
            Dim rootElement As XmlElement = xmlDoc.CreateElement("Invoice")
            xmlDoc.AppendChild(rootElement)
            rootElement.SetAttribute("xmlns", "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2")
            rootElement.SetAttribute("xmlns:cac", cac)
            rootElement.SetAttribute("xmlns:cbc", cbc)
            rootElement.SetAttribute("xmlns:ext", "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2")

            'add basic invoice information
            If Not basicReturnInvoiceInformation(xmlDoc, rootElement, _invoiceNo, _paymentType) Then
                Exit Function
            End If

            ' add seller info in invoice element
            If Not sellerInformation(xmlDoc, rootElement, _sellerTaxNumber, _sellerName) Then
                Exit Function
            End If

            'add buyer info invoice element
            If Not buyerInformation(xmlDoc, rootElement) Then
                Exit Function
            End If

            'add Income Source Sequence 
            If Not sellerIncomeSourceSequence(xmlDoc, rootElement, _incomeSequenceNo) Then
                Exit Function
            End If

            'reason for return of an invoice 
            If Not ReasonForReturnInvoice(xmlDoc, rootElement) Then
                Exit Function
            End If

            'Allow discount on wholesale invoices 
            If Not AllowDiscountForInvoiceReturn(xmlDoc, rootElement) Then
                Exit Function
            End If

            'Tax - Total 
            If Not TaxTotalForInvoiceReturn(xmlDoc, rootElement) Then
                Exit Function
            End If


            'Total - Invoice Return 
            If Not TotalInvoiceReturn(xmlDoc, rootElement) Then
                Exit Function
            End If

            'add general Invoice Item Details
            If Not generalInvoiceItemDetails(xmlDoc, rootElement) Then
                Exit Function
            End If

            'add xml file to xml folder of programe.
            CreateInvoiceReturnFileXml(xmlDoc, _invoiceNo)

            canPreparingElectronicInvoiceReturn = True
        Catch ex As Exception
            Debug.Print("Create Xml File " & ex.Message)
        End Try

        Return canPreparingElectronicInvoiceReturn
        '--------------------------------------
    End Function


    ''' <summary>
    ''' Saves to TaxFilesFolder\ReturnInvoice{InvoiceNo}.xml, creating the folder when missing. A
    ''' file of the same name is replaced.
    ''' </summary>
    Private Shared Sub CreateInvoiceReturnFileXml(ByRef xmlDoc As XmlDocument, InvoiceNo As String)
        Dim LocalTaxFilesFolderPath As String = Directory.GetCurrentDirectory() & "\TaxFilesFolder"

        If clsShared.IsExistingFolder(LocalTaxFilesFolderPath) Then
            xmlDoc.Save(LocalTaxFilesFolderPath & "\ReturnInvoice" & InvoiceNo & ".xml")
        Else
            clsShared.CreateFolder(LocalTaxFilesFolderPath)
            xmlDoc.Save(LocalTaxFilesFolderPath & "\ReturnInvoice" & InvoiceNo & ".xml")
        End If

    End Sub

    ''' <summary>
    ''' Loads an earlier invoice's saved XML, trying TaxFilesFolder\Invoice{n}.xml first and
    ''' TaxFilesFolder\output{n}.xml second. Returns Nothing when neither file exists or loading
    ''' fails, so a caller that then reads DocumentElement gets a NullReferenceException.
    ''' </summary>
    Private Shared Function ReadFileOriginalnvoice(InvoiceNo) As XmlDocument
        Try
            Dim xmlPath As String = Directory.GetCurrentDirectory() & "\TaxFilesFolder\Invoice" & InvoiceNo & ".xml"
            Dim xmlPathTaxer As String = Directory.GetCurrentDirectory() & "\TaxFilesFolder\output" & InvoiceNo & ".xml"
            If File.Exists(xmlPath) Then
                Dim XmlDoc As New XmlDocument()
                XmlDoc.Load(xmlPath)
                Return XmlDoc
            ElseIf File.Exists(xmlPathTaxer) Then
                Dim XmlDoc As New XmlDocument()
                XmlDoc.Load(xmlPathTaxer)
                Return XmlDoc
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes the return's ID, UUID, IssueDate, InvoiceTypeCode and currencies. It then adds a
    ''' BillingReference whose InvoiceDocumentReference holds the referenced invoice's ID and UUID,
    ''' copied from that invoice's saved file, plus the returned value. An
    ''' AdditionalDocumentReference with the return's own number follows.
    ''' </summary>
    Private Shared Function basicReturnInvoiceInformation(xmlDoc As XmlDocument, rootElement As XmlElement, ReturnInvoiceNo As Integer, paymentTypeID As Short) As Boolean
        Dim canElementAppended As Boolean = False

        Dim xmlDocum As XmlDocument
        Dim InvoiceID As XmlNode

        Dim ChildNameID As String = ""
        Dim InnerTextID As String = ""
        Dim MinNumberInvoiceNoTranferedToTax As Integer = 0

        ' Read on every call, even when the reference comes from the original invoice file.
        MinNumberInvoiceNoTranferedToTax = Invoice.Get_MinInvoiceNoTranferedToTax()

        ' This read happens before the Try. If the original's file is missing, the
        ' NullReferenceException from DocumentElement reaches PreparingElectronicInvoiceReturn's
        ' Catch, which returns False.
        If _ReturnInvoiceWithoutReferenceInvoice = False Then
            xmlDocum = ReadFileOriginalnvoice(ReturnInvoiceNo)
            InvoiceID = xmlDocum.DocumentElement
        End If



        Try

            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim ID As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
            ' The return's own ID uses the shared ReturnInvoiceNo field, e.g. EIN57. The
            ' ReturnInvoiceNo parameter, which holds the original's number, only locates the
            ' referenced file.
            ID.InnerText = "EIN" & _ReturnInvoiceNo
            rootElement.AppendChild(ID)

            Dim UUID As XmlElement = xmlDoc.CreateElement("cbc", "UUID", cbc)
            UUID.InnerText = GenerateUniversalUniqueIdentifier()
            rootElement.AppendChild(UUID)

            Dim IssueDate As XmlElement = xmlDoc.CreateElement("cbc", "IssueDate", cbc)
            IssueDate.InnerText = Date.Now.ToString("yyyy-MM-dd")
            rootElement.AppendChild(IssueDate)

            Dim InvoiceTypeCode As XmlElement = xmlDoc.CreateElement("cbc", "InvoiceTypeCode", cbc)
            Dim nameAttribute As XmlAttribute = xmlDoc.CreateAttribute("name")
            nameAttribute.Value = SetPaymentType(paymentTypeID)
            InvoiceTypeCode.Attributes.Append(nameAttribute)
            ' 381 is written here where basicInvoiceInformation writes 388; the name attribute
            ' uses the same payment-type mapping.
            InvoiceTypeCode.InnerText = 381 '388 or 381
            rootElement.AppendChild(InvoiceTypeCode)

            Dim DocumentCurrencyCode As XmlElement = xmlDoc.CreateElement("cbc", "DocumentCurrencyCode", cbc)
            DocumentCurrencyCode.InnerText = "JOD"
            rootElement.AppendChild(DocumentCurrencyCode)

            Dim TaxCurrencyCode As XmlElement = xmlDoc.CreateElement("cbc", "TaxCurrencyCode", cbc)
            TaxCurrencyCode.InnerText = "JOD"
            rootElement.AppendChild(TaxCurrencyCode)

            Dim BillingReference As XmlElement = xmlDoc.CreateElement("cac", "BillingReference", cac)
            rootElement.AppendChild(BillingReference)

            ''--------------Reference Invoice--------------------------------------
            Dim InvoiceDocumentReference As XmlElement = xmlDoc.CreateElement("cac", "InvoiceDocumentReference", cac)
            BillingReference.AppendChild(InvoiceDocumentReference)

            ' Without a reference invoice, the ID and UUID are copied from the file of the invoice
            ' number read above from Invoice.Get_MinInvoiceNoTranferedToTax.
            If _ReturnInvoiceWithoutReferenceInvoice Then
                xmlDocum = ReadFileOriginalnvoice(MinNumberInvoiceNoTranferedToTax)
                InvoiceID = xmlDocum.DocumentElement
                ' Walks the root's direct children in document order. A cbc:ID child is copied,
                ' but the UUID test's Else then clears the flag, so the loop goes on. The first
                ' cbc:UUID child is copied and ends the loop. For a file saved by this class,
                ' whose root starts with cbc:ID then cbc:UUID, this copies exactly those two
                ' values.
                For Each child As XmlNode In InvoiceID.ChildNodes
                    ChildNameID = child.Name
                    InnerTextID = child.InnerText
                    Dim Stopedwork As Boolean = False
                    If ChildNameID = "cbc:ID" Then
                        Dim IDIVODIC0 As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
                        IDIVODIC0.InnerText = InnerTextID
                        InvoiceDocumentReference.AppendChild(IDIVODIC0)
                        Stopedwork = True
                    End If
                    If ChildNameID = "cbc:UUID" Then
                        Dim UUIDIVODIC0 As XmlElement = xmlDoc.CreateElement("cbc", "UUID", cbc)
                        UUIDIVODIC0.InnerText = InnerTextID
                        InvoiceDocumentReference.AppendChild(UUIDIVODIC0)
                        Stopedwork = True
                    Else
                        Stopedwork = False
                    End If
                    If Stopedwork Then
                        Exit For
                    End If
                Next
                ' Reached only when this branch completes, so an exception before here leaves the
                ' flag True for the next call.
                _ReturnInvoiceWithoutReferenceInvoice = False
            Else
                ' The same copy loop, over the original invoice's file read before the Try.
                For Each child As XmlNode In InvoiceID.ChildNodes
                    ChildNameID = child.Name
                    InnerTextID = child.InnerText
                    Dim Stopedwork As Boolean = False
                    If ChildNameID = "cbc:ID" Then
                        Dim IDIVODIC0 As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
                        IDIVODIC0.InnerText = InnerTextID
                        InvoiceDocumentReference.AppendChild(IDIVODIC0)
                        Stopedwork = True
                    End If
                    If ChildNameID = "cbc:UUID" Then
                        Dim UUIDIVODIC0 As XmlElement = xmlDoc.CreateElement("cbc", "UUID", cbc)
                        UUIDIVODIC0.InnerText = InnerTextID
                        InvoiceDocumentReference.AppendChild(UUIDIVODIC0)
                        Stopedwork = True
                    Else
                        Stopedwork = False
                    End If
                    If Stopedwork Then
                        Exit For
                    End If
                Next
            End If

            Dim DocumentDescription As XmlElement = xmlDoc.CreateElement("cbc", "DocumentDescription", cbc)
            ' The returned value as text, e.g. ValueInvoiceReturned 40 writes 40.
            DocumentDescription.InnerText = _ValueInvoiceReturned
            InvoiceDocumentReference.AppendChild(DocumentDescription)
            ''----------------------------------------------------------------


            Dim AdditionalDocumentReference As XmlElement = xmlDoc.CreateElement("cac", "AdditionalDocumentReference", cac)
            rootElement.AppendChild(AdditionalDocumentReference)

            Dim dataID As String() = {"ID", "UUID"}
            ' For ReturnInvoiceNo 57 this writes ID ICV and UUID 57.
            Dim dataValue As String() = {"ICV", _ReturnInvoiceNo}

            For i As Integer = 0 To dataID.Length - 1
                Dim Dadid As String = dataID(i)
                Dim Value As String = dataValue(i)

                Dim element As XmlElement = xmlDoc.CreateElement("cbc", Dadid, cbc)
                element.InnerText = Value
                AdditionalDocumentReference.AppendChild(element)
            Next

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("Basic Invoive Info " & ex.Message)
        End Try

        Return canElementAppended

    End Function

    ''' <summary>
    ''' Appends a PaymentMeans block with code 10 under list UN/ECE 4461 and the fixed instruction
    ''' note Items Expire. Nothing here depends on the invoice data, so every return carries the
    ''' same reason.
    ''' </summary>
    Private Shared Function ReasonForReturnInvoice(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement) As Boolean
        Dim canElementAppended As Boolean = False

        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim PaymentMeans As XmlElement = xmlDoc.CreateElement("cac", "PaymentMeans", cac)

            Dim PaymentMeansCode As XmlElement = xmlDoc.CreateElement("cbc", "PaymentMeansCode", cbc)
            PaymentMeansCode.InnerText = "10" ' Set the desired text here
            Dim listIDAttribute As XmlAttribute = xmlDoc.CreateAttribute("listID")
            listIDAttribute.Value = "UN/ECE 4461"
            PaymentMeansCode.Attributes.Append(listIDAttribute)
            PaymentMeans.AppendChild(PaymentMeansCode)

            Dim InstructionNote As XmlElement = xmlDoc.CreateElement("cbc", "InstructionNote", cbc)
            InstructionNote.InnerText = "Items Expire" ' Set the desired text here
            PaymentMeans.AppendChild(InstructionNote)
            rootElement.AppendChild(PaymentMeans)
            xmlDoc.AppendChild(rootElement)

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("Reason For Return Invoice" & ex.Message)
        End Try


        Return canElementAppended
    End Function

    ''' <summary>
    ''' Sums Qty times Sell_Price times discount_Per over all rows, the same total
    ''' Get_SumDiscountInvoice returns, and writes it as one document-level AllowanceCharge. Unlike
    ''' the other amounts, it is not passed through Decimal.Round. Rows with no discount add 0, and
    ''' with no rows the amount is 0.
    ''' </summary>
    Private Shared Function AllowDiscountForInvoiceReturn(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement) As Boolean
        Dim canElementAppended As Boolean = False
        Dim ItemInvoiceAmount As Decimal = 0
        Dim ItemDiscountAmount As Decimal = 0
        Dim TotalDiscountAmount As Decimal = 0
        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1

                ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")
                ItemDiscountAmount = ItemInvoiceAmount * (_dtInvoiceDetails.Rows(i)("discount_Per"))
                TotalDiscountAmount += ItemDiscountAmount
            Next

            Dim AllowanceCharge As XmlElement = xmlDoc.CreateElement("cac", "AllowanceCharge", cac)
            Dim ChargeIndicator As XmlElement = xmlDoc.CreateElement("cbc", "ChargeIndicator", cbc)
            ChargeIndicator.InnerText = "false"
            AllowanceCharge.AppendChild(ChargeIndicator)

            Dim AllowanceChargeReason As XmlElement = xmlDoc.CreateElement("cbc", "AllowanceChargeReason", cbc)
            AllowanceChargeReason.InnerText = "discount"
            AllowanceCharge.AppendChild(AllowanceChargeReason)

            Dim Amount As XmlElement = xmlDoc.CreateElement("cbc", "Amount", cbc)
            Amount.InnerText = TotalDiscountAmount
            Amount.SetAttribute("currencyID", "JO")
            AllowanceCharge.AppendChild(Amount)
            rootElement.AppendChild(AllowanceCharge)
            xmlDoc.AppendChild(rootElement)

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("AllowDiscountForInvoiceReturn" & ex.Message)
        End Try


        Return canElementAppended
    End Function

    ''' <summary>
    ''' Writes the return's document TaxTotal. It holds the summed tax from Get_SumTax, then one
    ''' TaxSubtotal per row with that row's taxable amount, its tax, category S and the rate as a
    ''' percentage rounded to 3 decimals.
    ''' </summary>
    Private Shared Function TaxTotalForInvoiceReturn(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement) As Boolean
        Dim canElementAppended As Boolean = False
        Dim ItemInvoiceAmount As Decimal = 0
        Dim ItemDiscountAmount As Decimal = 0
        Dim SumNetItemInvoice As Decimal = 0
        Dim TotalRoundingAmount As Decimal = 0
        Dim TotalDiscountAmount As Decimal = 0
        Dim TotalTaxAmount As Decimal = 0
        Dim SumInvoiceBeforeTax As Decimal = 0
        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            TotalTaxAmount = Get_SumTax()

            Dim TaxTotal As XmlElement = xmlDoc.CreateElement("cac", "TaxTotal", cac)

            Dim TaxAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxAmount", cbc)
            Dim Currency As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
            Currency.Value = "JO"
            TaxAmount.Attributes.Append(Currency)
            TaxAmount.InnerText = Decimal.Round(TotalTaxAmount, 9)
            ' Appending TaxAmount to the root and then to TaxTotal moves it, so it ends up only
            ' inside TaxTotal.
            rootElement.AppendChild(TaxAmount)
            TaxTotal.AppendChild(TaxAmount)

            SumInvoiceBeforeTax = Get_SumInvoiceBeforeTax()

            ' Writes one TaxSubtotal per row. TaxableAmount is that row's net after discount, and
            ' TaxAmount is that row's tax.
            For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1

                Dim TaxSubtotal As XmlElement = xmlDoc.CreateElement("cac", "TaxSubtotal", cac)

                Dim TaxableAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxableAmount", cbc)
                Dim Currency1 As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
                Currency1.Value = "JO"
                TaxableAmount.Attributes.Append(Currency1)
                ' Computed inline as Qty times Sell_Price times (1 minus discount_Per); e.g. 3
                ' times 5 times 0.8 gives 12, the same value as SumNetItemInvoice below.
                TaxableAmount.InnerText = Decimal.Round(CDec(_dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price") * (1 - _dtInvoiceDetails.Rows(i)("discount_Per"))), 9)
                TaxSubtotal.AppendChild(TaxableAmount)

                ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")
                ItemDiscountAmount = ItemInvoiceAmount * (_dtInvoiceDetails.Rows(i)("discount_Per"))
                SumNetItemInvoice = ItemInvoiceAmount - ItemDiscountAmount
                ' TotalRoundingAmount holds only this row's tax, e.g. 12 times 0.16 gives 1.92, or
                ' 0 for a tax-free buyer.
                TotalRoundingAmount = If(_buyerTaxFree, 0D, SumNetItemInvoice * _dtInvoiceDetails.Rows(i)("Tax_Per"))

                ''----------------------------------------------------------------
                Dim TaxAmount1 As XmlElement = xmlDoc.CreateElement("cbc", "TaxAmount", cbc)
                Dim Currency2 As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
                Currency2.Value = "JO"
                TaxAmount1.Attributes.Append(Currency2)
                TaxAmount1.InnerText = Decimal.Round(TotalRoundingAmount, 9)
                TaxSubtotal.AppendChild(TaxAmount1)
                ''----------------------------------------------------------------
                Dim TaxCategory As XmlElement = xmlDoc.CreateElement("cac", "TaxCategory", cac)
                Dim ID As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)

                Dim Currency3 As XmlAttribute = xmlDoc.CreateAttribute("schemeID")
                Currency3.Value = "UN/ECE 5305"
                Dim Currency4 As XmlAttribute = xmlDoc.CreateAttribute("schemeAgencyID")
                Currency4.Value = "6"
                ID.Attributes.Append(Currency3)
                ID.Attributes.Append(Currency4)
                ' The category is S on every subtotal here, whatever the product's P_Tax or
                ' buyerTaxFree.
                ID.InnerText = "S"
                TaxCategory.AppendChild(ID)

                Dim Percent As XmlElement = xmlDoc.CreateElement("cbc", "Percent", cbc)
                ' The rate as a percentage: Tax_Per 0.16 gives 16, and 0.1234 gives 12.34.
                Percent.InnerText = Math.Round(_dtInvoiceDetails.Rows(i)("Tax_Per") * 100, 3)
                TaxCategory.AppendChild(Percent)
                TaxSubtotal.AppendChild(TaxCategory)

                Dim TaxScheme As XmlElement = xmlDoc.CreateElement("cac", "TaxScheme", cac)
                Dim ID1 As XmlElement = xmlDoc.CreateElement("cbc", "ID", cbc)
                Dim Currency5 As XmlAttribute = xmlDoc.CreateAttribute("schemeID")
                Currency5.Value = "UN/ECE 5153"
                Dim Currency6 As XmlAttribute = xmlDoc.CreateAttribute("schemeAgencyID")
                Currency6.Value = "6"
                ID1.Attributes.Append(Currency5)
                ID1.Attributes.Append(Currency6)
                ID1.InnerText = "VAT"
                TaxScheme.AppendChild(ID1)
                TaxCategory.AppendChild(TaxScheme)
                TaxTotal.AppendChild(TaxSubtotal)

            Next
            ' TaxTotal is attached after all subtotals are added; with no rows it holds only the
            ' summed TaxAmount of 0.
            rootElement.AppendChild(TaxTotal)
            xmlDoc.AppendChild(rootElement)

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("Tax Total For Invoice Return" & ex.Message)
        End Try


        Return canElementAppended
    End Function

    ''' <summary>
    ''' Sums Qty times Sell_Price over all rows, with no discount or tax, so it returns the same
    ''' value as Get_SumInvoiceBeforeDiscount. Rows of 2 times 10 and 3 times 5 give 35.
    ''' </summary>
    Private Shared Function Get_SumInvoiceBeforeTax() As Decimal

        Dim ItemInvoiceAmount As Decimal = 0
        Dim NetSumInvoiceAmount As Decimal = 0

        For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1

            ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")

            NetSumInvoiceAmount += ItemInvoiceAmount
        Next
        Return NetSumInvoiceAmount

    End Function

    ''' <summary>
    ''' Sums each row's tax on its discounted amount, (Qty times Sell_Price minus discount) times
    ''' Tax_Per, adding 0 per row for a tax-free buyer. Take rows of 2 times 10 at 10% discount and
    ''' 3 times 5 at 20% discount, both at 16%: they give 2.88 plus 1.92, which is 4.8. Terms are
    ''' unrounded; callers round the total.
    ''' </summary>
    Private Shared Function Get_SumTax() As Decimal
        Dim ItemInvoiceAmount As Decimal = 0
        Dim ItemDiscountAmount As Decimal = 0
        Dim PriceAfterDiscount As Decimal = 0
        Dim TotalTaxAmount As Decimal = 0
        Dim CalculTaxAmount As Decimal = 0

        For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1

            ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")
            ItemDiscountAmount = ItemInvoiceAmount * (_dtInvoiceDetails.Rows(i)("discount_Per"))
            PriceAfterDiscount = ItemInvoiceAmount - ItemDiscountAmount
            CalculTaxAmount = If(_buyerTaxFree, 0D, PriceAfterDiscount * _dtInvoiceDetails.Rows(i)("Tax_Per"))

            TotalTaxAmount = TotalTaxAmount + CalculTaxAmount

        Next
        Return TotalTaxAmount

    End Function
    ''' <summary>
    ''' Returns the grand total after discount and tax. Each row's net plus tax is stored in
    ''' SumPriceItem, then the array is summed. The two-row example above gives 20.88 plus 13.92,
    ''' which is 34.8, written as both TaxInclusiveAmount and PayableAmount.
    ''' </summary>
    Private Shared Function Get_SumInvoice() As Decimal
        Dim ItemInvoiceAmount As Decimal = 0
        Dim ItemDiscountAmount As Decimal = 0
        Dim PriceAfterDiscount As Decimal = 0
        Dim TotalPriceAfterTax As Decimal = 0
        Dim TotalTaxAmount As Decimal = 0
        Dim CalculTaxAmount As Decimal = 0
        Dim TotalDiscountAmount As Decimal = 0
        ' New Decimal(n) {} has upper bound n, so the array has one more slot than there are rows.
        ' That last slot stays 0 and adds nothing to the sum; with no rows there is a single 0
        ' slot and the total is 0.
        Dim SumPriceItem As Decimal() = New Decimal(_dtInvoiceDetails.Rows.Count) {}

        For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1

            ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")
            ItemDiscountAmount = ItemInvoiceAmount * (_dtInvoiceDetails.Rows(i)("discount_Per"))
            PriceAfterDiscount = ItemInvoiceAmount - ItemDiscountAmount
            CalculTaxAmount = If(_buyerTaxFree, 0D, PriceAfterDiscount * _dtInvoiceDetails.Rows(i)("Tax_Per"))
            TotalPriceAfterTax = PriceAfterDiscount + CalculTaxAmount
            SumPriceItem(i) = TotalPriceAfterTax
            TotalDiscountAmount = TotalDiscountAmount + ItemDiscountAmount
            TotalTaxAmount = TotalTaxAmount + CalculTaxAmount

        Next


        Dim SumPriceAfterTax As Decimal = 0
        For q As Integer = 0 To SumPriceItem.Length - 1
            SumPriceAfterTax = SumPriceAfterTax + SumPriceItem(q)
        Next

        Return SumPriceAfterTax

    End Function

    ''' <summary>
    ''' The gross total, Qty times Sell_Price over all rows, written as TaxExclusiveAmount; 35 in
    ''' the two-row example.
    ''' </summary>
    Private Shared Function Get_SumInvoiceBeforeDiscount() As Decimal


        Dim ItemInvoiceAmount As Decimal = 0
        Dim NetSumInvoiceAmount As Decimal = 0

        For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1

            ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")

            NetSumInvoiceAmount += ItemInvoiceAmount
        Next
        Return NetSumInvoiceAmount

    End Function

    ''' <summary>
    ''' The total discount over all rows; the two-row example gives 20 times 0.1 plus 15 times 0.2,
    ''' which is 5.
    ''' </summary>
    Private Shared Function Get_SumDiscountInvoice() As Decimal
        Dim ItemInvoiceAmount As Decimal = 0
        Dim ItemDiscountAmount As Decimal = 0
        Dim TotalDiscountAmount As Decimal = 0

        For i As Integer = 0 To _dtInvoiceDetails.Rows.Count - 1

            ItemInvoiceAmount = _dtInvoiceDetails.Rows(i)("Qty") * _dtInvoiceDetails.Rows(i)("Sell_Price")
            ItemDiscountAmount = ItemInvoiceAmount * (_dtInvoiceDetails.Rows(i)("discount_Per"))
            TotalDiscountAmount = TotalDiscountAmount + ItemDiscountAmount
        Next

        Return TotalDiscountAmount


    End Function

    ''' <summary>
    ''' Writes the return's LegalMonetaryTotal. Its values match those of sumOverheadInvoice, plus a
    ''' PrepaidAmount of 0 placed between AllowanceTotalAmount and PayableAmount. The elements are
    ''' filled first and then appended in that order; the two-row example gives 35, 34.8, 5, 0 and
    ''' 34.8.
    ''' </summary>
    Private Shared Function TotalInvoiceReturn(xmlDoc As XmlDocument, rootElement As XmlElement) As Boolean
        Dim canElementAppended As Boolean = False


        Try
            Dim cbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim cac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"


            Dim LegalMonetaryTotal As XmlElement = xmlDoc.CreateElement("cac", "LegalMonetaryTotal", cac)

            Dim TaxExclusiveAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxExclusiveAmount", cbc)
            Dim Currency1 As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
            Currency1.Value = "JO"
            TaxExclusiveAmount.Attributes.Append(Currency1)
            TaxExclusiveAmount.InnerText = Decimal.Round(Get_SumInvoiceBeforeDiscount(), 9)

            Dim TaxInclusiveAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxInclusiveAmount", cbc)
            Dim Currency2 As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
            Currency2.Value = "JO"
            TaxInclusiveAmount.Attributes.Append(Currency2)
            TaxInclusiveAmount.InnerText = Decimal.Round(Get_SumInvoice(), 9)

            Dim AllowanceTotalAmount As XmlElement = xmlDoc.CreateElement("cbc", "AllowanceTotalAmount", cbc)
            Dim Currency3 As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
            Currency3.Value = "JO"
            AllowanceTotalAmount.Attributes.Append(Currency3)
            AllowanceTotalAmount.InnerText = Decimal.Round(Get_SumDiscountInvoice(), 9)

            Dim PrepaidAmount As XmlElement = xmlDoc.CreateElement("cbc", "PrepaidAmount", cbc)
            Dim Currency4 As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
            Currency4.Value = "JO"
            PrepaidAmount.Attributes.Append(Currency4)
            PrepaidAmount.InnerText = 0

            Dim PayableAmount As XmlElement = xmlDoc.CreateElement("cbc", "PayableAmount", cbc)
            Dim Currency5 As XmlAttribute = xmlDoc.CreateAttribute("currencyID")
            Currency5.Value = "JO"
            PayableAmount.Attributes.Append(Currency5)
            PayableAmount.InnerText = Decimal.Round(Get_SumInvoice(), 9)

            LegalMonetaryTotal.AppendChild(TaxExclusiveAmount)
            LegalMonetaryTotal.AppendChild(TaxInclusiveAmount)
            LegalMonetaryTotal.AppendChild(AllowanceTotalAmount)
            LegalMonetaryTotal.AppendChild(PrepaidAmount)
            LegalMonetaryTotal.AppendChild(PayableAmount)
            rootElement.AppendChild(LegalMonetaryTotal)
            xmlDoc.AppendChild(rootElement)

            canElementAppended = True
        Catch ex As Exception
            Debug.Print("Total Invoice Return " & ex.Message)
        End Try


        Return canElementAppended
    End Function


    ''' <summary>
    ''' Base64-encodes the XML file at xmlFilePath, wraps it as JSON under the key invoice, and
    ''' posts it with the Client-Id and Secret-Key headers. On a successful response it stores the
    ''' EINV_QR value for invoiceNo as a new or returned invoice, depending on ModeRequest. Returns
    ''' True for any non-error response, even if storing the QR fails; HTTP error responses are
    ''' logged and give False. Being Shared, it reads the values set through any instance.
    ''' </summary>
    Public Shared Function SendRequest(ModeRequest As String, xmlFilePath As String) As Boolean

        Dim canSendRequestToTaxAPI As Boolean = False

        Dim request As HttpWebRequest = WebRequest.Create("https://backend.jofotara.gov.jo/core/invoices/")

        request.Headers.Add("Client-Id", _clientId)
        request.Headers.Add("Secret-Key", _secretkey)
        request.ContentType = "application/json"
        request.Method = "POST"

        Try

            ' EncodingXMLData yields Nothing when the file cannot be read, and then nothing is
            ' posted. If output.json cannot be written, CreateJsonFileFromBase64String still
            ' returns the JSON text.
            Dim xmlBase64Encoding As String = EncodingXMLData(xmlFilePath)
            If xmlBase64Encoding Is Nothing Then
                Return False
            End If

            Dim jsonString As String = CreateJsonFileFromBase64String(xmlBase64Encoding)

            ' Send a POST request to the API endpoint
            ' Convert your JSON string to bytes
            Dim postBytes As Byte() = Encoding.UTF8.GetBytes(jsonString)

            ' Write the bytes to the request stream
            Using stream As Stream = request.GetRequestStream()
                stream.Write(postBytes, 0, postBytes.Length)
            End Using

            Using response As HttpWebResponse = request.GetResponse()
                Using reader As New StreamReader(response.GetResponseStream())
                    Dim responseBody As String = reader.ReadToEnd()
                    Debug.Print($"Response: {responseBody}")

                    Try
                        ' Parse the JSON response
                        Dim jsonResponse As JObject = JObject.Parse(responseBody)

                        ' Access properties of the JSON object
                        Dim EINV_QR As String = jsonResponse("EINV_QR").ToString()

                        ' Any ModeRequest other than exactly InvoiceNew, including a different
                        ' letter case, is stored as a return.
                        If ModeRequest = "InvoiceNew" Then
                            Invoice.Update_QRAfterTransferInvoiceNewToTax(EINV_QR, _invoiceNo)
                        Else
                            Invoice.Update_QRAfterTransferInvoiceReturnToTax(EINV_QR, _invoiceNo)
                        End If

                    Catch ex As Exception
                        Debug.Print(ex.Message)
                    End Try
                    canSendRequestToTaxAPI = True
                End Using
            End Using

        Catch ex As WebException
            If TypeOf ex.Response Is HttpWebResponse Then
                Dim response As HttpWebResponse = CType(ex.Response, HttpWebResponse)
                Debug.Print($"HTTP Status Code: {CType(response.StatusCode, Integer)}")
                Using reader As New StreamReader(response.GetResponseStream())
                    Dim responseBody As String = reader.ReadToEnd()
                    Debug.Print($"Error Details: {responseBody}\n")
                End Using
            Else
                Debug.Print($"Error: {ex.Message}")
            End If
        End Try

        ' Runs after a success and after a WebException, so the next invoice starts from an empty
        ' details table. A rebuild of the XML after this point would find no rows.
        _dtInvoiceDetails.Rows.Clear()
        Return canSendRequestToTaxAPI

    End Function

    ''' <summary>
    ''' Serializes a one-key dictionary into indented JSON of the form {"invoice": base64 text}. It
    ''' also writes that JSON to TaxFilesFolder\output.json, replacing the previous copy on each
    ''' call.
    ''' </summary>
    Private Shared Function CreateJsonFileFromBase64String(base64String As String) As String

        ' Create a dictionary to hold the data
        Dim data As New Dictionary(Of String, String) From {
        {"invoice", base64String}
    }

        ' Serialize the dictionary to a JSON string
        Dim jsonString As String = JsonConvert.SerializeObject(data, Newtonsoft.Json.Formatting.Indented)

        Try
            ' Save the JSON string to a file
            Dim strFilePath As String = Directory.GetCurrentDirectory() & "\TaxFilesFolder\output.json"
            File.WriteAllText(strFilePath, jsonString)

        Catch ex As Exception
            Debug.Print("Create JsonFile From Base64String :  " & ex.Message)
        End Try

        ' The JSON text is returned also when the write fails.
        Return jsonString

    End Function

    ''' <summary>
    ''' Reads the whole file as raw bytes and returns their base64 text, so the file's encoding and
    ''' XML declaration are sent unchanged. Any read error is logged and the function returns
    ''' Nothing, which SendRequest treats as nothing to send.
    ''' </summary>
    Private Shared Function EncodingXMLData(XMLFilePath As String) As String
        Try
            ' Read the contents of the XML file
            Dim fileBytes As Byte() = System.IO.File.ReadAllBytes(XMLFilePath)

            ' Convert the byte array to a base64 string
            Dim base64String As String = Convert.ToBase64String(fileBytes)

            Return base64String

        Catch ex As Exception
            Debug.Print("Encoding XML Data :  " & ex.Message)
        End Try
    End Function


End Class
