' Reads product and per-store quantity data from SQL Server and writes per-store quantity rows,
' with one shared method per query, each building its own connection, command and adapter from
' ConStr. The export queries pick one of several fixed SQL texts from the tax, price-type and
' zero-quantity flags, append optional filters and an ORDER BY, then fill a DataTable. Queries are
' scoped by CompID and BranchID passed as parameters, except QtyOneStore, which passes only a
' branch number and two dates to a stored procedure. getMultQTy, UpdatetMultQTy and InsertMulteQty
' work on MultiStoreQuantity rows keyed by barcode, store number, CompID and BranchID: the first
' reads such a row, the second changes only an existing one, and the third adds one.
Imports System.Data.SqlClient


Partial Public Class ProductData

    ''' <summary>
    ''' Returns one row per product of the company and branch, joined to its tax rate and to the
    ''' subcategory in the same branch. Every branch of the text yields the same columns: Barcode,
    ''' Description, Category, Cost, Quantity, SalesPrice, [Total profit] and [Tax%].
    ''' </summary>
    Public Shared Function SelectProductInfoAllBarcodeToExcel(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer, Optional Sub_CatNo As Integer = -1, Optional P_Cat_No As Integer = -1) As DataTable
        ' The connection is never opened here; Fill opens it for the query and closes it again
        ' because it found it closed.
        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim Dt As New DataTable
        Dim Da As New SqlDataAdapter


        SearchCommand.Connection = SqlConn


        ' With ShowZeroQty False only rows whose P_Current_Qnty is not zero are kept, so products
        ' with negative stock still appear.
        If ShowZeroQty = False Then
            If WithTax = False Then
                ' Cost and price are scaled by Tax_Value / 100 + 1; with a rate of 15 and
                ' non-integer division, a P_Cost of 10 becomes 11.5000 and a P_Price1 of 20
                ' becomes 23.000, giving a profit of 11.500.
                SearchCommand.CommandText = " Select    Products.P_Barcode As Barcode, Products.P_ADesc As Description,Sub_Cat_ADesc As Category, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As SalesPrice, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))                  As [Total profit] ,Tax.Tax_Value As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID  WHERE     (Products.P_Current_Qnty <> 0) And Products.CompID=@CompID And Products.BranchID=@BranchID "
            Else
                If PriceType = 1 Then
                    ' In this branch the profit column is named [Total profit] and follows
                    ' SalesPrice, as in the other branches.
                    SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Description,Sub_Cat_ADesc As Category, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, Convert(Decimal(18, 3), (Products.P_Price1 * (Tax.Tax_Value / 100 + 1))) As SalesPrice , CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))    As [Total profit] ,                   Tax.Tax_Value  As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID  WHERE     (Products.P_Current_Qnty <> 0) And Products.CompID=@CompID And Products.BranchID=@BranchID "

                Else
                    ' Net values: Cost and price are taken as stored, so P_Price1 20 and P_Cost
                    ' 12.5 give a [Total profit] of 7.500. Cost keeps four decimals and price
                    ' three, so 10.33333 shows as 10.3333.
                    SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Description,Sub_Cat_ADesc As Category, CONVERT(Decimal(18, 4), Products.P_Cost) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 ) As SalesPrice, CONVERT(Decimal(18, 3), Products.P_Price1  - Products.P_Cost)                  As [Total profit]  ,Tax.Tax_Value  As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID  WHERE     (Products.P_Current_Qnty <> 0) And Products.CompID=@CompID And Products.BranchID=@BranchID "
                End If
            End If
        Else

            If WithTax = False Then
                ' This text already has its own WHERE, which filters on CompID and BranchID, so the
                ' WHERE appended below is not added to it. The @CompID parameter is added later
                ' with the others.
                SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Description,Sub_Cat_ADesc As Category, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As SalesPrice, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))                  As [Total profit] ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID where   Products.CompID=@CompID And Products.BranchID=@BranchID "
            Else
                If PriceType = 1 Then

                    ' This text and the next end after the join with no WHERE; the WHERE appended
                    ' after the inner If supplies the CompID and BranchID filter for both.
                    SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Description,Sub_Cat_ADesc As Category, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As SalesPrice, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))                   As [Total profit]  ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID "
                Else
                    SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Description,Sub_Cat_ADesc As Category, CONVERT(Decimal(18, 4), Products.P_Cost) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 ) As SalesPrice, CONVERT(Decimal(18, 3), Products.P_Price1  - Products.P_Cost)                  As [Total profit]  ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  and Products.BranchID=SubCategories.BranchID "
                End If
                ' The 1=1 term lets the appended clause, and the filters added further down, each
                ' start with And.
                SearchCommand.CommandText &= " where 1=1  And Products.CompID=@CompID And Products.BranchID=@BranchID "
            End If
        End If

        ' Every branch refers to @CompID and @BranchID, so both are added whichever text was
        ' chosen.
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)


        ' These filters begin with And, so they rely on each text already ending in a WHERE
        ' clause. -1 means no filter. Sub_CatNo is matched against P_Cat_No and P_Cat_No against
        ' P_SubCat_No, and both values are written into the text.
        If Sub_CatNo <> -1 Then
            SearchCommand.CommandText &= " And(Products.P_Cat_No  = " & Sub_CatNo & ")"
        End If
        If P_Cat_No <> -1 Then
            SearchCommand.CommandText &= " And(Products.P_SubCat_No  = " & P_Cat_No & ")"
        End If

        ' ORDER BY is appended last because the optional filters must come before it in the
        ' statement.
        SearchCommand.CommandText &= " ORDER BY P_Cost "

        Da.SelectCommand = SearchCommand
        Da.Fill(Dt)

        Return Dt
    End Function

    ''' <summary>
    ''' Every branch keeps only rows with nonzero quantity, whatever ShowZeroQty says, and the
    ''' subcategory join is not limited to the branch. Column names differ from the export:
    ''' Descriptions, Categoriy, and Price or PriceSale.
    ''' </summary>
    Public Shared Function ImportFromExcel(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer, Optional Sub_CatNo As Integer = -1, Optional P_Cat_No As Integer = -1) As DataTable
        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim Dt As New DataTable
        Dim Da As New SqlDataAdapter


        SearchCommand.Connection = SqlConn


        ' Dividing by Tax_Value / 100 + 1 strips tax: with a rate of 15 and non-integer division,
        ' a P_Price1 of 115 becomes 100.000 and a P_Cost of 57.5 becomes 50.0000.
        If WithTax = False Then
            SearchCommand.CommandText = " Select    Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc As Categoriy, CONVERT(Decimal(18, 4), Products.P_Cost / (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 / (Tax.Tax_Value / 100 + 1)) As Price ,Tax.Tax_Value As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  WHERE     (Products.P_Current_Qnty <> 0) And Products.CompID=@CompID And Products.BranchID=@BranchID  "
        Else
            If PriceType = 1 Then
                SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc As Categoriy, CONVERT(Decimal(18, 4), Products.P_Cost / (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 / (Tax.Tax_Value / 100 + 1)) As PriceSale ,Tax.Tax_Value  As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  WHERE     (Products.P_Current_Qnty <> 0)  And Products.CompID=@CompID And Products.BranchID=@BranchID "

            Else
                ' Only this branch adds a [Total profit] column, computed from the stored values
                ' without tax.
                SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions,Sub_Cat_ADesc As Categoriy, CONVERT(Decimal(18, 4), Products.P_Cost) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 ) As Price, CONVERT(Decimal(18, 3), Products.P_Price1  - Products.P_Cost)                  As [Total profit]  ,Tax.Tax_Value  As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID INNER JOIN SubCategories On Products. P_SubCat_No = SubCategories.Sub_Cat_ID  WHERE     (Products.P_Current_Qnty <> 0)  And Products.CompID=@CompID And Products.BranchID=@BranchID "
            End If
        End If

        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)

        ' The text has no filters after its WHERE, so ORDER BY can go straight on the end.
        SearchCommand.CommandText &= " ORDER BY P_Cost "

        Da.SelectCommand = SearchCommand
        Da.Fill(Dt)

        Return Dt
    End Function
    ''' <summary>
    ''' Same choice of texts as the barcode export, but without the subcategory join, so there is no
    ''' Category column; each text already ends in ORDER BY P_Cost, so nothing is appended.
    ''' </summary>
    Public Shared Function SelectProductCostInformationsToExcel2(ByVal WithTax As Boolean, ByVal PriceType As Integer, ByVal ShowZeroQty As Boolean, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim Dt As New DataTable
        Dim Da As New SqlDataAdapter


        SearchCommand.Connection = SqlConn


        ' CompID and BranchID are unqualified in these texts; Products is joined only to Tax here.
        If ShowZeroQty = False Then
            If WithTax = False Then

                SearchCommand.CommandText = " Select Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As Price, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))                  As [Total profit] ,Tax.Tax_Value As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID  WHERE     (Products.P_Current_Qnty <> 0) And CompID=@CompID And BranchID=@BranchID  ORDER BY P_Cost "
            Else
                If PriceType = 1 Then
                    ' Only this branch names the price column PriceSale; the other branches name
                    ' it Price, so code reading the table by column name must allow for both.
                    SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As PriceSale, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))                   As [Total profit]  ,Tax.Tax_Value  As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID  WHERE     (Products.P_Current_Qnty <> 0)  And CompID=@CompID And BranchID=@BranchID  ORDER BY P_Cost "
                Else

                    SearchCommand.CommandText = " Select      Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions, CONVERT(Decimal(18, 4), Products.P_Cost) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 ) As Price, CONVERT(Decimal(18, 3), Products.P_Price1  - Products.P_Cost)                  As [Total profit]  ,Tax.Tax_Value  As [Tax%]  FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID  WHERE     (Products.P_Current_Qnty <> 0)  And CompID=@CompID And BranchID=@BranchID  ORDER BY P_Cost "
                End If
            End If
        Else

            If WithTax = False Then
                SearchCommand.CommandText = " Select     Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As Price, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))                  As [Total profit] ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID where CompID=@CompID And BranchID=@BranchID  ORDER BY P_Cost "
            Else
                If PriceType = 1 Then

                    SearchCommand.CommandText = " Select      Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions, CONVERT(Decimal(18, 4), Products.P_Cost * (Tax.Tax_Value / 100 + 1)) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 * (Tax.Tax_Value / 100 + 1)) As Price, CONVERT(Decimal(18, 3), Products.P_Price1 * (Tax.Tax_Value / 100 + 1) - Products.P_Cost * (Tax.Tax_Value / 100 + 1))                   As [Total profit]  ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID where CompID=@CompID And BranchID=@BranchID  ORDER BY P_Cost "
                Else
                    SearchCommand.CommandText = " Select      Products.P_Barcode As Barcode, Products.P_ADesc As Descriptions, CONVERT(Decimal(18, 4), Products.P_Cost) As Cost, Products.P_Current_Qnty As Quantity, CONVERT(Decimal(18, 3),                     Products.P_Price1 ) As Price, CONVERT(Decimal(18, 3), Products.P_Price1  - Products.P_Cost)                  As [Total profit]  ,Tax.Tax_Value As [Tax%]   FROM         Products INNER JOIN            Tax On Products.P_Tax = Tax.Tax_ID  where CompID=@CompID And BranchID=@BranchID  ORDER BY P_Cost "

                End If

            End If

        End If

        ' Parameters may be added after the text is set; all that matters is that they are present
        ' before Fill runs the command.
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)


        Da.SelectCommand = SearchCommand
        Da.Fill(Dt)

        Return Dt
    End Function
    ''' <summary>
    ''' Reads the MultiStoreQuantity row for one barcode in one store of the company and branch;
    ''' ProductNo is compared with the barcode.
    ''' </summary>
    Public Shared Function getMultQTy(ByVal Barcode As String, ByVal Store_No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim dt As DataTable

        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter

        SearchCommand.Connection = SqlConn

        SearchCommand.CommandText = "Select     ProductNo, StoreNo, P_Current_Qnty  FROM MultiStoreQuantity WHERE     (ProductNo = @Barcode) And (StoreNo = @Store_No)And CompID=@CompID  And BranchID=@BranchID  "
        SearchCommand.Parameters.AddWithValue("@Barcode", Barcode)
        SearchCommand.Parameters.AddWithValue("@Store_No", Store_No)
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Da.SelectCommand = SearchCommand
        ' Fill always creates a table in the DataSet, so Tables(0) exists and simply has zero rows
        ' when the store has no record for the barcode.
        Da.Fill(ds)
        dt = ds.Tables(0)

        Return dt
    End Function
    Public Shared Function GetProductsByCatID(ByVal CatID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim dt As DataTable

        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter

        SearchCommand.Connection = SqlConn

        ' Passing -1 as CatID makes the second OR term true, returning every product of the
        ' company and branch. Product ID and descriptions are returned under the names Sub_Cat_ID,
        ' Sub_Cat_ADesc and Sub_Cat_EDesc.
        SearchCommand.CommandText = "SELECT P_ID as Sub_Cat_ID , P_ADesc as Sub_Cat_ADesc , P_EDesc as Sub_Cat_EDesc FROM products  WHERE  (P_SubCat_No =@CatID or @CatID =-1) And CompID=@CompID  And BranchID=@BranchID  "
        SearchCommand.Parameters.AddWithValue("@CatID", CatID)
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Da.SelectCommand = SearchCommand
        Da.Fill(ds)
        dt = ds.Tables(0)

        Return dt
    End Function

    Public Shared Function GetProductsByCatIDs(ByVal CatIDs As List(Of String), ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim dt As New DataTable

        ' A Nothing or empty list returns a new DataTable with no columns and no rows, without
        ' touching the database, since an empty IN list would not be valid SQL.
        If CatIDs Is Nothing OrElse CatIDs.Count = 0 Then Return dt

        Using SqlConn As New SqlConnection(ConStr)
            Using SearchCommand As New SqlCommand
                SearchCommand.Connection = SqlConn

                ' بناء محدد نصي
                Dim paramNames As New List(Of String)
                ' One parameter per list entry keeps the values out of the SQL text; for {"3",
                ' "7"} the names are @CatID0 and @CatID1 and the clause becomes IN (@CatID0,
                ' @CatID1). The values are passed as strings and compared with P_SubCat_No by the
                ' server.
                For i As Integer = 0 To CatIDs.Count - 1
                    Dim paramName = "@CatID" & i
                    paramNames.Add(paramName)
                    SearchCommand.Parameters.AddWithValue(paramName, CatIDs(i))
                Next

                Dim inClause As String = String.Join(", ", paramNames)

                ' When @All is -1 the OR makes the IN test irrelevant and only the company and
                ' branch filters apply.
                SearchCommand.CommandText = "SELECT P_ID as Sub_Cat_ID, P_ADesc as Sub_Cat_ADesc, P_EDesc as Sub_Cat_EDesc " &
                                            "FROM products " &
                                            "WHERE (P_SubCat_No IN (" & inClause & ") OR @All = -1) AND CompID=@CompID And BranchID=@BranchID"

                ' إذا كانت القائمة تحتوي على "-1" فهذا يعني "كل المنتجات"
                Dim allValue = If(CatIDs.Contains("-1"), -1, 0)

                ' The check is on the exact string "-1"; an entry such as " -1" does not match.
                SearchCommand.Parameters.AddWithValue("@All", allValue)
                SearchCommand.Parameters.AddWithValue("@CompID", CompID)
                SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)

                Using Da As New SqlDataAdapter(SearchCommand)
                    Da.Fill(dt)
                End Using
            End Using
        End Using

        Return dt
    End Function


    ''' <summary>
    ''' Sets the quantity of an existing store row and never inserts one, so if no row matches,
    ''' nothing changes. Any error from Open or ExecuteNonQuery is passed on to the caller after
    ''' the connection is closed. The returned table is always Nothing.
    ''' </summary>
    Public Shared Function UpdatetMultQTy(ByVal Barcode As String, ByVal Store_No As Integer, ByVal NewQty As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim dt As DataTable

        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter

        SearchCommand.Connection = SqlConn

        SearchCommand.CommandText = "UPDATE    MultiStoreQuantity  Set       P_Current_Qnty = @NewQty WHERE     (ProductNo = @Barcode) And (StoreNo = @Store_No) And CompID=@CompID  And BranchID=@BranchID"
        SearchCommand.Parameters.AddWithValue("@Barcode", Barcode)
        SearchCommand.Parameters.AddWithValue("@Store_No", Store_No)
        SearchCommand.Parameters.AddWithValue("@NewQty", NewQty)
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            ' Unlike Fill, ExecuteNonQuery needs an open connection, so Open must come first.
            SqlConn.Open()
            SearchCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            SqlConn.Close()
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Inserts a new store row with lastcost, LowerCost and HeightCost set to 0 and P_Cost set from
    ''' cost. Any error, including a duplicate row if the table rejects one, is passed on to the caller.
    ''' The result is always Nothing.
    ''' </summary>
    Public Shared Function InsertMulteQty(ByVal Barcode As String, ByVal Store_No As Integer, ByVal NewQty As Integer, ByVal cost As Double, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim dt As DataTable

        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter

        SearchCommand.Connection = SqlConn

        ' Quantity, barcode, store and cost come from the caller; the three cost fields other than
        ' P_Cost start at zero.
        SearchCommand.CommandText = " INSERT INTO MultiStoreQuantity (P_Current_Qnty, ProductNo, StoreNo, lastcost, LowerCost, HeightCost, P_Cost,CompID,BranchID)VALUES(@NewQty,@Barcode ,@Store_No ,0 ,0 , 0, @cost, @CompID, @BranchID)"

        SearchCommand.Parameters.AddWithValue("@Barcode", Barcode)
        SearchCommand.Parameters.AddWithValue("@Store_No", Store_No)
        SearchCommand.Parameters.AddWithValue("@NewQty", NewQty)
        SearchCommand.Parameters.AddWithValue("@cost", cost)
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            SqlConn.Open()
            SearchCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            SqlConn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Lists product ID, Arabic description, subcategory name and quantity for the company and
    ''' branch, ordered by subcategory name, optionally narrowed to one subcategory and one main
    ''' category.
    ''' </summary>
    Public Shared Function Exel(ByVal Sub_Cat_ID As Integer, ByVal mainCat As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter
        Dim WhereCriteria As String = ""

        SearchCommand.Connection = SqlConn

        ' The 1=1 term lets each optional filter below start with And whether or not the earlier
        ' one was added.
        WhereCriteria = " Select     Products.P_ID, Products.P_ADesc, SubCategories.Sub_Cat_ADesc, Products.P_Current_Qnty FROM         Products INNER JOIN   SubCategories On Products.P_SubCat_No = SubCategories.Sub_Cat_ID where  1 = 1    And Products.CompID=@CompID And Products.BranchID=@BranchID "

        ' Zero means no subcategory filter, so the parameter is only created when the text refers
        ' to it.
        If Sub_Cat_ID <> 0 Then
            WhereCriteria &= " And P_SubCat_No = @SubCatID"
            SearchCommand.Parameters.Add("@SubCatID", SqlDbType.Int).Value = Sub_Cat_ID
        End If

        ' Zero means no main-category filter; the same rule applies to its parameter.
        If mainCat <> 0 Then
            WhereCriteria &= " And MainCategory_ID = @MainCategory_ID"
            SearchCommand.Parameters.Add("@MainCategory_ID", SqlDbType.Int).Value = mainCat
        End If


        SearchCommand.CommandText = WhereCriteria & " ORDER BY SubCategories.Sub_Cat_ADesc"
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)


        Try
            ' Because the connection is opened here, Fill leaves it open, and the Finally block
            ' closes it. If anything fails, the error is raised to the caller after the Finally
            ' block has run.
            SqlConn.Open()
            Da.SelectCommand = SearchCommand
            Da.Fill(ds)
        Catch ex As Exception
            Throw
        Finally
            SqlConn.Close()
        End Try

        Return ds
    End Function
    ''' <summary>
    ''' Runs the Get_QtyINStore stored procedure and returns whatever result sets it produces, each
    ''' as a table in the DataSet.
    ''' </summary>
    Public Shared Function QtyInStore(ByVal P_SubCat_No As Integer, ByVal Cat_No As Integer, ByVal CompID As Integer, ByVal BranchID As Integer, Optional ByVal MasterStore As Boolean = False) As DataSet
        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter


        SearchCommand.Connection = SqlConn
        ' With StoredProcedure the text is the procedure name only, and the parameter names must
        ' match those the procedure declares.
        SearchCommand.CommandType = CommandType.StoredProcedure

        SearchCommand.CommandText = "Get_QtyINStore"


        SearchCommand.Parameters.Add("@P_SubCat_No", SqlDbType.Int).Value = P_SubCat_No
        SearchCommand.Parameters.Add("@Cat_No", SqlDbType.Int).Value = Cat_No
        ' MasterStore defaults to False; AddWithValue passes the Boolean as a bit value.
        SearchCommand.Parameters.AddWithValue("@MasterStore", MasterStore)

        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            ' As above, a failure is raised to the caller after the connection is closed.
            SqlConn.Open()
            Da.SelectCommand = SearchCommand
            Da.Fill(ds)
        Catch ex As Exception
            Throw
        Finally
            SqlConn.Close()

        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Sums purchase quantities and quantity-weighted item costs for one barcode in one store, over
    ''' purchases with Purchase_Status_No 1, alongside the product's P_Cost and P_Start_Qty.
    ''' </summary>
    Public Shared Function AvaragP(ByVal Store As Integer, ByVal Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter


        SearchCommand.Connection = SqlConn

        ' SCQTY divided by SQty gives the weighted average purchase cost: purchases of 10 at 2 and
        ' 5 at 4 give SQty 15 and SCQTY 40, so about 2.667. Because the WHERE tests purchase
        ' columns, a barcode with no matching purchases yields a table with no rows.
        SearchCommand.CommandText = "
Select SUM(SlavePurchase.Qty) As SQty, SUM(SlavePurchase.Item_Cost * SlavePurchase.Qty) As SCQTY, SlavePurchase.Item_Barcode, Products.P_Cost, Products.P_Start_Qty  
FROM MasterPurchase 
INNER JOIN SlavePurchase On MasterPurchase.Purchase_No = SlavePurchase.Purchase_No
and SlavePurchase.CompID = MasterPurchase.Company_No and SlavePurchase.BranchID = MasterPurchase.Branch_No
FULL OUTER JOIN  Products On SlavePurchase.Item_Barcode = Products.P_ID  and Products.CompID = MasterPurchase.Company_No and Products.BranchID = MasterPurchase.Branch_No
WHERE SlavePurchase.Item_Barcode = @Item_Barcode 
and MasterPurchase.Company_No= @CompID 
and MasterPurchase.Branch_No  =@BranchID  
And MasterPurchase.Store_No= @Store_No And  Purchase_Status_No = 1   
GROUP BY SlavePurchase.Item_Barcode,Products.P_Cost, Products.P_Start_Qty
 "

        ' The barcode is typed NVarChar and the store Int; the company and branch values take
        ' their types from the Integer arguments.
        SearchCommand.Parameters.Add("@Item_Barcode", SqlDbType.NVarChar).Value = Barcod
        SearchCommand.Parameters.Add("@Store_No", SqlDbType.Int).Value = Store
        SearchCommand.Parameters.AddWithValue("@CompID", CompID)
        SearchCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Try


            SqlConn.Open()
            Da.SelectCommand = SearchCommand
            Da.Fill(ds)
        Catch ex As Exception
            Throw
        Finally
            SqlConn.Close()
        End Try

        Return ds
    End Function

    ''' <summary>
    ''' Runs Get_QtyINStoreBetwennToDate for one branch between two dates; unlike the other methods,
    ''' no CompID is passed.
    ''' </summary>
    Public Shared Function QtyOneStore(ByVal Branch As Integer, ByVal D1 As Date, ByVal D2 As Date) As DataSet
        Dim SqlConn As New SqlConnection(ConStr)
        Dim SearchCommand As New SqlCommand
        Dim ds As New DataSet
        Dim Da As New SqlDataAdapter


        SearchCommand.Connection = SqlConn
        SearchCommand.CommandType = CommandType.StoredProcedure

        SearchCommand.CommandText = "Get_QtyINStoreBetwennToDate"


        ' SqlDbType.Date sends only the date part, so any time of day in D1 or D2 is dropped.
        SearchCommand.Parameters.Add("@d1", SqlDbType.Date).Value = D1
        SearchCommand.Parameters.Add("@D2", SqlDbType.Date).Value = D2
        SearchCommand.Parameters.Add("@Branch_No", SqlDbType.Int).Value = Branch

        Try
            SqlConn.Open()
            Da.SelectCommand = SearchCommand
            Da.Fill(ds)
        Catch ex As Exception
            Throw
        Finally
            SqlConn.Close()

        End Try
        Return ds
    End Function


End Class
