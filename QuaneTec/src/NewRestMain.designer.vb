<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NewRestMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewRestMain))
        Me.IndexRow = New System.Data.DataColumn()
        Me.Barcode = New System.Data.DataColumn()
        Me.ItemName = New System.Data.DataColumn()
        Me.dtSaleItems = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DiscountV = New System.Data.DataColumn()
        Me.TaxV = New System.Data.DataColumn()
        Me.ServicesV = New System.Data.DataColumn()
        Me.Services = New System.Data.DataColumn()
        Me.Discount = New System.Data.DataColumn()
        Me.P_ID = New System.Data.DataColumn()
        Me.G_ID = New System.Data.DataColumn()
        Me.Price_Type = New System.Data.DataColumn()
        Me.Unit_No = New System.Data.DataColumn()
        Me.P_Cost = New System.Data.DataColumn()
        Me.NumberOfPrint = New System.Data.DataColumn()
        Me.OldHoldNumber = New System.Data.DataColumn()
        Me.QtyInHold = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.timerDate = New System.Windows.Forms.Timer(Me.components)
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.TotalPrice = New System.Data.DataColumn()
        Me.Quantity = New System.Data.DataColumn()
        Me.SalePrice = New System.Data.DataColumn()
        Me.dtsAllTable = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn33 = New System.Data.DataColumn()
        Me.DataColumn34 = New System.Data.DataColumn()
        Me.DataColumn35 = New System.Data.DataColumn()
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IndexRow
        '
        Me.IndexRow.Caption = "IndexRow"
        Me.IndexRow.ColumnName = "IndexRow"
        Me.IndexRow.DataType = GetType(Integer)
        '
        'Barcode
        '
        Me.Barcode.AllowDBNull = False
        Me.Barcode.ColumnName = "Barcode"
        '
        'ItemName
        '
        Me.ItemName.AllowDBNull = False
        Me.ItemName.Caption = "اسم المادة"
        Me.ItemName.ColumnName = "ItemName"
        '
        'dtSaleItems
        '
        Me.dtSaleItems.TableName = "SaleItems"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Tax"
        Me.DataColumn1.DataType = GetType(Double)
        '
        'DiscountV
        '
        Me.DiscountV.ColumnName = "DiscountV"
        Me.DiscountV.DataType = GetType(Double)
        '
        'TaxV
        '
        Me.TaxV.Caption = "TaxV"
        Me.TaxV.ColumnName = "TaxV"
        Me.TaxV.DataType = GetType(Double)
        '
        'ServicesV
        '
        Me.ServicesV.ColumnName = "ServicesV"
        Me.ServicesV.DataType = GetType(Double)
        '
        'Services
        '
        Me.Services.ColumnName = "Services"
        '
        'Discount
        '
        Me.Discount.Caption = "Discount"
        Me.Discount.ColumnName = "Discount"
        '
        'P_ID
        '
        Me.P_ID.ColumnName = "P_ID"
        '
        'G_ID
        '
        Me.G_ID.Caption = "G_ID"
        Me.G_ID.ColumnName = "G_ID"
        '
        'Price_Type
        '
        Me.Price_Type.AllowDBNull = False
        Me.Price_Type.Caption = "Price_Type"
        Me.Price_Type.ColumnName = "Price_Type"
        Me.Price_Type.DataType = GetType(Integer)
        '
        'Unit_No
        '
        Me.Unit_No.Caption = "Unit_No"
        Me.Unit_No.ColumnName = "Unit_No"
        Me.Unit_No.DataType = GetType(Integer)
        '
        'P_Cost
        '
        Me.P_Cost.Caption = "P_Cost"
        Me.P_Cost.ColumnName = "P_Cost"
        Me.P_Cost.DataType = GetType(Double)
        '
        'NumberOfPrint
        '
        Me.NumberOfPrint.Caption = "NumberOfPrint"
        Me.NumberOfPrint.ColumnName = "NumberOfPrint"
        Me.NumberOfPrint.DataType = GetType(Short)
        '
        'OldHoldNumber
        '
        Me.OldHoldNumber.Caption = "OldHoldNumber"
        Me.OldHoldNumber.ColumnName = "OldHoldNumber"
        Me.OldHoldNumber.DataType = GetType(Integer)
        '
        'QtyInHold
        '
        Me.QtyInHold.Caption = "QtyInHold"
        Me.QtyInHold.ColumnName = "QtyInHold"
        Me.QtyInHold.DataType = GetType(Double)
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "ComboQty"
        Me.DataColumn2.ColumnName = "ComboQty"
        Me.DataColumn2.DataType = GetType(Double)
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "isFamilyCombo"
        Me.DataColumn3.ColumnName = "isFamilyCombo"
        Me.DataColumn3.DataType = GetType(Boolean)
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "SalePrice"
        Me.DataColumn5.ColumnName = "SalePrice"
        Me.DataColumn5.DataType = GetType(Double)
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "UnitPriceWithTDS"
        Me.DataColumn6.ColumnName = "UnitPriceWithTDS"
        Me.DataColumn6.DataType = GetType(Double)
        '
        'DataColumn7
        '
        Me.DataColumn7.Caption = "Quantity"
        Me.DataColumn7.ColumnName = "Quantity"
        Me.DataColumn7.DataType = GetType(Double)
        '
        'DataColumn8
        '
        Me.DataColumn8.Caption = "TotalPrice"
        Me.DataColumn8.ColumnName = "TotalPrice"
        Me.DataColumn8.DataType = GetType(Double)
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "P2"
        '
        'DataColumn10
        '
        Me.DataColumn10.AllowDBNull = False
        Me.DataColumn10.ColumnName = "IsReplP1P2"
        Me.DataColumn10.DataType = GetType(Boolean)
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'timerDate
        '
        Me.timerDate.Enabled = True
        Me.timerDate.Interval = 60000
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "UnitPriceWithTDS"
        '
        'TotalPrice
        '
        Me.TotalPrice.AllowDBNull = False
        Me.TotalPrice.Caption = "TotalPrice"
        Me.TotalPrice.ColumnName = "TotalPrice"
        Me.TotalPrice.DataType = GetType(Double)
        '
        'Quantity
        '
        Me.Quantity.AllowDBNull = False
        Me.Quantity.Caption = "الكمية المطلوبة"
        Me.Quantity.ColumnName = "Quantity"
        Me.Quantity.DataType = GetType(Double)
        '
        'SalePrice
        '
        Me.SalePrice.AllowDBNull = False
        Me.SalePrice.Caption = "السعر"
        Me.SalePrice.ColumnName = "SalePrice"
        Me.SalePrice.DataType = GetType(Double)
        '
        'dtsAllTable
        '
        Me.dtsAllTable.DataSetName = "NewDataSet"
        Me.dtsAllTable.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35})
        Me.DataTable1.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"ItemName", "Barcode", "Price_Type"}, True)})
        Me.DataTable1.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn11, Me.DataColumn12, Me.DataColumn22}
        Me.DataTable1.TableName = "SaleItems"
        '
        'DataColumn11
        '
        Me.DataColumn11.AllowDBNull = False
        Me.DataColumn11.Caption = "اسم المادة"
        Me.DataColumn11.ColumnName = "ItemName"
        '
        'DataColumn12
        '
        Me.DataColumn12.AllowDBNull = False
        Me.DataColumn12.ColumnName = "Barcode"
        '
        'DataColumn13
        '
        Me.DataColumn13.Caption = "IndexRow"
        Me.DataColumn13.ColumnName = "IndexRow"
        Me.DataColumn13.DataType = GetType(Integer)
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "Tax"
        Me.DataColumn14.DataType = GetType(Double)
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "DiscountV"
        Me.DataColumn15.DataType = GetType(Double)
        '
        'DataColumn16
        '
        Me.DataColumn16.Caption = "TaxV"
        Me.DataColumn16.ColumnName = "TaxV"
        Me.DataColumn16.DataType = GetType(Double)
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "ServicesV"
        Me.DataColumn17.DataType = GetType(Double)
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "Services"
        '
        'DataColumn19
        '
        Me.DataColumn19.Caption = "Discount"
        Me.DataColumn19.ColumnName = "Discount"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "P_ID"
        '
        'DataColumn21
        '
        Me.DataColumn21.Caption = "G_ID"
        Me.DataColumn21.ColumnName = "G_ID"
        '
        'DataColumn22
        '
        Me.DataColumn22.AllowDBNull = False
        Me.DataColumn22.Caption = "Price_Type"
        Me.DataColumn22.ColumnName = "Price_Type"
        Me.DataColumn22.DataType = GetType(Integer)
        '
        'DataColumn23
        '
        Me.DataColumn23.Caption = "Unit_No"
        Me.DataColumn23.ColumnName = "Unit_No"
        Me.DataColumn23.DataType = GetType(Integer)
        '
        'DataColumn24
        '
        Me.DataColumn24.Caption = "P_Cost"
        Me.DataColumn24.ColumnName = "P_Cost"
        Me.DataColumn24.DataType = GetType(Double)
        '
        'DataColumn25
        '
        Me.DataColumn25.Caption = "NumberOfPrint"
        Me.DataColumn25.ColumnName = "NumberOfPrint"
        Me.DataColumn25.DataType = GetType(Short)
        '
        'DataColumn26
        '
        Me.DataColumn26.Caption = "OldHoldNumber"
        Me.DataColumn26.ColumnName = "OldHoldNumber"
        Me.DataColumn26.DataType = GetType(Integer)
        '
        'DataColumn27
        '
        Me.DataColumn27.Caption = "QtyInHold"
        Me.DataColumn27.ColumnName = "QtyInHold"
        Me.DataColumn27.DataType = GetType(Double)
        '
        'DataColumn28
        '
        Me.DataColumn28.Caption = "ComboQty"
        Me.DataColumn28.ColumnName = "ComboQty"
        Me.DataColumn28.DataType = GetType(Double)
        '
        'DataColumn29
        '
        Me.DataColumn29.Caption = "isFamilyCombo"
        Me.DataColumn29.ColumnName = "isFamilyCombo"
        Me.DataColumn29.DataType = GetType(Boolean)
        '
        'DataColumn30
        '
        Me.DataColumn30.Caption = "SalePrice"
        Me.DataColumn30.ColumnName = "SalePrice"
        Me.DataColumn30.DataType = GetType(Double)
        '
        'DataColumn31
        '
        Me.DataColumn31.Caption = "UnitPriceWithTDS"
        Me.DataColumn31.ColumnName = "UnitPriceWithTDS"
        Me.DataColumn31.DataType = GetType(Double)
        '
        'DataColumn32
        '
        Me.DataColumn32.Caption = "Quantity"
        Me.DataColumn32.ColumnName = "Quantity"
        Me.DataColumn32.DataType = GetType(Double)
        '
        'DataColumn33
        '
        Me.DataColumn33.Caption = "TotalPrice"
        Me.DataColumn33.ColumnName = "TotalPrice"
        Me.DataColumn33.DataType = GetType(Double)
        '
        'DataColumn34
        '
        Me.DataColumn34.ColumnName = "P2"
        '
        'DataColumn35
        '
        Me.DataColumn35.AllowDBNull = False
        Me.DataColumn35.ColumnName = "IsReplP1P2"
        Me.DataColumn35.DataType = GetType(Boolean)
        '
        'NewRestMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewRestMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dtSaleItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtsAllTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IndexRow As System.Data.DataColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Barcode As System.Data.DataColumn
    Friend WithEvents ItemName As System.Data.DataColumn
    Friend WithEvents dtSaleItems As System.Data.DataTable
    Friend WithEvents timerDate As System.Windows.Forms.Timer
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DiscountV As System.Data.DataColumn
    Friend WithEvents TaxV As System.Data.DataColumn
    Friend WithEvents ServicesV As System.Data.DataColumn
    Friend WithEvents Services As System.Data.DataColumn
    Friend WithEvents Discount As System.Data.DataColumn
    Friend WithEvents P_ID As System.Data.DataColumn
    Friend WithEvents G_ID As System.Data.DataColumn
    Friend WithEvents Price_Type As System.Data.DataColumn
    Friend WithEvents Unit_No As System.Data.DataColumn
    Friend WithEvents P_Cost As System.Data.DataColumn
    Friend WithEvents NumberOfPrint As System.Data.DataColumn
    Friend WithEvents OldHoldNumber As System.Data.DataColumn
    Friend WithEvents QtyInHold As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents TotalPrice As System.Data.DataColumn
    Friend WithEvents Quantity As System.Data.DataColumn
    Friend WithEvents SalePrice As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents dtsAllTable As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents DataColumn33 As System.Data.DataColumn
    Friend WithEvents DataColumn34 As System.Data.DataColumn
    Friend WithEvents DataColumn35 As System.Data.DataColumn
End Class
