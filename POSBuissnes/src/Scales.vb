''' <summary>
''' Forwards scale setting maintenance and lookups to POSDataAccess.ScalesData. Every call also
''' sends PrintCrystalReport.r_CompID and r_BranchID, so each read and write is scoped by those
''' shared values. They are read when each call runs, so they must hold the intended pair first;
''' changing them between calls moves later calls to another scope. ClassType is the key for update,
''' delete and single lookup.
''' </summary>
Public Class Scales
    ''' <summary>
    ''' The result is Object because there is no As clause. The nine settings go through unchanged,
    ''' with no check on ConversionFactor or ScaleModel.
    ''' </summary>
    Public Shared Function AddScales(ByVal ClassType As Integer, ByVal ScaleName As String, ByVal ExportPath As String,
                                     ByVal RunPath As String, ByVal ConversionFactor As Double,
                                     ByVal ScaleWeight As Boolean, ByVal ScalePrice As Boolean,
                                     ByVal ScaleModel As Integer, ByVal HideFirstRow As Boolean)
        Return POSDataAccess.ScalesData.AddScales(ClassType, ScaleName, ExportPath, RunPath, ConversionFactor, ScaleWeight, ScalePrice, ScaleModel, HideFirstRow, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' Takes the same arguments as AddScales. ClassType picks the row to change within the current
    ''' r_CompID and r_BranchID scope.
    ''' </summary>
    Public Shared Function UpdateScales(ByVal ClassType As Integer, ByVal ScaleName As String, ByVal ExportPath As String,
                                     ByVal RunPath As String, ByVal ConversionFactor As Double,
                                     ByVal ScaleWeight As Boolean, ByVal ScalePrice As Boolean,
                                     ByVal ScaleModel As Integer, ByVal HideFirstRow As Boolean)
        Return POSDataAccess.ScalesData.UpdateScales(ClassType, ScaleName, ExportPath, RunPath, ConversionFactor, ScaleWeight, ScalePrice, ScaleModel, HideFirstRow, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function DeleteScales(ByVal ClassType As Integer) As Integer
        Return POSDataAccess.ScalesData.DeleteScales(ClassType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    Public Shared Function SelectAll_ScaleSettings() As DataTable
        Return POSDataAccess.ScalesData.SelectAll_ScaleSettings(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
    Public Shared Function SelectScaleSettings_ByID(ByVal ClassType As Integer) As DataTable
        Return POSDataAccess.ScalesData.SelectScaleSettings_ByID(ClassType, PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function


    Public Shared Function SelectAll_ScaleCat() As DataTable
        Return POSDataAccess.ScalesData.SelectAll_ScaleCat(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function

    ''' <summary>
    ''' The result comes from the data layer and is not cached, so each call queries again under the
    ''' current scope values.
    ''' </summary>
    Public Shared Function GetChangeScaleId() As Integer
        Return POSDataAccess.ScalesData.GetChangeScaleId(PrintCrystalReport.r_CompID, PrintCrystalReport.r_BranchID)
    End Function
End Class
