Imports POSDataAccess
''' <summary>
''' Business layer for the users, their rights and the program settings that the screens load at
''' login. Every shared member hands its arguments to UserData. _CompID and _BranchID hold the
''' company and branch that the login screen chose.
''' </summary>
Public Class User
    ''' <summary>
    ''' A shared field, so there is one value for the whole process rather than one per User object;
    ''' FillSettingsOfProgram passes it to programsettings.GetAllSettings. It holds 0 until
    ''' assigned, so the company must be set before settings are loaded.
    ''' </summary>
    Public Shared _CompID As Integer
    ''' <summary>
    ''' Partner of _CompID, passed alongside it to GetAllSettings; it likewise stays 0 until some
    ''' caller assigns it.
    ''' </summary>
    Public Shared _BranchID As Integer
    ''' <summary>
    ''' The only instance member of the class; none of the shared functions read it, which is why
    ''' each of them takes the user, company and branch as arguments.
    ''' </summary>
    Public Property UserID As Integer

    ''' <summary>
    ''' With no As clause the function returns Object, so whatever
    ''' UserData.Update_InterFaceLanguageandRep produces is handed back as Object and callers must
    ''' convert it themselves.
    ''' </summary>
    Public Shared Function Update_InterFaceLanguageandRep(ByVal ID As Integer)
        Return UserData.Update_InterFaceLanguageandRep(ID)
    End Function
    ''' <summary>
    ''' Takes no company or branch, unlike most members here, and returns UserData's table
    ''' unchanged.
    ''' </summary>
    Public Shared Function GetAll_Language() As DataTable
        Return UserData.GetAll_Language()
    End Function
    ''' <summary>
    ''' Branch comes before company in this method and the next three; the names change from GetAll
    ''' to SelectAll on the way down to UserData.
    ''' </summary>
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
    ''' <summary>
    ''' Unlike the other lookups by ID, this one yields a single String rather than a DataSet.
    ''' </summary>
    Public Shared Function GetCasherInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As String
        Return UserData.SelectcasherInformations_ByID(UserID, BranchNo, CompID)
    End Function
    Public Shared Function GetUserInformations_ByID(ByVal UserID As Integer, ByVal BranchNo As Integer, ByVal CompID As Integer) As DataSet
        Return UserData.SelectUserInformations_ByID(UserID, BranchNo, CompID)
    End Function
    ''' <summary>
    ''' From here on most methods take company before branch, the reverse of the lookups above; both
    ''' are Integer, so swapped arguments compile without complaint and simply query the wrong rows.
    ''' </summary>
    Public Shared Function GetUserInformations_ByIDAndPassword(ByVal UserID As Integer, ByVal Password As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserInformations_ByIDAndPassword(UserID, Password, CompID, BranchID)
    End Function
    Public Shared Function GetUserPermissionInformations_ByID(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserPermissionInformations_ByID(UserID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' No user argument is passed, so the table comes back for the company and branch as a whole.
    ''' </summary>
    Public Shared Function GetIfUserAllowManufacturingQtyPermission(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.GetIfUserAllowManufacturingQtyPermission(CompID, BranchID)
    End Function
    ''' <summary>
    ''' Looks up by password alone within the company and branch, and returns a DataTable instead of
    ''' the DataSet that the ID-and-password lookup returns.
    ''' </summary>
    Public Shared Function SelectUserInformations_ByPassword(ByVal UserPassword As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.SelectUserInformations_ByPassword(UserPassword, CompID, BranchID)
    End Function
    Public Shared Function SelectUserPwd_WhenDemo(ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Return UserData.SelectUserPwd_WhenDemo(UserID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' UserID is a String here, unlike the Integer of the other lookups; KeyDownTxt is forwarded
    ''' unchanged.
    ''' </summary>
    Public Shared Function SelectUserPassword(ByVal UserID As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal KeyDownTxt As String) As String
        Return UserData.SelectUserPassword(UserID, CompID, BranchID, KeyDownTxt)
    End Function
    ''' <summary>
    ''' The callers pass the company first and the branch second.
    ''' </summary>
    Public Shared Function SelecAlltUses(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        ' UserData.SelecAlltUses takes the branch first, so the two arguments are swapped on the
        ' way down to match the company-then-branch order of this signature; dropping the swap
        ' would still compile, because both are Integer, and the query would run with the numbers
        ' exchanged.
        Return UserData.SelecAlltUses(BranchID, CompID)
    End Function
    ''' <summary>
    ''' New password first and user second, then company and branch; UserData's Integer result is
    ''' returned as it stands.
    ''' </summary>
    Public Shared Function UpdateUserPwd(ByVal UserPWD As String, ByVal UserID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return UserData.UpdateUserPwd(UserPWD, UserID, CompID, BranchID)
    End Function
    Public Shared Function SelectNightShift(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.SelectNightShift(CompID, BranchID)
    End Function
    ''' <summary>
    ''' Identifies the user by name rather than by ID, and returns UserData's Integer instead of a
    ''' Boolean.
    ''' </summary>
    Public Shared Function IsUserManager(ByVal UserName As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Return UserData.IsUserManager(UserName, CompID, BranchID)
    End Function
    ''' <summary>
    ''' Sets one language for every user of the company and branch in a single call.
    ''' </summary>
    Public Shared Function ChangLangAllUser(ByVal LangID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Return UserData.ChangLangAllUser(LangID, CompID, BranchID)
    End Function
    ''' <summary>
    ''' This two-argument overload reads and returns a table, while the four-argument overload below
    ''' writes and returns a Boolean; because the argument counts differ, a call always binds to one
    ''' of them unambiguously.
    ''' </summary>
    Public Shared Function ChangeCust_Status(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.ChangeCust_Status(CompID, BranchID)
    End Function
    ''' <summary>
    ''' All four parameters are Object, so values taken straight from a DataRow, including DBNull,
    ''' go down to UserData without conversion.
    ''' </summary>
    Public Shared Function ChangeCust_Status(ByVal Available As Object, ByVal Suspend As Object, ByVal CompID As Object, ByVal BranchID As Object) As Boolean
        Return UserData.ChangeCust_Status(Available, Suspend, CompID, BranchID)
    End Function
    Public Shared Function dtGetUserGroup(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return UserData.dtGetUserGroup(CompID, BranchID)
    End Function
    ''' <summary>
    ''' Object parameters, unlike dtGetUserGroup, so the group ID can be passed as read without
    ''' first converting it to Integer.
    ''' </summary>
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
        ' Every lookup in this method, the array and all four passwords, uses this same point
        ' number, so the values always come from one point.
        Dim Point As Integer = 1
        ' TryCast gives Nothing both when GetAllSettings returns Nothing and when it returns
        ' anything other than a String array; either way the method returns False before any ByRef
        ' variable is touched. Because index 228 is read last, the array needs at least 229
        ' entries, and a shorter one throws IndexOutOfRangeException after some variables have
        ' already been set.
        Dim settings As String() = TryCast(programsettings.GetAllSettings(Point, _CompID, _BranchID), String())
        If settings Is Nothing Then Return False
        ' The passwords come from their own programsettings calls for the same point rather than
        ' from the array.
        DeleteHoldPassword = programsettings.GetHoldPassword(Point)
        ' SettingText turns a Nothing entry into an empty string, so none of the text outputs is
        ' ever Nothing.
        LetterInTheHold = SettingText(settings(25))
        ' Val reads a leading number with '.' as the decimal point whatever the culture, stopping
        ' at the first character it cannot use, and CInt then rounds half to even: "12abc" gives
        ' 12, "2.5" gives 2, "3.5" gives 4, and an empty entry gives 0.
        PricesOfItemPreTax = CInt(Val(settings(31)))
        TypeOfSystemIsRestaurant = CInt(Val(settings(32)))
        ' The Double settings keep the fraction Val reads, so "14.5" stays 14.5.
        ValueOfTaxInGeneral = Val(settings(33))
        DeliveryValue = Val(settings(30))
        MaxPerOfDiscountInGeneral = Val(settings(35))
        sOpenCashPassword = programsettings.GetOpenCash(Point)
        ' SettingFlag accepts both True/False text and numbers: "true" gives True, "0" gives False
        ' and "-1" gives True.
        DisplayCustomerScreen = SettingFlag(settings(53))
        DisplayCustomerScreenPositionX = CInt(Val(settings(54)))
        DisplayCustomerScreenPositionY = CInt(Val(settings(55)))
        CashPriterName = SettingText(settings(56))
        ' CShort throws OverflowException for a stored number outside -32768 to 32767, for example
        ' "40000".
        OpenCashType = CShort(Val(settings(82)))
        AllowOpenCash = SettingFlag(settings(83))
        EnableCustomerDisplayCOM1 = SettingFlag(settings(84))
        DisplayMessagesMethod = CShort(Val(settings(90)))
        EffectivenessCheckVersion = CShort(Val(settings(91)))
        bckShowMsg = SettingFlag(settings(98))
        bckPass = programsettings.GetPackupPassword(Point)
        bckPath = SettingText(settings(100))
        GSShowPurch = SettingFlag(settings(101))
        DiscountOnCombo = SettingFlag(settings(102))
        PassDiscountOnCombo = programsettings.GetDiscountOnComboPassword(Point)
        ChangeSalePrice = SettingFlag(settings(104))
        PassChangeSalePrice = programsettings.GetChangeSalePricePassword(Point)
        ComboDiscountRate = Val(settings(106))
        ReplaceP1P2 = SettingFlag(settings(107))
        ShowPrice2ItemCard = SettingFlag(settings(108))
        HideCurrQtyAndDiff = SettingFlag(settings(110))
        ' Reads entry 86, the same entry PrintHoldTable reads further down, so the two outputs
        ' always come out equal.
        PrintHoldBuissnes = SettingFlag(settings(86))
        ChangeItemQty = SettingFlag(settings(112))
        ValidDate = CInt(Val(settings(113)))
        CalDelValWithSalesReport = SettingFlag(settings(114))
        CalDelCostWithSalesReport = SettingFlag(settings(115))
        ComName = SettingText(settings(116))
        SalePriceType = CInt(Val(settings(119)))
        DeliveryTaxPer = CInt(Val(settings(120)))
        FlavoreTaxPer = CInt(Val(settings(121)))
        DeliveryCostTaxPer = CInt(Val(settings(122)))
        ShowOrderSecreen = CInt(Val(settings(123)))
        OrderXPosition = CInt(Val(settings(124)))
        OrderYPosition = CInt(Val(settings(125)))
        DirectPrintToA4 = CInt(Val(settings(126)))
        A4PrinterName = SettingText(settings(127))
        ShowScaleItems = SettingFlag(settings(128))
        ReturnNoDays = CInt(Val(settings(129)))
        ReturnFromInvoice = SettingFlag(settings(130))
        NoOfInvoiceCopys = CInt(Val(settings(131)))
        ShowSearchFromBarcode = SettingFlag(settings(132))
        ActiveOfferPrice = SettingFlag(settings(133))
        NoOfItemsPerLine = CInt(Val(settings(134)))
        ActiveSalesPoints = SettingFlag(settings(137))
        CurancyPointCount = SettingText(settings(138))
        PointValue = SettingText(settings(139))
        ShownGroupInSalesInvoice = CInt(Val(settings(140)))
        ActivePointFromItems = SettingFlag(settings(141))
        ActivePointFromTolals = SettingFlag(settings(142))
        CheckSysDate = SettingFlag(settings(143))
        StartTime = SettingText(settings(146))
        EndTime = SettingText(settings(147))
        ShowQtyBtns = SettingFlag(settings(148))
        AutoBackup = SettingFlag(settings(149))
        ToTimeDate = CInt(Val(settings(150)))
        ActiveBarcode = SettingFlag(settings(151))
        ' The same entry 86 that PrintHoldBuissnes reads above.
        PrintHoldTable = SettingFlag(settings(86))
        PrintInClose = SettingFlag(settings(155))
        PerformaPrintingType = CInt(Val(settings(156)))
        SplitCustomerOrder = SettingFlag(settings(157))
        CloseInvoiceTableOrOrder = SettingFlag(settings(158))
        ActivePrinters = SettingFlag(settings(162))
        ActiveScreens = SettingFlag(settings(163))
        SaveSalePrice = SettingFlag(settings(164))
        TakeAwayBtn = SettingText(settings(165))
        DeliveryBtn = SettingText(settings(166))
        PrintTowCopys = CInt(Val(settings(167)))
        TagPrinterName = SettingText(settings(168))
        ReturnInvoiceByCasheir = SettingFlag(settings(169))
        PrintInvoiceValue = Val(settings(192))
        PrintShortReportInCloseCash = SettingFlag(settings(193))
        ' Reads entry 109, out of step with the ascending order around it; that entry lies between
        ' ShowPrice2ItemCard (108) and HideCurrQtyAndDiff (110).
        PrintShilfTagType = CInt(Val(settings(109)))
        ActiveEnter = SettingFlag(settings(196))
        bckAccPath = SettingText(settings(220))
        OrderInformationResolution = CInt(Val(settings(223)))
        PointTransferingServer = CInt(Val(settings(224)))
        AskNoOfVistors = CInt(Val(settings(226)))
        PrintShortFirstReportInCloseCash = SettingFlag(settings(227))
        FormatDecimals = SettingText(settings(228))
        ' PrintCrystalReport prints the slips from SharedModule: the point's printers (settings 1 to
        ' 25, each slip's activity, printer and language) and the copies and limits read above.
        SharedModule.PrintOrderWithTDS = CInt(Val(settings(0)))
        ' Entries 0 to 14 come in triples of activity, printer name and language: 0–2 order with
        ' TDS, 3–5 order without, 6–8 kitchen, 9–11 hold, and 12–14 invoice.
        SharedModule.PrintOrderWithTDSPrinterName = SettingText(settings(1))
        SharedModule.PrintOrderWithTDSLanguage = CInt(Val(settings(2)))
        SharedModule.PrintOrderWithOutTDS = CInt(Val(settings(3)))
        SharedModule.PrintOrderWithOutTDSPrinterName = SettingText(settings(4))
        SharedModule.PrintOrderWithOutTDSLanguage = CInt(Val(settings(5)))
        SharedModule.PrintKitchen = CInt(Val(settings(6)))
        SharedModule.PrintKitchenPrinterName = SettingText(settings(7))
        SharedModule.PrintKitchenLanguage = CInt(Val(settings(8)))
        SharedModule.PrintHold = CInt(Val(settings(9)))
        SharedModule.PrintHoldPrinterName = SettingText(settings(10))
        SharedModule.PrintHoldLanguage = CInt(Val(settings(11)))
        SharedModule.PrintInvoice = CInt(Val(settings(12)))
        SharedModule.PrintInvoicePrinterName = SettingText(settings(13))
        SharedModule.PrintInvoiceLanguage = CInt(Val(settings(14)))
        ' Here the order of the triple changes: entries 21, 22 and 23 hold activity, language and
        ' then printer name, not the activity, printer, language order of the triples above.
        SharedModule.PrintInvoiceWithOutTDS = CInt(Val(settings(21)))
        SharedModule.PrintInvoiceLanguageWithOutTDS = CInt(Val(settings(22)))
        SharedModule.PrintInvoicePrinterNameWithOutTDS = SettingText(settings(23))
        ' Entry 24 is a single value, with no printer or language of its own.
        SharedModule.PrintInvoiceWithTheOrder = CInt(Val(settings(24)))
        ' From this line on, SharedModule copies variables that were assigned above, so these
        ' lines must stay after those assignments; placed earlier, they would copy the callers'
        ' old values.
        SharedModule.PrintInClose = PrintInClose
        SharedModule.PrintInvoiceValue = PrintInvoiceValue
        SharedModule.ShowOrderSecreen = ShowOrderSecreen
        SharedModule.ActivePrinters = ActivePrinters
        SharedModule.NoOfInvoiceCopys = NoOfInvoiceCopys
        SharedModule.PrintTowCopys = PrintTowCopys
        SharedModule.A4PrinterName = A4PrinterName
        SharedModule.StartTime = StartTime
        ' True means only that the array was found and read through to the end; entries that
        ' failed to parse have already become 0, False or empty text.
        Return True
    End Function
    Private Shared Function SettingText(ByVal value As String) As String
        ' If returns value unless it is Nothing, in which case it returns an empty string; any
        ' other text, including spaces, passes through unchanged.
        Return If(value, "")
    End Function
    ''' <summary>
    ''' A setting stored as True/False or as a number; empty is False.
    ''' </summary>
    Private Shared Function SettingFlag(ByVal value As String) As Boolean
        Dim result As Boolean
        ' Boolean.TryParse ignores case and leading or trailing spaces, so " TRUE " counts as
        ' True; when parsing fails, result is not used.
        If Boolean.TryParse(value, result) Then Return result
        ' Text that TryParse rejects falls through to Val: "1" and "-1" give True; "0", "",
        ' Nothing and "abc" give False; and "2x" gives True because Val stops at the x.
        Return Val(value) <> 0
    End Function
End Class
