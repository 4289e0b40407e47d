Partial Public Class AllInFormationAboutTax
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Tax_TableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInv_NoNull()
            Me(Me.tableTax_Table.Inv_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUser_Full_NameNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.User_Full_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUser_Full_NameNull()
            Me(Me.tableTax_Table.User_Full_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSell_DateNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Sell_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSell_DateNull()
            Me(Me.tableTax_Table.Sell_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTotalSellPriceNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.TotalSellPriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTotalSellPriceNull()
            Me(Me.tableTax_Table.TotalSellPriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTax_4Null() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Tax_4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTax_4Null()
            Me(Me.tableTax_Table.Tax_4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTax_16Null() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Tax_16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTax_16Null()
            Me(Me.tableTax_Table.Tax_16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsComp_ANameNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Comp_ANameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetComp_ANameNull()
            Me(Me.tableTax_Table.Comp_ANameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsComp_ShortNameNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Comp_ShortNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetComp_ShortNameNull()
            Me(Me.tableTax_Table.Comp_ShortNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsComp_AddressNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Comp_AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetComp_AddressNull()
            Me(Me.tableTax_Table.Comp_AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsComp_PhoneNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Comp_PhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetComp_PhoneNull()
            Me(Me.tableTax_Table.Comp_PhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTax_NumberNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Tax_NumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTax_NumberNull()
            Me(Me.tableTax_Table.Tax_NumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTax_DateNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Tax_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTax_DateNull()
            Me(Me.tableTax_Table.Tax_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsStart_WorkDateNull() As Boolean
            Return Me.IsNull(Me.tableTax_Table.Start_WorkDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetStart_WorkDateNull()
            Me(Me.tableTax_Table.Start_WorkDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class AllInformationAboutTaxServiceDiscountRow
        Inherits Global.System.Data.DataRow
        
        Private tableAllInformationAboutTaxServiceDiscount As AllInformationAboutTaxServiceDiscountDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAllInformationAboutTaxServiceDiscount = CType(Me.Table,AllInformationAboutTaxServiceDiscountDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Invoice_No() As Long
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Invoice_NoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_No' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Invoice_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sell_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Sell_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sell_Date' in table 'AllInformationAboutTaxServiceDiscount' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Sell_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sell_Time() As Global.System.TimeSpan
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Sell_TimeColumn),Global.System.TimeSpan)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sell_Time' in table 'AllInformationAboutTaxServiceDiscount' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Sell_TimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property User_Full_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.User_Full_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'User_Full_Name' in table 'AllInformationAboutTaxServiceDiscoun"& _ 
                            "t' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.User_Full_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cust_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Cust_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cust_Name' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Cust_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Paid_Value() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Paid_ValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paid_Value' in table 'AllInformationAboutTaxServiceDiscount' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Paid_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Item_Cost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Item_CostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Item_Cost' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Item_CostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Discount_Per() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Discount_PerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount_Per' in table 'AllInformationAboutTaxServiceDiscount"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Discount_PerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tax_Per() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Tax_PerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax_Per' in table 'AllInformationAboutTaxServiceDiscount' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Tax_PerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Service_Per() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Service_PerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Service_Per' in table 'AllInformationAboutTaxServiceDiscount' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Service_PerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sell_Price() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Sell_PriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sell_Price' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Sell_PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Price() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.PriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Price' in table 'AllInformationAboutTaxServiceDiscount' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Qty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.QtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'AllInformationAboutTaxServiceDiscount' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPrice' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalPriceWithOutTax() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalPriceWithOutTaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPriceWithOutTax' in table 'AllInformationAboutTaxServiceD"& _ 
                            "iscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalPriceWithOutTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalTax() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalTaxColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTax' in table 'AllInformationAboutTaxServiceDiscount' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalDiscount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalDiscountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalDiscount' in table 'AllInformationAboutTaxServiceDiscoun"& _ 
                            "t' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalDiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalServices() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalServicesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalServices' in table 'AllInformationAboutTaxServiceDiscount'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalServicesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ptoducts_Desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Ptoducts_DescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ptoducts_Desc' in table 'AllInformationAboutTaxServiceDiscount"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Ptoducts_DescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_EName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_ENameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_EName' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_ENameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_AName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_ANameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_AName' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_ANameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_Address' in table 'AllInformationAboutTaxServiceDiscount'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalPriceBeforeOperation() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalPriceBeforeOperationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPriceBeforeOperation' in table 'AllInformationAboutTaxServi"& _ 
                            "ceDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.TotalPriceBeforeOperationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_Phone' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_PhoneColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
