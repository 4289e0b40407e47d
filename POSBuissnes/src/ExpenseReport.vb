Imports POSDataAccess


''' <summary>
''' Shared report queries. Every parameter has no type and is passed through unchanged.
''' </summary>
Public Class ExpenseReport

    ''' <summary>
    ''' كل تقرير المصاريف تجميع
    ''' </summary>
    ''' <param name="StartDate"></param>
    ''' <param name="EndDate"></param>
    ''' <param name="StarTime"></param>
    ''' <param name="EndTime"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Public Shared Function dtAllExpenseReport(ByVal StartDate, ByVal EndDate, _
                                                ByVal StarTime, ByVal EndTime, ByVal PointNumber, ByVal ExpenseTypeID, ByVal MinValue, ByVal MaxValue) As DataTable
        ' Dates and times arrive as four separate values, and the data layer combines them.
        Return POSDataAccess.ExpenseReportData.dtAllExpenseReport(StartDate, EndDate, StarTime, EndTime, PointNumber, ExpenseTypeID, MinValue, MaxValue, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' استرجاع قيم المصاريف من جدول المصاريف
    ''' </summary>
    ''' <param name="StartDate"></param>
    ''' <param name="EndDate"></param>
    ''' <param name="StarTime"></param>
    ''' <param name="EndTime"></param>
    ''' <param name="PointNumber"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Public Shared Function Get_VlaueOfExpense(ByVal StartDate, ByVal EndDate, _
              ByVal StarTime, ByVal EndTime, ByVal PointNumber, ByVal cmbExpenseType) As DataTable
        ' cmbExpenseType is passed as given, whatever value the caller reads from its list.
        Return ExpenseReportData.Get_VlaueOfExpense(StartDate, EndDate, StarTime, EndTime, PointNumber, cmbExpenseType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


End Class
