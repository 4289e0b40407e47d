Imports POSDataAccess
''' <summary>
''' Business layer for the users, their rights and the program settings that the screens load at
''' login. Every shared member hands its arguments to UserData. _CompID and _BranchID hold the
''' company and branch that the login screen chose.
''' </summary>
Public Class User
    Public Shared _CompID As Integer
    Public Shared _BranchID As Integer
    Public Property UserID As Integer

    Public Shared Function Update_InterFaceLanguageandRep(ByVal ID As Integer)
        Return UserData.Update_InterFaceLanguageandRep(ID)
    End Function
    Public Shared Function GetAll_Language() As DataTable
        Return UserData.GetAll_Language()
    End Function
    Public Shared Function GetAll_CasherInformations(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectAll_CasherInformations(BranchNo, CompID)
    End Function
    Public Shared Function GetAll_UserInformations(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectAll_UserInformations(BranchNo, CompID)
    End Function
    Public Shared Function GetAll_Drivers(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectAll_Drivers(BranchNo, CompID)
    End Function
    Public Shared Function GetAll_Waiters(ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.GetAll_Waiters(BranchNo, CompID)
    End Function
    Public Shared Function GetCasherInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As String
        Return UserData.SelectcasherInformations_ByID(UserID, BranchNo, CompID)
    End Function
    Public Shared Function GetUserInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectUserInformations_ByID(UserID, BranchNo, CompID)
    End Function
    Public Shared Function GetUserInformations_ByIDAndPassword(ByVal UserID As Integer, ByVal Password As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserInformations_ByIDAndPassword(UserID, Password, CompID, BranchID)
    End Function
    Public Shared Function GetUserPermissionInformations_ByID(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserPermissionInformations_ByID(UserID, CompID, BranchID)
    End Function
    Public Shared Function GetIfUserAllowManufacturingQtyPermission(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.GetIfUserAllowManufacturingQtyPermission(CompID, BranchID)
    End Function
    Public Shared Function SelectUserInformations_ByPassword(ByVal UserPassword As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.SelectUserInformations_ByPassword(UserPassword, CompID, BranchID)
    End Function
    Public Shared Function SelectUserPwd_WhenDemo(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserPwd_WhenDemo(UserID, CompID, BranchID)
    End Function
    Public Shared Function SelectUserPassword(ByVal UserID As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal KeyDownTxt As String) As String
        Return UserData.SelectUserPassword(UserID, CompID, BranchID, KeyDownTxt)
    End Function
    ''' <summary>
    ''' The callers pass the company first and the branch second.
    ''' </summary>
    Public Shared Function SelecAlltUses(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelecAlltUses(BranchID, CompID)
    End Function
    Public Shared Function UpdateUserPwd(ByVal UserPWD As String, ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return UserData.UpdateUserPwd(UserPWD, UserID, CompID, BranchID)
    End Function
    Public Shared Function SelectNightShift(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.SelectNightShift(CompID, BranchID)
    End Function
    Public Shared Function IsUserManager(ByVal UserName As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return UserData.IsUserManager(UserName, CompID, BranchID)
    End Function
    Public Shared Function ChangLangAllUser(ByVal LangID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Return UserData.ChangLangAllUser(LangID, CompID, BranchID)
    End Function
    Public Shared Function ChangeCust_Status(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.ChangeCust_Status(CompID, BranchID)
    End Function
    Public Shared Function ChangeCust_Status(ByVal Available As Object, ByVal Suspend As Object, ByVal CompID As Object, ByVal BranchID As Object) As Boolean
        Return UserData.ChangeCust_Status(Available, Suspend, CompID, BranchID)
    End Function
    Public Shared Function dtGetUserGroup(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.dtGetUserGroup(CompID, BranchID)
    End Function
    Public Shared Function dtGetUsersByGroup(ByVal UserGroupID As Object, ByVal CompID As Object, ByVal BranchID As Object) As DataTable
        Return UserData.dtGetUsersByGroup(UserGroupID, CompID, BranchID)
    End Function
    Public Shared Function dtGetUserLang() As DataTable
        Return UserData.dtGetUserLang()
    End Function
    ''' <summary>
    ''' Loads the program settings of point 1, the point whose rows UserData.FillSettingsOfProgram
    ''' reads, into the callers' variables, in the order of the settings screen: entry N of the array is setting N + 1,
    ''' and the passwords come from their own settings. Returns False when no settings could be
    ''' read; the variables then keep their values.
    ''' </summary>
    Public Shared Function FillSettingsOfProgram(ByRef DeleteHoldPassword As String,
            ByRef LetterInTheHold As String,
            ByRef PricesOfItemPreTax As Integer,
            ByRef TypeOfSystemIsRestaurant As Integer,
            ByRef ValueOfTaxInGeneral As Double,
            ByRef DeliveryValue As Double,
            ByRef MaxPerOfDiscountInGeneral As Double,
            ByRef sOpenCashPassword As String,
            ByRef DisplayCustomerScreen As Boolean,
            ByRef DisplayCustomerScreenPositionX As Integer,
            ByRef DisplayCustomerScreenPositionY As Integer,
            ByRef CashPriterName As String,
            ByRef OpenCashType As Short,
            ByRef AllowOpenCash As Boolean,
            ByRef EnableCustomerDisplayCOM1 As Boolean,
            ByRef DisplayMessagesMethod As Short,
            ByRef EffectivenessCheckVersion As Short,
            ByRef bckShowMsg As Boolean,
            ByRef bckPass As String,
            ByRef bckPath As String,
            ByRef GSShowPurch As Boolean,
            ByRef DiscountOnCombo As Boolean,
            ByRef PassDiscountOnCombo As String,
            ByRef ChangeSalePrice As Boolean,
            ByRef PassChangeSalePrice As String,
            ByRef ComboDiscountRate As Double,
            ByRef ReplaceP1P2 As Boolean,
            ByRef ShowPrice2ItemCard As Boolean,
            ByRef HideCurrQtyAndDiff As Boolean,
            ByRef PrintHoldBuissnes As Boolean,
            ByRef ChangeItemQty As Boolean,
            ByRef ValidDate As Integer,
            ByRef CalDelValWithSalesReport As Boolean,
            ByRef CalDelCostWithSalesReport As Boolean,
            ByRef ComName As String,
            ByRef SalePriceType As Integer,
            ByRef DeliveryTaxPer As Integer,
            ByRef FlavoreTaxPer As Integer,
            ByRef DeliveryCostTaxPer As Integer,
            ByRef ShowOrderSecreen As Integer,
            ByRef OrderXPosition As Integer,
            ByRef OrderYPosition As Integer,
            ByRef DirectPrintToA4 As Integer,
            ByRef A4PrinterName As String,
            ByRef ShowScaleItems As Boolean,
            ByRef ReturnNoDays As Integer,
            ByRef ReturnFromInvoice As Boolean,
            ByRef NoOfInvoiceCopys As Integer,
            ByRef ShowSearchFromBarcode As Boolean,
            ByRef ActiveOfferPrice As Boolean,
            ByRef NoOfItemsPerLine As Integer,
            ByRef ActiveSalesPoints As Boolean,
            ByRef CurancyPointCount As String,
            ByRef PointValue As String,
            ByRef ShownGroupInSalesInvoice As Integer,
            ByRef ActivePointFromItems As Boolean,
            ByRef ActivePointFromTolals As Boolean,
            ByRef CheckSysDate As Boolean,
            ByRef StartTime As String,
            ByRef EndTime As String,
            ByRef ShowQtyBtns As Boolean,
            ByRef AutoBackup As Boolean,
            ByRef ToTimeDate As Integer,
            ByRef ActiveBarcode As Boolean,
            ByRef PrintHoldTable As Boolean,
            ByRef PrintInClose As Boolean,
            ByRef PerformaPrintingType As Integer,
            ByRef SplitCustomerOrder As Boolean,
            ByRef CloseInvoiceTableOrOrder As Boolean,
            ByRef ActivePrinters As Boolean,
            ByRef ActiveScreens As Boolean,
            ByRef SaveSalePrice As Boolean,
            ByRef TakeAwayBtn As String,
            ByRef DeliveryBtn As String,
            ByRef PrintTowCopys As Integer,
            ByRef TagPrinterName As String,
            ByRef ReturnInvoiceByCasheir As Boolean,
            ByRef PrintInvoiceValue As Double,
            ByRef PrintShortReportInCloseCash As Boolean,
            ByRef PrintShilfTagType As Integer,
            ByRef ActiveEnter As Boolean,
            ByRef bckAccPath As String,
            ByRef OrderInformationResolution As Integer,
            ByRef PointTransferingServer As Integer,
            ByRef AskNoOfVistors As Integer,
            ByRef PrintShortFirstReportInCloseCash As Boolean,
            ByRef FormatDecimals As String) As Boolean
        Dim Point As Integer = 1
        Dim s As String() = TryCast(programsettings.GetAllSettings(Point, _CompID, _BranchID), String())
        If s Is Nothing Then Return False
        DeleteHoldPassword = programsettings.GetHoldPassword(Point)
        LetterInTheHold = SettingText(s(25))
        PricesOfItemPreTax = CInt(Val(s(31)))
        TypeOfSystemIsRestaurant = CInt(Val(s(32)))
        ValueOfTaxInGeneral = Val(s(33))
        DeliveryValue = Val(s(30))
        MaxPerOfDiscountInGeneral = Val(s(35))
        sOpenCashPassword = programsettings.GetOpenCash(Point)
        DisplayCustomerScreen = B(s(53))
        DisplayCustomerScreenPositionX = CInt(Val(s(54)))
        DisplayCustomerScreenPositionY = CInt(Val(s(55)))
        CashPriterName = SettingText(s(56))
        OpenCashType = CShort(Val(s(82)))
        AllowOpenCash = B(s(83))
        EnableCustomerDisplayCOM1 = B(s(84))
        DisplayMessagesMethod = CShort(Val(s(90)))
        EffectivenessCheckVersion = CShort(Val(s(91)))
        bckShowMsg = B(s(98))
        bckPass = programsettings.GetPackupPassword(Point)
        bckPath = SettingText(s(100))
        GSShowPurch = B(s(101))
        DiscountOnCombo = B(s(102))
        PassDiscountOnCombo = programsettings.GetDiscountOnComboPassword(Point)
        ChangeSalePrice = B(s(104))
        PassChangeSalePrice = programsettings.GetChangeSalePricePassword(Point)
        ComboDiscountRate = Val(s(106))
        ReplaceP1P2 = B(s(107))
        ShowPrice2ItemCard = B(s(108))
        HideCurrQtyAndDiff = B(s(110))
        PrintHoldBuissnes = B(s(86))
        ChangeItemQty = B(s(112))
        ValidDate = CInt(Val(s(113)))
        CalDelValWithSalesReport = B(s(114))
        CalDelCostWithSalesReport = B(s(115))
        ComName = SettingText(s(116))
        SalePriceType = CInt(Val(s(119)))
        DeliveryTaxPer = CInt(Val(s(120)))
        FlavoreTaxPer = CInt(Val(s(121)))
        DeliveryCostTaxPer = CInt(Val(s(122)))
        ShowOrderSecreen = CInt(Val(s(123)))
        OrderXPosition = CInt(Val(s(124)))
        OrderYPosition = CInt(Val(s(125)))
        DirectPrintToA4 = CInt(Val(s(126)))
        A4PrinterName = SettingText(s(127))
        ShowScaleItems = B(s(128))
        ReturnNoDays = CInt(Val(s(129)))
        ReturnFromInvoice = B(s(130))
        NoOfInvoiceCopys = CInt(Val(s(131)))
        ShowSearchFromBarcode = B(s(132))
        ActiveOfferPrice = B(s(133))
        NoOfItemsPerLine = CInt(Val(s(134)))
        ActiveSalesPoints = B(s(137))
        CurancyPointCount = SettingText(s(138))
        PointValue = SettingText(s(139))
        ShownGroupInSalesInvoice = CInt(Val(s(140)))
        ActivePointFromItems = B(s(141))
        ActivePointFromTolals = B(s(142))
        CheckSysDate = B(s(143))
        StartTime = SettingText(s(146))
        EndTime = SettingText(s(147))
        ShowQtyBtns = B(s(148))
        AutoBackup = B(s(149))
        ToTimeDate = CInt(Val(s(150)))
        ActiveBarcode = B(s(151))
        PrintHoldTable = B(s(86))
        PrintInClose = B(s(155))
        PerformaPrintingType = CInt(Val(s(156)))
        SplitCustomerOrder = B(s(157))
        CloseInvoiceTableOrOrder = B(s(158))
        ActivePrinters = B(s(162))
        ActiveScreens = B(s(163))
        SaveSalePrice = B(s(164))
        TakeAwayBtn = SettingText(s(165))
        DeliveryBtn = SettingText(s(166))
        PrintTowCopys = CInt(Val(s(167)))
        TagPrinterName = SettingText(s(168))
        ReturnInvoiceByCasheir = B(s(169))
        PrintInvoiceValue = Val(s(192))
        PrintShortReportInCloseCash = B(s(193))
        PrintShilfTagType = CInt(Val(s(109)))
        ActiveEnter = B(s(196))
        bckAccPath = SettingText(s(220))
        OrderInformationResolution = CInt(Val(s(223)))
        PointTransferingServer = CInt(Val(s(224)))
        AskNoOfVistors = CInt(Val(s(226)))
        PrintShortFirstReportInCloseCash = B(s(227))
        FormatDecimals = SettingText(s(228))
        ' PrintCrystalReport prints the slips from SharedModule: the point's printers (settings 1 to
        ' 25, each slip's activity, printer and language) and the copies and limits read above.
        SharedModule.PrintOrderWithTDS = CInt(Val(s(0)))
        SharedModule.PrintOrderWithTDSPrinterName = SettingText(s(1))
        SharedModule.PrintOrderWithTDSLanguage = CInt(Val(s(2)))
        SharedModule.PrintOrderWithOutTDS = CInt(Val(s(3)))
        SharedModule.PrintOrderWithOutTDSPrinterName = SettingText(s(4))
        SharedModule.PrintOrderWithOutTDSLanguage = CInt(Val(s(5)))
        SharedModule.PrintKitchen = CInt(Val(s(6)))
        SharedModule.PrintKitchenPrinterName = SettingText(s(7))
        SharedModule.PrintKitchenLanguage = CInt(Val(s(8)))
        SharedModule.PrintHold = CInt(Val(s(9)))
        SharedModule.PrintHoldPrinterName = SettingText(s(10))
        SharedModule.PrintHoldLanguage = CInt(Val(s(11)))
        SharedModule.PrintInvoice = CInt(Val(s(12)))
        SharedModule.PrintInvoicePrinterName = SettingText(s(13))
        SharedModule.PrintInvoiceLanguage = CInt(Val(s(14)))
        SharedModule.PrintInvoiceWithOutTDS = CInt(Val(s(21)))
        SharedModule.PrintInvoiceLanguageWithOutTDS = CInt(Val(s(22)))
        SharedModule.PrintInvoicePrinterNameWithOutTDS = SettingText(s(23))
        SharedModule.PrintInvoiceWithTheOrder = CInt(Val(s(24)))
        SharedModule.PrintInClose = PrintInClose
        SharedModule.PrintInvoiceValue = PrintInvoiceValue
        SharedModule.ShowOrderSecreen = ShowOrderSecreen
        SharedModule.ActivePrinters = ActivePrinters
        SharedModule.NoOfInvoiceCopys = NoOfInvoiceCopys
        SharedModule.PrintTowCopys = PrintTowCopys
        SharedModule.A4PrinterName = A4PrinterName
        SharedModule.StartTime = StartTime
        Return True
    End Function
    Private Shared Function SettingText(ByVal value As String) As String
        Return If(value, "")
    End Function
    ''' <summary>
    ''' A setting stored as True/False or as a number; empty is False.
    ''' </summary>
    Private Shared Function B(ByVal value As String) As Boolean
        Dim result As Boolean
        If Boolean.TryParse(value, result) Then Return result
        Return Val(value) <> 0
    End Function
End Class
