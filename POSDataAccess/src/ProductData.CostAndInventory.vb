' Builds product listings from Products joined to Tax and SubCategories and returns them as
' DataTables, with quantities taken either from the product row or from the per-store
' MultiStoreQuantity rows. Each selector picks one hard-coded SELECT through a chain of flags. It
' then appends optional category and supplier filters and an ORDER BY to that text, so every base
' query must end in a form those appended clauses can follow. CheckStoreNo, given the store,
' company and branch, decides whether the Products quantity or the MultiStoreQuantity join is
' used. SelectProdectBycat is a separate, fully parameterised lookup that adds the next flavor
' layer number to each product row.
Imports System.Data.SqlClient
Imports POSBuissnes
Partial Public Class ProductData
#Region "SelectMaterialinventories"
    ''' <summary>
    ''' Returns one row per product with cost, sale prices and stock profit for a company and
    ''' branch. The query is chosen by ShowZeroQty, then WithTax, then PriceType (only when WithTax
    ''' is True), then CheckStoreNo. The column set differs between branches: the English
    ''' subcategory description appears only in the WithTax False branches, as Sub_CatEDesc or
    ''' Sub_Cat_EDesc. Callers that read columns by name must allow for the branch used. M_No,
    ''' P_Cat_No and Sup_ID only add filters afterwards.
    ''' </summary>
    Public Shared Function SelectProductCostInformations(WithTax As Boolean, PriceType As Integer, ShowZeroQty As Boolean, P_Cat_No As Integer, M_No As Integer, Sup_ID As Integer, StoreNo As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim myTable As New DataTable
        Dim myAdapter As New SqlDataAdapter
        cmd.Connection = con
        ' With ShowZeroQty False, every base query keeps only rows where Products.P_Current_Qnty
        ' is not 0. In the store branches that test still reads the Products quantity, not the
        ' MultiStoreQuantity one. A product listed for a store can therefore show a store quantity
        ' of 0.
        If ShowZeroQty = False Then
            ' In this WithTax False branch, cost, PriceSale and Totalprofit are all multiplied by
            ' the factor (Tax_Value / 100 + 1), the same as in the PriceType 1 branch below.
            If WithTax = False Then
                ' When CheckStoreNo returns True, quantity and profit come from
                ' Products.P_Current_Qnty. Otherwise the query inner-joins MultiStoreQuantity for
                ' StoreNo, which leaves out any product without a row in that store.
                If CheckStoreNo(StoreNo, CompID, BranchID) = True Then
                    cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, " &
                    "   CONVERT(DECIMAL(18, 4) , Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, " &
                    " Sub_Cat_ADesc AS Col_Sub2, Sub_Cat_EDesc as Sub_CatEDesc,Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3) ,  Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2,  CONVERT(DECIMAL(18, 3) , ( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - (Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * Products.P_Current_Qnty  )  AS Totalprofit ,Tax.Tax_Value  , Products.DateValidPeriod  as DateValidPeriod  FROM     Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID  " &
                    "INNER JOIN SubCategories ON Products. P_SubCat_No = SubCategories.Sub_Cat_ID 
                     and SubCategories.CompID =Products.CompID and Products.BranchID = SubCategories.BranchID  " &
                    " WHERE     (Products.P_Current_Qnty <> 0)  and Products.CompID=@CompID  And Products.BranchID=@BranchID  "
                Else
                    ' Mult is matched on barcode, branch and StoreNo, so each product yields one
                    ' result row for that store.
                    cmd.CommandText = " SELECT     dbo.Products.P_Barcode, dbo.Products.P_ADesc, CONVERT(DECIMAL(18, 4), dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) AS P_Cost, Mult.P_Current_Qnty, dbo.Products.P_ID,  CONVERT(DECIMAL(18, 3), dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1)) AS PriceSale, dbo.Products.P_Price3 * (dbo.Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3), (dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1) - dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) * Mult.P_Current_Qnty) AS Totalprofit, dbo.Tax.Tax_Value, dbo.Products.DateValidPeriod, dbo.SubCategories.Sub_Cat_ADesc Col_Sub2, dbo.SubCategories.Sub_Cat_EDesc FROM         dbo.Products INNER JOIN dbo.Tax ON dbo.Products.P_Tax = dbo.Tax.Tax_ID 
                      INNER JOIN  dbo.MultiStoreQuantity AS Mult ON Mult.ProductNo = dbo.Products.P_Barcode  and Products.BranchID = Mult.BranchID and Mult.StoreNo = @StoreNo
                      INNER JOIN   dbo.SubCategories ON dbo.Products.P_SubCat_No = dbo.SubCategories.Sub_Cat_ID and SubCategories.CompID =Products.CompID 
                      and Products.BranchID = SubCategories.BranchID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID WHERE(dbo.Products.P_Current_Qnty <> 0)  and Products.CompID=@CompID  And Products.BranchID=@BranchID "
                End If
            Else
                ' PriceType 1 applies the tax factor to cost and PriceSale, while any other
                ' PriceType reports P_Cost and P_Price1 as stored. PriceSale2 is P_Price3 times
                ' the tax factor in every branch of this method.
                If PriceType = 1 Then
                    If CheckStoreNo(StoreNo, CompID, BranchID) = True Then
                        cmd.CommandText = "SELECT     dbo.Products.P_Barcode, dbo.Products.P_ADesc, CONVERT(DECIMAL(18, 4), dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) AS P_Cost, dbo.Products.P_Current_Qnty, dbo.Products.P_ID,  CONVERT(DECIMAL(18, 3), dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1)) AS PriceSale, dbo.Products.P_Price3 * (dbo.Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3), (dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1) - dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) * dbo.Products.P_Current_Qnty) AS Totalprofit, dbo.Tax.Tax_Value,  dbo.Products.DateValidPeriod, dbo.SubCategories.Sub_Cat_ADesc AS Col_Sub2 " &
                                               " FROM         dbo.Products INNER JOIN  dbo.Tax ON dbo.Products.P_Tax = dbo.Tax.Tax_ID 
                      INNER JOIN  dbo.SubCategories ON dbo.Products.P_SubCat_No = dbo.SubCategories.Sub_Cat_ID and SubCategories.CompID =Products.CompID 
                      and Products.BranchID = SubCategories.BranchID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  WHERE(dbo.Products.P_Current_Qnty <> 0)  And Products.CompID=@CompID  And Products.BranchID=@BranchID  "
                    Else
                        cmd.CommandText = " SELECT dbo.Products.P_Barcode, dbo.Products.P_ADesc, CONVERT(DECIMAL(18, 4), dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) AS P_Cost, Mult.P_Current_Qnty, dbo.Products.P_ID,  CONVERT(DECIMAL(18, 3), dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1)) AS PriceSale, dbo.Products.P_Price3 * (dbo.Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3), (dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1) - dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) * Mult.P_Current_Qnty) AS Totalprofit, dbo.Tax.Tax_Value, dbo.Products.DateValidPeriod, dbo.SubCategories.Sub_Cat_ADesc AS Col_Sub2  " &
                                              " FROM         dbo.Products INNER JOIN  dbo.Tax ON dbo.Products.P_Tax = dbo.Tax.Tax_ID INNER JOIN  dbo.MultiStoreQuantity AS Mult ON Mult.ProductNo = dbo.Products.P_Barcode  and Products.BranchID = Mult.BranchID and Mult.StoreNo = @StoreNo
                     INNER JOIN  dbo.SubCategories ON dbo.Products.P_SubCat_No = dbo.SubCategories.Sub_Cat_ID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID" &
                                              "  WHERE(dbo.Products.P_Current_Qnty <> 0)  And Products.CompID=@CompID  And Products.BranchID=@BranchID  "
                    End If
                Else
                    If CheckStoreNo(StoreNo, CompID, BranchID) = True Then
                        ' Here Totalprofit is (P_Price1 - P_Cost) converted to three decimals and
                        ' then multiplied by the quantity. For P_Price1 10, P_Cost 6.2345 and
                        ' quantity 4, the difference 3.7655 becomes 3.766, and 3.766 * 4 = 15.064.
                        cmd.CommandText = "SELECT  dbo.Products.P_Barcode, dbo.Products.P_ADesc, " &
                            "CONVERT(DECIMAL(18, 4), dbo.Products.P_Cost) AS P_Cost, dbo.Products.P_Current_Qnty, dbo.Products.P_ID, " &
                            "CONVERT(DECIMAL(18, 3), dbo.Products.P_Price1) AS PriceSale, dbo.Products.P_Price3 * (dbo.Tax.Tax_Value / 100 + 1) AS PriceSale2, " &
                            "CONVERT(DECIMAL(18, 3), dbo.Products.P_Price1 - dbo.Products.P_Cost) *  dbo.Products.P_Current_Qnty AS Totalprofit, " &
                            "dbo.Tax.Tax_Value, dbo.Products.DateValidPeriod, dbo.SubCategories.Sub_Cat_ADesc AS Col_Sub2 " &
                            " FROM  dbo.Products INNER JOIN  dbo.Tax ON dbo.Products.P_Tax = dbo.Tax.Tax_ID " &
                            "INNER JOIN   dbo.SubCategories ON dbo.Products.P_SubCat_No = dbo.SubCategories.Sub_Cat_ID and  Products.BranchID=SubCategories.BranchID and  Products.CompID=SubCategories.CompID " &
                            " WHERE(dbo.Products.P_Current_Qnty <> 0)  And Products.CompID=@CompID  And Products.BranchID=@BranchID  "
                    Else
                        ' Uses the same untaxed prices as the previous query, but quantity and
                        ' profit come from the MultiStoreQuantity row for StoreNo.
                        cmd.CommandText = "SELECT dbo.Products.P_Barcode, dbo.Products.P_ADesc, CONVERT(DECIMAL(18, 4), dbo.Products.P_Cost) AS P_Cost, Mult.P_Current_Qnty, dbo.Products.P_ID, " &
                                          "CONVERT(DECIMAL(18, 3),  dbo.Products.P_Price1) AS PriceSale, dbo.Products.P_Price3 * (dbo.Tax.Tax_Value / 100 + 1) AS PriceSale2, " &
                                          "CONVERT(DECIMAL(18, 3), dbo.Products.P_Price1 - dbo.Products.P_Cost)  * Mult.P_Current_Qnty AS Totalprofit, " &
                                          "dbo.Tax.Tax_Value, dbo.Products.DateValidPeriod, dbo.SubCategories.Sub_Cat_ADesc AS Col_Sub2  " &
                                          "FROM  dbo.Products INNER JOIN  dbo.Tax ON dbo.Products.P_Tax = dbo.Tax.Tax_ID INNER JOIN  dbo.MultiStoreQuantity AS Mult ON Mult.ProductNo = dbo.Products.P_Barcode and Products.BranchID = Mult.BranchID and Mult.StoreNo = @StoreNo " &
                                          "INNER JOIN  dbo.SubCategories ON dbo.Products.P_SubCat_No = dbo.SubCategories.Sub_Cat_ID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  WHERE(dbo.Products.P_Current_Qnty <> 0)  And Products.CompID=@CompID  And Products.BranchID=@BranchID   "
                    End If
                End If
            End If
        Else
            ' ShowZeroQty True drops the quantity filter, so the WHERE clause restricts only
            ' company and branch. The store variants switch to a LEFT JOIN so that products
            ' without a store row are still listed.
            If WithTax = False Then
                If CheckStoreNo(StoreNo, CompID, BranchID) Then
                    cmd.CommandText = "SELECT     dbo.Products.P_Barcode, dbo.Products.P_ADesc, CONVERT(DECIMAL(18, 4), dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) AS P_Cost,  dbo.Products.P_Current_Qnty, dbo.Products.P_ID, CONVERT(DECIMAL(18, 3), dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1)) AS PriceSale,  " &
                        " dbo.Products.P_Price3 * (dbo.Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3), (dbo.Products.P_Price1 * (dbo.Tax.Tax_Value / 100 + 1)  " &
                        " - dbo.Products.P_Cost * (dbo.Tax.Tax_Value / 100 + 1)) * dbo.Products.P_Current_Qnty) AS Totalprofit, dbo.Tax.Tax_Value, dbo.Products.DateValidPeriod, " &
                        " dbo.SubCategories.Sub_Cat_ADesc AS Col_Sub2 " &
                        " , Sub_Cat_EDesc as Sub_CatEDesc " &
                        " FROM  dbo.Products INNER JOIN  dbo.SubCategories ON dbo.Products.P_SubCat_No = dbo.SubCategories.Sub_Cat_ID   " &
                        " and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  INNER JOIN  dbo.Tax ON dbo.Products.P_Tax = dbo.Tax.Tax_ID  where   Products.CompID=@CompID  And Products.BranchID=@BranchID "
                Else
                    ' A LEFT JOIN restricted to StoreNo keeps products that have no row in that
                    ' store. ISNULL then reports their quantity as 0. Totalprofit uses the same
                    ' store quantity.
                    cmd.CommandText = " SELECT    Products.P_Barcode, SubCategories.Sub_Cat_ADesc AS Col_Sub2, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, ISNULL(mult. P_Current_Qnty,0) as P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3), " &
                              "                    Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3) ,( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - (Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * ISNULL(mult.P_Current_Qnty,0)  )  " &
                              "                AS Totalprofit ,Tax.Tax_Value  ,Products.DateValidPeriod  as DateValidPeriod  FROM         Products INNER JOIN " &
                              " SubCategories ON Products.P_SubCat_No = SubCategories.Sub_Cat_ID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  INNER JOIN  " &
                              " Tax ON Products.P_Tax = Tax.Tax_ID left  
                   JOIN MultiStoreQuantity Mult ON   Products.BranchID = Mult.BranchID and Mult.ProductNo  =Products.P_Barcode And Mult.StoreNo = " & StoreNo & "  where   Products.CompID=@CompID  And Products.BranchID=@BranchID "
                End If
            Else
                If PriceType = 1 Then
                    If CheckStoreNo(StoreNo, CompID, BranchID) Then
                        cmd.CommandText = " SELECT  Products.P_Barcode, SubCategories.Sub_Cat_ADesc AS Col_Sub2, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3), " &
                        "                    Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3) ,( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - (Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * Products.P_Current_Qnty  )  " &
                        "                AS Totalprofit  ,Tax.Tax_Value  , Products.DateValidPeriod  as DateValidPeriod  FROM         Products INNER JOIN  " &
                        "           SubCategories ON Products.P_SubCat_No = SubCategories.Sub_Cat_ID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  INNER JOIN   " &
                        "Tax ON Products.P_Tax = Tax.Tax_ID where   Products.CompID=@CompID  And Products.BranchID=@BranchID "
                    Else
                        ' This LEFT JOIN matches on barcode, branch and StoreNo, so a product
                        ' appears once, with quantity 0 when the store has no row for it.
                        cmd.CommandText = " SELECT  Products.P_Barcode, SubCategories.Sub_Cat_ADesc AS Col_Sub2, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, ISNULL(mult. P_Current_Qnty,0) as P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3), " &
                    "    Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3) ,( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - (Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * ISNULL(mult.P_Current_Qnty,0)  )  " &
                    "  AS Totalprofit  ,Tax.Tax_Value , Products.DateValidPeriod  as DateValidPeriod  FROM   Products INNER JOIN  " &
                    " SubCategories On Products.P_SubCat_No = SubCategories.Sub_Cat_ID   and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  INNER JOIN   " &
                    "Tax On Products.P_Tax = Tax.Tax_ID left  " &
                    "JOIN MultiStoreQuantity Mult On Products.BranchID = Mult.BranchID and Mult.ProductNo  =Products.P_Barcode And Mult.StoreNo = @StoreNo  where   Products.CompID=@CompID  And Products.BranchID=@BranchID "
                    End If
                Else
                    ' This untaxed Totalprofit multiplies by the quantity before converting to
                    ' three decimals. The values from the earlier example give 3.7655 * 4 =
                    ' 15.062, not the 15.064 produced by the ShowZeroQty False untaxed queries.
                    If CheckStoreNo(StoreNo, CompID, BranchID) Then
                        cmd.CommandText = " Select    Products.P_Barcode, Products.P_ADesc, SubCategories.Sub_Cat_ADesc As Col_Sub2, CONVERT(Decimal(18, 4) , Products.P_Cost) As P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(Decimal(18, 3), " &
                        "                    Products.P_Price1 ) As PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) As PriceSale2, CONVERT(Decimal(18, 3) , (Products.P_Price1  - Products.P_Cost) * Products.P_Current_Qnty  )  " &
                        "                As Totalprofit  ,Tax.Tax_Value  , Products.DateValidPeriod  As DateValidPeriod  FROM      Products INNER JOIN  " &
                        "          SubCategories On Products.P_SubCat_No = SubCategories.Sub_Cat_ID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  INNER JOIN " &
                        "  Tax On Products.P_Tax = Tax.Tax_ID   where Products.CompID=@CompID  And Products.BranchID=@BranchID "
                    Else
                        ' The store quantity passes through ISNULL(…, 0) both in the output column
                        ' and in the profit expression. A product with no row in the store
                        ' therefore shows quantity 0 and profit 0.000 rather than NULL.
                        cmd.CommandText = " Select    Products.P_Barcode, Products.P_ADesc, SubCategories.Sub_Cat_ADesc  As Col_Sub2, CONVERT(Decimal(18, 4) , Products.P_Cost) As P_Cost, ISNULL(mult. P_Current_Qnty,0) As P_Current_Qnty,Products.P_ID, CONVERT(Decimal(18, 3), " &
                        "       Products.P_Price1 ) As PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) As PriceSale2, CONVERT(Decimal(18, 3) , (Products.P_Price1  - Products.P_Cost) * ISNULL(mult.P_Current_Qnty,0)  )  " &
                        "    As Totalprofit  ,Tax.Tax_Value , Products.DateValidPeriod As DateValidPeriod  FROM Products INNER JOIN  " &
                        "      SubCategories On Products.P_SubCat_No = SubCategories.Sub_Cat_ID  and  Products.BranchID=SubCategories.BranchID and Products.CompID=SubCategories.CompID  INNER JOIN   " &
                        "Tax On Products.P_Tax = Tax.Tax_ID left  " &
                        "JOIN MultiStoreQuantity Mult On Products.BranchID = Mult.BranchID and Mult.ProductNo  =Products.P_Barcode And Mult.StoreNo = @StoreNo where   Products.CompID=@CompID  And Products.BranchID=@BranchID "
                    End If
                End If
            End If
        End If

        ' M_No is compared with Products.P_Cat_No, and -1 skips the filter. The value is
        ' concatenated into the text as an integer. The leading And relies on every base query
        ' above ending inside its WHERE clause.
        If M_No <> -1 Then
            cmd.CommandText += " And(Products.P_Cat_No  = " & M_No & ")  "
        End If
        ' P_Cat_No restricts Products.P_SubCat_No, and -1 skips the filter.
        If P_Cat_No <> -1 Then
            cmd.CommandText += " And(Products.P_SubCat_No  = " & P_Cat_No & ")"
        End If
        ' A Sup_ID of 0 means no supplier filter. Any other value restricts Products.SupplierNo.
        If Sup_ID <> 0 Then
            cmd.CommandText &= " And Products.SupplierNo = " & Sup_ID
        End If


        ' Removes every barcode listed in Altratv_item_of_prodact for the branch; the subquery
        ' does not filter by company. Under SQL NOT IN rules, a NULL P_Barcod in that list makes
        ' the condition unknown for every product and empties the result.
        cmd.CommandText += " And Products.P_Barcode Not In (Select P_Barcod FROM Altratv_item_of_prodact  where Altratv_item_of_prodact.BranchID =  @BranchID )"

        ' The ORDER BY is appended only after all filters, because it must close the statement.
        cmd.CommandText &= " ORDER BY P_Barcode"
        ' @StoreNo is added in every case, including branches whose text does not reference it or
        ' that place StoreNo into the text directly.
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@StoreNo", StoreNo)
        myAdapter.SelectCommand = cmd
        ' Fill opens the closed connection for the query and closes it again afterwards, which is
        ' why the connection is never opened here.
        myAdapter.Fill(myTable)
        Return myTable
    End Function
    ''' <summary>
    ''' Returns all Products columns for a company and branch, optionally narrowed to one
    ''' subcategory and one product ID, plus a computed F_Layer. Sub_Cat -1 means any subcategory
    ''' and an empty ProductID means any product. Both tests run inside the SQL, so the command text
    ''' is the same for every call.
    ''' </summary>
    Public Shared Function SelectProdectBycat(Sub_Cat As Integer, CompId As Integer, BranchId As Integer, Optional ProductID As String = "") As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(ConStr),
        cmd As New SqlCommand With {.Connection = con}
            ' F_Layer is one more than the highest F_Layer recorded in Flavors for the product, or
            ' 1 when there is none; layers 1 and 2 on record give 3. Flavors.P_ID is matched
            ' against Products.P_Barcode, while the ProductID filter uses Products.P_ID.
            cmd.CommandText = "SELECT *, ISNULL((SELECT MAX(F_Layer) + 1 FROM Flavors F WHERE F.P_ID = Products.P_Barcode), 1) as F_Layer FROM Products WHERE (P_SubCat_No = @Sub_Cat OR @Sub_Cat = -1) AND (P_ID = @ProductID OR @ProductID = '') AND CompID = @CompID AND BranchID = @BranchID"
            ' If turns a Nothing ProductID into an empty string. The parameter always carries a
            ' value, and the "= ''" test in the query then selects every product.
            cmd.Parameters.AddWithValue("@ProductID", If(ProductID, ""))
            cmd.Parameters.AddWithValue("@Sub_Cat", Sub_Cat)
            cmd.Parameters.AddWithValue("@CompID", CompId)
            cmd.Parameters.AddWithValue("@BranchID", BranchId)

            ' The adapter opens and closes the connection for Fill. The Using blocks dispose the
            ' adapter, command and connection even if the query throws.
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Returns an inventory sheet with one row per product: cost, system quantity and start
    ''' quantity. It also returns ActualQuantity, differenceQuantity, DifferenceCost and
    ''' CostBalance, plus Sub1 in the WithTax False branches, all as empty strings. WithTax,
    ''' PriceType and CheckStoreNo choose the base query. A shared WHERE, the optional category
    ''' filters and the sort are then appended to it.
    ''' </summary>
    Public Shared Function SelectMaterialinventories(StoreNo As Integer, WithTax As Boolean, PriceType As Integer, P_Cat_No As Integer, M_No As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim con As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim myTable As New DataTable
        Dim myAdapter As New SqlDataAdapter

        cmd.Connection = con
        ' In the WithTax False branches the cost is multiplied by the tax factor (Tax_Value / 100
        ' + 1), and PriceSale2 is P_Price2 without that factor.
        If WithTax = False Then
            If CheckStoreNo(StoreNo, CompID, BranchID) Then
                ' This is the only branch that returns P_Start_Qty as stored. Every other branch
                ' reports it only when StoreNo is 1 and returns 0 for any other store.
                cmd.CommandText = " Select P_Barcode, P_ADesc, P_Cost * (Tax.Tax_Value / 100 + 1) As P_Cost, CONVERT(Decimal(18, 2) , P_Current_Qnty) As P_Current_Qnty,
'' AS ActualQuantity,'' AS differenceQuantity ,'' AS DifferenceCost,P_Start_Qty, SubCategories.Sub_Cat_ADesc As Categories , '' AS CostBalance,Tax.TaxARDesc,
Products.P_Price2 as  PriceSale2,'' as Sub1  FROM Products 
                                    INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID 
                                    INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID
                                    and Products.CompID= SubCategories.CompID and Products.BranchID= SubCategories.BranchID  "
            Else
                ' MultiStoreQuantity RIGHT JOIN Products keeps every product. The join matches
                ' only StoreNo, company and branch, and ISNULL gives a product with no row in that
                ' store cost 0 and quantity 0. Cost here is the store's own P_Cost, not
                ' Products.P_Cost. Quantities are converted to DECIMAL(18, 2), so 3.456 becomes
                ' 3.46.
                cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, ISNULL(MultiStoreQuantity.P_Cost * (Tax.Tax_Value / 100 + 1) ,0 )AS P_Cost, 
CONVERT(DECIMAL(18, 2), ISNULL(MultiStoreQuantity.P_Current_Qnty,0)) AS P_Current_Qnty,'' AS ActualQuantity,'' AS differenceQuantity ,'' AS DifferenceCost,case when " & StoreNo & " = 1 then P_Start_Qty else 0 end as P_Start_Qty, 
SubCategories.Sub_Cat_ADesc As Categories , '' AS CostBalance ,Tax.TaxARDesc, Products.P_Price2 as  PriceSale2 , '' as Sub1  FROM MultiStoreQuantity 
                                  RIGHT JOIN Products ON MultiStoreQuantity.ProductNo = Products.P_Barcode 
                                  AND (MultiStoreQuantity.StoreNo = " & StoreNo & " ) and Products.CompID= MultiStoreQuantity.CompID and Products.BranchID= MultiStoreQuantity.BranchID
                                  INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID
                                  INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID  and Products.CompID= SubCategories.CompID and Products.BranchID= SubCategories.BranchID "
            End If
        Else
            ' PriceType 1 returns taxed cost and no PriceSale2 column. Any other PriceType returns
            ' untaxed cost, and it adds PriceSale2 (P_Price3 times the tax factor) only when
            ' CheckStoreNo is True.
            If PriceType = 1 Then
                If CheckStoreNo(StoreNo, CompID, BranchID) Then
                    cmd.CommandText = " SELECT P_Barcode, P_ADesc, P_Cost * (Tax.Tax_Value / 100 + 1) AS P_Cost, 
CONVERT(DECIMAL(18, 2) , P_Current_Qnty) AS P_Current_Qnty,'' AS ActualQuantity,'' AS differenceQuantity ,'' AS DifferenceCost,case when " & StoreNo & " = 1 then P_Start_Qty else 0 end as P_Start_Qty, SubCategories.Sub_Cat_ADesc As Categories ,
'' AS CostBalance,Tax.TaxARDesc FROM  Products 
INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID 
INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID  
and Products.CompID= SubCategories.CompID and Products.BranchID= SubCategories.BranchID "
            Else
                    cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, ISNULL(MultiStoreQuantity.P_Cost * (Tax.Tax_Value / 100 + 1) ,0 )AS P_Cost , 
CONVERT(DECIMAL(18, 2), ISNULL(MultiStoreQuantity.P_Current_Qnty,0)) AS P_Current_Qnty,'' AS ActualQuantity,'' AS differenceQuantity ,'' AS DifferenceCost, case when " & StoreNo & " = 1 then P_Start_Qty else 0 end as P_Start_Qty,
SubCategories.Sub_Cat_ADesc As Categories , '' AS CostBalance, Tax.TaxARDesc  FROM MultiStoreQuantity 
                                      RIGHT JOIN Products ON MultiStoreQuantity.ProductNo = Products.P_Barcode 
                                      AND (MultiStoreQuantity.StoreNo = " & StoreNo & " ) and Products.CompID= MultiStoreQuantity.CompID and Products.BranchID= MultiStoreQuantity.BranchID
                                      INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID 
                                      INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID and Products.CompID= SubCategories.CompID 
and Products.BranchID= SubCategories.BranchID
                                  "
                End If
            Else
                If CheckStoreNo(StoreNo, CompID, BranchID) Then
                    cmd.CommandText = " SELECT  P_Barcode, P_ADesc, P_Cost,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2,  CONVERT(DECIMAL(18, 2) , P_Current_Qnty) AS P_Current_Qnty,'' AS ActualQuantity,'' AS differenceQuantity ,'' AS DifferenceCost ,case when " & StoreNo & " = 1 then P_Start_Qty else 0 end as P_Start_Qty, SubCategories.Sub_Cat_ADesc As Categories , '' AS CostBalance,Tax.TaxARDesc  FROM  Products 
                                        INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID 
and Products.CompID= SubCategories.CompID and Products.BranchID= SubCategories.BranchID
                                        INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID"
                Else
                    ' The store's cost is returned without the tax factor, and as 0 when the store
                    ' has no row for the product.
                    cmd.CommandText = " SELECT Products.P_Barcode, Products.P_ADesc, ISNULL(MultiStoreQuantity.P_Cost,0)AS P_Cost, 
CONVERT(DECIMAL(18, 2), ISNULL(MultiStoreQuantity.P_Current_Qnty,0)) AS P_Current_Qnty,'' AS ActualQuantity,'' AS differenceQuantity ,
'' AS DifferenceCost,case when " & StoreNo & " = 1 then P_Start_Qty else 0 end as P_Start_Qty, SubCategories.Sub_Cat_ADesc As Categories  , '' AS CostBalance,Tax.TaxARDesc  FROM  MultiStoreQuantity 
                                      RIGHT JOIN Products ON MultiStoreQuantity.ProductNo = Products.P_Barcode 
                                      AND (MultiStoreQuantity.StoreNo = " & StoreNo & " ) and Products.CompID = MultiStoreQuantity.CompID and Products.BranchID= MultiStoreQuantity.BranchID
                                      INNER JOIN  SubCategories ON Products.P_SubCat_No  = SubCategories.Sub_Cat_ID and Products.CompID= SubCategories.CompID 
and Products.BranchID= SubCategories.BranchID INNER JOIN  Tax ON Products.P_Tax = Tax.Tax_ID "

                End If
            End If
        End If

        ' Only CompID and BranchID are bound as parameters in this method; StoreNo and the
        ' category numbers go into the text directly.
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' The shared WHERE follows the branch's joins and applies to all of them. A product is
        ' kept when Products.P_Current_Qnty is not 0 or its P_ID appears as an item_barcode in
        ' slaveinv for the company and branch, so such a product stays listed at zero stock.
        ' Barcodes listed in Additional_Barcode for the company and branch are excluded. The
        ' quantity test reads Products, not the store row.
        cmd.CommandText += " WHERE Products.CompID= @CompID and Products.BranchID= @BranchID 
and ( (Products.P_Current_Qnty  <> 0 OR  Products.P_ID in (SELECT DISTINCT item_barcode FROM slaveinv where slaveinv.CompID= @CompID and slaveinv.BranchNo=@BranchID)) 
And  Products.P_Barcode not in (select additional_barcode from Additional_Barcode  where Additional_Barcode.CompID= @CompID and Additional_Barcode.BranchID=@BranchID ) ) "

        ' These are the same category filters as in SelectProductCostInformations: M_No applies to
        ' P_Cat_No and P_Cat_No to P_SubCat_No, with -1 meaning no filter.
        If M_No <> -1 Then
            cmd.CommandText += " And(Products.P_Cat_No  = " & M_No & ")"
        End If
        If P_Cat_No <> -1 Then
            cmd.CommandText += " And(Products.P_SubCat_No  = " & P_Cat_No & ")"
        End If

        ' This fragment has no leading space and relies on the previous text ending with ')' or a
        ' space. ORDER BY can use the Categories alias defined in the SELECT list.
        cmd.CommandText += "Order by Categories"
        myAdapter.SelectCommand = cmd
        ' When no product matches, Fill still adds the query's columns, so the caller gets an
        ' empty table with the branch's column set.
        myAdapter.Fill(myTable)
        Return myTable
    End Function
#End Region

End Class
