' Records a staff-meals document. AddNew_SalveInv reduces stock for the item table, takes the next
' master number, writes the header through AddNew_Invoice and then writes one detail row per table
' row. Company, branch, store, customer and print values come from the caller, while the stock
' call also uses PrintCrystalReport's branch and company.
Imports POSDataAccess.MasterStaffMealsDataAccess

Public Class MasterStaffMeals


    Public Shared Function AddNew_Invoice(iInvoice_No, UserID, iPrint_copy, ipoint_No, _
                                          iCompany_No, iBranch_No, iStore_No, iCustomer_No) As Boolean


        Dim Invdata As New POSDataAccess.InvoiceDataAcces


        Dim d As Date = Date.Now
        Dim dd As Date = Date.Now
        Dim FinYear As Integer
        FinYear = Date.Now.Year


        ' Both date arguments are separate reads of the clock, and the year argument is the
        ' clock's calendar year. Parameters declared without As are Object and reach the data
        ' layer unchanged.
        AddNew_Invoice = AddNew_MasterStaffMeals(iInvoice_No, Date.Now, Date.Now, iPrint_copy, iCustomer_No, ipoint_No, iCompany_No, iBranch_No, iStore_No, FinYear, UserID)


    End Function
    Public Shared Function AddNew_SalveInv(ByRef dtInformation As DataTable, UserID As Integer, iPrint_copy As Integer, ipoint_No As Integer, _
                                           iCompany_No As Integer, iBranch_No As Integer, iStore_No As Integer, iCustomer_No As Integer) As Boolean
        Dim quantityData As New POSDataAccess.ChangeQuantityDataAcces

        ' Stock is reduced from the whole table first, before any number is taken or any record is
        ' written.
        quantityData.ReducingQuantityOfProduct(dtInformation, iBranch_No, PrintCrystalReport.r_BranchID, PrintCrystalReport.r_CompID)
        ' The new number is this user's current maximum plus one. For example, a maximum of 41
        ' gives 42 for the header and for every detail row.
        Dim Master_No As Integer = GetMaxMaster_NoForMS(UserID)
        Master_No = Master_No + 1


        If AddNew_Invoice(Master_No, UserID, iPrint_copy, ipoint_No, iCompany_No, iBranch_No, iStore_No, iCustomer_No) Then
            For index As Integer = 0 To dtInformation.Rows.Count - 1
                ' Each row must have every column named here. The literal True is passed for every
                ' row.
                Call AddNew_SlaveStaffMeals(Master_No, dtInformation.Rows(index)("Barcode"), dtInformation.Rows(index)("ItemName"), dtInformation.Rows(index)("G_ID"), dtInformation.Rows(index)("Unit_No"), dtInformation.Rows(index)("Quantity"), dtInformation.Rows(index)("Services"), dtInformation.Rows(index)("P_Cost"), dtInformation.Rows(index)("Discount"), dtInformation.Rows(index)("Tax"), True, dtInformation.Rows(index)("SalePrice"), dtInformation.Rows(index)("IndexRow"), UserID)

            Next

            ' The table is ByRef and is emptied here, so the caller's table is empty after a True
            ' result.
            dtInformation.Rows.Clear()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the wasted-and-sample maximum, not the staff-meals maximum used above.
    ''' </summary>
    Public Shared Function GetMaxMaster_NoForWS(nTypeOfWS As Object) As Integer
        GetMaxMaster_NoForWS = POSDataAccess.MasterWastedAndSampleDataAccess.GetMaxMaster_NoForWS(nTypeOfWS)

    End Function


End Class
