Partial Public Class AllInFormationAboutTax
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AllInformationAboutTaxServiceDiscountRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_Website() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_WebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_Website' in table 'AllInformationAboutTaxServiceDiscount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_WebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Payment_Value() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Payment_ValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payment_Value' in table 'AllInformationAboutTaxServiceDiscount'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Payment_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_ShortName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_ShortNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_ShortName' in table 'AllInformationAboutTaxServiceDiscoun"& _ 
                            "t' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_ShortNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_Email' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tax_Number() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Tax_NumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tax_Number' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Tax_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Report_Header() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Report_HeaderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Report_Header' in table 'AllInformationAboutTaxServiceDiscoun"& _ 
                            "t' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Report_HeaderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Report_Footer() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Report_FooterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Report_Footer' in table 'AllInformationAboutTaxServiceDiscoun"& _ 
                            "t' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Report_FooterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Service_PercentOfComp() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Service_PercentOfCompColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Service_PercentOfComp' in table 'AllInformationAboutTaxService"& _ 
                            "Discount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Service_PercentOfCompColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentType_EDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.PaymentType_EDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentType_EDesc' in table 'AllInformationAboutTaxServiceDisc"& _ 
                            "ount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.PaymentType_EDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaymentType_ADesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.PaymentType_ADescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentType_ADesc' in table 'AllInformationAboutTaxServiceDisc"& _ 
                            "ount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.PaymentType_ADescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Point_No() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Point_NoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Point_No' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Point_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cust_Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Cust_PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cust_Phone' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Cust_PhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cust_Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Cust_AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cust_Address' in table 'AllInformationAboutTaxServiceDiscount"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Cust_AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comp_Logo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_LogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Comp_Logo' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Comp_LogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DriverName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.DriverNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DriverName' in table 'AllInformationAboutTaxServiceDiscount' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.DriverNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property P_EDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.P_EDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'P_EDesc' in table 'AllInformationAboutTaxServiceDiscount' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.P_EDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property D_Time() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.D_TimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'D_Time' in table 'AllInformationAboutTaxServiceDiscount' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.D_TimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property D_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.D_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'D_Date' in table 'AllInformationAboutTaxServiceDiscount' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.D_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NetTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.NetTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetTotal' in table 'AllInformationAboutTaxServiceDiscount' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.NetTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DriverNameDispatch() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.DriverNameDispatchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DriverNameDispatch' in table 'AllInformationAboutTaxServiceDis"& _ 
                            "count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.DriverNameDispatchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Item_Barcode() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Item_BarcodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Item_Barcode' in table 'AllInformationAboutTaxServiceDiscount"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Item_BarcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cash_Value() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Cash_ValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cash_Value' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Cash_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Visa_Value() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Visa_ValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Visa_Value' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Visa_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Master_Value() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Master_ValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Master_Value' in table 'AllInformationAboutTaxServiceDiscount' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Master_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cheque_Value() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Cheque_ValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cheque_Value' in table 'AllInformationAboutTaxServiceDiscount'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Cheque_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Credit_Value() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Credit_ValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Credit_Value' in table 'AllInformationAboutTaxServiceDiscount"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Credit_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gift_Voucher_Value() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.Gift_Voucher_ValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gift_Voucher_Value' in table 'AllInformationAboutTaxServiceDisc"& _ 
                            "ount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.Gift_Voucher_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DiscoverdCard() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.DiscoverdCardColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiscoverdCard' in table 'AllInformationAboutTaxServiceDiscount"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.DiscoverdCardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FoodStamp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.FoodStampColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodStamp' in table 'AllInformationAboutTaxServiceDiscount' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.FoodStampColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AmericanExpress_value() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.AmericanExpress_valueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmericanExpress_value' in table 'AllInformationAboutTaxService"& _ 
                            "Discount' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.AmericanExpress_valueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property payment_type_No() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.payment_type_NoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'payment_type_No' in table 'AllInformationAboutTaxServiceDisco"& _ 
                            "unt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.payment_type_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DefrencePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.DefrencePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DefrencePrice' in table 'AllInformationAboutTaxServiceDiscount"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.DefrencePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QR_Code() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.QR_CodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QR_Code' in table 'AllInformationAboutTaxServiceDiscount' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.QR_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UnitName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllInformationAboutTaxServiceDiscount.UnitNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitName' in table 'AllInformationAboutTaxServiceDiscount' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAllInformationAboutTaxServiceDiscount.UnitNameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
