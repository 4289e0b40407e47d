' Decides from settings values which sale documents to print: price orders, full invoices,
' invoices without TDS and kitchen order splits. PrintTheLastInvoiceBySetting is the main entry
' and runs these stages in a fixed order, calling the smaller print helpers here. Those helpers
' turn an invoice ID of -1 or 0 into the latest invoice from GetMaxInvoice, and invoice prints
' raise that invoice's print count afterwards. Other members turn an amount into Arabic words,
' build a dataset with one table per item group, count delivery orders and write two lines to a
' serial customer display.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports POSDataAccess
Imports System.IO.Ports
Imports System.Drawing.Printing

Partial Public Class PrintCrystalReport



#Region "Print Fuctions"

    ''' <summary>
    ''' Picks the number passed to PrintOrder_PriceWithoutTDS_Print. With OrderNumberingMethod 0 and
    ''' a table given, it passes True and the table number. Otherwise it passes False and the latest
    ''' invoice number for r_CompID and r_BranchID. Both bSysIsAutoRepair branches make the same
    ''' calls. Example: method 0 and table 7 gives (True, 7); table -1 gives (False, latest
    ''' invoice).
    ''' </summary>
    Public Shared Sub PrintOrder_PriceWithoutTDS(OrderNo, nTableNumber, point_No, CompanyIncludeTax, bSysIsAutoRepair, CarInformation)
        If bSysIsAutoRepair Then
            If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                PrintOrder_PriceWithoutTDS_Print(OrderNo, True, nTableNumber, point_No, "", CompanyIncludeTax)
            Else
                PrintOrder_PriceWithoutTDS_Print(OrderNo, False, POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID), point_No, "", CompanyIncludeTax)
            End If
        Else
            If OrderNumberingMethod = 0 And nTableNumber <> -1 Then
                PrintOrder_PriceWithoutTDS_Print(OrderNo, True, nTableNumber, point_No, "", CompanyIncludeTax)
            Else
                PrintOrder_PriceWithoutTDS_Print(OrderNo, False, POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID), point_No, "", CompanyIncludeTax)
            End If
        End If
    End Sub


    ''' <summary>
    ''' An InvoiceID of -1 means the latest invoice from GetMaxInvoice. The auto-repair flag picks
    ''' the layout, and only the auto-repair layout receives CarInformation. The print count is
    ''' raised after the print call returns.
    ''' </summary>
    Public Shared Sub PrintDetailsOfTheLastInvoiceWhitoutTDS(point_No As Integer, InvoiceID As Integer, PrintFromButton As Boolean, CompanyIncludeTax As Boolean,
                                                             bSysIsAutoRepair As Boolean, CarInformation As String)
        If bSysIsAutoRepair = True Then
            If InvoiceID = -1 Then
                PrintDetailsOfInvoiceByInvoiceIDWhitoutTDSAutoRepair1111(POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID), point_No, CompanyIncludeTax, CarInformation)
                ChangeQuantityDataAcces.IncreaseNumberOfPrintOfInvoice(POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID))
            Else
                PrintDetailsOfInvoiceByInvoiceIDWhitoutTDSAutoRepair1111(InvoiceID, point_No, CompanyIncludeTax, CarInformation)
                ChangeQuantityDataAcces.IncreaseNumberOfPrintOfInvoice(InvoiceID)
            End If
        Else
            If InvoiceID = -1 Then
                PrintDetailsOfInvoiceByInvoiceID_FromRestMain(POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID), point_No, CompanyIncludeTax)
                ChangeQuantityDataAcces.IncreaseNumberOfPrintOfInvoice(POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID))
            Else
                PrintDetailsOfInvoiceByInvoiceID_FromRestMain(InvoiceID, point_No, CompanyIncludeTax)
                ChangeQuantityDataAcces.IncreaseNumberOfPrintOfInvoice(InvoiceID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs four settings-driven stages in order: price order, invoice, kitchen order, then invoice
    ''' details. Each stage tests its own settings, so any mix of them can print. A MaxInv value set
    ''' in the invoice stage is carried into the details stage.
    ''' </summary>
    Public Shared Sub PrintTheLastInvoiceBySetting(OrderNo As Boolean, PrintA4 As Boolean, PosNo As Integer, PrintInernalCrystal As Boolean, nR_ID As Integer,
                                                                                            CloseTable As Boolean, CompanyIncludeTax As Boolean, CloseHold As Boolean, TotalOfInvoice As Double, bSysIsAutoRepair As Boolean, CarInformation As String, Optional MaxInv As Integer = 0, Optional OHold As Integer = -1)
        ' An exception in any stage skips every later stage, and the Catch block discards it
        ' without logging.
        Try
            If PrintOrderWithOutTDS = 1 Then
                ' For a table order (nR_ID not -1), the price order prints only when PrintInClose
                ' is True. With no table it prints whenever PrintOrderWithOutTDS is 1.
                If nR_ID <> -1 Then
                    If PrintInClose = True Then
                        PrintOrder_PriceWithoutTDS(OrderNo, nR_ID, PosNo, CompanyIncludeTax, bSysIsAutoRepair, CarInformation)
                    End If
                Else
                    PrintOrder_PriceWithoutTDS(OrderNo, nR_ID, PosNo, CompanyIncludeTax, bSysIsAutoRepair, CarInformation)
                End If
            End If
            ' A closed hold (CloseHold True) skips the invoice stage entirely.
            If PrintOrderWithTDS = 1 And CloseHold = False Then
                If bSysIsAutoRepair = True Then
                    PrintTheLastInvoiceAutoRepair(nR_ID, PosNo, CarInformation)
                Else
                    ' A nonzero DeliveryValue2 prints the price order in place of the invoice.
                    If DeliveryValue2 <> 0 Then
                        PrintOrder_PriceWithoutTDS(OrderNo, nR_ID, PosNo, CompanyIncludeTax, bSysIsAutoRepair, CarInformation)
                    Else
                        ' This overwrites the caller's MaxInv, so the details stage below prints
                        ' this same invoice. When this line does not run, the caller's value
                        ' (default 0) is passed on, and PrintDetailsOfTheLastInvoice treats 0 as
                        ' the latest invoice.
                        MaxInv = POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(r_CompID, r_BranchID)
                        PrintTheLastInvoice(nR_ID, PosFromTxt, MaxInv)
                    End If
                End If
            End If
            ' The kitchen stage needs both PrintInernalCrystal and PrintKitchen = 1.
            If PrintInernalCrystal Then
                If PrintKitchen = 1 Then
                    ' In both ShowOrderSecreen branches the order is split when CloseTable is
                    ' False and either there is no table or PrintInternalReportOfHoldTable is 1.
                    ' The PrintTypeOfKitchenPrinterName test leads to the same call either way.
                    If ShowOrderSecreen = 0 Then
                        If ActivePrinters Then
                            If PrintInternalReportOfHoldTable = 1 And nR_ID <> -1 And CloseTable = False Then
                                If 1 = PrintTypeOfKitchenPrinterName Then
                                    DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                                Else
                                    DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                                End If
                            ElseIf nR_ID = -1 And CloseTable = False Then
                                If 1 = PrintTypeOfKitchenPrinterName Then
                                    DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                                Else
                                    DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                                End If
                            End If
                        Else
                            ' With ActivePrinters off, the only test is OHold = -1; table state
                            ' and CloseTable are not checked.
                            If OHold = -1 Then DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                        End If
                    Else
                        If PrintInternalReportOfHoldTable = 1 And nR_ID <> -1 And CloseTable = False Then
                            If 1 = PrintTypeOfKitchenPrinterName Then
                                DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                            Else
                                DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                            End If
                        ElseIf nR_ID = -1 And CloseTable = False Then
                            If 1 = PrintTypeOfKitchenPrinterName Then
                                DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                            Else
                                DivisionTheOrder(PrintKitchenLanguage, nR_ID)
                            End If
                        End If
                    End If
                End If
            End If
            ' Both invoice prints need TotalOfInvoice to be at least PrintInvoiceValue, and both
            ' can run. Example: with a threshold of 100, a total of 99.5 prints nothing and a
            ' total of 100 prints.
            If PrintInvoiceWithTheOrder = 1 Then
                If PrintInvoice = 1 Then
                    If TotalOfInvoice >= PrintInvoiceValue Then PrintDetailsOfTheLastInvoice(PrintA4, PosNo, CompanyIncludeTax, bSysIsAutoRepair, CarInformation, r_CompID, r_BranchID, MaxInv)
                End If
                If PrintInvoiceWithOutTDS = 1 Then
                    ' Passing -1 makes the callee look up the latest invoice itself.
                    If TotalOfInvoice >= PrintInvoiceValue Then PrintDetailsOfTheLastInvoiceWhitoutTDS(PosNo, -1, False, CompanyIncludeTax, bSysIsAutoRepair, CarInformation)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prints invoice MaxInv, or the latest invoice when MaxInv is 0, and counts the print.
    ''' </summary>
    Public Shared Sub PrintDetailsOfTheLastInvoice(PrintA4 As Boolean, PosNo As Integer, CompanyIncludeTax As Boolean, bSysIsAutoRepair As Boolean, CarInformation As String,
                                                   CompID As Integer, BranchID As Integer, MaxInv As Integer)
        ' A value of 0 is resolved with the CompID and BranchID passed in, not with r_CompID and
        ' r_BranchID.
        If MaxInv = 0 Then MaxInv = POSDataAccess.PrintCrystalReportDataAcces.GetMaxInvoice(CompID, BranchID)
        If bSysIsAutoRepair Then
            PrintDetailsOfInvoiceByInvoiceIDAutoRepair1111(MaxInv, PrintA4, "", PosNo, CompanyIncludeTax, CarInformation)
        Else
            PrintDetailsOfInvoiceByInvoiceID(MaxInv, PrintA4, "", PosNo, CompanyIncludeTax, CompID, BranchID)
        End If
        ' The count is raised after the print call has returned.
        ChangeQuantityDataAcces.IncreaseNumberOfPrintOfInvoice(MaxInv)
    End Sub

    ''' <summary>
    ''' The three checks are independent. With InvoiceID -1, PrintInvoice 1 and PrintByTheFormAll
    ''' True, both the first and third fire, so the latest invoice prints twice. Every path uses the
    ''' non-auto-repair layout.
    ''' </summary>
    Public Shared Sub PrintDetailsOfTheLastInvoiceBySetting(PosNo As Integer, PrintA4 As Boolean, InvoiceID As Integer, PrintByTheFormAll As Boolean, CompanyIncludeTax As Boolean)
        If InvoiceID = -1 And PrintInvoice = 1 Then
            PrintDetailsOfTheLastInvoice(PrintA4, PosNo, CompanyIncludeTax, False, "", r_CompID, r_BranchID, 0)
        End If
        If PrintByTheFormAll = False And InvoiceID <> -1 Then
            PrintDetailsOfTheLastInvoiceWhitoutTDS(PosNo, InvoiceID, False, CompanyIncludeTax, False, "")
        End If
        If PrintByTheFormAll = True Then
            PrintDetailsOfTheLastInvoiceWhitoutTDS(PosNo, InvoiceID, True, CompanyIncludeTax, False, "")
        End If
    End Sub
    ''' <summary>
    ''' Prints only for a real table (nTableNumber not -1). It uses SharedModule.PointNumber as the
    ''' point and forwards CustomerTaxFree.
    ''' </summary>
    Public Shared Sub PrintOrder_PriceWithoutTDSPre(LetterInTheHoldBuissnes As Object, nTableNumber As Object, CompanyIncludeTax As Object, CustomerTaxFree As Object, Optional TypePrice As Object = 0)
        If nTableNumber <> -1 Then
            PrintOrder_PriceWithoutTDS_Print(True, True, nTableNumber, POSDataAccess.SharedModule.PointNumber, "", CompanyIncludeTax, True, CustomerTaxFree)
        Else
        End If
    End Sub
    ''' <summary>
    ''' The opposite test: it prints only when nTableNumber is -1, and passes that -1 on as the
    ''' number.
    ''' </summary>
    Public Shared Sub PrintOrder_PriceWithoutTDSPre2(LetterInTheHoldBuissnes2, nTableNumber, CompanyIncludeTax, CustomerTaxFree)
        If nTableNumber = -1 Then
            PrintOrder_PriceWithoutTDS_Print(True, True, nTableNumber, POSDataAccess.SharedModule.PointNumber, "", CompanyIncludeTax)
        Else
        End If
    End Sub

    Private Shared Sub ClearMemory()

    End Sub

    ''' <summary>
    ''' Fills dsGroupssOfItems with one single-row table per item group. It reads from
    ''' SalesReportMaker.dtallGroupsItemInformation and disposes that table at the end.
    ''' </summary>
    Private Sub CreateDataSetWithTables(ByRef dsGroupssOfItems As DataSet)

        Dim dtUnitHoldSales As DataTable
        Dim dtallGroupsItemInformation As DataTable
        Dim dtGroupsItemInformation As DataTable

        Dim RowGroupsItemInformation As DataRow
        ' Create a new DataSet.
        dsGroupsInformation = New DataSet()

        dtallGroupsItemInformation = SalesReportMaker.dtallGroupsItemInformation


        dtGroupsItemInformation = New DataTable()
        dtUnitHoldSales = New DataTable()

        Dim ItemQty As New DataColumn("ItemQty", Type.GetType("System.Double"))
        dtUnitHoldSales.Columns.Add(ItemQty)
        Dim ItemName As New DataColumn("ItemName", Type.GetType("System.String"))
        dtUnitHoldSales.Columns.Add(ItemName)

        Dim NumberOfPrint As New DataColumn("NumberOfPrint", Type.GetType("System.Int32"))
        dtGroupsItemInformation.Columns.Add(NumberOfPrint)
        Dim NumberOfPrintCopy As New DataColumn("NumberOfPrintCopy", Type.GetType("System.Int32"))
        dtGroupsItemInformation.Columns.Add(NumberOfPrintCopy)
        Dim GroupsItemInformationDESC As New DataColumn("Sub_Cat_ADesc", Type.GetType("System.String"))
        dtGroupsItemInformation.Columns.Add(GroupsItemInformationDESC)
        Dim GroupsItemInformationEDESC As New DataColumn("Sub_Cat_EDesc", Type.GetType("System.String"))
        dtGroupsItemInformation.Columns.Add(GroupsItemInformationEDESC)

        Dim GroupsItemInformationPrinter As New DataColumn("Sub_Cat_Printer", Type.GetType("System.String"))
        dtGroupsItemInformation.Columns.Add(GroupsItemInformationPrinter)

        Dim SecondaryPrinter As New DataColumn("Secondary_Printer", Type.GetType("System.String"))
        dtGroupsItemInformation.Columns.Add(SecondaryPrinter)


        ' Each source row goes into the reused template, which is renamed "dt" plus Sub_Cat_ID. A
        ' copy is added because a DataTable can belong to only one DataSet, and clearing the rows
        ' readies the template for the next row. Source IDs 3 and 5 give tables dt3 and dt5. A
        ' repeated Sub_Cat_ID makes Tables.Add throw DuplicateNameException, and an empty source
        ' adds nothing.
        For I As Integer = 0 To dtallGroupsItemInformation.Rows.Count - 1
            rowGroupsItemInformation = dtGroupsItemInformation.NewRow

            rowGroupsItemInformation("NumberOfPrint") = dtallGroupsItemInformation.Rows(I)("NumberOfPrint")
            rowGroupsItemInformation("NumberOfPrintCopy") = dtallGroupsItemInformation.Rows(I)("NumberOfPrintCopy")

            rowGroupsItemInformation("Sub_Cat_ADesc") = dtallGroupsItemInformation.Rows(I)("Sub_Cat_ADesc")
            rowGroupsItemInformation("Sub_Cat_EDesc") = dtallGroupsItemInformation.Rows(I)("Sub_Cat_EDesc")

            rowGroupsItemInformation("Sub_Cat_Printer") = dtallGroupsItemInformation.Rows(I)("Sub_Cat_Printer")
            rowGroupsItemInformation("Secondary_Printer") = dtallGroupsItemInformation.Rows(I)("Secondary_Printer")
            dtGroupsItemInformation.Rows.Add(rowGroupsItemInformation)
            dtGroupsItemInformation.TableName = "dt" & dtallGroupsItemInformation.Rows(I)("Sub_Cat_ID")
            dsGroupssOfItems.Tables.Add(dtGroupsItemInformation.Copy())
            dtGroupsItemInformation.Rows.Clear()
        Next

        dsGroupsInformation.Dispose()

        dtallGroupsItemInformation.Dispose()
        dtGroupsItemInformation.Dispose()
        dtUnitHoldSales.Dispose()

    End Sub

#End Region

    ''' <summary>
    ''' Writes the absolute value of an amount in Arabic words with the dinar word. Thousandths are
    ''' shown as digits in parentheses followed by the fils word. An amount of 0 returns an empty
    ''' string.
    ''' </summary>
    Private Shared Function JDWORDS(ByVal JdVal As Double) As String

        Dim ReturnVal As String
        Dim ReturnValRight As String = ""
        Dim IsDirham As Boolean = False

        Dim Mill1 As String = ""
        Dim Mill2 As String = ""
        Dim Thnds1 As String = ""
        Dim Thnds2 As String = ""
        Dim Hnd1 As String = ""
        Dim Hnd2 As String = ""
        Dim decs As String = ""
        Dim Unit1 As String = ""
        Dim pars As String = ""
        Dim decs1 As String = ""
        Dim decs2 As String = ""
        Dim Den As String = ""
        Dim Fils1 As String = ""
        Dim Fils2 As String = ""
        Dim Fils3 As String = ""
        Dim Fils11 As String = ""
        Dim FilsTXT As String = ""
        Dim SpaceTXT As String = ""
        Dim Mill11 As String = ""
        Dim Thnds11 As String = ""
        Dim decs11 As String = ""
        Dim decs11s As String = ""
        Dim MillTXT As String = ""
        Dim SubMillTXT As String = ""
        Dim SubMillTXT2 As String
        Dim pars1 As String
        Dim ThndsVal As Integer = 0
        Dim HndVal As Integer = 0
        Dim FilsVal As Integer = 0

        ' Arrays are indexed by digit 1 to 9, so index 0 is never used. ones holds hundreds words,
        ' twos holds tens words, threes holds units words and OnesPow holds million forms.
        Dim ones(9), twos(9), threes(9), OnesPow(9) As String
        ' initialize ones
        OnesPow(1) = " مليون "
        OnesPow(2) = " مليونين "
        OnesPow(3) = " ملايين "
        OnesPow(4) = " ملايين "
        OnesPow(5) = " ملايين "
        OnesPow(6) = " ملايين "
        OnesPow(7) = " ملايين "
        OnesPow(8) = " ملايين "
        OnesPow(9) = " ملايين "

        ones(1) = "مائـة"
        ones(2) = "مئتــان"
        ones(3) = "ثلاثمائــة"
        ones(4) = "أربعمائة"
        ones(5) = "خمسمائــة"
        ones(6) = "ستمـائـة"
        ones(7) = "سبعمائـة"
        ones(8) = "ثمانمائــة"
        ones(9) = "تسعمائـة"
        ' initialize twos
        twos(1) = "عشــرة"
        twos(2) = "عشـرون"
        twos(3) = "ثلاثـون"
        twos(4) = "أربعون"
        twos(5) = "خمســون"
        twos(6) = "ستــون"
        twos(7) = "سبعـون"
        twos(8) = "ثمـانون"
        twos(9) = "تسعـون"
        ' initialize threes
        threes(1) = "واحد"
        threes(2) = "إثنـا"
        threes(3) = "ثلاثة"
        threes(4) = "أربعـة"
        threes(5) = "خمسـة"
        threes(6) = "ستــة"
        threes(7) = "سبعــة"
        threes(8) = "ثمانيــة"
        threes(9) = "تسعــة"

        ' get the absolute
        JdVal = Math.Abs(JdVal)
        ' The fixed pattern pins each digit to a position: 1 is millions, 2 to 4 are the thousands
        ' group, 5 to 7 are hundreds, tens and units, 8 is the decimal point and 9 to 11 are
        ' thousandths. These positions hold only below 10,000,000. Extra decimals are rounded to
        ' three places.
        pars1 = JdVal.ToString("0000000.000")
        MillTXT = Val(Mid(pars1, 1, 1))
        Mill1 = Val(Mid(pars1, 2, 1))
        Mill2 = Val(Mid(pars1, 3, 1))
        Thnds1 = Val(Mid(pars1, 4, 1))
        Hnd1 = Val(Mid(pars1, 5, 1))
        decs = Val(Mid(pars1, 6, 1))
        Unit1 = Val(Mid(pars1, 7, 1))
        ' These keep the three decimal characters as text for the parenthesised digits; the Val
        ' lines below read the same digits as numbers.
        pars = (Mid(pars1, 9, 1))
        decs1 = (Mid(pars1, 10, 1))
        Fils1 = (Mid(pars1, 11, 1))
        FilsVal = (Val(Mid(pars1, 9, 1)))
        ThndsVal = (Val(Mid(pars1, 10, 1)))
        HndVal = (Val(Mid(pars1, 11, 1)))
        ' IsDirham is set False above, so the dinar and fils words are used.
        If IsDirham Then
            Den = " دولاراً"
        Else
            Den = " دينــارا"
        End If

        ' The Mill11 closing word is cleared later whenever there are thousandths.
        Mill11 = " فقــط"
        ' Millions digit. Digit 2 uses its own form, and digits above 2 put the units word before
        ' the million word. " و" is appended only when some lower digit is nonzero.
        If MillTXT > 0 Then
            SubMillTXT = " مليون "
            SubMillTXT2 = OnesPow(MillTXT)
            If MillTXT = 2 Then
                SubMillTXT2 = " مليونين"
            End If
            If MillTXT > 2 Then
                SubMillTXT2 = threes(MillTXT) & " " & OnesPow(MillTXT)
            End If
            If (Mill1 = 0 And Mill2 = 0 And Thnds1 = 0 And Hnd1 = 0 And decs = 0 And Unit1 = 0) Then
                decs11 = ""
            Else
                decs11 = " و"
            End If
        Else

            decs11 = ""
            SubMillTXT2 = ""
        End If
        SubMillTXT2 = SubMillTXT2 + decs11
        Fils2 = ""
        ' Hundreds of thousands. Digit 2 takes a shortened form when the next two digits are 0,
        ' and the connector for the following parts is set here.
        If Mill1 > 0 Then
            Fils2 = " الفـا"
            Fils3 = ones(Mill1)
            If Mill1 = 2 And Mill2 = 0 And Thnds1 = 0 Then
                Fils3 = "مئتــا"
            End If
            decs11 = " و"
        Else
            decs11 = ""
            Fils3 = ""
        End If
        Fils3 = Fils3
        ' Thousands units digit. It is handled before Mill2 because the assembled text puts units
        ' before tens. When the digit is 1 or 2 with no higher thousands digit, a standalone
        ' thousand word replaces the number word and Fils2 is cleared.
        If Thnds1 > 0 Then
            Fils2 = " الفـا"
            Thnds2 = decs11 & threes(Thnds1)
            If (Thnds1 = 1 And Mill2 > 0) Then
                Thnds2 = decs11 & "إحدى"
            End If
            If (Thnds1 = 2 And Mill2 = 0) Then
                Thnds2 = decs11 & "إثنــان"
            End If
            If Mill2 = 0 Then
                Fils2 = "الاف"
            End If
            If (Thnds1 = 1 Or Thnds1 = 2) And Mill1 = 0 And Mill2 = 0 Then
                Fils2 = ""
                If Thnds1 = 1 Then Thnds2 = "ألــف"
                If Thnds1 = 2 Then
                    If Hnd1 = 0 And decs = 0 And Unit1 = 0 Then
                        Thnds2 = "الفـا"
                    Else
                        Thnds2 = "الفـان"
                    End If
                End If
            End If

            decs11 = " و"
        Else
            Thnds2 = ""
            decs11 = ""
        End If
        Thnds2 = Thnds2
        ' Ten-thousands digit. With a 1 here and a nonzero thousands digit, the teen form replaces
        ' the tens word.
        If (Mill2 > 0) Then

            If Mill1 > 0 Then
                decs11 = " و"
            End If
            Fils2 = " الفـا"
            decs2 = decs11 & twos(Mill2)
            If (Mill2 = 1 And Thnds1 > 0) Then
                decs2 = " عشــر"
            End If
            If (Thnds1 = 0 And Mill2 = 1) Then
                Fils2 = "آلاف"
            End If
            decs11 = " و"
        Else
            decs2 = ""
        End If
        decs2 = decs2

        decs11 = " و"
        Fils11 = ""

        If Hnd1 = 0 And decs = 0 And Unit1 = 0 And Fils2 = "الفـا" Then Fils2 = " ألـف"

        ' With no thousands digits at all, the thousand word and its connector are dropped.
        If Mill1 = 0 And Mill2 = 0 And Thnds1 = 0 Then
            Fils2 = ""
            decs11 = ""
            Fils11 = ""
        End If
        Fils2 = Fils2
        If Hnd1 > 0 Then
            Hnd2 = decs11 & ones(Hnd1)
            decs11 = " و"
        Else
            decs11 = ""
            Hnd2 = ""
        End If
        Hnd2 = Hnd2
        ' Units digit. For 3 to 9 with no tens digit, the plural currency word is used.
        If Unit1 > 0 Then

            If Mill1 > 0 Or Mill2 > 0 Or Thnds1 > 0 Then
                decs11 = " و"
            End If
            Thnds11 = decs11 & threes(Unit1)
            If (Unit1 = 1 And decs > 0) Then
                Thnds11 = decs11 & "إحدى"
            End If
            If (Unit1 = 2 And decs = 0) Then
                Thnds11 = decs11 & "إثنان"
            End If
            If Unit1 > 2 And decs = 0 Then
                If IsDirham Then
                    Den = " دولارات"
                Else
                    Den = " دنانيـر"
                End If
            End If
            decs11 = " و"
        Else
            Thnds11 = ""
            decs11 = ""
        End If
        ' Amounts below ten whose units digit is 1 or 2 use a dedicated one-dinar or two-dinar
        ' phrase and drop the separate currency word.
        If Mill1 = 0 And Mill2 = 0 And Thnds1 = 0 And Hnd1 = 0 And decs = 0 Then
            If Unit1 = 1 Then
                If IsDirham Then
                    Thnds11 = "دولار واحد"
                Else
                    Thnds11 = "دينار واحد"
                End If

                Den = ""
            End If
            If Unit1 = 2 Then
                If IsDirham Then
                    Thnds11 = "دولاران"
                Else
                    Thnds11 = "ديناران"
                End If

                Den = ""
            End If
        End If
        Thnds11 = Thnds11
        ' Tens digit. A 1 with a units digit gives the teen form, and exactly 10 in this group
        ' takes the plural currency word.
        If decs > 0 Then

            If Mill1 > 0 Or Mill2 > 0 Or Thnds1 > 0 Or Hnd1 > 0 Then
                decs11 = " و"
            End If
            decs11s = decs11 & twos(decs)
            If (decs = 1 And Unit1 > 0) Then
                decs11s = " عشـر"
            End If
            If (Unit1 = 0 And decs = 1) Then
                If IsDirham Then
                    Den = " دولارات"
                Else
                    Den = " دنانيـر"
                End If
            End If
            decs11 = " و"
        Else
            decs11s = ""
        End If
        decs11s = decs11s
        SpaceTXT = " "
        decs11 = " و"
        If IsDirham Then
            FilsTXT = "سنتا"
        Else
            FilsTXT = "فلسـا"
        End If
        ReturnValRight = ""
        ' Below 1 there is no whole part, so the connector, currency word and space are dropped.
        If JdVal < 1 Then
            decs11 = ""
            Den = ""
            SpaceTXT = ""
        End If
        ' The first decimal digit is dropped only when the first and third are both 0. Example:
        ' .050 gives "50", while .500 gives "500".
        If (HndVal = 0) Then
            If (FilsVal = 0) Then
                pars = ""
            End If
        End If
        ReturnValRight = pars & decs1 & Fils1
        ' With no thousandths the fils part is omitted entirely; otherwise it becomes " و  (digits
        ' ) ".
        If (ThndsVal + FilsVal + HndVal) = 0 Then
            FilsTXT = ""
            ReturnValRight = ""
            decs11 = ""
            SpaceTXT = ""
        Else
            ReturnValRight = decs11 & "  (" & ReturnValRight & " ) "
        End If

        If (ThndsVal + FilsVal + HndVal) > 0 Then Mill11 = ""
        ' Parts are joined in this order: millions, hundred thousands, thousands units, ten
        ' thousands, thousand word, hundreds, units, tens, currency, then the fils part. Example:
        ' 1250.5 gives "0001250.500" and yields the standalone thousand word, "and" two hundred,
        ' "and" fifty, the dinar word, then " و  (500 ) " and the fils word, with no closing word.
        ReturnVal = SubMillTXT2 & Fils3 + Thnds2 + decs2 + Fils11 + Fils2 & Hnd2 & Thnds11 & decs11s + Den & SpaceTXT & ReturnValRight & FilsTXT & Mill11

        ' Zero gives an empty string instead of a currency-only phrase.
        If JdVal = 0 Then
            ReturnVal = ""
        End If
        ReturnVal = ReturnVal
        Return ReturnVal
    End Function

    ''' <summary>
    ''' Returns the delivery order count from SalesReportMakerDataAcces, or 0 when that count is
    ''' zero or negative.
    ''' </summary>
    Public Shared Function GetDeleveryCountBranchs(CS, StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, TotalReturnsValue, DeliveryValue, ExpensesValue, CalDelValWithSalesReport, CalDelCostWithSalesReport, Cashier_Name) As Integer
        Dim ODC As Integer = SalesReportMakerDataAcces.CountOfDeliveryOrderBranchs(CS, StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime)
        If ODC > 0 Then
            Return ODC
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Prints the invoice of the most recent return.
    ''' </summary>
    Public Shared Sub PrintTheLastReturnInvoiceBySetting()
        PrintTheReturnInvoice(ReturnsProductDataAcces.GetInvoiceNoOfLastReturn())
    End Sub

    ''' <summary>
    ''' The data access call does the work; no return value is assigned, so callers get Nothing.
    ''' </summary>
    Public Shared Function DeleteItemFromSlaveTableByHoldNumber(Barcode As String, HoldNumber As Integer)
        ChangeQuantityDataAcces.DeleteItemFromSlaveTableByHoldNumber(Barcode, HoldNumber)
    End Function

    ''' <summary>
    ''' Reopens the serial port on each call so the write starts on a fresh connection. Returns True
    ''' after both lines are written and False after any exception.
    ''' </summary>
    Public Shared Function SetTextForCustomerDisplayCOM(FirstLine, SecondLine) As Boolean
        Dim Result As Boolean = True
        Try
            CommPortSetup()
            If mySerialPort.IsOpen Then
                mySerialPort.Close()
            End If
            mySerialPort.Open()
            ' Padding with spaces keeps Substring in range for short text and blanks the unused
            ' part of each display line.
            FirstLine = FirstLine & "                                                         "
            SecondLine = SecondLine & "                                                       "
            ' Each line gets half of COMDisplayScreenSize characters; a size of 40 writes 20
            ' characters per line. Convert.ToInt16 rounds halves to even, so a size of 45 gives
            ' 22.
            mySerialPort.Write(FirstLine.ToString.Substring(0, Convert.ToInt16(COMDisplayScreenSize / 2)))
            mySerialPort.Write(SecondLine.ToString.Substring(0, Convert.ToInt16(COMDisplayScreenSize / 2)))
            If mySerialPort.IsOpen Then
                mySerialPort.Close()
            End If
            Result = True
        Catch ex As Exception
            ' On failure the port is closed first, then the error is logged with code 1001.
            If mySerialPort.IsOpen Then
                mySerialPort.Close()
            End If
            Result = False
            WriteError(ex.Message, 1001.ToString, "SetTextForCustomerDisplayCOM", 0)
        End Try
        Return Result
    End Function

End Class
