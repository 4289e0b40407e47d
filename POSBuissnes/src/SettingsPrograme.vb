' Loads and saves the program settings of one point, where each setting is a database row keyed by
' a numeric ID with Status and Password text columns. GetAllSettingOfProgrameByPointNumber reads
' the point's rows through SettingsProgrameDataAcces and copies each recognised ID into a
' property. For some IDs it also pushes the value into SharedModule, so other code can read it
' without this object. UpdateSettingOfPoint works the other way: CreatTableOfSettingOfPoint first
' rebuilds dtAllSetting from the current property values, then the point's stored settings are
' cleared and every row of that table is inserted. The ID numbers are the contract between loading
' and saving, so an ID changed in one method must be changed in the other.
Imports POSDataAccess

Public Class SettingsPrograme
#Region "Member"
    ''' <summary>
    ''' Each String field from here to the Doubles holds a setting's text exactly as loaded from the
    ''' Status column, or from Password for the two password IDs. It stays Nothing until a matching
    ''' row is loaded or its property is set.
    ''' </summary>
    Private _PrintOrderWithTDSBuissnes As String
    Private _PrintOrderWithTDSPrinterNameBuissnes As String
    Private _PrintOrderWithTDSLanguageBuissnes As String
    Private _PrintOrderWithOutTDSBuissnes As String
    Private _PrintOrderWithOutTDSDPrinterNameBuissnes As String
    Private _PrintOrderWithOutTDSLanguageBuissnes As String
    Private _PrintKitchenBuissnes As String
    Private _PrintKitchenPrinterNameBuissnes As String
    Private _PrintKitchenLanguageBuissnes As String
    Private _PrintHoldBuissnes As String
    Private _PrintHoldPrinterNameBuissnes As String
    Private _PrintHoldLanguageBuissnes As String
    Private _PrintInvoiceBuissnes As String
    Private _PrintInvoicePrinterNameBuissnes As String
    Private _PrintInvoiceLanguageBuissnes As String
    Private _PrinterNameOfReportInSalesReportPageBuissnes As String
    Private _LanguageOfReportInSalesReportPageBuissnes As String
    Private _CustomerNoStart1Buissnes As String
    Private _CustomerNoStart2Buissnes As String
    Private _CustomerNolengthBuissnes As String
    Private _DeleteHoldPasswordBuissnes As String
    Private _PrintInvoiceWithOutTDSBuissnes As String
    Private _PrintInvoiceLanguageWithOutTDSBuissnes As String
    Private _PrintInvoicePrinterNameWithOutTDSBuissnes As String
    Private _PrintInvoiceWithTheOrderBuissnes As String
    Private _LetterInTheHoldBuissnes As String
    Private _NumberOfPtintDeliveryInvoiceBuissnes As String
    Private _PrintIDeliveryBuissnes As String
    Private _PrintDeliveryLanguageBuissnes As String
    Private _PrintDeliveryPrinterNameBuissnes As String
    Private _DeliveryValueBuissnes As String
    Private _PricesOfItemPreTaxBuissnes As String
    Private _TypeOfSystemIsRestaurantBuissnes As String
    Private _ValueOfTaxBuissnes As String
    Private _ShowingFlavorsAutomaticBuissnes As String
    ''' <summary>
    ''' None of the loader's IDs writes this field and the table builder does not save it, so it is
    ''' 0 until a caller sets the property.
    ''' </summary>
    Private _MaxPerOfDiscountInGeneralBuissnes As Double
    ''' <summary>
    ''' Holds the ID 37 value as a number; the loader writes it together with
    ''' SharedModule.TheCostOfDelivery so the two agree after a load.
    ''' </summary>
    Private _DeliveryCost As Double
    ''' <summary>
    ''' Declared Double although it mirrors SharedModule.PrintTypeOfKitchenPrinterName, which the
    ''' loader fills from ID 44.
    ''' </summary>
    Private _PrintTypeOfKitchenPrinterNamefBS As Double
    Private _OpenCashPasswordBS As String
    ''' <summary>
    ''' Starts at 0 so that, when no ID 46 row is loaded, the table builder saves 0 rather than an
    ''' unset value.
    ''' </summary>
    Private _TypeOfInvoiceOnClickButtonPrintInvoiceBSN As Integer = 0
    Private _LanguageOfInvoiceOnClickButtonPrintInvoiceBSN As Integer = 0
    ''' <summary>
    ''' From here to the end of the field list, no field is read by the loader or written by the
    ''' table builder; their values come only from callers setting the properties.
    ''' </summary>
    Private _CompanyName As String
    Private _PrintBarcodeFree3Of9 As String
    Private _PrintNoteOfProduct As String
    Private _PrintParcodeOnSave As String
    Private _PrintPriceOfProduct As String
    Private _PrintProductName As String
    Private _PrintA10Report As String
    Private _PrintA4Report As String
    Private _PrinterNameA4Report As String
    Private _PrinterNameA10Report As String
    Private _ShowCustomerDisplayScreen As String
    Private _XCoordinatesCDDisplayScreen As String

    ''' <summary>
    ''' Built by CreatTableOfSettingOfPoint and consumed row by row by UpdateSettingOfPoint; it is
    ''' replaced on every save, so rows never carry over between saves.
    ''' </summary>
    Private dtAllSetting As DataTable
#End Region
#Region "Properties"

    ''' <summary>
    ''' Loaded from, and saved under, setting ID 1; whatever text is in Status is kept unchanged.
    ''' </summary>
    Public Property PrintOrderWithTDSBuissnes() As String
        Get
            Return _PrintOrderWithTDSBuissnes
        End Get
        Set(ByVal value As String)
            _PrintOrderWithTDSBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 2, the printer name paired with ID 1.
    ''' </summary>
    Public Property PrintOrderWithTDSPrinterNameBuissnes() As String
        Get
            Return _PrintOrderWithTDSPrinterNameBuissnes
        End Get
        Set(ByVal value As String)
            _PrintOrderWithTDSPrinterNameBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 3, the language paired with ID 1.
    ''' </summary>
    Public Property PrintOrderWithTDSLanguageBuissnes() As String
        Get
            Return _PrintOrderWithTDSLanguageBuissnes
        End Get
        Set(ByVal value As String)
            _PrintOrderWithTDSLanguageBuissnes = value
        End Set
    End Property

    ''' <summary>
    ''' Setting ID 4.
    ''' </summary>
    Public Property PrintOrderWithOutTDSBuissnes() As String
        Get
            Return _PrintOrderWithOutTDSBuissnes
        End Get
        Set(ByVal value As String)
            _PrintOrderWithOutTDSBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 5, the printer name paired with ID 4.
    ''' </summary>
    Public Property PrintOrderWithOutTDSDPrinterNameBuissnes() As String
        Get
            Return _PrintOrderWithOutTDSDPrinterNameBuissnes
        End Get
        Set(ByVal value As String)
            _PrintOrderWithOutTDSDPrinterNameBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 6, the language paired with ID 4.
    ''' </summary>
    Public Property PrintOrderWithOutTDSLanguageBuissnes() As String
        Get
            Return _PrintOrderWithOutTDSLanguageBuissnes
        End Get
        Set(ByVal value As String)
            _PrintOrderWithOutTDSLanguageBuissnes = value
        End Set
    End Property

    ''' <summary>
    ''' Setting ID 7.
    ''' </summary>
    Public Property PrintKitchenBuissnes() As String
        Get
            Return _PrintKitchenBuissnes
        End Get
        Set(ByVal value As String)
            _PrintKitchenBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 8, the printer name paired with ID 7.
    ''' </summary>
    Public Property PrintKitchenPrinterNameBuissnes() As String
        Get
            Return _PrintKitchenPrinterNameBuissnes
        End Get
        Set(ByVal value As String)
            _PrintKitchenPrinterNameBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 9, the language paired with ID 7.
    ''' </summary>
    Public Property PrintKitchenLanguageBuissnes() As String
        Get
            Return _PrintKitchenLanguageBuissnes
        End Get
        Set(ByVal value As String)
            _PrintKitchenLanguageBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 10.
    ''' </summary>
    Public Property PrintHoldBuissnes() As String
        Get
            Return _PrintHoldBuissnes
        End Get
        Set(ByVal value As String)
            _PrintHoldBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 11, the printer name paired with ID 10.
    ''' </summary>
    Public Property PrintHoldPrinterNameBuissnes() As String
        Get
            Return _PrintHoldPrinterNameBuissnes
        End Get
        Set(ByVal value As String)
            _PrintHoldPrinterNameBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 12, the language paired with ID 10.
    ''' </summary>
    Public Property PrintHoldLanguageBuissnes() As String
        Get
            Return _PrintHoldLanguageBuissnes
        End Get
        Set(ByVal value As String)
            _PrintHoldLanguageBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 13.
    ''' </summary>
    Public Property PrintInvoiceBuissnes() As String
        Get
            Return _PrintInvoiceBuissnes
        End Get
        Set(ByVal value As String)
            _PrintInvoiceBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 14, the printer name paired with ID 13.
    ''' </summary>
    Public Property PrintInvoicePrinterNameBuissnes() As String
        Get
            Return _PrintInvoicePrinterNameBuissnes
        End Get
        Set(ByVal value As String)
            _PrintInvoicePrinterNameBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 15, the language paired with ID 13.
    ''' </summary>
    Public Property PrintInvoiceLanguageBuissnes() As String
        Get
            Return _PrintInvoiceLanguageBuissnes
        End Get
        Set(ByVal value As String)
            _PrintInvoiceLanguageBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 16.
    ''' </summary>
    Public Property PrinterNameOfReportInSalesReportPageBuissnes() As String
        Get
            Return _PrinterNameOfReportInSalesReportPageBuissnes
        End Get
        Set(ByVal value As String)
            _PrinterNameOfReportInSalesReportPageBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 17.
    ''' </summary>
    Public Property LanguageOfReportInSalesReportPageBuissnes() As String
        Get
            Return _LanguageOfReportInSalesReportPageBuissnes
        End Get
        Set(ByVal value As String)
            _LanguageOfReportInSalesReportPageBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 18, kept as text as loaded.
    ''' </summary>
    Public Property CustomerNoStart1Buissnes() As String
        Get
            Return _CustomerNoStart1Buissnes
        End Get
        Set(ByVal value As String)
            _CustomerNoStart1Buissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 19, kept as text as loaded.
    ''' </summary>
    Public Property CustomerNoStart2Buissnes() As String
        Get
            Return _CustomerNoStart2Buissnes
        End Get
        Set(ByVal value As String)
            _CustomerNoStart2Buissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 20; stored as text even though it holds a length, so callers convert it
    ''' themselves.
    ''' </summary>
    Public Property CustomerNolengthBuissnes() As String
        Get
            Return _CustomerNolengthBuissnes
        End Get
        Set(ByVal value As String)
            _CustomerNolengthBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 21, which, unlike most IDs, is stored in the Password column while its Status is
    ''' saved as an empty string. After a load it is never empty, because the loader substitutes a
    ''' fixed default.
    ''' </summary>
    Public Property DeleteHoldPasswordBuissnes() As String
        Get
            Return _DeleteHoldPasswordBuissnes
        End Get
        Set(ByVal value As String)
            _DeleteHoldPasswordBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 22.
    ''' </summary>
    Public Property PrintInvoiceWithOutTDSBuissnes() As String
        Get
            Return _PrintInvoiceWithOutTDSBuissnes
        End Get
        Set(ByVal value As String)
            _PrintInvoiceWithOutTDSBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 23; load and save both use 23 for this language value.
    ''' </summary>
    Public Property PrintInvoiceLanguageWithOutTDSBuissnes() As String
        Get
            Return _PrintInvoiceLanguageWithOutTDSBuissnes
        End Get
        Set(ByVal value As String)
            _PrintInvoiceLanguageWithOutTDSBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 24; load and save both use 24 for this printer name.
    ''' </summary>
    Public Property PrintInvoicePrinterNameWithOutTDSBuissnes() As String
        Get
            Return _PrintInvoicePrinterNameWithOutTDSBuissnes
        End Get
        Set(ByVal value As String)
            _PrintInvoicePrinterNameWithOutTDSBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 25.
    ''' </summary>
    Public Property PrintInvoiceWithTheOrderBuissnes() As String
        Get
            Return _PrintInvoiceWithTheOrderBuissnes
        End Get
        Set(ByVal value As String)
            _PrintInvoiceWithTheOrderBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 26; after a load it falls back to a fixed default string when Status is null or
    ''' exactly empty.
    ''' </summary>
    Public Property LetterInTheHoldBuissnes() As String
        Get
            Return _LetterInTheHoldBuissnes
        End Get
        Set(ByVal value As String)
            _LetterInTheHoldBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 27, kept as text even though it is a count.
    ''' </summary>
    Public Property NumberOfPtintDeliveryInvoiceBuissnes() As String
        Get
            Return _NumberOfPtintDeliveryInvoiceBuissnes
        End Get
        Set(ByVal value As String)
            _NumberOfPtintDeliveryInvoiceBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 28.
    ''' </summary>
    Public Property PrintIDeliveryBuissnes() As String
        Get
            Return _PrintIDeliveryBuissnes
        End Get
        Set(ByVal value As String)
            _PrintIDeliveryBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 29, the language paired with ID 28.
    ''' </summary>
    Public Property PrintDeliveryLanguageBuissnes() As String
        Get
            Return _PrintDeliveryLanguageBuissnes
        End Get
        Set(ByVal value As String)
            _PrintDeliveryLanguageBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 30, the printer name paired with ID 28.
    ''' </summary>
    Public Property PrintDeliveryPrinterNameBuissnes() As String
        Get
            Return _PrintDeliveryPrinterNameBuissnes
        End Get
        Set(ByVal value As String)
            _PrintDeliveryPrinterNameBuissnes = value
        End Set
    End Property

    ''' <summary>
    ''' Setting ID 31.
    ''' </summary>
    Public Property DeliveryValueBuissnes() As String
        Get
            Return _DeliveryValueBuissnes
        End Get
        Set(ByVal value As String)
            _DeliveryValueBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 32.
    ''' </summary>
    Public Property PricesOfItemPreTaxBuissnes() As String
        Get
            Return _PricesOfItemPreTaxBuissnes
        End Get
        Set(ByVal value As String)
            _PricesOfItemPreTaxBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 33.
    ''' </summary>
    Public Property TypeOfSystemIsRestaurantBuissnes() As String
        Get
            Return _TypeOfSystemIsRestaurantBuissnes
        End Get
        Set(ByVal value As String)
            _TypeOfSystemIsRestaurantBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 34, kept as text; callers must convert it before doing arithmetic.
    ''' </summary>
    Public Property ValueOfTaxBuissnes() As String
        Get
            Return _ValueOfTaxBuissnes
        End Get
        Set(ByVal value As String)
            _ValueOfTaxBuissnes = value
        End Set
    End Property

    ''' <summary>
    ''' Setting ID 35.
    ''' </summary>
    Public Property ShowingFlavorsAutomaticBuissnes() As String
        Get
            Return _ShowingFlavorsAutomaticBuissnes
        End Get
        Set(ByVal value As String)
            _ShowingFlavorsAutomaticBuissnes = value
        End Set
    End Property
    ''' <summary>
    ''' Not tied to any setting ID in this class, so neither loading nor saving changes it.
    ''' </summary>
    Public Property MaxPerOfDiscountInGeneralBuissnes() As Double
        Get
            Return _MaxPerOfDiscountInGeneralBuissnes
        End Get
        Set(ByVal value As Double)
            _MaxPerOfDiscountInGeneralBuissnes = value
        End Set
    End Property

    ''' <summary>
    ''' Setting ID 37; a null Status loads as 0, and the value is written back through the String
    ''' Status column as text.
    ''' </summary>
    Public Property DeliveryCost() As Double
        Get
            Return _DeliveryCost
        End Get
        Set(ByVal value As Double)
            _DeliveryCost = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 44; after a load it equals SharedModule.PrintTypeOfKitchenPrinterName, because
    ''' the loader copies it back from there.
    ''' </summary>
    Public Property PrintTypeOfKitchenPrinterNamefBS() As Double
        Get
            Return _PrintTypeOfKitchenPrinterNamefBS
        End Get
        Set(ByVal value As Double)
            _PrintTypeOfKitchenPrinterNamefBS = value
        End Set
    End Property
    ''' <summary>
    ''' Setting ID 45, read from and saved to the Password column. A null Password loads a fixed
    ''' numeric default as text, while a blank one loads as an empty string.
    ''' </summary>
    Public Property OpenCashPasswordBS() As String
        Get
            Return _OpenCashPasswordBS
        End Get
        Set(ByVal value As String)
            _OpenCashPasswordBS = value
        End Set
    End Property


    ''' <summary>
    ''' Setting ID 46; a null or blank Status loads as 0, and the loader copies the result to
    ''' SharedModule.TypeOfInvoiceOnClickButtonPrintInvoice.
    ''' </summary>
    Public Property TypeOfInvoiceOnClickButtonPrintInvoiceBSN() As Integer
        Get
            Return _TypeOfInvoiceOnClickButtonPrintInvoiceBSN
        End Get
        Set(ByVal value As Integer)
            _TypeOfInvoiceOnClickButtonPrintInvoiceBSN = value
        End Set
    End Property

    ''' <summary>
    ''' Setting ID 47; same null and blank handling as ID 46, mirrored into
    ''' SharedModule.LanguageOfInvoiceOnClickButtonPrintInvoice.
    ''' </summary>
    Public Property LanguageOfInvoiceOnClickButtonPrintInvoiceBSN() As Integer
        Get
            Return _LanguageOfInvoiceOnClickButtonPrintInvoiceBSN
        End Get
        Set(ByVal value As Integer)
            _LanguageOfInvoiceOnClickButtonPrintInvoiceBSN = value
        End Set
    End Property

    ''' <summary>
    ''' Not filled by the loader and not saved by the table builder.
    ''' </summary>
    Public Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
        Set(ByVal value As String)
            _CompanyName = value
        End Set
    End Property

    Public Property PrintBarcodeFree3Of9() As String
        Get
            Return _PrintBarcodeFree3Of9
        End Get
        Set(ByVal value As String)
            _PrintBarcodeFree3Of9 = value
        End Set
    End Property

    Public Property PrintNoteOfProduct() As String
        Get
            Return _PrintNoteOfProduct
        End Get
        Set(ByVal value As String)
            _PrintNoteOfProduct = value
        End Set
    End Property

    Public Property PrintParcodeOnSave() As String
        Get
            Return _PrintParcodeOnSave
        End Get
        Set(ByVal value As String)
            _PrintParcodeOnSave = value
        End Set
    End Property

    Public Property PrintPriceOfProduct() As String
        Get
            Return _PrintPriceOfProduct
        End Get
        Set(ByVal value As String)
            _PrintPriceOfProduct = value
        End Set
    End Property

    Public Property PrintProductName() As String
        Get
            Return _PrintProductName
        End Get
        Set(ByVal value As String)
            _PrintProductName = value
        End Set
    End Property

    Public Property PrintA10Report() As String
        Get
            Return _PrintA10Report
        End Get
        Set(ByVal value As String)
            _PrintA10Report = value
        End Set
    End Property


    Public Property PrintA4Report() As String
        Get
            Return _PrintA4Report
        End Get
        Set(ByVal value As String)
            _PrintA4Report = value
        End Set
    End Property

    Public Property PrinterNameA4Report() As String
        Get
            Return _PrinterNameA4Report
        End Get
        Set(ByVal value As String)
            _PrinterNameA4Report = value
        End Set
    End Property

    Public Property PrinterNameA10Report() As String
        Get
            Return _PrinterNameA10Report
        End Get
        Set(ByVal value As String)
            _PrinterNameA10Report = value
        End Set
    End Property

    Public Property ShowCustomerDisplayScreen() As String
        Get
            Return _ShowCustomerDisplayScreen
        End Get
        Set(ByVal value As String)
            _ShowCustomerDisplayScreen = value
        End Set
    End Property

    Public Property XCoordinatesCDDisplayScreen() As String
        Get
            Return _XCoordinatesCDDisplayScreen
        End Get
        Set(ByVal value As String)
            _XCoordinatesCDDisplayScreen = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Returns False and changes nothing when the point has no rows, so earlier property values
    ''' survive. Otherwise it checks every row against every ID test, because the tests are separate
    ''' Ifs rather than ElseIf, and it returns True even if no row matches a known ID. Rows with IDs
    ''' not tested here are ignored. If two rows share an ID, the later row in the table wins.
    ''' </summary>
    Public Function GetAllSettingOfProgrameByPointNumber(ByVal PointNumber) As Boolean
        ' PointNumber is untyped, so it reaches the data access call as Object.
        Dim dt As DataTable = SettingsProgrameDataAcces.GetAllSettingOfProgrameByPointNumber(PointNumber)

        ' Only this count check guards the loop; a table with rows but none of the expected IDs
        ' still ends in True.
        If dt.Rows.Count > 0 Then
            For I = 0 To dt.Rows.Count - 1
                ' The ID cell is an Object, so this comparison is made at run time and matches
                ' numerically, as long as the column holds numbers.
                If dt.Rows(I)("ID") = 1 Then
                    ' Apart from IDs 21, 26, 37, 44, 45, 46, 47, 50 and 51, every ID assigns
                    ' Status directly, with no null or blank check.
                    Me.PrintOrderWithTDSBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 2 Then
                    Me.PrintOrderWithTDSPrinterNameBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 3 Then
                    Me.PrintOrderWithTDSLanguageBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 4 Then
                    Me.PrintOrderWithOutTDSBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 5 Then
                    Me.PrintOrderWithOutTDSDPrinterNameBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 6 Then
                    Me.PrintOrderWithOutTDSLanguageBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 7 Then
                    Me.PrintKitchenBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 8 Then
                    Me.PrintKitchenPrinterNameBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 9 Then
                    Me.PrintKitchenLanguageBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 10 Then
                    Me.PrintHoldBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 11 Then
                    Me.PrintHoldPrinterNameBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 12 Then
                    Me.PrintHoldLanguageBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 13 Then
                    Me.PrintInvoiceBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 14 Then
                    Me.PrintInvoicePrinterNameBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 15 Then
                    Me.PrintInvoiceLanguageBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 16 Then
                    Me.PrinterNameOfReportInSalesReportPageBuissnes = dt.Rows(I)("Status")
                End If

                If dt.Rows(I)("ID") = 17 Then
                    Me.LanguageOfReportInSalesReportPageBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 18 Then
                    Me.CustomerNoStart1Buissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 19 Then
                    Me.CustomerNoStart2Buissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 20 Then
                    Me.CustomerNolengthBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 21 Then
                    ' Tests Status for null but takes the value from Password. The table builder
                    ' saves ID 21 with Status "" and the password in Password, so a saved value
                    ' round-trips. For example, Status "" with Password "abc" loads "abc", while a
                    ' null Status loads the default whatever Password holds.
                    If Not dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        ' An empty Password is replaced by the same fixed default as a null
                        ' Status, so the property is never left empty by this branch.
                        If dt.Rows(I)("Password") <> "" Then
                            Me.DeleteHoldPasswordBuissnes = dt.Rows(I)("Password")
                        Else
                            Me.DeleteHoldPasswordBuissnes = "12345"
                        End If
                    Else
                        Me.DeleteHoldPasswordBuissnes = "12345"
                    End If

                End If
                If dt.Rows(I)("ID") = 22 Then
                    Me.PrintInvoiceWithOutTDSBuissnes = dt.Rows(I)("Status")
                End If

                ' IDs 24 and 23 are tested out of numeric order; since every row is checked
                ' against every test, the order of these blocks has no effect.
                If dt.Rows(I)("ID") = 24 Then
                    Me.PrintInvoicePrinterNameWithOutTDSBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 23 Then
                    Me.PrintInvoiceLanguageWithOutTDSBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 25 Then
                    Me.PrintInvoiceWithTheOrderBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 27 Then
                    Me.NumberOfPtintDeliveryInvoiceBuissnes = dt.Rows(I)("Status")
                End If
                ' Unlike IDs 44 to 51, the emptiness test here does not trim. A Status of "  " is
                ' kept as is, while "" or null gives the default string.
                If dt.Rows(I)("ID") = 26 Then
                    If Not dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        If dt.Rows(I)("Status") <> "" Then
                            Me.LetterInTheHoldBuissnes = dt.Rows(I)("Status")
                        Else
                            Me.LetterInTheHoldBuissnes = " T "
                        End If
                    Else
                        Me.LetterInTheHoldBuissnes = " T "
                    End If

                End If
                If dt.Rows(I)("ID") = 28 Then
                    Me.PrintIDeliveryBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 30 Then
                    Me.PrintDeliveryPrinterNameBuissnes = dt.Rows(I)("Status")
                End If

                If dt.Rows(I)("ID") = 29 Then
                    Me.PrintDeliveryLanguageBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 31 Then
                    Me.DeliveryValueBuissnes = dt.Rows(I)("Status")
                End If

                If dt.Rows(I)("ID") = 33 Then
                    Me.TypeOfSystemIsRestaurantBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 32 Then
                    Me.PricesOfItemPreTaxBuissnes = dt.Rows(I)("Status")
                End If

                If dt.Rows(I)("ID") = 34 Then
                    Me.ValueOfTaxBuissnes = dt.Rows(I)("Status")
                End If

                If dt.Rows(I)("ID") = 35 Then
                    Me.ShowingFlavorsAutomaticBuissnes = dt.Rows(I)("Status")
                End If
                If dt.Rows(I)("ID") = 37 Then
                    ' A null Status gives 0 for both the property and
                    ' SharedModule.TheCostOfDelivery. Otherwise Status must convert to a Double;
                    ' for example "5.5" becomes 5.5 in both places.
                    If dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        DeliveryCost = 0
                        SharedModule.TheCostOfDelivery = 0
                    Else
                        DeliveryCost = dt.Rows(I)("Status")
                        SharedModule.TheCostOfDelivery = DeliveryCost
                    End If
                End If
                If dt.Rows(I)("ID") = 44 Then
                    If dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        ' A null and a whitespace-only Status both end as 0 in SharedModule. For
                        ' example, "  " trims to "" and takes the 0 branch.
                        SharedModule.PrintTypeOfKitchenPrinterName = 0
                    Else

                        If dt.Rows(I)("Status").ToString().Trim() = "" Then
                            SharedModule.PrintTypeOfKitchenPrinterName = 0
                        Else
                            SharedModule.PrintTypeOfKitchenPrinterName = dt.Rows(I)("Status")
                        End If
                    End If

                    ' Copies the shared value back so the property, which the table builder saves
                    ' under ID 44, matches what the rest of the program reads.
                    PrintTypeOfKitchenPrinterNamefBS = SharedModule.PrintTypeOfKitchenPrinterName
                End If

                If dt.Rows(I)("ID") = 45 Then
                    ' ID 45 is decided on the Password column only; its Status is ignored on load.
                    If dt.Rows(I)("Password").Equals(DBNull.Value) Then
                        ' The numeric literal is assigned to a String property, so the stored
                        ' value is its text form.
                        OpenCashPasswordBS = 123
                    Else

                        If dt.Rows(I)("Password").ToString().Trim() = "" Then
                            ' A blank Password is normalised to an empty string rather than the
                            ' default used for null, so a cleared password stays cleared.
                            OpenCashPasswordBS = ""
                        Else
                            OpenCashPasswordBS = dt.Rows(I)("Password")
                        End If
                    End If

                End If


                If dt.Rows(I)("ID") = 46 Then
                    If dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        TypeOfInvoiceOnClickButtonPrintInvoiceBSN = 0
                    Else

                        ' Blank text goes to 0 before any conversion; non-blank Status must
                        ' convert to Integer.
                        If dt.Rows(I)("Status").ToString().Trim() = "" Then
                            TypeOfInvoiceOnClickButtonPrintInvoiceBSN = 0
                        Else
                            TypeOfInvoiceOnClickButtonPrintInvoiceBSN = dt.Rows(I)("Status")
                        End If
                    End If

                    ' The shared value is written after the branches, so it gets the same result
                    ' whichever branch was taken.
                    SharedModule.TypeOfInvoiceOnClickButtonPrintInvoice = TypeOfInvoiceOnClickButtonPrintInvoiceBSN
                End If

                If dt.Rows(I)("ID") = 47 Then
                    If dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        LanguageOfInvoiceOnClickButtonPrintInvoiceBSN = 0
                    Else

                        If dt.Rows(I)("Status").ToString().Trim() = "" Then
                            LanguageOfInvoiceOnClickButtonPrintInvoiceBSN = 0
                        Else
                            LanguageOfInvoiceOnClickButtonPrintInvoiceBSN = dt.Rows(I)("Status")
                        End If
                    End If

                    SharedModule.LanguageOfInvoiceOnClickButtonPrintInvoice = LanguageOfInvoiceOnClickButtonPrintInvoiceBSN
                End If

                If dt.Rows(I)("ID") = 50 Then
                    If dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        ' For a null Status, DBNull.ToString gives an empty string, so the shared
                        ' printer name becomes "".
                        SharedModule.BarcodePrintOption_PrinterA10Name = dt.Rows(I)("Status").ToString()
                    Else

                        ' Both branches of this check assign Status unchanged, so a blank value is
                        ' kept as it is.
                        If dt.Rows(I)("Status").ToString().Trim() = "" Then
                            SharedModule.BarcodePrintOption_PrinterA10Name = dt.Rows(I)("Status")
                        Else
                            SharedModule.BarcodePrintOption_PrinterA10Name = dt.Rows(I)("Status")
                        End If
                    End If


                End If

                ' ID 51 only updates SharedModule; no property holds it and the table builder does
                ' not save it.
                If dt.Rows(I)("ID") = 51 Then
                    If dt.Rows(I)("Status").Equals(DBNull.Value) Then
                        ' Null and blank Status both fall back to the same fixed printer name
                        ' literal.
                        SharedModule.BarcodePrintOption_PrinterA4Name = "Mass"
                    Else

                        If dt.Rows(I)("Status").ToString().Trim() = "" Then
                            SharedModule.BarcodePrintOption_PrinterA4Name = "Mass"
                        Else
                            SharedModule.BarcodePrintOption_PrinterA4Name = dt.Rows(I)("Status")
                        End If
                    End If


                End If
            Next
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' CreatTableOfSettingOfPoint runs first, so dtAllSetting holds the current property values
    ''' before anything is cleared. Then the point's stored settings are cleared and one row is
    ''' inserted per table row. It returns True whenever no exception is raised.
    ''' </summary>
    Public Function UpdateSettingOfPoint(ByVal PointNumber) As Boolean
        CreatTableOfSettingOfPoint(PointNumber)
        Dim settingDA As New SettingsProgrameDataAcces
        SettingsProgrameDataAcces.ClearAllSettingOfPoint(PointNumber)
        For i = 0 To dtAllSetting.Rows.Count - 1
            ' Rows added with only four values have DBNull in Password, because DataTable fills
            ' omitted trailing columns with their default value; so Password carries a value only
            ' for IDs 21 and 45.
            SettingsProgrameDataAcces.InsertNewSetting(dtAllSetting.Rows(i)("PointNumber"), dtAllSetting.Rows(i)("ID"), dtAllSetting.Rows(i)("Description"), dtAllSetting.Rows(i)("Status"), dtAllSetting.Rows(i)("Password"))
        Next
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds dtAllSetting from scratch with 40 rows: IDs 1 to 35, 37, 44, 45, 46 and 47. IDs 50
    ''' and 51, which the loader handles, are not saved here. The Description texts, some with
    ''' trailing spaces, are stored as written.
    ''' </summary>
    Public Sub CreatTableOfSettingOfPoint(ByVal PointNumber)
        dtAllSetting = New DataTable
        dtAllSetting.Columns.Add("PointNumber", GetType(Integer))
        dtAllSetting.Columns.Add("ID", GetType(Integer))
        dtAllSetting.Columns.Add("Description", GetType(String))
        ' Status is a String column, so Double and Integer properties written into it are
        ' converted to text on insert and converted back by the loader.
        dtAllSetting.Columns.Add("Status", GetType(String))
        dtAllSetting.Columns.Add("Password", GetType(String))
        ' Rows.Add takes values in column order: PointNumber, ID, Description, Status and then
        ' Password.
        dtAllSetting.Rows.Add(PointNumber, 1, "PrintOrderWithTDSBuissnes", PrintOrderWithTDSBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 2, "PrintOrderWithTDSPrinterNameBuissnes ", PrintOrderWithTDSPrinterNameBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 3, "PrintOrderWithTDSLanguageBuissnes ", PrintOrderWithTDSLanguageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 4, "PrintOrderWithOutTDSBuissnes ", PrintOrderWithOutTDSBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 5, "PrintOrderWithOutTDSDPrinterNameBuissnes ", PrintOrderWithOutTDSDPrinterNameBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 6, "PrintOrderWithOutTDSLanguageBuissnes ", PrintOrderWithOutTDSLanguageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 7, "PrintKitchenBuissnes ", PrintKitchenBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 8, "PrintKitchenPrinterNameBuissnes ", PrintKitchenPrinterNameBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 9, "PrintKitchenLanguageBuissnes ", PrintKitchenLanguageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 10, "PrintHoldBuissnes  ", PrintHoldBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 11, "PrintHoldPrinterNameBuissnes ", PrintHoldPrinterNameBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 12, "PrintHoldLanguageBuissnes ", PrintHoldLanguageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 13, "PrintInvoiceBuissnes ", PrintInvoiceBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 14, "PrintInvoicePrinterNameBuissnes ", PrintInvoicePrinterNameBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 15, "PrintInvoiceLanguageBuissnes ", PrintInvoiceLanguageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 16, "PrinterNameOfReportInSalesReportPageBuissnes ", PrinterNameOfReportInSalesReportPageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 17, "LanguageOfReportInSalesReportPageBuissnes ", LanguageOfReportInSalesReportPageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 18, "CustomerNoStart1Buissnes ", CustomerNoStart1Buissnes)

        dtAllSetting.Rows.Add(PointNumber, 19, "CustomerNoStart2Buissnes ", CustomerNoStart2Buissnes)

        dtAllSetting.Rows.Add(PointNumber, 20, "CustomerNolengthBuissnes ", CustomerNolengthBuissnes)

        ' The password goes into the fifth column with an empty Status. That empty Status is not
        ' null, so on reload the loader's ID 21 branch reads the password from Password.
        dtAllSetting.Rows.Add(PointNumber, 21, "DeleteHoldPasswordBuissnes ", "", DeleteHoldPasswordBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 22, "PrintInvoiceWithOutTDSBuissnes ", PrintInvoiceWithOutTDSBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 23, "PrintInvoiceLanguageWithOutTDSBuissnes ", PrintInvoiceLanguageWithOutTDSBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 24, "PrintInvoicePrinterNameWithOutTDSBuissnes ", PrintInvoicePrinterNameWithOutTDSBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 25, "PrintInvoiceWithTheOrderBuissnes ", PrintInvoiceWithTheOrderBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 26, "LetterInTheHoldBuissnes ", LetterInTheHoldBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 27, "NumberOfPtintDeliveryInvoiceBuissnes ", NumberOfPtintDeliveryInvoiceBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 28, "PrintIDeliveryBuissnes ", PrintIDeliveryBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 29, "PrintDeliveryLanguageBuissnes ", PrintDeliveryLanguageBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 30, "PrintDeliveryPrinterNameBuissnes ", PrintDeliveryPrinterNameBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 31, "DeliveryValueBuissnes", DeliveryValueBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 32, "PricesOfItemPreTaxBuissnes ", PricesOfItemPreTaxBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 33, "TypeOfSystemIsRestaurantBuissnes", TypeOfSystemIsRestaurantBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 34, "ValueOfTaxBuissnes ", ValueOfTaxBuissnes)

        dtAllSetting.Rows.Add(PointNumber, 35, "ShowingFlavorsAutomaticBuissnes ", ShowingFlavorsAutomaticBuissnes)

        ' The Double is stored as text; on reload, ID 37 converts it back and also refreshes
        ' SharedModule.TheCostOfDelivery.
        dtAllSetting.Rows.Add(PointNumber, 37, "DeliveryCost", DeliveryCost)

        ' Saves the property rather than SharedModule directly; after a load the two are equal,
        ' but a later change to either one alone is not synchronised here.
        dtAllSetting.Rows.Add(PointNumber, 44, "PrintTypeOfKitchenPrinterName", PrintTypeOfKitchenPrinterNamefBS)

        ' Like ID 21, the value goes to Password with an empty Status, matching the loader, which
        ' reads ID 45 from Password.
        dtAllSetting.Rows.Add(PointNumber, 45, "OpenCashPassword", "", OpenCashPasswordBS)

        ' The Integer is written as text under 46; the loader treats blank text as 0 and converts
        ' anything else back to Integer.
        dtAllSetting.Rows.Add(PointNumber, 46, "TypeOfInvoiceOnClickButtonPrintInvoice ", TypeOfInvoiceOnClickButtonPrintInvoiceBSN)

        dtAllSetting.Rows.Add(PointNumber, 47, "LanguageOfInvoiceOnClickButtonPrintInvoice", LanguageOfInvoiceOnClickButtonPrintInvoiceBSN)

    End Sub

    ''' <summary>
    ''' Passes the data access result straight through, with no filtering or caching in this class.
    ''' </summary>
    Public Function GetAllPrinter() As DataTable
        Return SettingsProgrameDataAcces.GetAllPrinter()
    End Function

End Class
