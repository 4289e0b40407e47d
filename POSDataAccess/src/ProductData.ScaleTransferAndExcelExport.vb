' Reads product rows from Products joined to Tax (and to Units in the scale methods) and returns
' them as DataTables: weighed items (IsScale = 1) for transfer to scales, the same items shaped
' for spreadsheet export, and a cost and profit lookup for one barcode. Each method first picks a
' WHERE clause from the scale class, then picks one of three SELECT texts from the two tax flags,
' then fills a new DataTable through a SqlDataAdapter and returns it. The methods share no state
' and each builds its own connection from ConStr, so they can be called in any order. Sale prices
' are computed in SQL from P_Price1, the tax percentage and the discount and services fractions.
Imports System.Data.SqlClient
Partial Public Class ProductData
    ''' <summary>
    ''' Returns every scale item of a company, either in one branch or in all branches, ordered by
    ''' barcode. Each row holds the English description, the computed sale price, a 0/1 unit flag,
    ''' the full barcode, the unit ids and names, and ValidPeriod.
    ''' </summary>
    Public Shared Function dtGetScaleItemTransfer(CompanyIncludeTax As Boolean, SalePriceType As Integer, ScaleClass As Integer, CompID As Integer, BranchID As Integer) As DataTable 'get Scale
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim dt As DataTable
        Dim Wh As String
        cmd.Connection = con
        ' A nonzero ScaleClass keeps only barcodes whose first two characters equal that number,
        ' so ScaleClass 21 keeps "2100123" and drops "2200123". Zero turns this filter off.
        If ScaleClass <> 0 Then
            ' Passing BranchID = -1 makes the branch test true for every row, so all branches of
            ' the company are returned.
            Wh = " WHERE  Products.CompID =@CompID  and (Products.BranchID = @BranchID or @BranchID = -1)  and  (Products.IsScale = 1) And LEFT(Products.P_Barcode,2) = " & ScaleClass & ""
        Else
            Wh = " WHERE  Products.CompID =@CompID  and (Products.BranchID = @BranchID or @BranchID = -1)  and (Products.IsScale = 1) "
        End If
        ' Tax is added to the price when CompanyIncludeTax is False, and also when it is True with
        ' SalePriceType 1. Only True with any other SalePriceType gives the price without tax.
        If CompanyIncludeTax = False Then
            ' Example sale price: P_Price1 10, Tax_Value 15, P_Discount 0.1, P_Services 0.05 gives
            ' 10 * 1.15 * 0.9 * 1.05 = 10.8675. The Unit column is 0 when P_Unit_No is 2 and 1 for
            ' every other unit.
            cmd.CommandText = " Select     Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) As SaleProduct,   Case Products.P_Unit_No When 2 Then 0 Else 1" & _
         " End As" & _
         " Unit, Products.P_Barcode, Units.Unit_ID, Units.Unit_ADesc, Units.Unit_EDesc,ValidPeriod   FROM Products " & vbCrLf & _
         "INNER JOIN   Tax On Products.P_Tax = Tax.Tax_ID " & vbCrLf & _
         "INNER JOIN   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
        Else
            If SalePriceType = 1 Then
                cmd.CommandText = " Select     Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) As SaleProduct,   Case Products.P_Unit_No When 2 Then 0 Else 1" & _
         " End As" & _
         " Unit, Products.P_Barcode, Units.Unit_ID, Units.Unit_ADesc, Units.Unit_EDesc,ValidPeriod   FROM         Products" & _
         " INNER JOIN   Tax On Products.P_Tax = Tax.Tax_ID" & _
         " INNER JOIN   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
            Else
                ' This SELECT matches the taxed one except that the (1 + Tax_Value * .01) factor
                ' is left out. The example price becomes 10 * 0.9 * 1.05 = 9.45.
                cmd.CommandText = " Select     Products.P_EDesc, (Products.P_Price1 ) * (1 - Products.P_Discount) * (1 + Products.P_Services) As SaleProduct,   Case Products.P_Unit_No When 2 Then 0 Else 1" & _
        " End As" & _
        " Unit, Products.P_Barcode, Units.Unit_ID, Units.Unit_ADesc, Units.Unit_EDesc,ValidPeriod   FROM         Products" & _
        " INNER JOIN   Tax On Products.P_Tax = Tax.Tax_ID" & _
        " INNER JOIN   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
            End If
        End If
        ' Both parameters are bound by name and are used in the WHERE text chosen above. The SQL
        ' text never contains these values.
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        ' 120 seconds, so a large product table can finish before the command times out.
        cmd.CommandTimeout = 120
        da.SelectCommand = cmd
        dt = New DataTable
        ' Fill opens the closed connection itself and closes it again when it is done, so the
        ' connection is never opened here.
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the same scale items as dtGetScaleItemTransfer, shaped for export. The barcode is
    ''' cut to its last five digits as a number, the unit code becomes 1 or 2, and ScaleClass is
    ''' added as a constant column.
    ''' </summary>
    Public Shared Function ExportToExcel(CompanyIncludeTax As Boolean, SalePriceType As Integer, ScaleClass As Integer, CompID As Integer, BranchID As Integer) As DataTable 'get Scale
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim dt As DataTable
        Dim Wh As String
        cmd.Connection = con
        If ScaleClass <> 0 Then
            Wh = " WHERE Products.CompID =@CompID  and (Products.BranchID = @BranchID or @BranchID = -1)  and (Products.IsScale = 1) And LEFT(Products.P_Barcode,2) = " & ScaleClass & ""
        Else
            Wh = " WHERE Products.CompID =@CompID  and (Products.BranchID = @BranchID or @BranchID = -1)  and  (Products.IsScale = 1) "
        End If
        If CompanyIncludeTax = False Then
            ' RIGHT(P_Barcode,5) turns "2100123" into "00123", and the BIGINT conversion makes
            ' that 123. The same number is selected twice, once as P_Barcode and once unnamed. The
            ' Unit value is 1 for P_Unit_No 2 and 2 for any other unit. ScaleClass is written into
            ' the text as a literal, so every row carries the same value.
            cmd.CommandText = " Select  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As P_Barcode , Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) As SaleProduct,   Case Products.P_Unit_No When 2 Then 1 Else 2 End As Unit , CONVERT(BIGINT,RIGHT(Products.P_Barcode, 5))," & ScaleClass & _
          " FROM         Products INNER JOIN" & _
             "   Tax On Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
        Else
            If SalePriceType = 1 Then
                cmd.CommandText = " Select  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As P_Barcode, Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) As SaleProduct,   Case Products.P_Unit_No When 2 Then 1 Else 2 End As Unit , CONVERT(BIGINT,RIGHT(Products.P_Barcode, 5))," & ScaleClass & _
          " FROM         Products INNER JOIN" & _
             "   Tax On Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "

            Else
                ' This is the untaxed price variant. It is chosen only when CompanyIncludeTax is
                ' True and SalePriceType is not 1.
                cmd.CommandText = " Select  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As P_Barcode, Products.P_EDesc, (Products.P_Price1)  * (1 - Products.P_Discount) * (1 + Products.P_Services) As SaleProduct,   Case Products.P_Unit_No When 2 Then 1 Else 2 End As Unit , CONVERT(BIGINT,RIGHT(Products.P_Barcode, 5))," & ScaleClass &
          "FROM         Products INNER JOIN   Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
            End If
        End If
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.CommandTimeout = 120
        da.SelectCommand = cmd
        dt = New DataTable
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns scale items in a fixed wide column layout with lowercase column names. Prices are
    ''' scaled by 1000 and split into fix_price and unitprice by unit. The barcode prefix and suffix
    ''' are also given as numbers.
    ''' </summary>
    Public Shared Function ExportToExcelMotex(CompanyIncludeTax As Boolean, SalePriceType As Integer, ScaleClass As Integer, SC As Integer, CompID As Integer, BranchID As Integer) As DataTable 'get Scale
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim dt1 As DataTable
        Dim dt As DataTable
        Dim Wh As String
        cmd.Connection = con
        dt1 = ScalesData.SelectAll_ScaleCat(CompID, BranchID)
        If ScaleClass <> 0 Then
            ' The company, branch and SC values are written into the text, not bound as
            ' parameters, so no parameter is added below. The branch must match exactly, because
            ' this clause has no -1 wildcard. The subcategory test on SC is applied only when
            ' ScaleClass is nonzero.
            Wh = " WHERE  Products.CompID = " & CompID & " and Products.BranchID = " & BranchID & "  and   (P_SubCat_No=" & SC & ")And (Products.IsScale = 1) And LEFT(Products.P_Barcode,2) = " & ScaleClass & ""
        Else
            Wh = " WHERE    Products.CompID = " & CompID & " and Products.BranchID = " & BranchID & "  and   (Products.IsScale = 1) "
        End If

        If CompanyIncludeTax = False Then

            ' fix_price is filled only for P_Unit_No 1 and unitprice only for P_Unit_No 2. Any
            ' other unit gets 0 in both. Example: a taxed price of 10.8675 is sent as 10867.5.
            ' pos_flg is the first two barcode digits and pos_code the last two, so "2100123"
            ' gives 21 and 23. Every column aliased from ValidPeriod carries that same value.
            cmd.CommandText = " Select  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As ID,CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As item_num,Products.P_EDesc As item_name , Products.P_EDesc As item_name2,ValidPeriod As land,ValidPeriod As additem,   Case Products.P_Unit_No When 1 Then (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) * 1000  Else 0  End  As fix_price, 0 As piece,Case Products.P_Unit_No When 2 Then (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) * 1000   Else 0  End  As unitprice ,ValidPeriod As weight,ValidPeriod As fmark,ValidPeriod As pos_kind,CONVERT(BIGINT,Left(Products.P_Barcode,2)) As pos_flg,CONVERT(BIGINT,RIGHT(Products.P_Barcode,2)) As pos_code,ValidPeriod As dateprint,ValidPeriod As limit_day,ValidPeriod As limit_time,ValidPeriod As sale_start,ValidPeriod As sale_price,ValidPeriod As sale_day,ValidPeriod As total_weight,ValidPeriod As total_price ,ValidPeriod As total_print,ValidPeriod As mg_id,ValidPeriod As info" & _
             " FROM         Products INNER JOIN" & _
             "   Tax On Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
        Else
            If SalePriceType = 1 Then
                cmd.CommandText = " Select  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As ID,CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As item_num,Products.P_EDesc As item_name , Products.P_EDesc As item_name2,ValidPeriod As land,ValidPeriod As additem,   Case Products.P_Unit_No When 1 Then (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) * 1000  Else 0  End  As fix_price, 0 As piece,Case Products.P_Unit_No When 2 Then (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) * 1000  Else 0  End  As unitprice ,ValidPeriod As weight,ValidPeriod As fmark,ValidPeriod As pos_kind,CONVERT(BIGINT,Left(Products.P_Barcode,2)) As pos_flg,CONVERT(BIGINT,RIGHT(Products.P_Barcode,2)) As pos_code,ValidPeriod As dateprint,ValidPeriod As limit_day,ValidPeriod As limit_time,ValidPeriod As sale_start,ValidPeriod As sale_price,ValidPeriod As sale_day,ValidPeriod As total_weight,ValidPeriod As total_price ,ValidPeriod As total_print,ValidPeriod As mg_id,ValidPeriod As info" & _
             " FROM         Products INNER JOIN" & _
             "   Tax On Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "

            Else
                ' Same layout as above without the tax factor. It is used only when
                ' CompanyIncludeTax is True and SalePriceType is not 1.
                cmd.CommandText = " Select  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As ID,CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As item_num,Products.P_EDesc As item_name , Products.P_EDesc As item_name2,ValidPeriod As land,ValidPeriod As additem,   Case Products.P_Unit_No When 1 Then  (Products.P_Price1)  * (1 - Products.P_Discount) * (1 + Products.P_Services) * 1000 Else 0  End  As fix_price,  0  As piece,Case Products.P_Unit_No When 2 Then  (Products.P_Price1)  * (1 - Products.P_Discount) * (1 + Products.P_Services) * 1000   Else 0  End  As unitprice ,ValidPeriod As weight,ValidPeriod As fmark,ValidPeriod As pos_kind,CONVERT(BIGINT,Left(Products.P_Barcode,2)) As pos_flg,CONVERT(BIGINT,RIGHT(Products.P_Barcode,2)) As pos_code,ValidPeriod As dateprint,ValidPeriod As limit_day,ValidPeriod As limit_time,ValidPeriod As sale_start,ValidPeriod As sale_price,ValidPeriod As sale_day,ValidPeriod As total_weight,ValidPeriod As total_price ,ValidPeriod As total_print,ValidPeriod As mg_id,ValidPeriod As info" & _
             " FROM         Products INNER JOIN" & _
             "   Tax On Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units On Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
            End If

        End If
        ' No parameters are added because every filter value is already in the command text.
        cmd.CommandTimeout = 120
        da.SelectCommand = cmd
        dt = New DataTable
        da.Fill(dt)
        cmd.Dispose()
        con.Dispose()
        da.Dispose()
        Return dt
    End Function
    ''' <summary>
    ''' Returns the ExportToExcel columns with the columns named 'Direct Key', 'Section' and
    ''' 'Label', plus validperiod. Like ExportToExcelMotex, it filters on an exact branch and
    ''' applies the SC subcategory test only when ScaleClass is nonzero.
    ''' </summary>
    Public Shared Function ExportToExcelSC(CompanyIncludeTax As Boolean, SalePriceType As Integer, ScaleClass As Integer, SC As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim da As New SqlDataAdapter
        Dim dt As DataTable

        Dim Wh As String
        cmd.Connection = con
        Dim dt1 As DataTable
        dt1 = ScalesData.SelectAll_ScaleCat(CompID, BranchID)
        If ScaleClass <> 0 Then
            Wh = " WHERE Products.CompID = " & CompID & " and  Products.BranchID = " & BranchID & " and (P_SubCat_No=" & SC & ")And (Products.IsScale = 1) And LEFT(Products.P_Barcode,2) = " & ScaleClass & ""
        Else
            Wh = " WHERE  Products.CompID = " & CompID & "  and Products.BranchID = " & BranchID & " and    (Products.IsScale = 1) "
        End If
        If CompanyIncludeTax = False Then
            ' 'Section' is the ScaleClass literal and 'Label' is the first two barcode characters
            ' as text, so "2100123" gives Section 21 and Label "21" when the class filter is on.
            ' The quoted names become the DataTable column names, spaces included.
            cmd.CommandText = " Select  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) As P_Barcode , Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) As SaleProduct,   Case Products.P_Unit_No When 2 Then 1 Else 2 End As Unit , CONVERT(BIGINT,RIGHT(Products.P_Barcode, 5)) 'Direct Key'," & ScaleClass & "'Section'" & _
           " ,Products.validperiod ,SUBSTRING(p_barcode,1,2 ) 'Label' " & _
 " FROM         Products " & _
  " INNER JOIN   Tax ON Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units ON Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
        Else
            If SalePriceType = 1 Then
                cmd.CommandText = " SELECT  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) AS P_Barcode, Products.P_EDesc, (Products.P_Price1) * (1 + Tax.Tax_Value * .01) * (1 - Products.P_Discount) * (1 + Products.P_Services) AS SaleProduct,   CASE Products.P_Unit_No WHEN 2 THEN 1 ELSE 2 END AS Unit , CONVERT(BIGINT,RIGHT(Products.P_Barcode, 5)) 'Direct Key'," & ScaleClass & "'Section'" & _
          " ,Products.validperiod ,SUBSTRING(p_barcode,1,2 ) 'Label' " & _
             " FROM         Products" & _
             " INNER JOIN   Tax ON Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units ON Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "

            Else
                cmd.CommandText = " SELECT  CONVERT(BIGINT,RIGHT(Products.P_Barcode,5)) AS P_Barcode, Products.P_EDesc, (Products.P_Price1)  * (1 - Products.P_Discount) * (1 + Products.P_Services) AS SaleProduct,   CASE Products.P_Unit_No WHEN 2 THEN 1 ELSE 2 END AS Unit , CONVERT(BIGINT,RIGHT(Products.P_Barcode, 5)) 'Direct Key'," & ScaleClass & "'Section'" &
           " ,Products.validperiod ,SUBSTRING(p_barcode,1,2 ) 'Label' FROM         Products" & _
             " INNER JOIN   Tax ON Products.P_Tax = Tax.Tax_ID" & _
     " INNER JOIN" & _
              "   Units ON Products.P_Unit_No = Units.Unit_ID  " & Wh & "ORDER BY Products.P_Barcode "
            End If
        End If
        ' Only the fill step is inside the Try, so building the command text cannot reach the
        ' Catch.
        Try
            cmd.CommandTimeout = 120
            da.SelectCommand = cmd
            dt = New DataTable
            da.Fill(dt)
            cmd.Dispose()
            con.Dispose()
            da.Dispose()
            Return dt
        Catch ex As Exception

        End Try
        ' Reached only when the fill throws. The exception is dropped and callers receive Nothing
        ' instead of a table, so they must check for it.
        Return Nothing
    End Function
    ''' <summary>
    ''' Looks up one product by exact barcode within a company and branch. It returns cost, current
    ''' quantity, two sale prices, tax value and the profit on the quantity in stock. More than one
    ''' row is returned only if the barcode repeats within that company and branch.
    ''' </summary>
    Public Shared Function SelectProductCostInformationsBycode(WithTax As Boolean, PriceType As Integer, ShowZeroQty As Boolean, Bcode As String, CompID As Integer, BranchID As Integer) As DataTable
        Dim con As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter

        cmd.Connection = con
        ' With ShowZeroQty False, products whose P_Current_Qnty is 0 are left out, so an
        ' out-of-stock barcode returns an empty table. Negative quantities still pass this filter.
        If ShowZeroQty = False Then
            ' As in the scale methods, the tax factor is applied when WithTax is False, or when it
            ' is True with PriceType 1. Only WithTax True with another PriceType gives net cost
            ' and price.
            If WithTax = False Then


                ' Example: cost 6, P_Price1 10, tax 15 and quantity 5 give P_Cost 6.9000 and
                ' PriceSale 11.500. Totalprofit is (11.5 - 6.9) * 5 = 23.000. PriceSale2 comes
                ' from P_Price3 with tax and is not rounded by CONVERT.
                cmd.CommandText = " SELECT    Products.P_Barcode, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3),
                    Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3),
                    ( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - (Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * Products.P_Current_Qnty  )
                 AS Totalprofit ,Tax.Tax_Value 
 FROM         Products INNER JOIN
            Tax ON Products.P_Tax = Tax.Tax_ID 
 WHERE (Products.P_Current_Qnty <> 0) AND (Products.P_Barcode=@Bcode) 
                AND Products.CompID = @CompID AND Products.BranchID = @BranchID 
 ORDER BY P_Barcode "
            Else
                If PriceType = 1 Then
                    cmd.CommandText = " SELECT     Products.P_Barcode, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3),
                    Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3),
( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - ( Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * Products.P_Current_Qnty  )
                AS Totalprofit  ,Tax.Tax_Value 
 FROM         Products INNER JOIN
            Tax ON Products.P_Tax = Tax.Tax_ID 
 WHERE     (Products.P_Current_Qnty <> 0) AND (Products.P_Barcode=@Bcode)
    AND Products.CompID = @CompID AND Products.BranchID = @BranchID 
 ORDER BY P_Barcode "
                Else
                    ' In this untaxed variant PriceSale2 still includes tax. Here the CONVERT to
                    ' DECIMAL(18, 3) wraps only the price difference, and the result is multiplied
                    ' by the quantity afterwards.
                    cmd.CommandText = " SELECT    Products.P_Barcode, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost) AS P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3),
                    Products.P_Price1 ) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3),( Products.P_Price1  - Products.P_Cost))* Products.P_Current_Qnty  
                AS Totalprofit  ,Tax.Tax_Value 
 FROM         Products INNER JOIN
            Tax ON Products.P_Tax = Tax.Tax_ID 
 WHERE     (Products.P_Current_Qnty <> 0)  AND (Products.P_Barcode=@Bcode)
    AND Products.CompID = @CompID AND Products.BranchID = @BranchID 
 ORDER BY P_Barcode "
                End If

            End If

        Else
            ' With ShowZeroQty True, the queries match the ones above but drop the quantity
            ' filter, so zero-stock products are returned too.
            If WithTax = False Then
                cmd.CommandText = " SELECT    Products.P_Barcode, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3),
                    Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3),
                    ( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - (Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * Products.P_Current_Qnty  )
                 AS Totalprofit ,Tax.Tax_Value 
 FROM         Products INNER JOIN
            Tax ON Products.P_Tax = Tax.Tax_ID 
 WHERE   (Products.P_Barcode=@Bcode) 
 AND Products.CompID = @CompID AND Products.BranchID = @BranchID 
 ORDER BY P_Barcode "

            Else
                If PriceType = 1 Then
                    cmd.CommandText = " SELECT    Products.P_Barcode, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) AS P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3),
                    Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3),
                    ( Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - (Products.P_Cost * (Tax.Tax_Value / 100 + 1))) * Products.P_Current_Qnty  )
                 AS Totalprofit  ,Tax.Tax_Value 
 FROM         Products INNER JOIN
            Tax ON Products.P_Tax = Tax.Tax_ID 
 WHERE   (Products.P_Barcode=@Bcode)
    AND Products.CompID = @CompID AND Products.BranchID = @BranchID 
 ORDER BY P_Barcode "
                Else
                    cmd.CommandText = " SELECT    Products.P_Barcode, Products.P_ADesc, CONVERT(DECIMAL(18, 4), Products.P_Cost) AS P_Cost, Products.P_Current_Qnty,Products.P_ID, CONVERT(DECIMAL(18, 3),
                    Products.P_Price1 ) AS PriceSale,Products.P_Price3 * (Tax.Tax_Value / 100 + 1) AS PriceSale2, CONVERT(DECIMAL(18, 3), (Products.P_Price1  - Products.P_Cost) * Products.P_Current_Qnty  ) 
                 AS Totalprofit  ,Tax.Tax_Value 
 FROM         Products INNER JOIN
            Tax ON Products.P_Tax = Tax.Tax_ID 
 WHERE   (Products.P_Barcode=@Bcode)
    AND Products.CompID = @CompID AND Products.BranchID = @BranchID
 ORDER BY P_Barcode "
                End If


            End If
        End If
        ' Branch, company and barcode are bound by name, and every one of the six query texts uses
        ' all three. Unlike the scale methods, there is no -1 branch wildcard here.
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@Bcode", Bcode)
        da.SelectCommand = cmd
        ' No CommandTimeout is set, so the command keeps the SqlCommand default.
        da.Fill(dt)
        Return dt
    End Function

End Class
