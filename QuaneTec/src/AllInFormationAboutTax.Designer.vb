Partial Public Class AllInFormationAboutTax
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AllInformationAboutTaxServiceDiscountDataTable
        Inherits Global.System.Data.TypedTableBase(Of AllInformationAboutTaxServiceDiscountRow)
        
        Private columnInvoice_No As Global.System.Data.DataColumn
        
        Private columnSell_Date As Global.System.Data.DataColumn
        
        Private columnSell_Time As Global.System.Data.DataColumn
        
        Private columnUser_Full_Name As Global.System.Data.DataColumn
        
        Private columnCust_Name As Global.System.Data.DataColumn
        
        Private columnPaid_Value As Global.System.Data.DataColumn
        
        Private columnItem_Cost As Global.System.Data.DataColumn
        
        Private columnDiscount_Per As Global.System.Data.DataColumn
        
        Private columnTax_Per As Global.System.Data.DataColumn
        
        Private columnService_Per As Global.System.Data.DataColumn
        
        Private columnSell_Price As Global.System.Data.DataColumn
        
        Private columnPrice As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnTotalPrice As Global.System.Data.DataColumn
        
        Private columnTotalPriceWithOutTax As Global.System.Data.DataColumn
        
        Private columnTotalTax As Global.System.Data.DataColumn
        
        Private columnTotalDiscount As Global.System.Data.DataColumn
        
        Private columnTotalServices As Global.System.Data.DataColumn
        
        Private columnPtoducts_Desc As Global.System.Data.DataColumn
        
        Private columnComp_EName As Global.System.Data.DataColumn
        
        Private columnComp_AName As Global.System.Data.DataColumn
        
        Private columnComp_Address As Global.System.Data.DataColumn
        
        Private columnTotalPriceBeforeOperation As Global.System.Data.DataColumn
        
        Private columnComp_Phone As Global.System.Data.DataColumn
        
        Private columnComp_Website As Global.System.Data.DataColumn
        
        Private columnPayment_Value As Global.System.Data.DataColumn
        
        Private columnComp_ShortName As Global.System.Data.DataColumn
        
        Private columnComp_Email As Global.System.Data.DataColumn
        
        Private columnTax_Number As Global.System.Data.DataColumn
        
        Private columnReport_Header As Global.System.Data.DataColumn
        
        Private columnReport_Footer As Global.System.Data.DataColumn
        
        Private columnService_PercentOfComp As Global.System.Data.DataColumn
        
        Private columnPaymentType_EDesc As Global.System.Data.DataColumn
        
        Private columnPaymentType_ADesc As Global.System.Data.DataColumn
        
        Private columnPoint_No As Global.System.Data.DataColumn
        
        Private columnCust_Phone As Global.System.Data.DataColumn
        
        Private columnCust_Address As Global.System.Data.DataColumn
        
        Private columnComp_Logo As Global.System.Data.DataColumn
        
        Private columnDriverName As Global.System.Data.DataColumn
        
        Private columnP_EDesc As Global.System.Data.DataColumn
        
        Private columnD_Time As Global.System.Data.DataColumn
        
        Private columnD_Date As Global.System.Data.DataColumn
        
        Private columnNetTotal As Global.System.Data.DataColumn
        
        Private columnDriverNameDispatch As Global.System.Data.DataColumn
        
        Private columnItem_Barcode As Global.System.Data.DataColumn
        
        Private columnCash_Value As Global.System.Data.DataColumn
        
        Private columnVisa_Value As Global.System.Data.DataColumn
        
        Private columnMaster_Value As Global.System.Data.DataColumn
        
        Private columnCheque_Value As Global.System.Data.DataColumn
        
        Private columnCredit_Value As Global.System.Data.DataColumn
        
        Private columnGift_Voucher_Value As Global.System.Data.DataColumn
        
        Private columnDiscoverdCard As Global.System.Data.DataColumn
        
        Private columnFoodStamp As Global.System.Data.DataColumn
        
        Private columnAmericanExpress_value As Global.System.Data.DataColumn
        
        Private columnpayment_type_No As Global.System.Data.DataColumn
        
        Private columnDefrencePrice As Global.System.Data.DataColumn
        
        Private columnQR_Code As Global.System.Data.DataColumn
        
        Private columnUnitName As Global.System.Data.DataColumn
        
        Private columnQRCode As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Item_BarcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItem_Barcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Cash_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCash_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Visa_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVisa_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Master_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaster_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Cheque_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheque_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Credit_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredit_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Gift_Voucher_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGift_Voucher_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DiscoverdCardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiscoverdCard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FoodStampColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodStamp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AmericanExpress_valueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmericanExpress_value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property payment_type_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpayment_type_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DefrencePriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefrencePrice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property QR_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQR_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UnitNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property QRCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQRCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AllInformationAboutTaxServiceDiscountRow
            Get
                Return CType(Me.Rows(index),AllInformationAboutTaxServiceDiscountRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AllInformationAboutTaxServiceDiscountRowChanging As AllInformationAboutTaxServiceDiscountRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AllInformationAboutTaxServiceDiscountRowChanged As AllInformationAboutTaxServiceDiscountRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AllInformationAboutTaxServiceDiscountRowDeleting As AllInformationAboutTaxServiceDiscountRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event AllInformationAboutTaxServiceDiscountRowDeleted As AllInformationAboutTaxServiceDiscountRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddAllInformationAboutTaxServiceDiscountRow(ByVal row As AllInformationAboutTaxServiceDiscountRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddAllInformationAboutTaxServiceDiscountRow( _
                    ByVal Invoice_No As Long,  _
                    ByVal Sell_Date As Date,  _
                    ByVal Sell_Time As System.TimeSpan,  _
                    ByVal User_Full_Name As String,  _
                    ByVal Cust_Name As String,  _
                    ByVal Paid_Value As Double,  _
                    ByVal Item_Cost As Double,  _
                    ByVal Discount_Per As Double,  _
                    ByVal Tax_Per As Double,  _
                    ByVal Service_Per As Double,  _
                    ByVal Sell_Price As Double,  _
                    ByVal Price As Double,  _
                    ByVal Qty As Double,  _
                    ByVal TotalPrice As Double,  _
                    ByVal TotalPriceWithOutTax As Double,  _
                    ByVal TotalTax As Double,  _
                    ByVal TotalDiscount As Double,  _
                    ByVal TotalServices As Double,  _
                    ByVal Ptoducts_Desc As String,  _
                    ByVal Comp_EName As String,  _
                    ByVal Comp_AName As String,  _
                    ByVal Comp_Address As String,  _
                    ByVal TotalPriceBeforeOperation As Double,  _
                    ByVal Comp_Phone As String,  _
                    ByVal Comp_Website As String,  _
                    ByVal Payment_Value As Double,  _
                    ByVal Comp_ShortName As String,  _
                    ByVal Comp_Email As String,  _
                    ByVal Tax_Number As String,  _
                    ByVal Report_Header As String,  _
                    ByVal Report_Footer As String,  _
                    ByVal Service_PercentOfComp As String,  _
                    ByVal PaymentType_EDesc As String,  _
                    ByVal PaymentType_ADesc As String,  _
                    ByVal Point_No As String,  _
                    ByVal Cust_Phone As String,  _
                    ByVal Cust_Address As String,  _
                    ByVal Comp_Logo() As Byte,  _
                    ByVal DriverName As String,  _
                    ByVal P_EDesc As String,  _
                    ByVal D_Time As Date,  _
                    ByVal D_Date As Date,  _
                    ByVal NetTotal As Double,  _
                    ByVal DriverNameDispatch As String,  _
                    ByVal Item_Barcode As String,  _
                    ByVal Cash_Value As Decimal,  _
                    ByVal Visa_Value As Decimal,  _
                    ByVal Master_Value As Decimal,  _
                    ByVal Cheque_Value As Decimal,  _
                    ByVal Credit_Value As Decimal,  _
                    ByVal Gift_Voucher_Value As Decimal,  _
                    ByVal DiscoverdCard As Decimal,  _
                    ByVal FoodStamp As Decimal,  _
                    ByVal AmericanExpress_value As Decimal,  _
                    ByVal payment_type_No As Integer,  _
                    ByVal DefrencePrice As Double,  _
                    ByVal QR_Code As String,  _
                    ByVal UnitName As String,  _
                    ByVal QRCode() As Byte) As AllInformationAboutTaxServiceDiscountRow
            Dim rowAllInformationAboutTaxServiceDiscountRow As AllInformationAboutTaxServiceDiscountRow = CType(Me.NewRow,AllInformationAboutTaxServiceDiscountRow)
            Dim columnValuesArray() As Object = New Object() {Invoice_No, Sell_Date, Sell_Time, User_Full_Name, Cust_Name, Paid_Value, Item_Cost, Discount_Per, Tax_Per, Service_Per, Sell_Price, Price, Qty, TotalPrice, TotalPriceWithOutTax, TotalTax, TotalDiscount, TotalServices, Ptoducts_Desc, Comp_EName, Comp_AName, Comp_Address, TotalPriceBeforeOperation, Comp_Phone, Comp_Website, Payment_Value, Comp_ShortName, Comp_Email, Tax_Number, Report_Header, Report_Footer, Service_PercentOfComp, PaymentType_EDesc, PaymentType_ADesc, Point_No, Cust_Phone, Cust_Address, Comp_Logo, DriverName, P_EDesc, D_Time, D_Date, NetTotal, DriverNameDispatch, Item_Barcode, Cash_Value, Visa_Value, Master_Value, Cheque_Value, Credit_Value, Gift_Voucher_Value, DiscoverdCard, FoodStamp, AmericanExpress_value, payment_type_No, DefrencePrice, QR_Code, UnitName, QRCode}
            rowAllInformationAboutTaxServiceDiscountRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAllInformationAboutTaxServiceDiscountRow)
            Return rowAllInformationAboutTaxServiceDiscountRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AllInformationAboutTaxServiceDiscountDataTable = CType(MyBase.Clone,AllInformationAboutTaxServiceDiscountDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AllInformationAboutTaxServiceDiscountDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnInvoice_No = MyBase.Columns("Invoice_No")
            Me.columnSell_Date = MyBase.Columns("Sell_Date")
            Me.columnSell_Time = MyBase.Columns("Sell_Time")
            Me.columnUser_Full_Name = MyBase.Columns("User_Full_Name")
            Me.columnCust_Name = MyBase.Columns("Cust_Name")
            Me.columnPaid_Value = MyBase.Columns("Paid_Value")
            Me.columnItem_Cost = MyBase.Columns("Item_Cost")
            Me.columnDiscount_Per = MyBase.Columns("Discount_Per")
            Me.columnTax_Per = MyBase.Columns("Tax_Per")
            Me.columnService_Per = MyBase.Columns("Service_Per")
            Me.columnSell_Price = MyBase.Columns("Sell_Price")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnTotalPrice = MyBase.Columns("TotalPrice")
            Me.columnTotalPriceWithOutTax = MyBase.Columns("TotalPriceWithOutTax")
            Me.columnTotalTax = MyBase.Columns("TotalTax")
            Me.columnTotalDiscount = MyBase.Columns("TotalDiscount")
            Me.columnTotalServices = MyBase.Columns("TotalServices")
            Me.columnPtoducts_Desc = MyBase.Columns("Ptoducts_Desc")
            Me.columnComp_EName = MyBase.Columns("Comp_EName")
            Me.columnComp_AName = MyBase.Columns("Comp_AName")
            Me.columnComp_Address = MyBase.Columns("Comp_Address")
            Me.columnTotalPriceBeforeOperation = MyBase.Columns("TotalPriceBeforeOperation")
            Me.columnComp_Phone = MyBase.Columns("Comp_Phone")
            Me.columnComp_Website = MyBase.Columns("Comp_Website")
            Me.columnPayment_Value = MyBase.Columns("Payment_Value")
            Me.columnComp_ShortName = MyBase.Columns("Comp_ShortName")
            Me.columnComp_Email = MyBase.Columns("Comp_Email")
            Me.columnTax_Number = MyBase.Columns("Tax_Number")
            Me.columnReport_Header = MyBase.Columns("Report_Header")
            Me.columnReport_Footer = MyBase.Columns("Report_Footer")
            Me.columnService_PercentOfComp = MyBase.Columns("Service_PercentOfComp")
            Me.columnPaymentType_EDesc = MyBase.Columns("PaymentType_EDesc")
            Me.columnPaymentType_ADesc = MyBase.Columns("PaymentType_ADesc")
            Me.columnPoint_No = MyBase.Columns("Point_No")
            Me.columnCust_Phone = MyBase.Columns("Cust_Phone")
            Me.columnCust_Address = MyBase.Columns("Cust_Address")
            Me.columnComp_Logo = MyBase.Columns("Comp_Logo")
            Me.columnDriverName = MyBase.Columns("DriverName")
            Me.columnP_EDesc = MyBase.Columns("P_EDesc")
            Me.columnD_Time = MyBase.Columns("D_Time")
            Me.columnD_Date = MyBase.Columns("D_Date")
            Me.columnNetTotal = MyBase.Columns("NetTotal")
            Me.columnDriverNameDispatch = MyBase.Columns("DriverNameDispatch")
            Me.columnItem_Barcode = MyBase.Columns("Item_Barcode")
            Me.columnCash_Value = MyBase.Columns("Cash_Value")
            Me.columnVisa_Value = MyBase.Columns("Visa_Value")
            Me.columnMaster_Value = MyBase.Columns("Master_Value")
            Me.columnCheque_Value = MyBase.Columns("Cheque_Value")
            Me.columnCredit_Value = MyBase.Columns("Credit_Value")
            Me.columnGift_Voucher_Value = MyBase.Columns("Gift_Voucher_Value")
            Me.columnDiscoverdCard = MyBase.Columns("DiscoverdCard")
            Me.columnFoodStamp = MyBase.Columns("FoodStamp")
            Me.columnAmericanExpress_value = MyBase.Columns("AmericanExpress_value")
            Me.columnpayment_type_No = MyBase.Columns("payment_type_No")
            Me.columnDefrencePrice = MyBase.Columns("DefrencePrice")
            Me.columnQR_Code = MyBase.Columns("QR_Code")
            Me.columnUnitName = MyBase.Columns("UnitName")
            Me.columnQRCode = MyBase.Columns("QRCode")
        End Sub
        
    End Class
    
End Class
