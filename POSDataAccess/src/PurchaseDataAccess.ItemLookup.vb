' Two shared lookups on PurchaseDataAccess each return one product's data as a DataTable: one
' finds the product by its ID, the other by its barcode for a reader. Each picks one of six SQL
' texts from three tests. CheckPurchasesStore for the company and branch decides whether cost
' columns come from the Products row or from the MultiStoreQuantity row for the given store.
' CompanyIncludeTax and SalePriceType decide whether prices and costs are multiplied by (1 + tax
' rate). Every query filters on CompID and BranchID, takes its values as parameters, and is run
' through a SqlDataAdapter on a new connection built from ConStr, so calls share no state.
Imports System.Data.SqlClient
Imports POSBuissnes


Partial Public Class PurchaseDataAccess

    ''' <summary>
    ''' Looks up a product by P_ID (nItemID) and returns every matching row, or an empty table. The
    ''' parameters have no As clause, so they are Object, and tests such as CompanyIncludeTax =
    ''' False use late-bound conversion. SaleProduct is always the constant 0.0 here, while the
    ''' barcode lookup below computes it.
    ''' </summary>
    Public Shared Function dtGetItemsInformation(ByVal nGroupID, ByVal nItemID, ByVal StoreNo,
          ByVal SalePriceType, ByVal CompanyIncludeTax, ByVal CompID, ByVal BranchID) As DataTable
        ' The connection is never opened here; the adapter's Fill opens it and closes it again
        ' around the query.
        Dim sqlConItemGroupInformation As New SqlConnection(ConStr)
        Dim sqlCmItemGroupInformation As New SqlCommand
        Dim sqlDaItemGroupInformation As SqlDataAdapter
        Dim dtItemGroupInformation As New DataTable
        Try

            sqlCmItemGroupInformation = New SqlCommand
            sqlDaItemGroupInformation = New SqlDataAdapter
            ' The command only gets its connection now; its SQL text and parameters depend on the
            ' branches below.
            sqlCmItemGroupInformation.Connection = sqlConItemGroupInformation

            ' When CheckPurchasesStore returns True, P_Cost and lastcost are read from the
            ' Products row itself. When it returns False, they are read from MultiStoreQuantity
            ' for StoreNo, along with LowerCost and HeightCost.
            If CheckPurchasesStore(CompID, BranchID) = True Then
                ' When the company price does not include tax, the query adds tax to P_Price1,
                ' P_Cost and lastcost. For example, with P_Price1 = 100 and Tax_Value = 15, it
                ' returns 100 * (15/100 + 1) = 115, and P_Tax comes back as 15 * .01 = 0.15.
                If CompanyIncludeTax = False Then
                    ' The INNER JOIN on SubCategories selects no columns, but it still requires a
                    ' subcategory with the same CompID and BranchID; a product without one gives
                    ' no row. P_Discount and P_Services each appear twice in the select list, so
                    ' the adapter names the second copies P_Discount1 and P_Services1.
                    sqlCmItemGroupInformation.CommandText = "SELECT    " &
                         " Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, Products.p_SrlNo, " &
                         " Products.P_ADesc, Products.P_Unit_No, Products.P_Cat_No, Products.P_Store_No, " &
                         " Products.P_Price1 * (Tax.Tax_Value / 100 + 1) AS P_Price1, Products.P_Price2, " &
                         " Products.P_Price3, Products.P_Services, Products.P_Discount, Products.P_Current_Qnty," &
                         " Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Notes, " &
                         " Products.P_Cost * (Tax.Tax_Value / 100 + 1) AS P_Cost, Products.P_Points," &
                         " Products.P_Image, Products.P_EDesc, Products.P_IsActive, " &
                         " Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity," &
                         " Tax.Tax_Value*.01 AS P_Tax, Products.lastcost * (Tax.Tax_Value / 100 + 1) AS lastcost ," &
                         "Tax.Tax_Value,Products.P_Discount,Products.P_Services,0.0 AS SaleProduct  ,Tax.Tax_ID " &
                          "FROM  Products " &
                          "INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID   " &
                          "INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID  " &
                          "and Products.CompID = SubCategories.CompID  and Products.BranchID = SubCategories.BranchID  " &
                          "WHERE (Products.P_ID = @P_ID) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                Else
                    ' When tax is included and SalePriceType is 0, prices and costs are returned
                    ' as stored. Any other SalePriceType adds tax, the same as the branch where
                    ' tax is not included.
                    If SalePriceType = 0 Then
                        ' This variant has no SubCategories join, so a product is found even
                        ' without a matching subcategory.
                        sqlCmItemGroupInformation.CommandText = " SELECT Products.P_ID, Products.P_SubCat_No, " &
                                " Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No," &
                                " Products.P_Cat_No, Products.P_Store_No, Products.P_Price1, Products.P_Price2, " &
                                " Products.P_Price3, Products.P_Services, Products.P_Discount, Products.P_Current_Qnty," &
                                " Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Notes," &
                                " Products.P_Cost, Products.P_Points, Products.P_Image, Products.P_EDesc, " &
                                " Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, Tax.Tax_Value*.01 AS P_Tax, Products.lastcost ,Tax.Tax_Value,Products.P_Discount,Products.P_Services,0.0 AS SaleProduct  ,Tax.Tax_ID " &
                                "FROM Products  " &
                                "INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID  " &
                                "WHERE (Products.P_ID = @P_ID) and Products.CompID = @CompID  and Products.BranchID = @BranchID"
                    Else
                        ' The arithmetic matches the tax-not-included text above, but there is no
                        ' SubCategories join, so the join does not filter out any product here.
                        sqlCmItemGroupInformation.CommandText = "SELECT Products.P_ID, Products.P_SubCat_No, " &
                            "Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, " &
                            "Products.P_Cat_No, Products.P_Store_No, " &
                            "Products.P_Price1 * (Tax.Tax_Value / 100 + 1) AS P_Price1, Products.P_Price2, " &
                            "Products.P_Price3, Products.P_Services, Products.P_Discount, Products.P_Current_Qnty, " &
                            "Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Notes, " &
                            "Products.P_Cost * (Tax.Tax_Value / 100 + 1) AS P_Cost, Products.P_Points, " &
                            "Products.P_Image, Products.P_EDesc,  Products.P_IsActive, Products.P_IsVisible, " &
                            "Products.P_ImagePath, " &
                            "Products.Product_Quantity, Tax.Tax_Value*.01 AS P_Tax, " &
                            "Products.lastcost * (Tax.Tax_Value / 100 + 1) AS lastcost ,Tax.Tax_Value," &
                            "Products.P_Discount,Products.P_Services,0.0 AS SaleProduct,Tax.Tax_ID  " &
                            "FROM Products " &
                            "INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID " &
                            "WHERE (Products.P_ID = @P_ID) and Products.CompID = @CompID  and Products.BranchID = @BranchID"
                    End If

                End If
            Else
                ' The LEFT OUTER JOIN matches Products.P_Barcode to MultiStoreQuantity.ProductNo
                ' for the given store, company and branch. If that store has no row, the product
                ' is still returned, and ISNULL turns lastcost, LowerCost, HeightCost and P_Cost
                ' into 0. For P_Cost the 0 is applied before the tax factor, so it stays 0.
                If CompanyIncludeTax = False Then
                    sqlCmItemGroupInformation.CommandText = " SELECT Products.P_ID, Products.P_SubCat_No, " &
                                " Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, " &
                                " Products.P_Cat_No, Products.P_Store_No, " &
                                " Products.P_Price1 * (Tax.Tax_Value / 100 + 1) AS P_Price1, Products.P_Price2, " &
                                " Products.P_Price3, Products.P_Services, Products.P_Discount, " &
                                " Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, " &
                                " Products.P_Start_Qty, Products.P_Notes, Products.P_Points, " &
                                " Products.P_Image, Products.P_EDesc, Products.P_IsActive, " &
                                " Products.P_IsVisible, Products.P_ImagePath, " &
                                " Products.Product_Quantity, Tax.Tax_Value*.01 AS P_Tax, " &
                                " Tax.Tax_Value,Products.P_Discount,Products.P_Services,0.0 AS SaleProduct," &
                                "  ISNULL(MultiStoreQuantity.lastcost * (Tax.Tax_Value / 100 + 1),0)lastcost, " &
                                              "ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost, " &
                                              "ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost, " &
                                              "ISNULL(MultiStoreQuantity.P_Cost,0) * (Tax.Tax_Value / 100 + 1) P_Cost,Tax.Tax_ID  " &
                                              "FROM Products " &
                                              "INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID " &
                                              "LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo And StoreNo = @StoreNo " &
                                              "and Products.CompID = MultiStoreQuantity.CompID  and Products.BranchID = MultiStoreQuantity.BranchID  " &
                                              "WHERE (Products.P_ID = @P_ID) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                Else

                    ' Prices and per-store costs are returned without tax. This text does not
                    ' select Tax.Tax_ID, so in this case the result has no Tax_ID column.
                    If SalePriceType = 0 Then
                        sqlCmItemGroupInformation.CommandText = " SELECT Products.P_ID, Products.P_SubCat_No, " &
                                " Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, " &
                                " Products.P_Cat_No, Products.P_Store_No, " &
                                " Products.P_Price1, Products.P_Price2, " &
                                " Products.P_Price3, Products.P_Services, Products.P_Discount, " &
                                " Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, " &
                                " Products.P_Start_Qty, Products.P_Notes, Products.P_Points, " &
                                " Products.P_Image, Products.P_EDesc, Products.P_IsActive, " &
                                " Products.P_IsVisible, Products.P_ImagePath, " &
                                " Products.Product_Quantity, Tax.Tax_Value*.01 AS P_Tax, " &
                                " Tax.Tax_Value,Products.P_Discount,Products.P_Services,0.0 AS SaleProduct," &
                                "  ISNULL(MultiStoreQuantity.lastcost,0)lastcost, " &
                                              "ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost, " &
                                              "ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost, " &
                                              "ISNULL(MultiStoreQuantity.P_Cost,0) P_Cost " &
                                              "FROM Products " &
                                              "INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID " &
                                              "LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo And StoreNo = @StoreNo " &
                                              "and Products.CompID = MultiStoreQuantity.CompID  and Products.BranchID = MultiStoreQuantity.BranchID " &
                                              "WHERE (Products.P_ID = @P_ID) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                    Else
                        ' Taxed version of the per-store query. For example, a store P_Cost of 40
                        ' with Tax_Value 15 comes back as 40 * 1.15 = 46, and a missing store row
                        ' comes back as 0.
                        sqlCmItemGroupInformation.CommandText = " SELECT Products.P_ID, Products.P_SubCat_No, " &
                                " Products.P_Barcode, Products.p_SrlNo, Products.P_ADesc, Products.P_Unit_No, " &
                                " Products.P_Cat_No, Products.P_Store_No, " &
                                " Products.P_Price1 * (Tax.Tax_Value / 100 + 1) AS P_Price1, Products.P_Price2, " &
                                " Products.P_Price3, Products.P_Services, Products.P_Discount, " &
                                " Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, " &
                                " Products.P_Start_Qty, Products.P_Notes, Products.P_Points, " &
                                " Products.P_Image, Products.P_EDesc, Products.P_IsActive, " &
                                " Products.P_IsVisible, Products.P_ImagePath, " &
                                " Products.Product_Quantity, Tax.Tax_Value*.01 AS P_Tax, " &
                                " Tax.Tax_Value,Products.P_Discount,Products.P_Services,0.0 AS SaleProduct," &
                                "  ISNULL(MultiStoreQuantity.lastcost * (Tax.Tax_Value / 100 + 1),0)lastcost, " &
                                              "ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost, " &
                                              "ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost, " &
                                              "ISNULL(MultiStoreQuantity.P_Cost,0) * (Tax.Tax_Value / 100 + 1) P_Cost ,Tax.Tax_ID " &
                                              "FROM Products INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID  " &
                                              "LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo And StoreNo = @StoreNo " &
                                              "and Products.CompID = MultiStoreQuantity.CompID  and Products.BranchID = MultiStoreQuantity.BranchID " &
                                              "WHERE     (Products.P_ID = @P_ID) and Products.CompID = @CompID  and Products.BranchID = @BranchID"
                    End If
                End If
            End If

            ' Parameters are added only after the text is chosen. All four are bound on every
            ' call, but @StoreNo appears only in the three MultiStoreQuantity texts. AddWithValue
            ' infers each SQL type from the runtime value of the Object parameter.
            sqlCmItemGroupInformation.Parameters.AddWithValue("@P_ID", nItemID)
            sqlCmItemGroupInformation.Parameters.AddWithValue("@StoreNo", StoreNo)
            sqlCmItemGroupInformation.Parameters.AddWithValue("@CompID", CompID)
            sqlCmItemGroupInformation.Parameters.AddWithValue("@BranchID", BranchID)
            ' The adapter runs the command already set up; no insert, update or delete commands
            ' are set because the table is only read.
            sqlDaItemGroupInformation.SelectCommand = sqlCmItemGroupInformation
            ' Fill adds one DataRow for each result row. If nothing matches, the table still gets
            ' its columns but has zero rows.
            sqlDaItemGroupInformation.Fill(dtItemGroupInformation)

        Catch ex As Exception
            ' A bare Throw passes the original exception on with its stack trace intact.
            Throw
        End Try
        ' Any exception inside the Try is passed on to the caller, so an empty result here means
        ' no match.
        Return dtItemGroupInformation

    End Function
    ''' <summary>
    ''' Looks up a product by barcode for the reader. Unlike dtGetItemsInformation, every variant
    ''' joins SubCategories and appends the subcategory name to P_ADesc, returns IsScale, and rounds
    ''' P_Price1 to Decimal(18,3). It also computes SaleProduct and, unless bIsItemPerHour is True,
    ''' returns only active products. Here SalePriceType 1, not 0, is the value that selects the
    ''' taxed price when tax is included.
    ''' </summary>
    Shared Function dtGetItemByBarcodeForReader(ByVal Barcode As String, ByVal bIsItemPerHour As Boolean, ByVal StoreNo As Integer, ByVal CompanyIncludeTax As Boolean, ByVal SalePriceType As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim sqlConItem As New SqlConnection(ConStr)
        Dim sqlCmItem As SqlCommand
        Dim sqlDaItem As SqlDataAdapter
        Dim dtItem As New DataTable
        Try
            sqlCmItem = New SqlCommand
            sqlDaItem = New SqlDataAdapter
            ' The connection is opened and closed by Fill below; the command only holds a
            ' reference to it.
            sqlCmItem.Connection = sqlConItem

            ' Same split as in dtGetItemsInformation: True reads costs from Products, False reads
            ' them per store from MultiStoreQuantity.
            If CheckPurchasesStore(CompID, BranchID) = True Then
                If CompanyIncludeTax = False Then
                    ' P_ADesc is built as product name + ' /  ' + subcategory name, such as 'Milk
                    ' /  Dairy'. Under SQL Server defaults, a NULL subcategory name makes the
                    ' whole value NULL. SaleProduct with price 100, Tax_Value 15, P_Discount 0.1
                    ' and P_Services 0.05 is 115 * 0.9 = 103.5, then 103.5 * 1.05 = 108.675. In
                    ' this text P_Cost and lastcost come from Products without tax.
                    sqlCmItem.CommandText = " SELECT " &
                                            "Products.P_ID, Products.P_SubCat_No, " &
                                            "Products.P_Barcode, Products.p_SrlNo, " &
                                            "Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc As P_ADesc, " &
                                            "Products.P_Unit_No, Products.P_Cat_No,  Products.P_Store_No, " &
                                            "Convert(Decimal(18,3),Products.P_Price1 * (1 + Tax.Tax_Value * .01)) AS P_Price1, " &
                                            "Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount, " &
                                            "Products.P_Current_Qnty, " &
                                            "Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Notes, " &
                                            "Products.P_Cost, Products.P_Points, " &
                                            "Products.P_Image, Products.P_EDesc, " &
                                            "((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct," &
                                            "Products.P_IsActive, Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " &
                                            "Tax.Tax_Value*0.01 as P_Tax ,Products.lastcost , Products.IsScale ,Tax.Tax_Value,Products.P_Discount,Products.P_Services " &
                                            " FROM Products " &
                                            "INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID " &
                                            "INNER JOIN  SubCategories ON Products.P_SubCat_No= SubCategories.Sub_Cat_ID  and Products.CompID = SubCategories.CompID  and Products.BranchID = SubCategories.BranchID " &
                                            "WHERE (Products.P_Barcode = @P_Barcode) and Products.CompID = @CompID  and Products.BranchID = @BranchID"

                    ' This must come after CommandText is assigned, because the assignment
                    ' replaces the whole text. The AND extends the WHERE clause, which ends with
                    ' the BranchID test. When bIsItemPerHour is True, inactive products are
                    ' returned too.
                    If bIsItemPerHour = False Then sqlCmItem.CommandText &= " AND (Products.P_IsActive = 1) "
                    ' This branch binds @P_Barcode itself; @CompID and @BranchID are bound after
                    ' all the branches.
                    sqlCmItem.Parameters.AddWithValue("@P_Barcode", Barcode)

                Else

                    'SalePriceType=> 0 Total
                    'SalePriceType=> 1 High Price
                    'SalePriceType=> 2 Lower Price
                    If SalePriceType = 1 Then
                        ' SalePriceType 1 with tax included gives P_Price1 with tax, rounded to
                        ' three decimals; 12.3456 becomes 12.346. SaleProduct always starts from
                        ' the taxed price, whatever the SalePriceType.
                        sqlCmItem.CommandText = " SELECT " &
                         "Products.P_ID, Products.P_SubCat_No, " &
                         "Products.P_Barcode, Products.p_SrlNo," &
                         "Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc  As P_ADesc, " &
                         "Products.P_Unit_No, Products.P_Cat_No, " &
                         "Products.P_Store_No, Convert(Decimal(18,3),Products.P_Price1 * (1 + Tax.Tax_Value * .01)) AS P_Price1, " &
                         "Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount," &
                         " Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Notes, " &
                         "Products.P_Cost, Products.P_Points, Products.P_Image, " &
                         "Products.P_EDesc, ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct," &
                         "Products.P_IsActive, Products.P_IsVisible, " &
                         "Products.P_ImagePath, Products.Product_Quantity, " &
                         "Tax.Tax_Value*0.01 as P_Tax ,Products.lastcost , Products.IsScale ,Tax.Tax_Value,Products.P_Discount,Products.P_Services " &
                         " FROM Products " &
                         "INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID  " &
                         "INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID  and Products.CompID = SubCategories.CompID  and Products.BranchID = SubCategories.BranchID " &
                         "WHERE     (Products.P_Barcode = @P_Barcode) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                        ' Same active-product filter, appended after this branch's text is set.
                        If bIsItemPerHour = False Then sqlCmItem.CommandText &= " AND (Products.P_IsActive = 1) "
                        sqlCmItem.Parameters.AddWithValue("@P_Barcode", Barcode)
                    Else
                        ' Any SalePriceType other than 1, such as 0 or 2, returns P_Price1 without
                        ' tax, only rounded. SaleProduct still includes tax, so with price 100 and
                        ' Tax_Value 15, P_Price1 is 100.000 while SaleProduct starts from 115.
                        sqlCmItem.CommandText = " SELECT " &
                                                "Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, " &
                                                "Products.p_SrlNo,Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc As P_ADesc," &
                                                " Products.P_Unit_No, Products.P_Cat_No,  " &
                                                "Products.P_Store_No, " &
                                                "Convert(Decimal(18,3),Products.P_Price1) AS P_Price1," &
                                                " Products.P_Price2, Products.P_Price3, " &
                                                "Products.P_Services, Products.P_Discount, " &
                                                "Products.P_Current_Qnty, Products.P_Min_Qnty, " &
                                                "Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Notes, " &
                                                "Products.P_Cost, Products.P_Points, Products.P_Image, " &
                                                "Products.P_EDesc, " &
                                                " ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct," &
                                                "Products.P_IsActive, Products.P_IsVisible, " &
                                                "Products.P_ImagePath, Products.Product_Quantity, " &
                                                "Tax.Tax_Value*0.01 as P_Tax ,Products.lastcost ," &
                                                " Products.IsScale ,Tax.Tax_Value,Products.P_Discount,Products.P_Services " &
                                                " FROM Products " &
                                                "INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID  " &
                                                "INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID  and Products.CompID = SubCategories.CompID  and Products.BranchID = SubCategories.BranchID " &
                                                "WHERE (Products.P_Barcode = @P_Barcode) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                        ' Inactive products are left out unless bIsItemPerHour is True.
                        If bIsItemPerHour = False Then sqlCmItem.CommandText &= " AND (Products.P_IsActive = 1) "
                        sqlCmItem.Parameters.AddWithValue("@P_Barcode", Barcode)
                    End If
                End If

            Else
                ' The per-store costs come from a LEFT OUTER JOIN and are not multiplied by tax in
                ' any reader variant. The later INNER JOIN on SubCategories tests only Products
                ' columns, so a missing MultiStoreQuantity row does not drop the product; ISNULL
                ' turns the four cost columns into 0.
                If CompanyIncludeTax = False Then
                    sqlCmItem.CommandText = " SELECT " &
                                            "Products.P_ID, Products.P_SubCat_No," &
                                            " Products.P_Barcode, Products.p_SrlNo, " &
                                            "Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc  As P_ADesc, " &
                                            "Products.P_Unit_No, Products.P_Cat_No, " &
                                            "Products.P_Store_No, Convert(Decimal(18,3),Products.P_Price1 * (1 + Tax.Tax_Value * .01)) AS P_Price1, " &
                                            "Products.P_Price2, Products.P_Price3, " &
                                            "Products.P_Services, Products.P_Discount, " &
                                            "Products.P_Current_Qnty, Products.P_Min_Qnty, " &
                                            "Products.P_Max_Qnty, Products.P_Start_Qty, Products.P_Notes, " &
                                            "Products.P_Points, Products.P_Image, " &
                                            "Products.P_EDesc, ((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct," &
                                            "Products.P_IsActive, Products.P_IsVisible, " &
                                            "Products.P_ImagePath, Products.Product_Quantity, " &
                                            "Tax.Tax_Value*0.01 as P_Tax ,Products.IsScale ,Tax.Tax_Value,Products.P_Discount,Products.P_Services,  " &
                                            "ISNULL(MultiStoreQuantity.lastcost,0)lastcost, " &
                                              "ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost, " &
                                              "ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost, " &
                                              "ISNULL(MultiStoreQuantity.P_Cost,0) P_Cost  " &
                                              "FROM Products INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID " &
                                              "LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo AND StoreNo = @StoreNo " &
                                              "and Products.CompID = MultiStoreQuantity.CompID  and Products.BranchID = MultiStoreQuantity.BranchID " &
                                              "INNER JOIN  SubCategories ON Products.P_SubCat_No = SubCategories.Sub_Cat_ID and Products.CompID = SubCategories.CompID  and Products.BranchID = SubCategories.BranchID " &
                                              "WHERE     (Products.P_Barcode = @P_Barcode) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                    ' The filter is appended after the full text, so it ends up inside the WHERE
                    ' clause after the SubCategories join.
                    If bIsItemPerHour = False Then sqlCmItem.CommandText &= " AND (Products.P_IsActive = 1) "
                    sqlCmItem.Parameters.AddWithValue("@P_Barcode", Barcode)
                    ' @StoreNo is bound only in the branches whose text joins MultiStoreQuantity,
                    ' because only those texts use it.
                    sqlCmItem.Parameters.AddWithValue("@StoreNo ", StoreNo)
                Else
                    ' SalePriceType 1 gives the taxed P_Price1 in the per-store case as well;
                    ' other values fall to the untaxed text below.
                    If SalePriceType = 1 Then
                        'SalePriceType=> 0 Total
                        'SalePriceType=> 1 High Price
                        'SalePriceType=> 2 Lower Price

                        sqlCmItem.CommandText = " SELECT " &
                                                 "Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, Products.p_SrlNo," &
                                                 "Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc  As P_ADesc," &
                                                 " Products.P_Unit_No, Products.P_Cat_No, " &
                                                "Products.P_Store_No, Convert(Decimal(18,3),Products.P_Price1 * (1 + Tax.Tax_Value * .01)) AS P_Price1,  " &
                                                "Products.P_Price2, Products.P_Price3, Products.P_Services, Products.P_Discount, " &
                                                "Products.P_Current_Qnty, Products.P_Min_Qnty, Products.P_Max_Qnty, Products.P_Start_Qty," &
                                                " Products.P_Notes, Products.P_Points, Products.P_Image, Products.P_EDesc, " &
                                                "((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct," &
                                                "Products.P_IsActive, " &
                                                "Products.P_IsVisible, Products.P_ImagePath, Products.Product_Quantity, " &
                                                "Tax.Tax_Value*0.01 as P_Tax ,Products.IsScale ,Tax.Tax_Value,Products.P_Discount,Products.P_Services, " &
                                                " ISNULL(MultiStoreQuantity.lastcost,0)lastcost, " &
                                                  "ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost, " &
                                                  "ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost," &
                                                  "ISNULL(MultiStoreQuantity.P_Cost,0) P_Cost  " &
                                                  "FROM Products " &
                                                  "INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID  " &
                                                  "LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo AND StoreNo = @StoreNo  " &
                                                  "and Products.CompID = MultiStoreQuantity.CompID  and Products.BranchID = MultiStoreQuantity.BranchID " &
                                                  "INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID  and Products.CompID = SubCategories.CompID  and Products.BranchID = SubCategories.BranchID " &
                                                  "WHERE (Products.P_Barcode = @P_Barcode) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                        ' Same active-product filter as the other reader variants.
                        If bIsItemPerHour = False Then sqlCmItem.CommandText &= " AND (Products.P_IsActive = 1) "
                        sqlCmItem.Parameters.AddWithValue("@P_Barcode", Barcode)
                        ' The store number restricts the MultiStoreQuantity join, so the costs
                        ' returned belong to this store.
                        sqlCmItem.Parameters.AddWithValue("@StoreNo ", StoreNo)
                    Else

                        ' Untaxed P_Price1 with per-store costs; SaleProduct is still computed
                        ' from the taxed price, and missing store rows give 0 costs.
                        sqlCmItem.CommandText = "SELECT " &
                                                  "Products.P_ID, Products.P_SubCat_No, Products.P_Barcode, " &
                                                  "Products.p_SrlNo,Products.P_ADesc + ' /  ' + SubCategories.Sub_Cat_ADesc As P_ADesc," &
                                                  " Products.P_Unit_No, Products.P_Cat_No,  " &
                                                  "Products.P_Store_No, Convert(Decimal(18,3),Products.P_Price1) AS P_Price1, " &
                                                  "Products.P_Price2, Products.P_Price3, " &
                                                  "Products.P_Services, Products.P_Discount,  " &
                                                  "Products.P_Current_Qnty, Products.P_Min_Qnty, " &
                                                  "Products.P_Max_Qnty,  " &
                                                  "Products.P_Start_Qty, Products.P_Notes, " &
                                                  "Products.P_Points, Products.P_Image, Products.P_EDesc,  " &
                                                  "((Products.P_Price1 * (1 + Tax.Tax_Value * .01)) * (1 - Products.P_Discount)) * (1 + Products.P_Services) AS SaleProduct," &
                                                  "Products.P_IsActive, Products.P_IsVisible, " &
                                                  "Products.P_ImagePath, Products.Product_Quantity, " &
                                                  "Tax.Tax_Value*0.01 as P_Tax ,Products.IsScale ,Tax.Tax_Value,Products.P_Discount,Products.P_Services, " &
                                                  " ISNULL(MultiStoreQuantity.lastcost,0)lastcost, " &
                                                  "ISNULL(MultiStoreQuantity.LowerCost,0)LowerCost, " &
                                                  "ISNULL(MultiStoreQuantity.HeightCost,0)HeightCost," &
                                                  "ISNULL(MultiStoreQuantity.P_Cost,0) P_Cost  FROM Products  " &
                                                  "INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID " &
                                                  "LEFT OUTER JOIN MultiStoreQuantity ON Products.P_Barcode = MultiStoreQuantity.ProductNo AND StoreNo = @StoreNo  " &
                                                  "and Products.CompID = MultiStoreQuantity.CompID  and Products.BranchID = MultiStoreQuantity.BranchID " &
                                                  "INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID  and Products.CompID = SubCategories.CompID  and Products.BranchID = SubCategories.BranchID " &
                                                  "WHERE     (Products.P_Barcode = @P_Barcode) and Products.CompID = @CompID  and Products.BranchID = @BranchID "
                        ' Leaves out inactive products unless bIsItemPerHour is True.
                        If bIsItemPerHour = False Then sqlCmItem.CommandText &= " AND (Products.P_IsActive = 1) "
                        sqlCmItem.Parameters.AddWithValue("@P_Barcode", Barcode)
                        ' Bound here for the same reason as in the other per-store branches: only
                        ' these texts use @StoreNo.
                        sqlCmItem.Parameters.AddWithValue("@StoreNo ", StoreNo)
                    End If

                End If
            End If

            ' Every one of the six texts filters on CompID and BranchID, so these two are bound
            ' once, after the branches.
            sqlCmItem.Parameters.AddWithValue("@CompID", CompID)
            sqlCmItem.Parameters.AddWithValue("@BranchID ", BranchID)

            sqlDaItem.SelectCommand = sqlCmItem
            ' Fill opens the connection, runs the query and closes it. An unknown or inactive
            ' barcode gives a table with columns and zero rows.
            sqlDaItem.Fill(dtItem)
            ' The adapter, command and connection are disposed once the table is filled. The
            ' DataTable holds its own rows, so it stays usable after they are released.
            sqlDaItem.Dispose()
            sqlCmItem.Dispose()
            sqlConItem.Dispose()

        Catch ex As Exception
            ' A bare Throw passes the original exception on to the caller with its stack trace
            ' intact.
            Throw
        End Try
        ' Any exception inside the Try is passed on to the caller, so an empty table here means
        ' an unknown barcode.
        Return dtItem
    End Function

End Class
