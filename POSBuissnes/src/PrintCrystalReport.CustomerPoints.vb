' Turns a loyalty card's point total into a cash amount with the currency code. The point row
' comes from Invoice.GetPointCard, and it is converted only if the card also has a count for the
' company and branch. Two GetPointStatus settings set the conversion rate, and a third decides
' whether the customer's return cost is taken off first. LineNo is updated between steps so
' WriteError can report where an exception happened.
Imports POSBuissnes.POSdbDataSetTableAdapters
Imports System.IO.Directory
Imports Newtonsoft.Json
Imports QRCoder
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Partial Public Class PrintCrystalReport

    Public Shared Function GetCustomerPoint(CardNo As String, CustNo As Integer, CompID As Integer, BranchID As Integer) As String
        ' A blank card, or a zero count for the company and branch, leaves the result empty.
        GetCustomerPoint = ""
        If CardNo.Trim = "" Then
            Exit Function

        End If
        Try
            Dim TDT As DataTable = Invoice.GetPointCard(CardNo)

            If TDT.Rows.Count > 0 Then
                Dim PosCarNoCount = Customer.SelectCountPointsCardNumber(CardNo, CompID, BranchID)

                If PosCarNoCount > 0 Then
                    Dim dtCost As Double = 0
                    Dim dtPointForCash As Double = 0
                    Dim dtCash As Double = 0


                    dtCost = SalesReportMaker.dtAllCostAndTotalValueOfReturnProductFoCustomers(CustNo)
                    LineNo = 3402
                    dtPointForCash = SalesReportMaker.GetPointStatus("140")
                    dtCash = SalesReportMaker.GetPointStatus("139")

                    LineNo = 3405
                    Dim dsC = CurrencySetting.GetCurrencyInformation
                    Dim CurCode = ""

                    CurCode = dsC.Tables(0).Rows(0).Item("CurrencyCode")
                    Dim PointVal = SalesReportMaker.GetPointStatus("262")
                    Dim PointEnd As Boolean = Not (PointVal = 0)
                    ' When setting "262" is zero, the return cost is taken off. For example, (500
                    ' - 100) * 1 / 10 gives "40.00" plus the code.
                    If PointEnd = False Then
                        GetCustomerPoint = (((Val(TDT.Rows(0).Item("TotalOfPoint") - dtCost)) * dtPointForCash) / dtCash).ToString("0.00") & " " & CurCode
                    Else
                        GetCustomerPoint = ((Val(TDT.Rows(0).Item("TotalOfPoint")) * dtPointForCash) / dtCash).ToString("0.00") & " " & CurCode

                    End If

                    LineNo = 3409
                End If
            Else
                ' With no point row, this is a bare "0" with no currency code.
                GetCustomerPoint = "0"
            End If
        Catch ex As Exception
            ' On any failure, the result is the empty string.
            GetCustomerPoint = ""
            WriteError(ex.Message, LineNo, "GetCustomerPoint, CustCard=" & CustCard & " CustNo=" & CustNo, 0)
        End Try


    End Function

End Class
