' The parts of the typed data set that its other files use and do not hold: the data set's
' tables, the table's constructor and column properties, the row-change event, and Tax_Table.
Partial Public Class AllInFormationAboutTax

    Private tableAllInformationAboutTaxServiceDiscount As AllInformationAboutTaxServiceDiscountDataTable
    Private tableTax_Table As Tax_TableDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "AllInFormationAboutTax"
        Me.tableAllInformationAboutTaxServiceDiscount = New AllInformationAboutTaxServiceDiscountDataTable()
        MyBase.Tables.Add(Me.tableAllInformationAboutTaxServiceDiscount)
        Me.tableTax_Table = New Tax_TableDataTable()
        MyBase.Tables.Add(Me.tableTax_Table)
        Me.EndInit()
    End Sub

    Public ReadOnly Property AllInformationAboutTaxServiceDiscount() As AllInformationAboutTaxServiceDiscountDataTable
        Get
            Return Me.tableAllInformationAboutTaxServiceDiscount
        End Get
    End Property

    Public ReadOnly Property Tax_Table() As Tax_TableDataTable
        Get
            Return Me.tableTax_Table
        End Get
    End Property

    Public Delegate Sub AllInformationAboutTaxServiceDiscountRowChangeEventHandler(ByVal sender As Object, ByVal e As AllInformationAboutTaxServiceDiscountRowChangeEvent)

    Partial Public Class AllInformationAboutTaxServiceDiscountDataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "AllInformationAboutTaxServiceDiscount"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property Invoice_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoice_No
            End Get
        End Property

        Public ReadOnly Property Sell_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSell_Date
            End Get
        End Property

        Public ReadOnly Property Sell_TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSell_Time
            End Get
        End Property

        Public ReadOnly Property User_Full_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUser_Full_Name
            End Get
        End Property

        Public ReadOnly Property Cust_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCust_Name
            End Get
        End Property

        Public ReadOnly Property Paid_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaid_Value
            End Get
        End Property

        Public ReadOnly Property Item_CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItem_Cost
            End Get
        End Property

        Public ReadOnly Property Discount_PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscount_Per
            End Get
        End Property

        Public ReadOnly Property Tax_PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Per
            End Get
        End Property

        Public ReadOnly Property Service_PerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnService_Per
            End Get
        End Property

        Public ReadOnly Property Sell_PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSell_Price
            End Get
        End Property

        Public ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property

        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQty
            End Get
        End Property

        Public ReadOnly Property TotalPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPrice
            End Get
        End Property

        Public ReadOnly Property TotalPriceWithOutTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPriceWithOutTax
            End Get
        End Property

        Public ReadOnly Property TotalTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalTax
            End Get
        End Property

        Public ReadOnly Property TotalDiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalDiscount
            End Get
        End Property

        Public ReadOnly Property TotalServicesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalServices
            End Get
        End Property

        Public ReadOnly Property Ptoducts_DescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPtoducts_Desc
            End Get
        End Property

        Public ReadOnly Property Comp_ENameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_EName
            End Get
        End Property

        Public ReadOnly Property Comp_ANameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_AName
            End Get
        End Property

        Public ReadOnly Property Comp_AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Address
            End Get
        End Property

        Public ReadOnly Property TotalPriceBeforeOperationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPriceBeforeOperation
            End Get
        End Property

        Public ReadOnly Property Comp_PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Phone
            End Get
        End Property

        Public ReadOnly Property Comp_WebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Website
            End Get
        End Property

        Public ReadOnly Property Payment_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment_Value
            End Get
        End Property

        Public ReadOnly Property Comp_ShortNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_ShortName
            End Get
        End Property

        Public ReadOnly Property Comp_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Email
            End Get
        End Property

        Public ReadOnly Property Tax_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Number
            End Get
        End Property

        Public ReadOnly Property Report_HeaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReport_Header
            End Get
        End Property

        Public ReadOnly Property Report_FooterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReport_Footer
            End Get
        End Property

        Public ReadOnly Property Service_PercentOfCompColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnService_PercentOfComp
            End Get
        End Property

        Public ReadOnly Property PaymentType_EDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentType_EDesc
            End Get
        End Property

        Public ReadOnly Property PaymentType_ADescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentType_ADesc
            End Get
        End Property

        Public ReadOnly Property Point_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPoint_No
            End Get
        End Property

        Public ReadOnly Property Cust_PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCust_Phone
            End Get
        End Property

        Public ReadOnly Property Cust_AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCust_Address
            End Get
        End Property

        Public ReadOnly Property Comp_LogoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Logo
            End Get
        End Property

        Public ReadOnly Property DriverNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDriverName
            End Get
        End Property

        Public ReadOnly Property P_EDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnP_EDesc
            End Get
        End Property

        Public ReadOnly Property D_TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_Time
            End Get
        End Property

        Public ReadOnly Property D_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_Date
            End Get
        End Property

        Public ReadOnly Property NetTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetTotal
            End Get
        End Property

        Public ReadOnly Property DriverNameDispatchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDriverNameDispatch
            End Get
        End Property
    End Class

    Public Class AllInformationAboutTaxServiceDiscountRowChangeEvent
        Inherits Global.System.EventArgs
        Private ReadOnly eventRow As AllInformationAboutTaxServiceDiscountRow
        Private ReadOnly eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As AllInformationAboutTaxServiceDiscountRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As AllInformationAboutTaxServiceDiscountRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class Tax_TableDataTable
        Inherits Global.System.Data.TypedTableBase(Of Tax_TableRow)

        Private columnInv_No As Global.System.Data.DataColumn
        Private columnUser_Full_Name As Global.System.Data.DataColumn
        Private columnSell_Date As Global.System.Data.DataColumn
        Private columnTotalSellPrice As Global.System.Data.DataColumn
        Private columnTax_4 As Global.System.Data.DataColumn
        Private columnTax_16 As Global.System.Data.DataColumn
        Private columnComp_AName As Global.System.Data.DataColumn
        Private columnComp_ShortName As Global.System.Data.DataColumn
        Private columnComp_Address As Global.System.Data.DataColumn
        Private columnComp_Phone As Global.System.Data.DataColumn
        Private columnTax_Number As Global.System.Data.DataColumn
        Private columnTax_Date As Global.System.Data.DataColumn
        Private columnStart_WorkDate As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "Tax_Table"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property Inv_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInv_No
            End Get
        End Property

        Public ReadOnly Property User_Full_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUser_Full_Name
            End Get
        End Property

        Public ReadOnly Property Sell_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSell_Date
            End Get
        End Property

        Public ReadOnly Property TotalSellPriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalSellPrice
            End Get
        End Property

        Public ReadOnly Property Tax_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_4
            End Get
        End Property

        Public ReadOnly Property Tax_16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_16
            End Get
        End Property

        Public ReadOnly Property Comp_ANameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_AName
            End Get
        End Property

        Public ReadOnly Property Comp_ShortNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_ShortName
            End Get
        End Property

        Public ReadOnly Property Comp_AddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Address
            End Get
        End Property

        Public ReadOnly Property Comp_PhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComp_Phone
            End Get
        End Property

        Public ReadOnly Property Tax_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Number
            End Get
        End Property

        Public ReadOnly Property Tax_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTax_Date
            End Get
        End Property

        Public ReadOnly Property Start_WorkDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStart_WorkDate
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As Tax_TableRow
            Get
                Return CType(Me.Rows(index), Tax_TableRow)
            End Get
        End Property

        Public Sub AddTax_TableRow(ByVal row As Tax_TableRow)
            Me.Rows.Add(row)
        End Sub

        Public Function NewTax_TableRow() As Tax_TableRow
            Return CType(Me.NewRow, Tax_TableRow)
        End Function

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Tax_TableDataTable = CType(MyBase.Clone, Tax_TableDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Tax_TableDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnInv_No = MyBase.Columns("Inv_No")
            Me.columnUser_Full_Name = MyBase.Columns("User_Full_Name")
            Me.columnSell_Date = MyBase.Columns("Sell_Date")
            Me.columnTotalSellPrice = MyBase.Columns("TotalSellPrice")
            Me.columnTax_4 = MyBase.Columns("Tax_4")
            Me.columnTax_16 = MyBase.Columns("Tax_16")
            Me.columnComp_AName = MyBase.Columns("Comp_AName")
            Me.columnComp_ShortName = MyBase.Columns("Comp_ShortName")
            Me.columnComp_Address = MyBase.Columns("Comp_Address")
            Me.columnComp_Phone = MyBase.Columns("Comp_Phone")
            Me.columnTax_Number = MyBase.Columns("Tax_Number")
            Me.columnTax_Date = MyBase.Columns("Tax_Date")
            Me.columnStart_WorkDate = MyBase.Columns("Start_WorkDate")
        End Sub

        Private Sub InitClass()
            Me.columnInv_No = New Global.System.Data.DataColumn("Inv_No", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInv_No)
            Me.columnUser_Full_Name = New Global.System.Data.DataColumn("User_Full_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUser_Full_Name)
            Me.columnSell_Date = New Global.System.Data.DataColumn("Sell_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSell_Date)
            Me.columnTotalSellPrice = New Global.System.Data.DataColumn("TotalSellPrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalSellPrice)
            Me.columnTax_4 = New Global.System.Data.DataColumn("Tax_4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_4)
            Me.columnTax_16 = New Global.System.Data.DataColumn("Tax_16", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_16)
            Me.columnComp_AName = New Global.System.Data.DataColumn("Comp_AName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComp_AName)
            Me.columnComp_ShortName = New Global.System.Data.DataColumn("Comp_ShortName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComp_ShortName)
            Me.columnComp_Address = New Global.System.Data.DataColumn("Comp_Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComp_Address)
            Me.columnComp_Phone = New Global.System.Data.DataColumn("Comp_Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComp_Phone)
            Me.columnTax_Number = New Global.System.Data.DataColumn("Tax_Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_Number)
            Me.columnTax_Date = New Global.System.Data.DataColumn("Tax_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTax_Date)
            Me.columnStart_WorkDate = New Global.System.Data.DataColumn("Start_WorkDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStart_WorkDate)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Tax_TableRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Tax_TableRow)
        End Function
    End Class
End Class
