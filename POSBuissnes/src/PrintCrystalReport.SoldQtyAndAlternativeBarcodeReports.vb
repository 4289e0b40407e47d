Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Management
Imports Newtonsoft.Json
Imports QRCoder
Imports System.Web
Imports POSDataAccess

Partial Public Class PrintCrystalReport
    ''' <summary>
    ''' Builds the monthly royalty summary with delivery totals. Both language branches bind the
    ''' table to the same report object, so only the labels from ChangeReports differ.
    ''' </summary>
    Public Shared Function rptAllInformationForSolleLixdt(StartDate, EndDate, StartTime, EndTime)

        Dim DTable As New DataTable


        ' The window arguments are passed through unchanged, and this table is the only data bound
        ' to the report. The same four values are reused further down for the delivery count, so
        ' both figures cover one window.
        DTable = SalesReportMaker.dtAllInformationForSolleLix(StartDate, EndDate, StartTime, EndTime)
        Dim ObjDoc As New ReportDocument
        ' objAr is assigned to ObjDoc in both branches, so the two names refer to one report. The
        ' formula edits and parameters set through ObjDoc below land on the report that was bound
        ' here.
        Dim objAr As New TorsaTiaEng






        If LanguageOfReportInSalesReportPage = 1 Then


            objAr.SetDataSource(DTable)

            ObjDoc = objAr


        Else

            objAr.SetDataSource(DTable)
            ObjDoc = objAr


        End If
        ' Each label is wrapped in single quotes so the formula is a string literal. The
        ' translated text must not contain a single quote, because it is inserted unchanged.
        ObjDoc.DataDefinition.FormulaFields("lblINTERNATIONALMONTHLYSALESREPORT").Text = "'" & ChangeReports("lblINTERNATIONALMONTHLYSALESREPORT") & "'"
        ' Each formula field is looked up by name, so every name in this block must exist in the
        ' layout. Each ChangeReports key is the same string as its field name, so adding a caption
        ' means adding both a layout field and a translation key.
        ObjDoc.DataDefinition.FormulaFields("lblCOUNTRY").Text = "'" & ChangeReports("lblCOUNTRY") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblSTORENAME").Text = "'" & ChangeReports("lblSTORENAME") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblSTORENUMBER").Text = "'" & ChangeReports("lblSTORENUMBER") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblCURRENCY").Text = "'" & ChangeReports("lblCURRENCY") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblMONTH").Text = "'" & ChangeReports("lblMONTH") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblYEAR").Text = "'" & ChangeReports("lblYEAR") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblDUEDATE").Text = "'" & ChangeReports("lblDUEDATE") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblJordanianDinars").Text = "'" & ChangeReports("lblJordanianDinars") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblJordan").Text = "'" & ChangeReports("lblJordan") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblJor10").Text = "'" & ChangeReports("lblJor10") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblDATE1").Text = "'" & ChangeReports("lblDATE1") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblPRETZELS").Text = "'" & ChangeReports("lblPRETZELS") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblDRINKS").Text = "'" & ChangeReports("lblDRINKS") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblDIPS").Text = "'" & ChangeReports("lblDIPS") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblOTHERmboRetailGC").Text = "'" & ChangeReports("lblOTHERmboRetailGC") & "'"




        ' These captions label the totals section, which the layout computes from the bound rows.
        ' Only their text changes with the language.
        ObjDoc.DataDefinition.FormulaFields("lblGROSSSALES").Text = "'" & ChangeReports("lblGROSSSALES") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblDISCOUNT1").Text = "'" & ChangeReports("lblDISCOUNT1") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblVAT").Text = "'" & ChangeReports("lblVAT") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblNETSALES").Text = "'" & ChangeReports("lblNETSALES") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblTOTAL1").Text = "'" & ChangeReports("lblTOTAL1") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblStartDay").Text = "'" & ChangeReports("lblStartDay") & "'"

        ObjDoc.DataDefinition.FormulaFields("lblSUBTOTAL1").Text = "'" & ChangeReports("lblSUBTOTAL1") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblMONTHLYTOTAL").Text = "'" & ChangeReports("lblMONTHLYTOTAL") & "'"

        ObjDoc.DataDefinition.FormulaFields("lblROYALTYPERCENTAGE").Text = "'" & ChangeReports("lblROYALTYPERCENTAGE") & "'"
        ObjDoc.DataDefinition.FormulaFields("lblROYALTYDUE").Text = "'" & ChangeReports("lblROYALTYDUE") & "'"

        ' Delivery orders are counted over the same date and time window as the main table, so the
        ' totals line up with the rows.
        Dim dt3 As DataTable = SalesReportMakerDataAcces.CountOfDeliveryOrder(StartDate, EndDate, -1, PointNumber, StartTime, EndTime, r_CompID, r_BranchID)

        ' DeliveryValueInGeneral is shared state that this method does not compute, so the value
        ' passed is whatever was last stored there. PointNumber above is likewise the shared
        ' member, because this method has no parameter of that name.
        ObjDoc.SetParameterValue("DeliveryValue", DeliveryValueInGeneral)
        ' When the count query returns no rows, 0 is passed. Otherwise the first column of the
        ' first row is used; for example, a single row holding 7 gives a DeliveryCount of 7.
        ObjDoc.SetParameterValue("DeliveryCount", If(dt3.Rows.Count > 0, dt3.Rows(0).Item(0), 0))

        ' Unlike the other reports in this class, no printer name is set here, so the document
        ' keeps whatever printer its layout already carries.
        Return ObjDoc
    End Function
    ''' <summary>
    ''' Builds the sales-by-product-group report for the given window, sub-category, store and
    ''' branch, and targets the configured printer.
    ''' </summary>
    Public Shared Function PrintSoldQtyReportToSalesProducts(StartDate, EndDate, StartTime, EndTime, SubCate, StoreNo, BranchNo) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim DSalesTable As New DataTable()

        ' The filters go to the query unchanged, and the resulting table is bound directly to the
        ' chosen layout without any further row processing.
        DSalesTable = SalesReportMaker.Get_ReportOfGropSales(StartDate, EndDate, StartTime, EndTime, SubCate, StoreNo, BranchNo)


        Dim rptdocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim Rptgrop As New DetailsSalesProductbygroupEn
        Dim Rptgropar As New DetailsSalesProductbygroupAr

        If LanguageOfReportInSalesReportPage = 1 Then
            Rptgrop.SetDataSource(DSalesTable)
            rptdocument = Rptgrop
            rptdocument.DataDefinition.FormulaFields("lblSalesProductbygroup").Text = "'" & ChangeReports("lblSalesProductbygroup") & "'"
            rptdocument.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rptdocument.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rptdocument.DataDefinition.FormulaFields("lblFromTime").Text = "'" & ChangeReports("lblFromTime") & "'"
            rptdocument.DataDefinition.FormulaFields("lblToTime").Text = "'" & ChangeReports("lblToTime") & "'"

            rptdocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            rptdocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            rptdocument.DataDefinition.FormulaFields("lblUnitPriceAF").Text = "'" & ChangeReports("lblUnitPriceAF") & "'"
            rptdocument.DataDefinition.FormulaFields("lblTotalPrice").Text = "'" & ChangeReports("lblTotalPrice") & "'"
            rptdocument.DataDefinition.FormulaFields("lblCurrentQty").Text = "'" & ChangeReports("lblCurrentQty") & "'"
            rptdocument.DataDefinition.FormulaFields("lblUnitPrice").Text = "'" & ChangeReports("lblUnitPrice") & "'"
            rptdocument.DataDefinition.FormulaFields("lblTotalSum").Text = "'" & ChangeReports("lblTotalSum") & "'"
            rptdocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else

            Rptgropar.SetDataSource(DSalesTable)
            rptdocument = Rptgropar
            rptdocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        End If
        ' These parameters echo the filter window on the report header. They are set after the
        ' branch so that both layouts receive them, and each layout must define parameters with
        ' these exact names.
        rptdocument.SetParameterValue("FromDate", StartDate)
        rptdocument.SetParameterValue("ToDate", EndDate)
        rptdocument.SetParameterValue("StartTime", StartTime)
        rptdocument.SetParameterValue("EndTime", EndTime)

        ' Assigning a printer name the report cannot use throws. The catch then looks for an
        ' installed printer whose name contains the configured one.
        Try

            rptdocument.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try


                ' Backslashes and single quotes are escaped for the WQL string literal, so a
                ' configured "\\srv\HP" is sent as "\\\\srv\\HP". The % on both sides matches the
                ' name anywhere in a printer's full name.
                Dim MOS As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                ' If WMI fails at this point, the inner Catch swallows the error and the report
                ' keeps its previous printer.
                Dim MOC As ManagementObjectCollection = MOS.Get()
                ' Every match overwrites the last one, so the report ends on the last printer
                ' returned. With no match, the printer setting stays as it was.
                For Each MO As ManagementObject In MOC
                    rptdocument.PrintOptions.PrinterName = MO("name")
                Next
            Catch ex1 As Exception

            End Try

        End Try


        DSalesTable.Dispose()

        ' The returned document already has its data, captions, parameters and printer set.
        ' Printing or displaying it is left to the caller.
        Return rptdocument
    End Function
    ''' <summary>
    ''' Builds the sales-by-alternative-barcode report for one cashier, point and supplier filter,
    ''' and targets the configured printer.
    ''' </summary>
    Public Shared Function PrintReportOfBarcodAltrativ(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, Sup_ID) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim DSalesTable As New DataTable()

        ' CasherID and Sup_ID serve only as query filters. PointNumber is both a filter and,
        ' further down, a value printed on the report.
        DSalesTable = SalesReportMaker.Get_ReportOfBarcodAltrativ(StartDate, EndDate, CasherID, PointNumber, StartTime, EndTime, Sup_ID)


        Dim rptdocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim Rptgrop As New alternativeBarcodeCRProductEn
        Dim Rptgropar As New alternativeBarcodeCRProductAr

        If LanguageOfReportInSalesReportPage = 1 Then
            Rptgrop.SetDataSource(DSalesTable)
            rptdocument = Rptgrop
            rptdocument.DataDefinition.FormulaFields("lblSalesProductbyAlternative").Text = "'" & ChangeReports("lblSalesProductbyAlternative") & "'"
            rptdocument.DataDefinition.FormulaFields("lblPointHash").Text = "'" & ChangeReports("lblPointHash") & "'"

            rptdocument.DataDefinition.FormulaFields("lblFrom").Text = "'" & ChangeReports("lblFrom") & "'"
            rptdocument.DataDefinition.FormulaFields("lblTo").Text = "'" & ChangeReports("lblTo") & "'"
            rptdocument.DataDefinition.FormulaFields("lblFromTime").Text = "'" & ChangeReports("lblFromTime") & "'"

            rptdocument.DataDefinition.FormulaFields("lblToTime").Text = "'" & ChangeReports("lblToTime") & "'"
            rptdocument.DataDefinition.FormulaFields("lblCashier").Text = "'" & ChangeReports("lblCashier") & "'"
            rptdocument.DataDefinition.FormulaFields("lblDescr").Text = "'" & ChangeReports("lblDescr") & "'"
            rptdocument.DataDefinition.FormulaFields("lblQty").Text = "'" & ChangeReports("lblQty") & "'"
            rptdocument.DataDefinition.FormulaFields("lblSellPrice").Text = "'" & ChangeReports("lblSellPrice") & "'"
            rptdocument.DataDefinition.FormulaFields("lblTotal").Text = "'" & ChangeReports("lblTotal") & "'"

            rptdocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"
        Else

            Rptgropar.SetDataSource(DSalesTable)
            rptdocument = Rptgropar
            rptdocument.DataDefinition.FormulaFields("lblallcopyrightsreserved").Text = "'" & ChangeReports("lblallcopyrightsreserved") & "'"

        End If
        ' The cashier name comes from the first row, and is left blank when there are no rows.
        rptdocument.SetParameterValue("Cashier", If(DSalesTable.Rows.Count > 0, DSalesTable.Rows(0).Item("User_Full_Name"), ""))
        ' PointNumber here is this method's argument, which shadows the shared member of the same
        ' name that the royalty report uses for its delivery count.
        rptdocument.SetParameterValue("PointNumber", PointNumber)
        rptdocument.SetParameterValue("FromDate", StartDate)
        rptdocument.SetParameterValue("ToDate", EndDate)
        rptdocument.SetParameterValue("StartTime", StartTime)
        rptdocument.SetParameterValue("EndTime", EndTime)

        Try

            ' Uses the same printer fallback as the product-group report.
            rptdocument.PrintOptions.PrinterName = PrinterNameOfReportInSalesReportPage
        Catch ex As Exception
            Try


                Dim MOS As New ManagementObjectSearcher("Select * from Win32_Printer where name like '%" & Replace(Replace(PrinterNameOfReportInSalesReportPage, "\", "\\"), "'", "\'") & "%'")
                ' If the configured name cannot be set and WMI finds no matching printer, the loop
                ' body never runs and the printer stays as it was.
                Dim MOC As ManagementObjectCollection = MOS.Get()
                For Each MO As ManagementObject In MOC
                    rptdocument.PrintOptions.PrinterName = MO("name")
                Next
            Catch ex1 As Exception

            End Try

        End Try


        DSalesTable.Dispose()

        ' Like the product-group report, the document is returned ready to print. The caller
        ' decides whether to print it or show it.
        Return rptdocument
    End Function

End Class
