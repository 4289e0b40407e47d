' Builds UBL Invoice-2 XML documents from invoice header values and a DataTable of item rows,
' saves them to disk, and posts a Base64 copy of a saved file as JSON to the JoFotara invoices
' endpoint. CreateFile and CreateFileGeneralTax build the whole document inline and write
' output6.xml in the current directory. CreateXMLInvFile and GenrInv2_CreateXMLFile instead pass
' one XmlDocument and its Invoice root ByRef through step helpers that each append one block.
' Because of that, the call order fixes the element order: header, seller, buyer, sequence party,
' totals, then one InvoiceLine per row. Each node appended to a document has to be created by that
' same document.
Imports System.Xml
Imports System.IO
Imports System.Text
Imports System.Net
''' <summary>
''' The builders are Shared and keep no state between calls. Each call creates its own XmlDocument,
''' so the only thing separate calls can share is a file path they save to.
''' </summary>
Public Class XMLData
#Region "XMLSendToGovLinkForAPI"
    ''' <summary>
    ''' Builds the complete document in one pass and saves it as output6.xml in the current
    ''' directory, replacing any earlier file of that name. Returns True when it reaches the save
    ''' without an exception. Any exception in building or saving goes to the outer Catch and
    ''' returns False. Elements are appended to Invoice in the order they are built, so moving a
    ''' block changes where it appears in the saved XML.
    ''' </summary>
    Public Shared Function CreateFile(ByVal InvNo As Integer, ByVal InvDate As DateTime, ByVal PaymentType As Integer, ByVal Notes As String, ByVal EUIID As Integer, ByVal CompTaxID As String, ByVal SellerRegistrationName As String, ByVal TotalAmount As Decimal, ByVal CustomerName As String, ByVal SeqIncom As Integer, ByVal TotalDisc As String, ByVal TotalUnitPriceWithTDS As String, ByVal TotalPrice As String, ByVal dtInformation As DataTable) As Boolean
        Dim Ok As Boolean = True
        Try


            Dim xmlDoc As XmlDocument = New XmlDocument()
            Dim xmlData As XmlDocument = New XmlDocument()
            ' Privet is assigned twice. The buyer block sets it to the buyer Party element, and
            ' the sequence block later sets it to a PartyIdentification element. Reassigning it
            ' does not move the node it pointed to before, because that node is already attached
            ' to the tree.
            Dim Privet As XmlElement

            ' Add an XML declaration
            Dim xmlDecl As XmlDeclaration = xmlData.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            ' The declaration is appended before the root element. XmlDocument accepts a
            ' declaration only as the first node of the document, so reversing these two appends
            ' would throw and send control to the Catch.
            xmlData.AppendChild(xmlDecl)



            ' Create a root element
            Dim Invoice As XmlElement = xmlData.CreateElement("Invoice")
            xmlData.AppendChild(Invoice)



            ' These four attributes write the default namespace and the cac, cbc and ext prefix
            ' declarations onto the root. Later code refers back to them when it uses those
            ' prefixes in qualified names.
            Invoice.SetAttribute("xmlns", "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2")
            Invoice.SetAttribute("xmlns:cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Invoice.SetAttribute("xmlns:cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Invoice.SetAttribute("xmlns:ext", "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2")


            ' The two URIs are passed to the three-argument CreateElement calls below, so each cbc
            ' or cac element created that way carries its namespace URI on the node itself. It
            ' does not depend on lookup through the root attributes.
            Dim nsCbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim nsCac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim Fildsname() As String = {"ProfileID", "ID", "UUID", "IssueDate"}
            ' Fildsname and Values are paired by index, so both arrays must keep the same length
            ' and order. InvNo becomes its decimal text. The UUID is a fresh GUID on every call,
            ' so rebuilding the same invoice gives a different UUID. IssueDate is InvDate in
            ' yyyy-MM-dd form.
            Dim Values() As String = {"reporting:1.0", InvNo, GenerateUUID(), InvDate.ToString("yyyy-MM-dd")}
            Dim InvoiceTypeCode As XmlElement
            Dim Name As XmlAttribute
            ' Each pass creates one cbc element named Fildsname(i) with text Values(i) and appends
            ' it to the root. ProfileID, ID, UUID and IssueDate therefore appear in array order,
            ' directly after the root start tag.
            For i As Integer = 0 To Fildsname.Length - 1
                Dim fieldName As String = Fildsname(i)
                Dim value As String = Values(i)

                ' The arguments are prefix, local name and namespace URI. For example, "cbc",
                ' "ID", nsCbc produces cbc:ID in the basic-components namespace.
                Dim XmlForInv As XmlElement = xmlData.CreateElement("cbc", fieldName, nsCbc)
                XmlForInv.InnerText = value
                Invoice.AppendChild(XmlForInv)
            Next

            ' The one-argument CreateElement gives this element an empty namespace URI, unlike the
            ' cbc elements above that were created with nsCbc. The name attribute is the
            ' "012"/"022" code from SetPaymentType, as A_InvInfo writes it.
            InvoiceTypeCode = xmlData.CreateElement("InvoiceTypeCode")
            Name = xmlData.CreateAttribute("name")
            Name.Value = SetPaymentType(PaymentType)
            InvoiceTypeCode.Attributes.Append(Name)
            ' Every builder here writes 388 as the invoice type code text. Only the name attribute
            ' varies with the payment type.
            InvoiceTypeCode.InnerText = "388"
            Invoice.AppendChild(InvoiceTypeCode)


            ' The header loop runs again with three new pairs, so Note, DocumentCurrencyCode and
            ' TaxCurrencyCode follow InvoiceTypeCode in that order.
            Fildsname = {"Note", "DocumentCurrencyCode", "TaxCurrencyCode"}
            ' The Note carries the Notes argument. Both the document currency and the
            ' tax currency are JOD.
            Values = {Notes, "JOD", "JOD"}
            For i As Integer = 0 To Fildsname.Length - 1
                Dim fieldName As String = Fildsname(i)
                Dim value As String = Values(i)
                Dim XmlForInv As XmlElement = xmlData.CreateElement("cbc", fieldName, nsCbc)
                XmlForInv.InnerText = value
                Invoice.AppendChild(XmlForInv)
            Next


            ' The additional document reference is attached to the root first and then filled. Its
            ' two children are added through the already-attached element, so they become visible
            ' in the tree straight away.
            Dim AdditionalDocumentReference As XmlElement = xmlData.CreateElement("cac", "AdditionalDocumentReference", nsCac)
            Invoice.AppendChild(AdditionalDocumentReference)

            Dim IDFieldsname() As String = {"ID", "UUID"}
            ' The reference ID is the fixed text ICV and its UUID is the fixed text 1. A_InvInfo
            ' writes the same pair, while CreateBasicInvoiceInfo puts InvNo in the UUID instead.
            Dim IdValues() As String = {"ICV", "1"}
            For i As Integer = 0 To IDFieldsname.Length - 1
                Dim fieldName As String = IDFieldsname(i)
                Dim value As String = IdValues(i)
                Dim XMLForInv As XmlElement = xmlData.CreateElement("cbc", fieldName, nsCbc)
                XMLForInv.InnerText = value
                AdditionalDocumentReference.AppendChild(XMLForInv)
            Next


            ' All supplier elements are created first and stay detached until the appends below
            ' nest them. The whole AccountingSupplierParty subtree becomes part of the invoice
            ' only when it is appended to Invoice at the end of this block.
            Dim AccountingSupplierParty As XmlElement = xmlData.CreateElement("cac", "AccountingSupplierParty", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Party As XmlElement = xmlData.CreateElement("cac", "Party", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim PostalAddress As XmlElement = xmlData.CreateElement("cac", "PostalAddress", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Country As XmlElement = xmlData.CreateElement("cac", "Country", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim IdentificationCode As XmlElement = xmlData.CreateElement("cbc", "IdentificationCode", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")

            Dim PartyTaxScheme As XmlElement = xmlData.CreateElement("cac", "PartyTaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim CompanyID As XmlElement = xmlData.CreateElement("cbc", "CompanyID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Dim TaxScheme As XmlElement = xmlData.CreateElement("cac", "TaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim TaxSchemeID As XmlElement = xmlData.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Dim PartyLegalEntity As XmlElement = xmlData.CreateElement("cac", "PartyLegalEntity", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim RegistrationName As XmlElement = xmlData.CreateElement("cbc", "RegistrationName", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")


            ' The country code is fixed at JO and the tax scheme at VAT. Only CompTaxID and
            ' SellerRegistrationName come from the caller, and either can be empty text without an
            ' error.
            IdentificationCode.InnerText = "JO"
            CompanyID.InnerText = CompTaxID
            TaxSchemeID.InnerText = "VAT"
            RegistrationName.InnerText = SellerRegistrationName
            ' The appends build Country inside PostalAddress inside Party. Party's children are
            ' then PostalAddress, PartyTaxScheme and PartyLegalEntity, in the order of these
            ' calls.
            Country.AppendChild(IdentificationCode)
            PostalAddress.AppendChild(Country)
            Party.AppendChild(PostalAddress)

            TaxScheme.AppendChild(TaxSchemeID)
            ' CompanyID is appended before TaxScheme, so the seller tax number precedes the VAT
            ' scheme inside PartyTaxScheme.
            PartyTaxScheme.AppendChild(CompanyID)
            PartyTaxScheme.AppendChild(TaxScheme)
            Party.AppendChild(PartyTaxScheme)

            PartyLegalEntity.AppendChild(RegistrationName)
            Party.AppendChild(PartyLegalEntity)
            AccountingSupplierParty.AppendChild(Party)
            Invoice.AppendChild(AccountingSupplierParty)


            ' A buyer party is written only for payment types 1 or 2 with TotalAmount at least
            ' 10000, or for payment type 7 at any amount. For example, type 1 with 9999.99 gets no
            ' buyer, type 2 with 10000 gets one, type 7 with 5 gets one, and type 3 with 50000
            ' gets none.
            If ((PaymentType = 1 Or PaymentType = 2) And TotalAmount >= 10000) Or PaymentType = 7 Then

                'Create
                'Buyer
                Dim AccountingCustomerParty As XmlElement = xmlData.CreateElement("cac:AccountingCustomerParty")
                AccountingCustomerParty.SetAttribute("xmlns:cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
                AccountingCustomerParty.SetAttribute("xmlns:cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                ' Party is reused here for the buyer PartyIdentification element. The supplier
                ' Party it held before is already inside AccountingSupplierParty and is not
                ' affected.
                Privet = xmlData.CreateElement("cac:Party")
                Party = xmlData.CreateElement("cac:PartyIdentification")
                Dim ID As XmlElement = xmlData.CreateElement("cbc:ID")
                ID.SetAttribute("schemeID", "TN")
                ' The buyer identification 555555 with scheme TN, the postal zone 1234, the
                ' country JO and the telephone 777888999 are fixed texts. Only RegistrationName
                ' varies, taking CustomerName.
                ID.InnerText = "555555"
                Party.AppendChild(ID)
                Privet.AppendChild(Party)

                Dim PostalAddressBuyer As XmlElement = xmlData.CreateElement("cac:PostalAddress")
                Dim PostalZone As XmlElement = xmlData.CreateElement("cbc:PostalZone")
                PostalZone.InnerText = "1234"
                PostalAddressBuyer.AppendChild(PostalZone)
                Dim BuyerCountry As XmlElement = xmlData.CreateElement("cac:Country")
                Dim BuyeralAddress As XmlElement = xmlData.CreateElement("cbc:IdentificationCode")
                BuyeralAddress.InnerText = "JO"
                BuyerCountry.AppendChild(BuyeralAddress)
                PostalAddressBuyer.AppendChild(BuyerCountry)
                Privet.AppendChild(PostalAddressBuyer)

                Dim PartyTaxSchemeBuyer As XmlElement = xmlData.CreateElement("cac:PartyTaxScheme")
                Dim TaxSchemeBuyer As XmlElement = xmlData.CreateElement("cac:TaxScheme")
                Dim IdBuyer As XmlElement = xmlData.CreateElement("cbc:ID")
                IdBuyer.InnerText = "VAT"
                TaxSchemeBuyer.AppendChild(IdBuyer)
                PartyTaxSchemeBuyer.AppendChild(TaxSchemeBuyer)
                Privet.AppendChild(PartyTaxSchemeBuyer)

                Dim PartyLegalEntityBuyer As XmlElement = xmlData.CreateElement("cac:PartyLegalEntity")
                Dim RegistrationNameBuyer As XmlElement = xmlData.CreateElement("cbc:RegistrationName")
                RegistrationNameBuyer.InnerText = CustomerName
                PartyLegalEntityBuyer.AppendChild(RegistrationNameBuyer)
                Privet.AppendChild(PartyLegalEntityBuyer)
                AccountingCustomerParty.AppendChild(Privet)

                Dim AccountingContactBuyer As XmlElement = xmlData.CreateElement("cac:AccountingContact")
                Dim TelephoneBuyer As XmlElement = xmlData.CreateElement("cbc:Telephone")
                TelephoneBuyer.InnerText = "777888999"
                AccountingContactBuyer.AppendChild(TelephoneBuyer)
                AccountingCustomerParty.AppendChild(AccountingContactBuyer)

                ' The buyer is appended after the supplier block, so when the condition holds,
                ' AccountingCustomerParty sits between AccountingSupplierParty and
                ' SellerSupplierParty.
                Invoice.AppendChild(AccountingCustomerParty)
            End If

            'End Buyer



            'Create
            'Buyer seq 
            Dim SellerID As XmlElement = xmlData.CreateElement("cac:SellerSupplierParty")
            Invoice.AppendChild(SellerID)

            Party = xmlData.CreateElement("cac:Party")
            SellerID.AppendChild(Party)

            Privet = xmlData.CreateElement("cac:PartyIdentification")
            Party.AppendChild(Privet)

            ' TaxSchemeID is reassigned to a new cbc:ID element. The earlier VAT element it
            ' referred to stays inside the supplier TaxScheme.
            TaxSchemeID = xmlData.CreateElement("cbc:ID")
            ' SeqIncom becomes its decimal text. For example, 42 is written as 42.
            TaxSchemeID.InnerText = SeqIncom.ToString()
            Privet.AppendChild(TaxSchemeID)


            'TotalInvoice----------------------------------------------------------------------------------------------------------------------------------------------------------------- 

            'AllowanceCharge
            'total Disc
            Dim AllowanceCharge As XmlElement = xmlData.CreateElement("cac", "AllowanceCharge", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim ChargeIndicator As XmlElement = xmlData.CreateElement("cbc", "ChargeIndicator", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ChargeIndicator.InnerText = "false"
            AllowanceCharge.AppendChild(ChargeIndicator)

            Dim AllowanceChargeReason As XmlElement = xmlData.CreateElement("cbc", "AllowanceChargeReason", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            AllowanceChargeReason.InnerText = "discount"
            AllowanceCharge.AppendChild(AllowanceChargeReason)

            Dim DiscountC As XmlElement = xmlData.CreateElement("cbc", "Amount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' TotalDisc is a String and is copied unchanged, so any rounding or decimal format has
            ' to be applied by the caller before the call.
            DiscountC.InnerText = TotalDisc
            DiscountC.SetAttribute("currencyID", "JO")
            AllowanceCharge.AppendChild(DiscountC)
            Invoice.AppendChild(AllowanceCharge)

            ' TotalWithDiscTotal (LegalMonetaryTotal)
            Dim LegalMonetaryTotal As XmlElement = xmlData.CreateElement("cac", "LegalMonetaryTotal", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim TaxExclusiveAmount As XmlElement = xmlData.CreateElement("cbc", "TaxExclusiveAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            TaxExclusiveAmount.InnerText = TotalUnitPriceWithTDS
            TaxExclusiveAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(TaxExclusiveAmount)

            Dim TaxInclusiveAmount As XmlElement = xmlData.CreateElement("cbc", "TaxInclusiveAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            TaxInclusiveAmount.InnerText = TotalPrice
            TaxInclusiveAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(TaxInclusiveAmount)

            Dim AllowanceTotalAmount As XmlElement = xmlData.CreateElement("cbc", "AllowanceTotalAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            AllowanceTotalAmount.InnerText = TotalDisc
            AllowanceTotalAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(AllowanceTotalAmount)

            Dim PayableAmount As XmlElement = xmlData.CreateElement("cbc", "PayableAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            PayableAmount.InnerText = TotalPrice
            PayableAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(PayableAmount)

            Invoice.AppendChild(LegalMonetaryTotal)
            'TaxExclusiveAmount (V) = TotalWithDiscTotal
            'TaxInclusiveAmount (V) = TotalWithDiscAndTax
            'AllowanceTotalAmount (V) = ( TotalDiscBonus + TotalDiscVal) or TotalDisc
            'payableAmount (V) = TotalWithDiscAndTax (Not included Paid  amount)

            '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            'Invoice line for invoice detals -------------------------------------------------------
            '/////////////////////////////////////////////////////////////////////////////////////////////////////////////


            For i As Integer = 0 To dtInformation.Rows.Count - 1
                Try

                Catch ex As Exception
                    Ok = False
                    Return Ok
                End Try
            Next 'per item on inovice 
            ' Save writes to the process's current directory, not to a fixed folder. A failure to
            ' write, such as a missing permission, throws, and the outer Catch turns that into
            ' False.
            xmlData.Save(Directory.GetCurrentDirectory & "\output6.xml")


        Catch ex As Exception
            ' Any exception in building or saving ends here. Ok becomes False and the function
            ' returns it after the Try.
            Ok = False
        End Try
        Return Ok

    End Function

    ''' <summary>
    ''' Returns a new document holding the declaration and the Invoice root with its header
    ''' elements: ID, UUID, IssueDate, InvoiceTypeCode, Note, the two currency codes and the ICV
    ''' document reference. It has no ProfileID element. Nothing is saved; the caller owns the
    ''' returned document and can append further blocks to its DocumentElement.
    ''' </summary>
    Public Shared Function CreateBasicInvoiceInfo(ByVal InvNo As Integer, ByVal InvDate As DateTime, ByVal PaymentType As Integer, ByVal Notes As String, ByVal EUIID As Integer) As XmlDocument
        Dim xmlData As XmlDocument = New XmlDocument()

        Dim xmlDecl As XmlDeclaration = xmlData.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
        Dim Invoice As XmlElement = xmlData.CreateElement("Invoice")
        ' The declaration is created second but appended first, because XmlDocument accepts it
        ' only as the first node. The append order, not the creation order, decides where nodes
        ' end up.
        xmlData.AppendChild(xmlDecl)
        xmlData.AppendChild(Invoice)


        Invoice.SetAttribute("xmlns", "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2")
        Invoice.SetAttribute("xmlns:cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
        Invoice.SetAttribute("xmlns:cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
        Invoice.SetAttribute("xmlns:ext", "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2")


        Dim nsCbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"

        ' The two-argument CreateElement splits cbc:ID into prefix cbc and local name ID and binds
        ' it to nsCbc. The result matches the three-argument form used elsewhere.
        Dim ID = xmlData.CreateElement("cbc:ID", nsCbc)
        ID.InnerText = InvNo.ToString
        Invoice.AppendChild(ID)

        Dim UUID = xmlData.CreateElement("cbc:UUID", nsCbc)
        ' UUID gets the same InvNo text as ID. For example, invoice 1001 writes 1001 in both
        ' elements, instead of the fresh GUID used by the other header builders.
        UUID.InnerText = InvNo
        Invoice.AppendChild(UUID)

        Dim IssueDate = xmlData.CreateElement("cbc:IssueDate", nsCbc)
        IssueDate.InnerText = InvDate.ToString("yyyy-MM-dd")
        Invoice.AppendChild(IssueDate)

        Dim ITypeCode = xmlData.CreateElement("cbc:InvoiceTypeCode", nsCbc)
        ' The name attribute comes from SetPaymentType, so it is 012 for payment types 1 and 2 and
        ' 022 for every other value.
        ITypeCode.SetAttribute("name", SetPaymentType(PaymentType))
        ITypeCode.InnerText = "388"
        Invoice.AppendChild(ITypeCode)

        Dim Note = xmlData.CreateElement("cbc:Note", nsCbc)
        Note.InnerText = Notes
        Invoice.AppendChild(Note)

        Dim DCC = xmlData.CreateElement("cbc:DocumentCurrencyCode", nsCbc)
        DCC.InnerText = "JOD"
        Invoice.AppendChild(DCC)

        Dim TCC = xmlData.CreateElement("cbc:TaxCurrencyCode", nsCbc)
        TCC.InnerText = "JOD"
        Invoice.AppendChild(TCC)

        ' The reference container is appended before its children are created, so ID and UUID are
        ' added straight into the live tree.
        Dim ADR = xmlData.CreateElement("cac:AdditionalDocumentReference", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
        Invoice.AppendChild(ADR)

        Dim ADRID = xmlData.CreateElement("cbc:ID", nsCbc)
        ADRID.InnerText = "ICV"
        ADR.AppendChild(ADRID)

        Dim ADRUUID = xmlData.CreateElement("cbc:UUID", nsCbc)
        ' The ICV UUID here repeats InvNo, while A_InvInfo and CreateFile write the fixed text 1.
        ADRUUID.InnerText = InvNo
        ADR.AppendChild(ADRUUID)

        Return xmlData
    End Function

    ''' <summary>
    ''' Returns a separate document whose root is the supplier party, with no XML declaration. Aggregate
    ''' elements are created in the cac namespace and basic ones in cbc. Its nodes must be imported with ImportNode
    ''' before they can be appended to another document.
    ''' </summary>
    Public Shared Function CreateSellerData(ByVal CompTaxID As String, ByVal SellerRegistrationName As String) As XmlDocument
        Dim xmlData As XmlDocument = New XmlDocument()
        Dim AccountingSupplierParty As XmlElement
        Dim nsCac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"
        Dim nsCbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
        ' The fragment's root is AccountingSupplierParty itself, so a caller importing it gets the
        ' whole supplier subtree in one ImportNode call on DocumentElement with deep set to True.
        AccountingSupplierParty = xmlData.CreateElement("cac:AccountingSupplierParty", nsCac)
        xmlData.AppendChild(AccountingSupplierParty)

        Dim Party = xmlData.CreateElement("cac:Party", nsCac)
        AccountingSupplierParty.AppendChild(Party)

        Dim PostalAddress As XmlElement = xmlData.CreateElement("cac:PostalAddress", nsCac)
        Party.AppendChild(PostalAddress)
        Dim Country = xmlData.CreateElement("cac:Country", nsCac)
        PostalAddress.AppendChild(Country)
        Dim identificationCode = xmlData.CreateElement("cbc:IdentificationCode", nsCbc)
        ' The country is fixed at JO and the tax scheme ID at VAT. CompTaxID and
        ' SellerRegistrationName are the only inputs.
        identificationCode.InnerText = "JO"
        Country.AppendChild(identificationCode)

        ' PartyTaxScheme is attached before its children are created. CompanyID is appended ahead
        ' of TaxScheme, so the tax number comes first inside it.
        Dim PartyTaxScheme As XmlElement = xmlData.CreateElement("cac:PartyTaxScheme", nsCac)
        Party.AppendChild(PartyTaxScheme)
        Dim CompayID = xmlData.CreateElement("cbc:CompanyID", nsCbc)
        CompayID.InnerText = CompTaxID
        PartyTaxScheme.AppendChild(CompayID)
        Dim TaxScheme = xmlData.CreateElement("cac:TaxScheme", nsCac)
        PartyTaxScheme.AppendChild(TaxScheme)
        Dim IDTax = xmlData.CreateElement("cbc:ID", nsCbc)
        IDTax.InnerText = "VAT"
        TaxScheme.AppendChild(IDTax)

        Dim PartyLegalEntity As XmlElement = xmlData.CreateElement("cac:PartyLegalEntity", nsCac)
        Party.AppendChild(PartyLegalEntity)
        Dim RegistrationName = xmlData.CreateElement("cbc:RegistrationName", nsCbc)
        RegistrationName.InnerText = SellerRegistrationName
        PartyLegalEntity.AppendChild(RegistrationName)
        Return xmlData
    End Function

    ''' <summary>
    ''' Returns a separate document rooted at AccountingCustomerParty. Every value is fixed except
    ''' CustomerName. schemeID takes the first entry of Fields, "NIN". Nodes must be imported before
    ''' they can be appended to another document.
    ''' </summary>
    Public Shared Function CreateBuyersData(ByVal CustomerName As String) As XmlDocument

        Dim xmlData As XmlDocument = New XmlDocument()
        Dim cac As XmlElement
        Dim Fields() As String
        ReDim Fields(3)
        ' Fields holds three scheme codes, but only the first one is read, through First(), which
        ' needs the System.Linq extension on arrays.
        Fields = {"NIN", "PN", "TN"}
        Dim nsCac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"
        Dim nsCbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
        cac = xmlData.CreateElement("cac:AccountingCustomerParty", nsCac)
        xmlData.AppendChild(cac)

        Dim Party = xmlData.CreateElement("cac:Party", nsCac)
        cac.AppendChild(Party)
        Dim PartyIdentification = xmlData.CreateElement("cac:PartyIdentification", nsCac)
        Party.AppendChild(PartyIdentification)

        Dim ID = xmlData.CreateElement("cbc:ID", nsCbc)
        ID.SetAttribute("schemeID", Fields.First())
        ' The buyer ID 12345, the postal zone 12345, the subentity Amman and the country JO are
        ' fixed texts written into every fragment this function returns.
        ID.InnerText = "12345"
        PartyIdentification.AppendChild(ID)

        Dim PostalAddress = xmlData.CreateElement("cac:PostalAddress", nsCac)
        Party.AppendChild(PostalAddress)
        Dim PostalZone = xmlData.CreateElement("cbc:PostalZone", nsCbc)
        PostalZone.InnerText = "12345"
        PostalAddress.AppendChild(PostalZone)
        Dim CountrySubentityCode = xmlData.CreateElement("cbc:CountrySubentityCode", nsCbc)
        CountrySubentityCode.InnerText = "Amman"
        PostalAddress.AppendChild(CountrySubentityCode)
        Dim Country = xmlData.CreateElement("cac:Country", nsCac)
        PostalAddress.AppendChild(Country)
        Dim IdentificationCode = xmlData.CreateElement("cbc:IdentificationCode", nsCbc)
        IdentificationCode.InnerText = "JO"
        Country.AppendChild(IdentificationCode)

        Dim PartyTaxScheme = xmlData.CreateElement("cac:PartyTaxScheme", nsCac)
        Party.AppendChild(PartyTaxScheme)
        Dim CompanyID = xmlData.CreateElement("cbc:CompanyID", nsCbc)
        ' The integer 1 is converted to the text 1 when it is assigned to InnerText.
        CompanyID.InnerText = 1
        PartyTaxScheme.AppendChild(CompanyID)
        Dim TaxScheme = xmlData.CreateElement("cac:TaxScheme", nsCac)
        PartyTaxScheme.AppendChild(TaxScheme)
        Dim IdentificationCode2 = xmlData.CreateElement("cbc:ID", nsCbc)
        IdentificationCode2.InnerText = "VAT"
        TaxScheme.AppendChild(IdentificationCode2)

        Dim PartyLegalEntity = xmlData.CreateElement("cac:PartyLegalEntity", nsCac)
        Party.AppendChild(PartyLegalEntity)
        Dim RegistrationName = xmlData.CreateElement("cbc:RegistrationName", nsCbc)
        RegistrationName.InnerText = CustomerName
        PartyLegalEntity.AppendChild(RegistrationName)

        ' AccountingContact is a sibling of Party under the fragment root, not a child of Party,
        ' so the telephone sits outside the party details.
        Dim AccountingContact = xmlData.CreateElement("cac:AccountingContact", nsCac)
        cac.AppendChild(AccountingContact)
        Dim Telephone = xmlData.CreateElement("cbc:Telephone", nsCbc)
        Telephone.InnerText = "962123456789"
        AccountingContact.AppendChild(Telephone)


        Return xmlData
    End Function


    Public Shared Function CreateFile(ByVal dtInvMasterDetailsInfo As DataTable)

    End Function

    ''' <summary>
    ''' Guid.NewGuid with format D gives 36 characters: 32 lower-case hex digits in 8-4-4-4-12
    ''' groups separated by hyphens. A new value is produced on each call, so two builds of the same
    ''' invoice never share a UUID.
    ''' </summary>
    Private Shared Function GenerateUUID() As String
        Dim uuid As String = ""
        uuid = Guid.NewGuid().ToString("D")
        Return uuid
    End Function

    ''' <summary>
    ''' Maps the payment type to the name attribute of InvoiceTypeCode. Types 1 and 2 give 012 and
    ''' every other value gives 022; for example, 7 gives 022 and 0 gives 022. Any Integer is
    ''' accepted and nothing throws.
    ''' </summary>
    Private Shared Function SetPaymentType(ByVal PaymentTypeID As Integer) As String
        Dim PaymentTypeValue As String = ""

        If PaymentTypeID = 1 Or PaymentTypeID = 2 Then
            PaymentTypeValue = "012" 'Simplified
        Else
            PaymentTypeValue = "022" 'Normal
        End If
        Return PaymentTypeValue
    End Function
#End Region

#Region "InvoiceInfoFor API  Govermant JoFotara"

    ''' <summary>
    ''' Builds one cac:InvoiceLine from a single item's values and appends it to rootElement as the
    ''' last step. Exceptions are caught inside, so the caller never sees them. The function
    ''' declares no return type and has no Return statement, so it always returns Nothing.
    ''' F_InvDetails discards that result.
    ''' </summary>
    Private Shared Function InvoiceLine(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal index As Integer, ByVal Quantity As Decimal, ByVal UnitPriceWithTDS As Decimal, ByVal DiscountV As Decimal, ByVal ItemName As String, ByVal InvTaxType As Integer, ByVal TaxV As Decimal, ByVal Tax As Decimal)
        Dim Ok As Boolean = True


        Try

            Dim Invoice As XmlElement
            ' Invoice here is the line element being built, not the document root. Everything
            ' below is nested into it before it is attached.
            Invoice = xmlDoc.CreateElement("cac", "InvoiceLine", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim ID As XmlElement
            ID = xmlDoc.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' index is converted to text for the line ID. F_InvDetails supplies it from the row's
            ' IndexRow column, so line IDs follow whatever numbering that column holds.
            ID.InnerText = index
            Invoice.AppendChild(ID)

            Dim InvoicedQuantity As XmlElement
            InvoicedQuantity = xmlDoc.CreateElement("cbc", "InvoicedQuantity", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            InvoicedQuantity.InnerText = Quantity
            ' Every line uses unit code PCE, whatever the item, so quantities are always stated in
            ' pieces.
            InvoicedQuantity.SetAttribute("unitCode", "PCE")
            Invoice.AppendChild(InvoicedQuantity)

            Dim LineExtensionAmount As XmlElement
            LineExtensionAmount = xmlDoc.CreateElement("cbc", "LineExtensionAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' The line amount is unit price times quantity minus the line discount, with three
            ' decimals. For example, 2.5 × 4 − 1 gives 9.000, and 10 × 1 − 0.5 gives 9.500. A
            ' discount larger than the gross gives a negative amount, which is written as it is.
            LineExtensionAmount.InnerText = ((UnitPriceWithTDS * Quantity) - DiscountV).ToString("0.000")
            LineExtensionAmount.SetAttribute("currencyID", "JO")
            Invoice.AppendChild(LineExtensionAmount)

            ' The tax block is written only when InvTaxType is 2. For any other value the line
            ' goes straight from LineExtensionAmount to Item, with no TaxTotal.
            If InvTaxType = 2 Then
                Dim TaxTotal As XmlElement
                TaxTotal = xmlDoc.CreateElement("cac", "TaxTotal", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

                Dim TaxAmount As XmlElement
                TaxAmount = xmlDoc.CreateElement("cbc", "TaxAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                ' TaxV fills both the TaxTotal amount and the single TaxSubtotal amount, so the
                ' two always agree for a line.
                TaxAmount.InnerText = TaxV
                TaxAmount.SetAttribute("currencyID", "JO")
                TaxTotal.AppendChild(TaxAmount)

                Dim RoundingAmount As XmlElement
                RoundingAmount = xmlDoc.CreateElement("cbc", "RoundingAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                ' RoundingAmount is given the unit price with TDS, not a rounding difference
                ' calculated here.
                RoundingAmount.InnerText = UnitPriceWithTDS
                RoundingAmount.SetAttribute("currencyID", "JO")
                TaxTotal.AppendChild(RoundingAmount)

                Dim TaxSubtotal As XmlElement
                TaxSubtotal = xmlDoc.CreateElement("cac", "TaxSubtotal", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

                Dim TaxAmountSTotal As XmlElement
                TaxAmountSTotal = xmlDoc.CreateElement("cbc", "TaxAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                TaxAmountSTotal.InnerText = TaxV
                TaxAmountSTotal.SetAttribute("currencyID", "JO")
                TaxSubtotal.AppendChild(TaxAmountSTotal)

                Dim TaxCategory As XmlElement
                TaxCategory = xmlDoc.CreateElement("cac", "TaxCategory", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

                Dim TaxCategoryID As XmlElement
                TaxCategoryID = xmlDoc.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                ' The category is S when TaxV is non-zero and Z when it is zero. For example, TaxV
                ' 1.6 gives S and TaxV 0 gives Z. IIf evaluates both branches, which is harmless
                ' here because both are constant strings.
                TaxCategoryID.InnerText = IIf(TaxV <> 0, "S", "Z")
                TaxCategoryID.SetAttribute("schemeAgencyID", "6")
                ' The schemeID values name UN/ECE code lists: 5305 for the tax category code here,
                ' and 5153 for the tax type VAT further down. Agency 6 is UN/ECE.
                TaxCategoryID.SetAttribute("schemeID", "UN/ECE 5305")
                TaxCategory.AppendChild(TaxCategoryID)

                Dim Percent As XmlElement
                Percent = xmlDoc.CreateElement("cbc", "Percent", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                ' The rate is written with two decimals. For example, 16 gives 16.00 and 7.5 gives
                ' 7.50.
                Percent.InnerText = Tax.ToString("0.00")
                TaxCategory.AppendChild(Percent)

                Dim TaxScheme As XmlElement
                TaxScheme = xmlDoc.CreateElement("cac", "TaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

                Dim TaxSchemeID As XmlElement
                TaxSchemeID = xmlDoc.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                TaxSchemeID.InnerText = "VAT"
                TaxSchemeID.SetAttribute("schemeAgencyID", "6")
                TaxSchemeID.SetAttribute("schemeID", "UN/ECE 5153")
                TaxScheme.AppendChild(TaxSchemeID)

                TaxCategory.AppendChild(TaxScheme)
                TaxSubtotal.AppendChild(TaxCategory)
                TaxTotal.AppendChild(TaxSubtotal)
                Invoice.AppendChild(TaxTotal)
            End If

            ' Item is appended after the optional TaxTotal, so the child order of a line is ID,
            ' InvoicedQuantity, LineExtensionAmount, TaxTotal when present, Item, then Price.
            Dim Item As XmlElement
            Item = xmlDoc.CreateElement("cac", "Item", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Name As XmlElement
            Name = xmlDoc.CreateElement("cbc", "Name", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Name.InnerText = ItemName
            Item.AppendChild(Name)
            Invoice.AppendChild(Item)


            Dim Price As XmlElement
            Price = xmlDoc.CreateElement("cac", "Price", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim PriceAmount As XmlElement
            PriceAmount = xmlDoc.CreateElement("cbc", "PriceAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' PriceAmount takes the unit price as converted text without a fixed format, unlike
            ' LineExtensionAmount, which always has three decimals.
            PriceAmount.InnerText = UnitPriceWithTDS
            PriceAmount.SetAttribute("currencyID", "JO")
            Price.AppendChild(PriceAmount)

            Dim Allowancechargeitem As XmlElement
            Allowancechargeitem = xmlDoc.CreateElement("cac", "AllowanceCharge", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim ChargeIndicator As XmlElement
            ChargeIndicator = xmlDoc.CreateElement("cbc", "ChargeIndicator", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ChargeIndicator.InnerText = "false"
            Allowancechargeitem.AppendChild(ChargeIndicator)

            Dim AllowanceChargeReason As XmlElement
            AllowanceChargeReason = xmlDoc.CreateElement("cbc", "AllowanceChargeReason", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' The line allowance reason is the upper-case DISCOUNT, while the document-level
            ' allowance uses lower-case discount.
            AllowanceChargeReason.InnerText = "DISCOUNT"
            Allowancechargeitem.AppendChild(AllowanceChargeReason)

            Dim DiscV As XmlElement
            DiscV = xmlDoc.CreateElement("cbc", "Amount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            DiscV.InnerText = DiscountV
            DiscV.SetAttribute("currencyID", "JO")
            Allowancechargeitem.AppendChild(DiscV)

            ' The line-level AllowanceCharge sits inside Price rather than directly under the
            ' InvoiceLine.
            Price.AppendChild(Allowancechargeitem)

            Invoice.AppendChild(Price)


            ' The line is attached only after all its children are built. An exception earlier in
            ' the method leaves rootElement without a partial line.
            rootElement.AppendChild(Invoice)
        Catch ex As Exception
            Ok = False
        End Try
    End Function

    ''' <summary>
    ''' Builds one InvoiceLine in the same shape as InvoiceLine but always includes the tax block,
    ''' and prices from salePrice. LineExtensionAmount and PriceAmount use salePrice, while
    ''' RoundingAmount still takes UnitPriceWithTDS. Exceptions are caught inside, and the function
    ''' returns Nothing.
    ''' </summary>
    Private Shared Function InvoiceLineGeneralTax(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal index As Integer, ByVal Quantity As Decimal, ByVal UnitPriceWithTDS As Decimal, ByVal DiscountV As Decimal, ByVal ItemName As String, ByVal TaxV As Decimal, ByVal Tax As Decimal, salePrice As Decimal)

        Dim Ok As Boolean = True
        Try

            Dim Invoice As XmlElement
            Invoice = xmlDoc.CreateElement("cac", "InvoiceLine", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim ID As XmlElement
            ID = xmlDoc.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ID.InnerText = index
            Invoice.AppendChild(ID)

            Dim InvoicedQuantity As XmlElement
            InvoicedQuantity = xmlDoc.CreateElement("cbc", "InvoicedQuantity", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            InvoicedQuantity.InnerText = Quantity
            InvoicedQuantity.SetAttribute("unitCode", "PCE")
            Invoice.AppendChild(InvoicedQuantity)

            Dim LineExtensionAmount As XmlElement
            LineExtensionAmount = xmlDoc.CreateElement("cbc", "LineExtensionAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' For example, salePrice 5 with quantity 3 and discount 0.5 gives 15 − 0.5 = 14.500.
            ' UnitPriceWithTDS plays no part in this figure.
            LineExtensionAmount.InnerText = ((salePrice * Quantity) - DiscountV).ToString("0.000") 'Sale Price
            LineExtensionAmount.SetAttribute("currencyID", "JO")
            Invoice.AppendChild(LineExtensionAmount)

            Dim TaxTotal As XmlElement
            TaxTotal = xmlDoc.CreateElement("cac", "TaxTotal", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim TaxAmount As XmlElement
            TaxAmount = xmlDoc.CreateElement("cbc", "TaxAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' TaxV is written unformatted in both TaxAmount elements, so its decimal places are
            ' the ones the DataTable value carries.
            TaxAmount.InnerText = TaxV
            TaxAmount.SetAttribute("currencyID", "JO")
            TaxTotal.AppendChild(TaxAmount)

            Dim RoundingAmount As XmlElement
            RoundingAmount = xmlDoc.CreateElement("cbc", "RoundingAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            RoundingAmount.InnerText = UnitPriceWithTDS
            RoundingAmount.SetAttribute("currencyID", "JO")
            TaxTotal.AppendChild(RoundingAmount)

            Dim TaxSubtotal As XmlElement
            TaxSubtotal = xmlDoc.CreateElement("cac", "TaxSubtotal", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim TaxAmountSTotal As XmlElement
            TaxAmountSTotal = xmlDoc.CreateElement("cbc", "TaxAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            TaxAmountSTotal.InnerText = TaxV
            TaxAmountSTotal.SetAttribute("currencyID", "JO")
            TaxSubtotal.AppendChild(TaxAmountSTotal)

            Dim TaxCategory As XmlElement
            TaxCategory = xmlDoc.CreateElement("cac", "TaxCategory", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim TaxCategoryID As XmlElement
            TaxCategoryID = xmlDoc.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' S or Z follows TaxV exactly as in InvoiceLine. A zero tax amount marks the line as
            ' zero-rated while the Percent from Tax is still written.
            TaxCategoryID.InnerText = IIf(TaxV <> 0, "S", "Z")
            TaxCategoryID.SetAttribute("schemeAgencyID", "6")
            TaxCategoryID.SetAttribute("schemeID", "UN/ECE 5305")
            TaxCategory.AppendChild(TaxCategoryID)

            Dim Percent As XmlElement
            Percent = xmlDoc.CreateElement("cbc", "Percent", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Percent.InnerText = Tax.ToString("0.00")
            TaxCategory.AppendChild(Percent)

            Dim TaxScheme As XmlElement
            TaxScheme = xmlDoc.CreateElement("cac", "TaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim TaxSchemeID As XmlElement
            TaxSchemeID = xmlDoc.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            TaxSchemeID.InnerText = "VAT"
            TaxSchemeID.SetAttribute("schemeAgencyID", "6")
            TaxSchemeID.SetAttribute("schemeID", "UN/ECE 5153")
            TaxScheme.AppendChild(TaxSchemeID)

            TaxCategory.AppendChild(TaxScheme)
            TaxSubtotal.AppendChild(TaxCategory)
            TaxTotal.AppendChild(TaxSubtotal)
            Invoice.AppendChild(TaxTotal)

            Dim Item As XmlElement
            Item = xmlDoc.CreateElement("cac", "Item", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Name As XmlElement
            Name = xmlDoc.CreateElement("cbc", "Name", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Name.InnerText = ItemName
            Item.AppendChild(Name)
            Invoice.AppendChild(Item)

            Dim Price As XmlElement
            Price = xmlDoc.CreateElement("cac", "Price", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim PriceAmount As XmlElement
            PriceAmount = xmlDoc.CreateElement("cbc", "PriceAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            PriceAmount.SetAttribute("currencyID", "JO")
            ' Setting the attribute before the text has the same result as the reverse order used
            ' in InvoiceLine.
            PriceAmount.InnerText = salePrice
            Price.AppendChild(PriceAmount)

            Dim Allowancechargeitem As XmlElement
            Allowancechargeitem = xmlDoc.CreateElement("cac", "AllowanceCharge", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")

            Dim ChargeIndicator As XmlElement
            ChargeIndicator = xmlDoc.CreateElement("cbc", "ChargeIndicator", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ChargeIndicator.InnerText = "false"
            Allowancechargeitem.AppendChild(ChargeIndicator)

            Dim AllowanceChargeReason As XmlElement
            AllowanceChargeReason = xmlDoc.CreateElement("cbc", "AllowanceChargeReason", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            AllowanceChargeReason.InnerText = "DISCOUNT"
            Allowancechargeitem.AppendChild(AllowanceChargeReason)

            Dim DiscV2 As XmlElement
            DiscV2 = xmlDoc.CreateElement("cbc", "Amount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            DiscV2.SetAttribute("currencyID", "JO")
            DiscV2.InnerText = DiscountV
            Allowancechargeitem.AppendChild(DiscV2)

            Price.AppendChild(Allowancechargeitem)
            Invoice.AppendChild(Price)


            ' As in InvoiceLine, the finished line is attached only at the end, so a failure
            ' leaves no partial line under rootElement.
            rootElement.AppendChild(Invoice)
        Catch ex As Exception
            Ok = False
        End Try
    End Function

    ''' <summary>
    ''' Posts the Base64 of the XML file to the JoFotara invoices endpoint and returns the response
    ''' body. Any exception inside the Try is passed on to the caller. That includes
    ''' WebException, which WebClient raises for an HTTP error status.
    ''' </summary>
    Public Shared Function GenerateJsonFile(clientId As String, secretKey As String, xmlFilePath As String) As String
        ' The headers are added one by one to this WebClient before the upload. Content-Type is
        ' set to application/json explicitly because UploadString would otherwise send its own
        ' default type.
        Dim webClient As New WebClient
        webClient.Headers.Add("Client-Id", clientId)
        webClient.Headers.Add("Secret-Key", secretKey)
        webClient.Headers.Add("Content-Type", "application/json")
        webClient.Headers.Add("Cookie", "stickounet=<cookie-value>")
        ' The file is read and encoded before the Try, so a missing or unreadable file throws
        ' straight to the caller, just like a failed upload.
        Dim Inv As String = EncodingXMLData(xmlFilePath)

        ' The JSON is built by string concatenation as an object with one invoice member. No
        ' escaping is needed because Base64 output contains only letters, digits, plus, slash and
        ' equals signs. For example, a file holding <a/> produces {"invoice": "PGEvPg=="} with
        ' CRLF line breaks inside the braces.
        Dim InvFileJson As String = "{" & vbCrLf & """invoice"": """ & Inv & """" & vbCrLf & "}"
        ' Make a POST request to the API with the JSON data
        Try
            ' UploadString sends the body with the POST method and blocks until the whole response
            ' body arrives, which becomes the return value.
            Dim responseData As String = webClient.UploadString("https://backend.jofotara.gov.jo/core/invoices/", "POST", InvFileJson)
            Console.WriteLine(responseData)
            Return responseData
        Catch ex As Exception
            ' Throw without an argument rethrows the same exception with its original stack trace,
            ' so the caller gets the WebException and can read the HTTP status from it.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads the whole file as text, encodes it to UTF-8 bytes, and returns their Base64.
    ''' ReadAllText detects and strips a byte order mark, and GetBytes adds none, so the encoded
    ''' bytes never start with a BOM. For example, &lt;a/&gt; becomes the bytes 3C 61 2F 3E, which
    ''' encode to PGEvPg==.
    ''' </summary>
    Private Shared Function EncodingXMLData(XMLFilePath As String) As String
        Dim FilePath As String = XMLFilePath
        Dim xmlText As String = File.ReadAllText(FilePath)
        Dim xmlBytes As Byte() = Encoding.UTF8.GetBytes(xmlText)
        Return Convert.ToBase64String(xmlBytes)
    End Function

    Public Function SendRequest(ClientID As String, SecretKey As String, XMLFilePath As String) As String

    End Function
#End Region


#Region "XMLGenerate"

    ''' <summary>
    ''' Builds the same header, seller, optional buyer, sequence party and document allowance as
    ''' CreateFile. It then adds a document TaxTotal summed from the rows, raises the inclusive and
    ''' payable totals by that sum, and appends one InvoiceLineGeneralTax line per row. It saves to
    ''' the same output6.xml in the current directory, so it overwrites a file written by
    ''' CreateFile.
    ''' </summary>
    Public Shared Function CreateFileGeneralTax(ByVal InvNo As Integer, ByVal InvDate As DateTime, ByVal PaymentType As Integer, ByVal Notes As String, ByVal EUIID As Integer, ByVal CompTaxID As String, ByVal SellerRegistrationName As String, ByVal TotalAmount As Decimal, ByVal CustomerName As String, ByVal SeqIncom As Integer, ByVal TotalDisc As String, ByVal TotalUnitPriceWithTDS As String, ByVal TotalPrice As String, ByVal dtInformation As DataTable) As Boolean
        Dim Ok As Boolean = True
        Try


            Dim xmlDoc As XmlDocument = New XmlDocument()
            Dim xmlData As XmlDocument = New XmlDocument()
            Dim Privet As XmlElement

            ' Add an XML declaration
            Dim xmlDecl As XmlDeclaration = xmlData.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            xmlData.AppendChild(xmlDecl)



            ' Create a root element
            Dim Invoice As XmlElement = xmlData.CreateElement("Invoice")
            xmlData.AppendChild(Invoice)



            Invoice.SetAttribute("xmlns", "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2")
            Invoice.SetAttribute("xmlns:cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Invoice.SetAttribute("xmlns:cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Invoice.SetAttribute("xmlns:ext", "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2")


            Dim nsCbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim nsCac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim Fildsname() As String = {"ProfileID", "ID", "UUID", "IssueDate"}
            Dim Values() As String = {"reporting:1.0", InvNo, GenerateUUID(), InvDate.ToString("yyyy-MM-dd")}
            Dim InvoiceTypeCode As XmlElement
            Dim Name As XmlAttribute
            For i As Integer = 0 To Fildsname.Length - 1
                Dim fieldName As String = Fildsname(i)
                Dim value As String = Values(i)

                Dim XmlForInv As XmlElement = xmlData.CreateElement("cbc", fieldName, nsCbc)
                XmlForInv.InnerText = value
                Invoice.AppendChild(XmlForInv)
            Next

            InvoiceTypeCode = xmlData.CreateElement("InvoiceTypeCode")
            Name = xmlData.CreateAttribute("name")
            Name.Value = SetPaymentType(PaymentType)
            InvoiceTypeCode.Attributes.Append(Name)
            InvoiceTypeCode.InnerText = "388"
            Invoice.AppendChild(InvoiceTypeCode)


            Fildsname = {"Note", "DocumentCurrencyCode", "TaxCurrencyCode"}
            Values = {Notes, "JOD", "JOD"}
            For i As Integer = 0 To Fildsname.Length - 1
                Dim fieldName As String = Fildsname(i)
                Dim value As String = Values(i)
                Dim XmlForInv As XmlElement = xmlData.CreateElement("cbc", fieldName, nsCbc)
                XmlForInv.InnerText = value
                Invoice.AppendChild(XmlForInv)
            Next


            Dim AdditionalDocumentReference As XmlElement = xmlData.CreateElement("cac", "AdditionalDocumentReference", nsCac)
            Invoice.AppendChild(AdditionalDocumentReference)

            Dim IDFieldsname() As String = {"ID", "UUID"}
            Dim IdValues() As String = {"ICV", "1"}
            For i As Integer = 0 To IDFieldsname.Length - 1
                Dim fieldName As String = IDFieldsname(i)
                Dim value As String = IdValues(i)
                Dim XMLForInv As XmlElement = xmlData.CreateElement("cbc", fieldName, nsCbc)
                XMLForInv.InnerText = value
                AdditionalDocumentReference.AppendChild(XMLForInv)
            Next


            Dim AccountingSupplierParty As XmlElement = xmlData.CreateElement("cac", "AccountingSupplierParty", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Party As XmlElement = xmlData.CreateElement("cac", "Party", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim PostalAddress As XmlElement = xmlData.CreateElement("cac", "PostalAddress", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Country As XmlElement = xmlData.CreateElement("cac", "Country", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim IdentificationCode As XmlElement = xmlData.CreateElement("cbc", "IdentificationCode", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")

            Dim PartyTaxScheme As XmlElement = xmlData.CreateElement("cac", "PartyTaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim CompanyID As XmlElement = xmlData.CreateElement("cbc", "CompanyID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Dim TaxScheme As XmlElement = xmlData.CreateElement("cac", "TaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim TaxSchemeID As XmlElement = xmlData.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Dim PartyLegalEntity As XmlElement = xmlData.CreateElement("cac", "PartyLegalEntity", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim RegistrationName As XmlElement = xmlData.CreateElement("cbc", "RegistrationName", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")


            IdentificationCode.InnerText = "JO"
            CompanyID.InnerText = CompTaxID
            TaxSchemeID.InnerText = "VAT"
            RegistrationName.InnerText = SellerRegistrationName
            Country.AppendChild(IdentificationCode)
            PostalAddress.AppendChild(Country)
            Party.AppendChild(PostalAddress)

            TaxScheme.AppendChild(TaxSchemeID)
            PartyTaxScheme.AppendChild(CompanyID)
            PartyTaxScheme.AppendChild(TaxScheme)
            Party.AppendChild(PartyTaxScheme)

            PartyLegalEntity.AppendChild(RegistrationName)
            Party.AppendChild(PartyLegalEntity)
            AccountingSupplierParty.AppendChild(Party)
            Invoice.AppendChild(AccountingSupplierParty)


            ' The buyer condition is the same as in CreateFile: types 1 or 2 at 10000 or more, or
            ' type 7 at any amount.
            If ((PaymentType = 1 Or PaymentType = 2) And TotalAmount >= 10000) Or PaymentType = 7 Then

                'Create
                'Buyer
                Dim AccountingCustomerParty As XmlElement = xmlData.CreateElement("cac:AccountingCustomerParty")
                AccountingCustomerParty.SetAttribute("xmlns:cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
                AccountingCustomerParty.SetAttribute("xmlns:cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
                Privet = xmlData.CreateElement("cac:Party")
                Party = xmlData.CreateElement("cac:PartyIdentification")
                Dim ID As XmlElement = xmlData.CreateElement("cbc:ID")
                ID.SetAttribute("schemeID", "TN")
                ID.InnerText = "555555"
                Party.AppendChild(ID)
                Privet.AppendChild(Party)

                Dim PostalAddressBuyer As XmlElement = xmlData.CreateElement("cac:PostalAddress")
                Dim PostalZone As XmlElement = xmlData.CreateElement("cbc:PostalZone")
                PostalZone.InnerText = "1234"
                PostalAddressBuyer.AppendChild(PostalZone)
                Dim BuyerCountry As XmlElement = xmlData.CreateElement("cac:Country")
                Dim BuyeralAddress As XmlElement = xmlData.CreateElement("cbc:IdentificationCode")
                BuyeralAddress.InnerText = "JO"
                BuyerCountry.AppendChild(BuyeralAddress)
                PostalAddressBuyer.AppendChild(BuyerCountry)
                Privet.AppendChild(PostalAddressBuyer)

                Dim PartyTaxSchemeBuyer As XmlElement = xmlData.CreateElement("cac:PartyTaxScheme")
                Dim TaxSchemeBuyer As XmlElement = xmlData.CreateElement("cac:TaxScheme")
                Dim IdBuyer As XmlElement = xmlData.CreateElement("cbc:ID")
                IdBuyer.InnerText = "VAT"
                TaxSchemeBuyer.AppendChild(IdBuyer)
                PartyTaxSchemeBuyer.AppendChild(TaxSchemeBuyer)
                Privet.AppendChild(PartyTaxSchemeBuyer)

                Dim PartyLegalEntityBuyer As XmlElement = xmlData.CreateElement("cac:PartyLegalEntity")
                Dim RegistrationNameBuyer As XmlElement = xmlData.CreateElement("cbc:RegistrationName")
                RegistrationNameBuyer.InnerText = CustomerName
                PartyLegalEntityBuyer.AppendChild(RegistrationNameBuyer)
                Privet.AppendChild(PartyLegalEntityBuyer)
                AccountingCustomerParty.AppendChild(Privet)

                Dim AccountingContactBuyer As XmlElement = xmlData.CreateElement("cac:AccountingContact")
                Dim TelephoneBuyer As XmlElement = xmlData.CreateElement("cbc:Telephone")
                TelephoneBuyer.InnerText = "777888999"
                AccountingContactBuyer.AppendChild(TelephoneBuyer)
                AccountingCustomerParty.AppendChild(AccountingContactBuyer)

                Invoice.AppendChild(AccountingCustomerParty)
            End If

            'End Buyer



            'Create
            'Buyer seq 
            Dim SellerID As XmlElement = xmlData.CreateElement("cac:SellerSupplierParty")
            Invoice.AppendChild(SellerID)

            Party = xmlData.CreateElement("cac:Party")
            SellerID.AppendChild(Party)

            Privet = xmlData.CreateElement("cac:PartyIdentification")
            Party.AppendChild(Privet)

            TaxSchemeID = xmlData.CreateElement("cbc:ID")
            TaxSchemeID.InnerText = SeqIncom.ToString()
            Privet.AppendChild(TaxSchemeID)


            'TotalInvoice----------------------------------------------------------------------------------------------------------------------------------------------------------------- 

            'AllowanceCharge
            'total Disc
            Dim AllowanceCharge As XmlElement = xmlData.CreateElement("cac", "AllowanceCharge", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim ChargeIndicator As XmlElement = xmlData.CreateElement("cbc", "ChargeIndicator", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ChargeIndicator.InnerText = "false"
            AllowanceCharge.AppendChild(ChargeIndicator)

            Dim AllowanceChargeReason As XmlElement = xmlData.CreateElement("cbc", "AllowanceChargeReason", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            AllowanceChargeReason.InnerText = "discount"
            AllowanceCharge.AppendChild(AllowanceChargeReason)

            Dim DiscountC As XmlElement = xmlData.CreateElement("cbc", "Amount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            DiscountC.InnerText = TotalDisc
            DiscountC.SetAttribute("currencyID", "JO")
            AllowanceCharge.AppendChild(DiscountC)
            Invoice.AppendChild(AllowanceCharge)


            '-------------------------------------------------------------------------------------------------------------------
            'Calculate Sum Tax value
            Dim TotalSumTaxValue As Decimal = 0
            ' Compute sums the TaxV column over all rows. For example, rows with TaxV 1.6 and 0.8
            ' give 2.4. With no rows, Compute returns DBNull, which cannot convert to Decimal, so
            ' the outer Catch returns False before anything is saved.
            TotalSumTaxValue = dtInformation.Compute("sum(TaxV)", "")

            ' The document-level TaxTotal holds only TaxAmount, with no TaxSubtotal. The per-line
            ' subtotals are written later by InvoiceLineGeneralTax.
            Dim TaxTotal As XmlElement = xmlData.CreateElement("cac", "TaxTotal", nsCac)
            Dim TaxAmount As XmlElement = xmlData.CreateElement("cbc", "TaxAmount", nsCbc)
            TaxAmount.InnerText = TotalSumTaxValue
            TaxAmount.SetAttribute("currencyID", "JO")
            TaxTotal.AppendChild(TaxAmount)
            Invoice.AppendChild(TaxTotal)


            Dim LegalMonetaryTotal As XmlElement = xmlData.CreateElement("cac", "LegalMonetaryTotal", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim TaxExclusiveAmount As XmlElement = xmlData.CreateElement("cbc", "TaxExclusiveAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            TaxExclusiveAmount.InnerText = TotalUnitPriceWithTDS
            TaxExclusiveAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(TaxExclusiveAmount)

            Dim TaxInclusiveAmount As XmlElement = xmlData.CreateElement("cbc", "TaxInclusiveAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' TotalPrice is a String, and + with a Double makes VB convert the string to a number
            ' and add. For example, "18.5" plus 2.4 gives 20.9, which is then written as text. A
            ' TotalPrice that does not parse as a number throws InvalidCastException, which the
            ' outer Catch turns into False.
            TaxInclusiveAmount.InnerText = TotalPrice + Convert.ToDouble(TotalSumTaxValue)
            TaxInclusiveAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(TaxInclusiveAmount)

            Dim AllowanceTotalAmount As XmlElement = xmlData.CreateElement("cbc", "AllowanceTotalAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            AllowanceTotalAmount.InnerText = TotalDisc
            AllowanceTotalAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(AllowanceTotalAmount)

            Dim PayableAmount As XmlElement = xmlData.CreateElement("cbc", "PayableAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ' PayableAmount uses the same sum as TaxInclusiveAmount, so the two always match in
            ' this builder.
            PayableAmount.InnerText = TotalPrice + Convert.ToDouble(TotalSumTaxValue)
            PayableAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(PayableAmount)
            Invoice.AppendChild(LegalMonetaryTotal)


            '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            'Invoice line for invoice detals -------------------------------------------------------
            '/////////////////////////////////////////////////////////////////////////////////////////////////////////////


            For i As Integer = 0 To dtInformation.Rows.Count - 1
                ' InvoiceLineGeneralTax catches its own exceptions, so this Catch fires only when
                ' a row value cannot be read or converted for the call, such as a DBNull Quantity
                ' or a missing column. It then returns False at once, without saving the file.
                Try

                    ' Each row must have the columns IndexRow, Quantity, UnitPriceWithTDS,
                    ' DiscountV, ItemName, TaxV, Tax and SalePrice. Lines are appended in row
                    ' order, after LegalMonetaryTotal.
                    InvoiceLineGeneralTax(xmlData, Invoice,
                                   dtInformation.Rows(i)("IndexRow"),
                                   dtInformation.Rows(i)("Quantity"),
                                   dtInformation.Rows(i)("UnitPriceWithTDS"),
                                   dtInformation.Rows(i)("DiscountV"),
                                   dtInformation.Rows(i)("ItemName"),
                                   dtInformation.Rows(i)("TaxV"),
                                   dtInformation.Rows(i)("Tax"),
                                   dtInformation.Rows(i)("SalePrice"))

                Catch ex As Exception
                    Ok = False
                    Return Ok
                End Try
            Next 'per item on inovice 
            ' The file is saved only after every row has been appended. An early Return inside the
            ' loop skips the save, so no output6.xml is written by that call.
            xmlData.Save(Directory.GetCurrentDirectory & "\output6.xml")


        Catch ex As Exception
            Ok = False
        End Try
        Return Ok

    End Function
#End Region

#Region "Create Invoice Xml File"

    '1) A_InvInfo ......................................................... 
    Private Shared Function A_InvInfo(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal InvNo As Integer, ByVal PaymentTypeID As Short, ByVal InvDate As DateTime, ByVal Notes As String)
        ' Writes the root's namespace attributes and the header elements, so it must be the first
        ' step called on a fresh root. Every later step appends after it. The function declares no
        ' return type, and callers test its boxed Boolean with Not. PaymentTypeID is a Short, so
        ' callers passing an Integer above 32767 overflow during the conversion at the call.
        Dim Ok As Boolean = True

        Try
            rootElement.SetAttribute("xmlns", "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2")
            rootElement.SetAttribute("xmlns:cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            rootElement.SetAttribute("xmlns:cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            rootElement.SetAttribute("xmlns:ext", "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2")

            Dim nsCbc As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
            Dim nsCac As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"

            Dim Fildsname() As String = {"ProfileID", "ID", "UUID", "IssueDate"}
            ' InvNo is converted to its decimal text and IssueDate to yyyy-MM-dd. For example,
            ' 1001 and 5 March give 1001 and a date such as 2024-03-05 in that pattern. The UUID
            ' is new on every call.
            Dim Values() As String = {"reporting:1.0", InvNo, GenerateUUID(), InvDate.ToString("yyyy-MM-dd")}
            For i As Integer = 0 To Fildsname.Length - 1
                Dim fieldName As String = Fildsname(i)
                Dim value As String = Values(i)

                Dim XmlForInv As XmlElement = xmlDoc.CreateElement("cbc", fieldName, nsCbc)
                XmlForInv.InnerText = value
                rootElement.AppendChild(XmlForInv)
            Next

            Dim InvoiceTypeCode As XmlElement
            InvoiceTypeCode = xmlDoc.CreateElement("InvoiceTypeCode")

            Dim Name As XmlAttribute
            Name = xmlDoc.CreateAttribute("name")
            Name.Value = SetPaymentType(PaymentTypeID)
            InvoiceTypeCode.Attributes.Append(Name)
            InvoiceTypeCode.InnerText = "388"
            rootElement.AppendChild(InvoiceTypeCode)

            Fildsname = {"Note", "DocumentCurrencyCode", "TaxCurrencyCode"}
            Values = {Notes, "JOD", "JOD"}
            For i As Integer = 0 To Fildsname.Length - 1
                Dim fieldName As String = Fildsname(i)
                Dim value As String = Values(i)
                Dim XmlForInv As XmlElement = xmlDoc.CreateElement("cbc", fieldName, nsCbc)
                XmlForInv.InnerText = value
                rootElement.AppendChild(XmlForInv)
            Next

            Dim AdditionalDocumentReference As XmlElement = xmlDoc.CreateElement("cac", "AdditionalDocumentReference", nsCac)
            rootElement.AppendChild(AdditionalDocumentReference)

            Dim IDFieldsname() As String = {"ID", "UUID"}
            ' The ICV reference gets the fixed ID ICV and UUID 1, the same as CreateFile writes.
            Dim IdValues() As String = {"ICV", "1"}
            For i As Integer = 0 To IDFieldsname.Length - 1
                Dim fieldName As String = IDFieldsname(i)
                Dim value As String = IdValues(i)
                Dim XMLForInv As XmlElement = xmlDoc.CreateElement("cbc", fieldName, nsCbc)
                XMLForInv.InnerText = value
                AdditionalDocumentReference.AppendChild(XMLForInv)

            Next


        Catch ex As Exception
            Ok = False
        End Try
        Return Ok
    End Function
    '2) B_SellerInfo ......................................................... 

    Private Shared Function B_SellerInfo(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal CompTaxID As String, ByVal SellerRegistrationName As String)
        Dim Ok As Boolean = True
        Try
            ' The supplier subtree is assembled while detached and is attached to rootElement only
            ' by the final append. An exception before that point leaves the root unchanged and
            ' returns False.
            Dim AccountingSupplierParty As XmlElement = xmlDoc.CreateElement("cac", "AccountingSupplierParty", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Party As XmlElement = xmlDoc.CreateElement("cac", "Party", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim PostalAddress As XmlElement = xmlDoc.CreateElement("cac", "PostalAddress", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim Country As XmlElement = xmlDoc.CreateElement("cac", "Country", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim IdentificationCode As XmlElement = xmlDoc.CreateElement("cbc", "IdentificationCode", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")

            Dim PartyTaxScheme As XmlElement = xmlDoc.CreateElement("cac", "PartyTaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim CompanyID As XmlElement = xmlDoc.CreateElement("cbc", "CompanyID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Dim TaxScheme As XmlElement = xmlDoc.CreateElement("cac", "TaxScheme", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim TaxSchemeID As XmlElement = xmlDoc.CreateElement("cbc", "ID", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Dim PartyLegalEntity As XmlElement = xmlDoc.CreateElement("cac", "PartyLegalEntity", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim RegistrationName As XmlElement = xmlDoc.CreateElement("cbc", "RegistrationName", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")


            IdentificationCode.InnerText = "JO"
            CompanyID.InnerText = CompTaxID
            TaxSchemeID.InnerText = "VAT"
            RegistrationName.InnerText = SellerRegistrationName
            Country.AppendChild(IdentificationCode)
            PostalAddress.AppendChild(Country)
            Party.AppendChild(PostalAddress)

            TaxScheme.AppendChild(TaxSchemeID)
            PartyTaxScheme.AppendChild(CompanyID)
            PartyTaxScheme.AppendChild(TaxScheme)
            Party.AppendChild(PartyTaxScheme)

            PartyLegalEntity.AppendChild(RegistrationName)
            Party.AppendChild(PartyLegalEntity)
            AccountingSupplierParty.AppendChild(Party)
            rootElement.AppendChild(AccountingSupplierParty)
        Catch ex As Exception
            Ok = False
        End Try
        Return Ok
    End Function

    '3) CustBuyerInfo .........................................................
    Private Shared Function C_BuyerInfo(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal PaymentType As Short, ByVal TotalAmount As Decimal, ByVal CustomerID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim Ok As Boolean = True
        Try
            ' The customer values default to empty strings, so a customer with no row still
            ' produces a buyer block. Its ID, postal zone, city, telephone and name are then all
            ' empty.
            Dim dsCustInfo As New DataSet
            Dim CustName As String = ""
            Dim CustJordanID As String = ""
            Dim CustEmail As String = ""
            Dim CustCityID As String = ""
            Dim CustPropertyTaxNum As String = ""
            Dim CustTelNum As String = ""

            ' Only the first table and its first row are read. When the lookup returns no rows,
            ' the If is skipped and the empty defaults stand.
            dsCustInfo = CustomerData.SelectCustomerInformations_ByID(CustomerID, CompID, BranchID)
            If dsCustInfo.Tables(0).Rows.Count <> 0 Then
                ' Cust_Name is read without a DBNull check. A null name throws on the conversion
                ' to String, the Catch returns False, and no buyer element has been appended yet.
                CustName = dsCustInfo.Tables(0).Rows(0)("Cust_Name")
                ' IIf substitutes an empty string when the column is DBNull. Otherwise the stored
                ' value is converted to String on assignment.
                CustJordanID = IIf(IsDBNull(dsCustInfo.Tables(0).Rows(0)("Cust_SSN")), "", dsCustInfo.Tables(0).Rows(0)("Cust_SSN"))
                CustEmail = IIf(IsDBNull(dsCustInfo.Tables(0).Rows(0)("Cust_Email")), "", dsCustInfo.Tables(0).Rows(0)("Cust_Email"))
                CustCityID = IIf(IsDBNull(dsCustInfo.Tables(0).Rows(0)("CityID")), "", dsCustInfo.Tables(0).Rows(0)("CityID"))
                ' The buyer's CompanyID text is always 1, whatever customer is loaded.
                CustPropertyTaxNum = "1"
                CustTelNum = IIf(IsDBNull(dsCustInfo.Tables(0).Rows(0)("Cust_Phone")), "", dsCustInfo.Tables(0).Rows(0)("Cust_Phone"))
            End If

            Dim AccountingCustomerParty As XmlElement = xmlDoc.CreateElement("cac:AccountingCustomerParty")
            AccountingCustomerParty.SetAttribute("xmlns:cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            AccountingCustomerParty.SetAttribute("xmlns:cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            Dim Privet As XmlElement = xmlDoc.CreateElement("cac:Party")
            Dim PartyIdentification As XmlElement = xmlDoc.CreateElement("cac:PartyIdentification")
            Dim ID As XmlElement = xmlDoc.CreateElement("cbc:ID")
            ' The buyer ID uses scheme NIN and takes the Cust_SSN value, or an empty string when
            ' that column is null.
            ID.SetAttribute("schemeID", "NIN")
            ID.InnerText = CustJordanID
            PartyIdentification.AppendChild(ID)
            Privet.AppendChild(PartyIdentification)

            Dim PostalAddress As XmlElement = xmlDoc.CreateElement("cac:PostalAddress")
            Dim PostalZone As XmlElement = xmlDoc.CreateElement("cbc:PostalZone")
            PostalZone.InnerText = CustEmail

            PostalAddress.AppendChild(PostalZone)
            Dim CountrySubentityCode As XmlElement = xmlDoc.CreateElement("cbc:CountrySubentityCode")
            CountrySubentityCode.InnerText = CustCityID
            PostalAddress.AppendChild(CountrySubentityCode)
            Dim Country As XmlElement = xmlDoc.CreateElement("cac:Country")
            Dim IdentificationCode As XmlElement = xmlDoc.CreateElement("cbc:IdentificationCode")
            IdentificationCode.InnerText = "JO"
            Country.AppendChild(IdentificationCode)
            PostalAddress.AppendChild(Country)
            Privet.AppendChild(PostalAddress)

            Dim PartyTaxScheme As XmlElement = xmlDoc.CreateElement("cac:PartyTaxScheme")
            Dim CompanyID As XmlElement = xmlDoc.CreateElement("cbc:CompanyID")
            CompanyID.InnerText = CustPropertyTaxNum

            Dim TaxScheme As XmlElement = xmlDoc.CreateElement("cac:TaxScheme")
            Dim IDTax As XmlElement = xmlDoc.CreateElement("cbc:ID")
            IDTax.InnerText = "VAT"
            TaxScheme.AppendChild(IDTax)
            PartyTaxScheme.AppendChild(CompanyID)
            PartyTaxScheme.AppendChild(TaxScheme)
            Privet.AppendChild(PartyTaxScheme)

            'Buyer
            If ((PaymentType = 1 Or PaymentType = 2) And TotalAmount >= 10000) Or PaymentType = 7 Then
                Dim LegalEntityBuyer As XmlElement = xmlDoc.CreateElement("cac:PartyLegalEntity")
                Dim RegistrationNameBuyer As XmlElement = xmlDoc.CreateElement("cbc:RegistrationName")
                RegistrationNameBuyer.InnerText = CustName
                LegalEntityBuyer.AppendChild(RegistrationNameBuyer)
                Privet.AppendChild(LegalEntityBuyer)
            End If
            AccountingCustomerParty.AppendChild(Privet)
            Dim AccountingContactBuyer As XmlElement = xmlDoc.CreateElement("cac:AccountingContact")
            Dim TelephoneBuyer As XmlElement = xmlDoc.CreateElement("cbc:Telephone")
            TelephoneBuyer.InnerText = CustTelNum
            AccountingContactBuyer.AppendChild(TelephoneBuyer)
            AccountingCustomerParty.AppendChild(AccountingContactBuyer)
            ' The buyer block joins the root only at this point. It follows whatever A_InvInfo and
            ' B_SellerInfo have already appended.
            rootElement.AppendChild(AccountingCustomerParty)
            xmlDoc.AppendChild(rootElement)
        Catch ex As Exception
            Ok = False
        End Try
        Return Ok
    End Function

    ''' <summary>
    ''' Appends SellerSupplierParty carrying SeqIncom as its identification ID. Because SeqIncom is
    ''' a Short, an Integer argument must fit in −32768 to 32767, or the conversion at the call site
    ''' throws before this body runs.
    ''' </summary>
    Public Shared Function C_BuyerSeq(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal SeqIncom As Short) As Boolean
        Dim Ok As Boolean = True
        Try
            Dim SellerID As XmlElement = xmlDoc.CreateElement("cac:SellerSupplierParty")
            rootElement.AppendChild(SellerID)

            Dim Party As XmlElement = xmlDoc.CreateElement("cac:Party")
            SellerID.AppendChild(Party)

            Dim Privet As XmlElement = xmlDoc.CreateElement("cac:PartyIdentification")
            Party.AppendChild(Privet)

            Dim TaxSchemeID As XmlElement = xmlDoc.CreateElement("cbc:ID")
            ' The Short is converted to its decimal text. For example, 7 is written as 7.
            TaxSchemeID.InnerText = SeqIncom
            Privet.AppendChild(TaxSchemeID)

            rootElement.AppendChild(SellerID)

            xmlDoc.AppendChild(rootElement)
        Catch ex As Exception
            Ok = False
        End Try
        Return Ok
    End Function

    '5)
    Public Shared Function E_TotalInv(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal TotalDisc As Decimal, ByVal TotalUnitPriceWithTDS As Decimal, ByVal TotalPrice As Decimal) As Boolean
        ' Appends the document allowance, then LegalMonetaryTotal. TotalDisc fills both the
        ' allowance amount and AllowanceTotalAmount, TotalUnitPriceWithTDS fills
        ' TaxExclusiveAmount, and TotalPrice fills both TaxInclusiveAmount and PayableAmount. For
        ' example, 1.5, 20 and 18.5 are written as 1.5, 20 and 18.5.
        Dim Ok As Boolean = True
        Try
            Dim AllowanceCharge As XmlElement = xmlDoc.CreateElement("cac", "AllowanceCharge", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim ChargeIndicator As XmlElement = xmlDoc.CreateElement("cbc", "ChargeIndicator", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            ChargeIndicator.InnerText = "false"
            AllowanceCharge.AppendChild(ChargeIndicator)

            Dim AllowanceChargeReason As XmlElement = xmlDoc.CreateElement("cbc", "AllowanceChargeReason", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            AllowanceChargeReason.InnerText = "discount"
            AllowanceCharge.AppendChild(AllowanceChargeReason)

            Dim DiscountC As XmlElement = xmlDoc.CreateElement("cbc", "Amount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            DiscountC.InnerText = TotalDisc
            DiscountC.SetAttribute("currencyID", "JO")
            AllowanceCharge.AppendChild(DiscountC)
            rootElement.AppendChild(AllowanceCharge)


            Dim LegalMonetaryTotal As XmlElement = xmlDoc.CreateElement("cac", "LegalMonetaryTotal", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
            Dim TaxExclusiveAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxExclusiveAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            TaxExclusiveAmount.InnerText = TotalUnitPriceWithTDS
            TaxExclusiveAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(TaxExclusiveAmount)

            Dim TaxInclusiveAmount As XmlElement = xmlDoc.CreateElement("cbc", "TaxInclusiveAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            TaxInclusiveAmount.InnerText = TotalPrice
            TaxInclusiveAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(TaxInclusiveAmount)

            Dim AllowanceTotalAmount As XmlElement = xmlDoc.CreateElement("cbc", "AllowanceTotalAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            AllowanceTotalAmount.InnerText = TotalDisc
            AllowanceTotalAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(AllowanceTotalAmount)

            Dim PayableAmount As XmlElement = xmlDoc.CreateElement("cbc", "PayableAmount", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
            PayableAmount.InnerText = TotalPrice
            PayableAmount.SetAttribute("currencyID", "JO")
            LegalMonetaryTotal.AppendChild(PayableAmount)

            rootElement.AppendChild(LegalMonetaryTotal)

            xmlDoc.AppendChild(rootElement)
        Catch ex As Exception
            Ok = False
        End Try
        Return Ok
    End Function

    '6)
    Public Shared Function F_InvDetails(ByRef xmlDoc As XmlDocument, ByRef rootElement As XmlElement, ByVal dtInformation As DataTable, ByVal InvTaxType As Integer)
        ' Appends one InvoiceLine per row, in row order, passing InvTaxType to every line. A row
        ' whose values cannot be read or converted stops the loop and returns False. Lines from
        ' earlier rows stay in the document. Exceptions raised while a line is being built are
        ' handled inside InvoiceLine and never reach this loop.
        Dim Ok As Boolean = True
        Try
            For i As Integer = 0 To dtInformation.Rows.Count - 1
                Try

                    ' Each row must have the columns IndexRow, Quantity, UnitPriceWithTDS,
                    ' DiscountV, ItemName, TaxV and Tax. SalePrice is not read here.
                    InvoiceLine(xmlDoc, rootElement,
                          dtInformation.Rows(i)("IndexRow"),
                          dtInformation.Rows(i)("Quantity"),
                          dtInformation.Rows(i)("UnitPriceWithTDS"),
                          dtInformation.Rows(i)("DiscountV"),
                          dtInformation.Rows(i)("ItemName"),
                          InvTaxType,
                          dtInformation.Rows(i)("TaxV"),
                          dtInformation.Rows(i)("Tax"))


                Catch ex As Exception
                    Ok = False
                    Return Ok
                End Try
            Next 'per item on inovice 

        Catch ex As Exception
            Ok = False
        End Try
        Return Ok
    End Function

    Public Shared Function CreateXMLInvFile(ByVal InvNo As Integer, ByVal InvDate As DateTime, ByVal PaymentType As Integer, ByVal Notes As String, ByVal EUIID As Integer, ByVal CompTaxID As String, ByVal SellerRegistrationName As String, ByVal TotalAmount As Decimal, ByVal CustID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal IncomeID As Integer, ByVal dtInformation As DataTable, ByVal InvTaxType As Integer) As Boolean
        ' Ok starts False and becomes True only after the file has been saved. Every Exit Try
        ' path, and the Catch, ends the function without reaching Return Ok, so the Boolean result
        ' is False on all of those paths.
        Dim Ok As Boolean = False
        Try

            Dim xmlDoc As XmlDocument = New XmlDocument()
            Dim xmlData As XmlDocument = New XmlDocument()

            Dim xmlDecl As XmlDeclaration = xmlData.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            xmlData.AppendChild(xmlDecl)
            Dim Invoice As XmlElement = xmlData.CreateElement("Invoice")
            xmlData.AppendChild(Invoice)

            Dim TotalDisc As Decimal = 0
            ' The row discounts are summed and rounded to three decimals. For example, 0.3334 and
            ' 1.2 give 1.5334, which rounds to 1.533. An empty table makes Compute return DBNull,
            ' the conversion throws, and the Catch returns False.
            TotalDisc = Math.Round(dtInformation.Compute("sum(DiscountV)", ""), 3)

            Dim totalUnitPriceWitTDS As Decimal = 0
            For k As Integer = 0 To dtInformation.Rows.Count - 1
                ' The gross total is the sum of unit price times quantity over all rows, with no
                ' rounding. For example, 2.5 × 4 plus 10 × 1 gives 20.
                totalUnitPriceWitTDS = totalUnitPriceWitTDS + (dtInformation.Rows(k)("UnitPriceWithTDS") * dtInformation.Rows(k)("Quantity"))
            Next

            Dim totalPrice As Decimal = 0
            ' The net total is the gross minus the rounded discount. For example, 20 − 1.5 = 18.5,
            ' and E_TotalInv writes this figure as both the tax-inclusive and the payable amount.
            totalPrice = totalUnitPriceWitTDS - TotalDisc

            ' Exit Try jumps to End Try, skipping the save. The function then ends without a
            ' Return, which yields False for its Boolean result.
            If Not A_InvInfo(xmlData, Invoice, InvNo, PaymentType, InvDate, Notes) Then
                Exit Try
            End If

            If Not B_SellerInfo(xmlData, Invoice, CompTaxID, SellerRegistrationName) Then
                Exit Try
            End If
            ' The buyer step runs inside its own Try, and its result is ignored, so a failed
            ' customer lookup or buyer block never stops the file from being built or saved.
            Try
                If Not C_BuyerInfo(xmlData, Invoice, PaymentType, TotalAmount, CustID, CompID, BranchID) Then
                End If
            Catch ex As Exception

            End Try

            ' IncomeID is an Integer, but C_BuyerSeq takes a Short. A value above 32767 throws
            ' during the conversion, and the outer Catch shows the message and returns False.
            If Not C_BuyerSeq(xmlData, Invoice, IncomeID) Then
                Exit Try
            End If
            '5)
            If Not E_TotalInv(xmlData, Invoice, TotalDisc, totalUnitPriceWitTDS, totalPrice) Then
                Exit Try
            End If
            '6)
            If Not F_InvDetails(xmlData, Invoice, dtInformation, InvTaxType) Then
                Exit Try
            End If
            '///////////////////////////////////////////////////////////////
            Dim folderpath As String = Directory.GetCurrentDirectory & "\XmlTaxFiles"
            If A_SharedClass.IsExistingFolder(folderpath) Then
                ' The file name embeds the invoice number. For example, InvNo 1001 saves
                ' XmlTaxFiles\output1001.xml, replacing an earlier file for the same invoice.
                xmlData.Save(folderpath & "\output" & InvNo & ".xml")
            Else
                ' When the folder is missing and CreateFolder returns False, nothing is saved and
                ' Exit Try leaves the function returning False.
                If A_SharedClass.CreateFolder(folderpath) Then
                    xmlData.Save(folderpath & "\output" & InvNo & ".xml")
                Else
                    Exit Try
                End If
            End If
            Ok = True
            Return Ok
        Catch ex As Exception
            ' The exception message is shown in a message box before the function returns False,
            ' so this path needs an interactive session.
            MsgBox(ex.Message)
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' Runs the same step sequence and totals as CreateXMLInvFile but saves to output6.xml in the
    ''' current directory, with no folder check. The function declares no return type. It returns
    ''' True after the save, False from the Catch, and Nothing from any Exit Function.
    ''' </summary>
    Public Shared Function GenrInv2_CreateXMLFile(ByVal InvNo As Integer, ByVal InvDate As DateTime, ByVal PaymentType As Integer, ByVal Notes As String, ByVal EUIID As Integer, ByVal CompTaxID As String, ByVal SellerRegistrationName As String, ByVal TotalAmount As Decimal, ByVal CustID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal IncomeID As Integer, dtInformation As DataTable, ByVal InvTaxType As Integer)

        Dim Ok As Boolean = True
        Try

            Dim xmlDoc As XmlDocument = New XmlDocument()
            Dim xmlData As XmlDocument = New XmlDocument()

            Dim xmlDecl As XmlDeclaration = xmlData.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            xmlData.AppendChild(xmlDecl)
            Dim Invoice As XmlElement = xmlData.CreateElement("Invoice")
            xmlData.AppendChild(Invoice)

            Dim TotalDisc As Decimal = 0
            TotalDisc = Math.Round(dtInformation.Compute("sum(DiscountV)", ""), 3)

            Dim totalUnitPriceWitTDS As Decimal = 0
            For k As Integer = 0 To dtInformation.Rows.Count - 1
                totalUnitPriceWitTDS = totalUnitPriceWitTDS + (dtInformation.Rows(k)("UnitPriceWithTDS") * dtInformation.Rows(k)("Quantity"))
            Next

            Dim totalPrice As Decimal = 0
            totalPrice = totalUnitPriceWitTDS - TotalDisc

            ' Exit Function leaves before Return Ok, so a failed step gives the caller Nothing
            ' rather than False. No file is saved on that path.
            If Not A_InvInfo(xmlData, Invoice, InvNo, PaymentType, InvDate, Notes) Then
                Exit Function
            End If

            If Not B_SellerInfo(xmlData, Invoice, CompTaxID, SellerRegistrationName) Then
                Exit Function
            End If
            ' As in CreateXMLInvFile, buyer failures are absorbed here, and the file continues
            ' without a buyer block or with a partial one.
            Try
                If Not C_BuyerInfo(xmlData, Invoice, PaymentType, TotalAmount, CustID, CompID, BranchID) Then
                End If
            Catch ex As Exception

            End Try

            If Not C_BuyerSeq(xmlData, Invoice, IncomeID) Then
                Exit Function
            End If
            '5)
            If Not E_TotalInv(xmlData, Invoice, TotalDisc, totalUnitPriceWitTDS, totalPrice) Then
                Exit Function
            End If
            '6)
            If Not F_InvDetails(xmlData, Invoice, dtInformation, InvTaxType) Then
                Exit Function
            End If

            ' The same output6.xml name is used by CreateFile and CreateFileGeneralTax, so
            ' whichever of them runs last leaves its document in that file.
            xmlData.Save(Directory.GetCurrentDirectory & "\output6.xml")
        Catch ex As Exception
            ' Only exceptions outside the step helpers reach this Catch, because each helper
            ' catches its own. Examples are a failed Compute conversion, an overflow at a call
            ' site, or a failed save.
            Ok = False
        End Try
        Return Ok

    End Function


#End Region

End Class
