Imports System.Data
Imports System.Data.SqlClient
Imports sqlH.SqlHelper
Imports POSBuissnes

''' <summary>
''' Flavor rows are keyed by F_ID and grouped by product (P_ID) and layer (F_Layer). Most methods
''' here build SQL text directly or pass it to the helper methods imported from sqlH.SqlHelper.
''' </summary>
Public Class Flavors
    ''' <summary>
    ''' Codes returned as Integer by the delete methods and by FlavorGetMaxNo on failure.
    ''' </summary>
    Public Enum SaveType
        Insert = 2
        Upadte = 3
        Exist = 1
        NotExist = 0
        Deleted = 5
        RetarnError = 99
    End Enum
    ''' <summary>
    ''' Inserts one flavor row with every column supplied by the caller, including F_ID and the
    ''' company and branch. The function has no declared return type, so the Boolean result comes
    ''' back boxed as Object. Any error is printed to debug output and reported as False.
    ''' </summary>
    Public Function Flavors_Insert(ByVal F_ID As Integer, ByVal P_ID As String, ByVal F_Layer As Integer, ByVal F_ADesc As String,
                                   ByVal F_EDesc As String, ByVal F_Cost As Double, ByVal F_IsActive As Boolean,
                                   ByVal F_IsVisible As Boolean, ByVal F_ImagePath As String, ByVal F_Min_Qnty As Integer,
                                   ByVal F_Max_Qnty As Integer, ByVal F_Current_Qnty As Integer, ByVal F_Points As Integer,
                                   ByVal F_Price As Double, ByVal F_IsAnotherItem As Boolean, ByVal F_Barcode As String, ByVal ShowInPurchases As Integer,
                                   ByVal CompID As Integer, ByVal BranchID As Integer, ByVal RequiredFlavor As Integer, ByVal MaximumFlavor As Integer, ByVal ExtraLevel As String)
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim Result As Boolean = False
        Dim SqlStr As String = ""
        Try
            '''Insert into Table 
            Command.Connection = Connection
            Command.CommandType = CommandType.Text
            SqlStr = "INSERT INTO Flavors(F_ID,P_ID,F_Layer,F_ADesc, F_EDesc,F_Cost,F_IsActive,F_IsVisible," +
                     "F_ImagePath, F_Min_Qnty,F_Max_Qnty,F_Current_Qnty, F_Points,F_Price, F_IsAnotherItem, " +
                     "F_Barcode,ShowInPurchases, CompID,BranchID, RequiredFlavor,MaximumFlavor,ExtraLevel) " +
                     "VALUES(@F_ID,@P_ID,@F_Layer,@F_ADesc, @F_EDesc,@F_Cost,@F_IsActive,@F_IsVisible,@F_ImagePath," +
                     "@F_Min_Qnty,@F_Max_Qnty,@F_Current_Qnty,@F_Points,@F_Price, @F_IsAnotherItem, @F_Barcode," +
                     "@ShowInPurchases, @CompID,@BranchID, @RequiredFlavor,@MaximumFlavor,@ExtraLevel)"

            Command.CommandText = SqlStr
            Command.Parameters.AddWithValue("@F_ID", F_ID)
            Command.Parameters.AddWithValue("@P_ID", P_ID)
            Command.Parameters.AddWithValue("@F_Layer", F_Layer)
            Command.Parameters.AddWithValue("@F_ADesc", F_ADesc)
            Command.Parameters.AddWithValue("@F_EDesc", F_EDesc)
            Command.Parameters.AddWithValue("@F_Cost", F_Cost)
            Command.Parameters.AddWithValue("@F_IsActive", F_IsActive)
            Command.Parameters.AddWithValue("@F_IsVisible", F_IsVisible)
            Command.Parameters.AddWithValue("@F_ImagePath", F_ImagePath)
            Command.Parameters.AddWithValue("@F_Min_Qnty", F_Min_Qnty)
            Command.Parameters.AddWithValue("@F_Max_Qnty", F_Max_Qnty)
            Command.Parameters.AddWithValue("@F_Current_Qnty", F_Current_Qnty)
            Command.Parameters.AddWithValue("@F_Points", F_Points)
            Command.Parameters.AddWithValue("@F_Price", F_Price)
            Command.Parameters.AddWithValue("@F_IsAnotherItem", F_IsAnotherItem)
            Command.Parameters.AddWithValue("@F_Barcode", F_Barcode)
            Command.Parameters.AddWithValue("@ShowInPurchases", ShowInPurchases)
            Command.Parameters.AddWithValue("@CompID", CompID)
            Command.Parameters.AddWithValue("@BranchID", BranchID)
            Command.Parameters.AddWithValue("@RequiredFlavor", RequiredFlavor)
            Command.Parameters.AddWithValue("@MaximumFlavor", MaximumFlavor)

            Command.Parameters.AddWithValue("@ExtraLevel", ExtraLevel)
            Connection.Open()
            ' Assigning the affected-row count to a Boolean gives True for any nonzero count, for
            ' example 1, and False for 0.
            Result = Command.ExecuteNonQuery()
            Return Result
        Catch ex As Exception
            ' Debug.Print output only appears in builds compiled with DEBUG defined; otherwise the
            ' failure leaves no trace beyond the False result.
            Debug.Print(ex.Message)
            Result = False
            Return Result
        Finally
            ' Close is called unconditionally; SqlConnection.Close is allowed on a connection that
            ' never opened.
            Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns every column of the flavors in one layer for one product. The second argument is
    ''' compared with the P_ID column.
    ''' </summary>
    Public Shared Function Get_InformationLayer(ByVal layerNo As Integer, ByVal sNewBarcode As String) As DataTable
        Dim Connection As New SqlConnection(ConStr)
        Dim Command As New SqlCommand
        Dim Table As New DataTable
        Dim Adapter As New SqlDataAdapter
        Command.Connection = Connection
        Command.CommandType = CommandType.Text
        Command.CommandText = "SELECT * FROM Flavors WHERE F_Layer = @layerNo and P_ID = @P_ID "
        Command.Parameters.AddWithValue("layerNo", layerNo)
        Command.Parameters.AddWithValue("P_ID", sNewBarcode)
        Adapter.SelectCommand = Command
        Adapter.Fill(Table)
        Return Table
    End Function


    ''' <summary>
    ''' MyWhere is appended after " where 1=1", so it must start with a connector. For example, "
    ''' and F_Layer = 2" becomes " where 1=1 and F_Layer = 2". Both strings are handed in order as
    ''' the values for sp_Flavors_Search, and the DataSet comes back typed as Object.
    ''' </summary>
    Public Function Flavors_Search(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim MyWhere2 As String = " where 1=1"
        MyWhere2 = MyWhere2 & MyWhere

        Dim Params(1) As Object
        Params(0) = MyWhere2
        Params(1) = MyOrder
        Dim DS As DataSet
        DS = ExecuteDataset(ConStr, "sp_Flavors_Search", Params)
        Return DS
    End Function
    ''' <summary>
    ''' Returns one row per product P_ID that has flavors and belongs to subcategory CatID within
    ''' the company and branch. GROUP BY P_ID collapses the many flavor rows of a product into one.
    ''' The three integers are concatenated into the SQL text.
    ''' </summary>
    Public Function Flavors_SearchTree(ByVal MyWhere As String, ByVal MyOrder As String, ByVal CompID As Integer, ByVal BranchID As Integer, ByVal CatID As Integer)
        Dim MyWhere2 As String = " where 1=1"
        MyWhere2 = MyWhere2 & MyWhere

        Dim Params(1) As Object
        Params(0) = MyWhere2
        Params(1) = MyOrder
        Dim DS As DataSet
        Dim StrSql As String = "Select F.P_ID FROM Flavors F 
INNER JOIN products P on P.P_ID=F.P_ID and P.CompID=F.CompID and P.BranchID=F.BranchID
where P.P_SubCat_No= " & CatID & " and  F.CompID = " & CompID & "  and  F.BranchID = " & BranchID & " GROUP BY F.P_ID"
        DS = ExecuteDataset(ConStr, CommandType.Text, StrSql)
        Return DS
    End Function
    ''' <summary>
    ''' Lists each subcategory number, aliased CatID, that has at least one product with flavors in
    ''' the company and branch. The join matches products on P_ID, company and branch together.
    ''' </summary>
    Public Function Flavors_SearchTreeCat(ByVal MyWhere As String, ByVal MyOrder As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim MyWhere2 As String = " where 1=1"
        MyWhere2 = MyWhere2 & MyWhere

        Dim Params(1) As Object
        Params(0) = MyWhere2
        Params(1) = MyOrder
        Dim DS As DataSet
        Dim StrSql As String = "SELECT DISTINCT P_SubCat_No as CatID FROM Flavors F
inner join products P on P.P_ID=F.P_ID and P.CompID=F.CompID and P.BranchID=F.BranchID where F.CompID = " & CompID & "  and  F.BranchID = " & BranchID & " "
        DS = ExecuteDataset(ConStr, CommandType.Text, StrSql)
        Return DS
    End Function
    ''' <summary>
    ''' Lists the distinct F_Layer values among flavors matching MyWhere. For example, MyWhere " and
    ''' P_ID = N'X'" yields one row per layer defined for that product.
    ''' </summary>
    Public Function Flavors_LayerForProduct(ByVal MyWhere As String, ByVal MyOrder As String)
        Dim MyWhere2 As String = " where 1=1"
        MyWhere2 = MyWhere2 & MyWhere
        Dim Params(1) As Object
        Params(0) = MyWhere2
        Params(1) = MyOrder
        Dim DS As DataSet
        Dim StrSql As String = "SELECT DISTINCT F_Layer FROM Flavors "
        StrSql = StrSql & MyWhere2
        DS = ExecuteDataset(ConStr, CommandType.Text, StrSql)
        Return DS
    End Function

    ''' <summary>
    ''' Builds a WHERE clause as text and passes it to sp_PublicFlavors_Delete as the procedure's
    ''' value. A Nothing P_ID becomes an empty string, and single quotes are doubled inside the N''
    ''' Unicode literal. For example, P_ID A'1, layer 2, company 1 and branch 3 give " where
    ''' P_ID=N'A''1' And F_Layer=2 and  CompID = 1 And BranchID = 3".
    ''' </summary>
    Public Function PublicFlavors_Delete(ByVal P_ID As String, ByVal F_Layer As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        Dim MyWhere As String = " where P_ID=N'" & If(P_ID, String.Empty).Replace("'", "''") & "' And F_Layer=" & F_Layer & " and  CompID = " & CompID & " And BranchID = " & BranchID

        Try
            ExecuteNonQuery(ConStr, "sp_PublicFlavors_Delete", MyWhere)
            ' Success returns SaveType.Deleted (5) regardless of how many rows the procedure
            ' removed; any exception returns SaveType.RetarnError (99).
            Return SaveType.Deleted
        Catch ex As Exception
            Return SaveType.RetarnError
        End Try
    End Function

    ''' <summary>
    ''' Delegates to GMod.GetMaxNo for the next number within the company and branch. On any
    ''' exception, SaveType.RetarnError (99) is returned in its place.
    ''' </summary>
    Public Function FlavorGetMaxNo(ByVal TabelName As String, ByVal FeildName As String, ByVal WhereSatement As String, ByVal CompID As Integer, ByVal BranchID As Integer)
        Dim MyReturn
        Try
            MyReturn = GMod.GetMaxNo(TabelName, FeildName, WhereSatement, CompID, BranchID)
        Catch ex As Exception
            MyReturn = SaveType.RetarnError
        End Try
        Return MyReturn
    End Function

    ''' <summary>
    ''' Runs one T-SQL batch in several steps. It splits the ExtraLevel list stored on flavor F_ID,
    ''' finds the other flavors whose F_ADesc matches those listed flavors, and rebuilds a
    ''' per-product ExtraLevel list from them. That list is then written to every other flavor
    ''' sharing F_ID's own description. Errors propagate to the caller after the connection closes.
    ''' </summary>
    Public Function OtherLevel_Update(ByVal F_ID As Integer, ByVal F_ADesc As String, ByVal F_EDesc As String)
        Dim Connection As New SqlConnection(ConStr)
        Dim Result As Boolean = False
        Try

            Dim Command As New SqlCommand
            Dim Adapter As New SqlDataAdapter
            Command.Connection = Connection
            ' Example: flavor 10 has ExtraLevel "3,4", and flavors 3 and 4 are named Small and
            ' Large. If product P2 has flavors 21 Small and 22 Large, #tbl4 holds P2 with "21,22".
            ' STUFF strips the leading comma from ",21,22", and P2's rows that share flavor 10's
            ' description receive "21,22".
            Command.CommandText = "
                                            SELECT CAST(items AS INT) as F_ID  into #tbl
                                            FROM Split((SELECT ExtraLevel FROM Flavors WHERE F_ID = @F_ID), ',');

                                            select Flavors.* into #tbl2 from #tbl INNER JOIN Flavors ON #tbl.F_ID = Flavors.F_ID
                                            select * into #tbl3 from Flavors where F_ADesc in (select F_ADesc from #tbl2 ) and F_ID not in (select F_ID from #tbl2 )

                                            SELECT 
                                                P_ID, 
                                                STUFF((
                                                    SELECT ',' + CAST(F_ID AS NVARCHAR)
                                                    FROM #tbl3 t2
                                                    WHERE t2.P_ID = t1.P_ID 
                                                    ORDER BY F_ID
                                                    FOR XML PATH(''), TYPE
                                                ).value('.', 'NVARCHAR(MAX)'), 1, 1, '') AS ExtraLevel
                                            into #tbl4 FROM #tbl3 t1
                                            GROUP BY P_ID
                                            ORDER BY P_ID 

                                            UPDATE f
                                            SET f.ExtraLevel = t.ExtraLevel
                                            FROM Flavors f
                                            INNER JOIN #tbl4  t ON f.P_ID = t.P_ID 
                                                where f.F_ADesc in (select  F_ADesc from Flavors where F_ID =@F_ID) and f.F_ID  <> @F_ID
                                                drop table #tbl,#tbl2 ,#tbl3,#tbl4 
   "


            Command.Parameters.AddWithValue("@F_ID", F_ID)
            Command.Parameters.AddWithValue("@F_ADesc", F_ADesc)
            Command.Parameters.AddWithValue("@F_EDesc", F_EDesc)

            Adapter.SelectCommand = Command

            Connection.Open()
            Command.ExecuteNonQuery()
            ' Reached only when the batch ran without an exception, so True means the statements
            ' executed, not that any row changed.
            Result = True
        Finally
            Connection.Close()
        End Try
        Return Result
    End Function

    ''' <summary>Changes a flavor row; company and branch stay as stored.</summary>
    Public Function Flavors_Update(ByVal F_ID As Integer, ByVal P_ID As String, ByVal F_Layer As Integer, ByVal F_ADesc As String, ByVal F_EDesc As String, ByVal F_Cost As Double, ByVal F_IsActive As Boolean,
                                   ByVal F_IsVisible As Boolean, ByVal F_ImagePath As String, ByVal F_Min_Qnty As Integer, ByVal F_Max_Qnty As Integer, ByVal F_Current_Qnty As Integer, ByVal F_Points As Integer,
                                   ByVal F_Price As Double, ByVal F_IsAnotherItem As Boolean, ByVal F_Barcode As String, ByVal ShowInPurchases As Integer, ByVal RequiredFlavor As Integer, ByVal MaximumFlavor As Integer) As Boolean
        ' The row is matched on F_ID alone; CompID, BranchID and ExtraLevel are not in the SET
        ' list and keep their stored values. Arguments go to ExecCount as name/value pairs, and
        ' the method returns True only when ExecCount's result exceeds zero.
        Return ExecCount("UPDATE Flavors SET P_ID = @P_ID, F_Layer = @F_Layer, F_ADesc = @F_ADesc, F_EDesc = @F_EDesc, F_Cost = @F_Cost, F_IsActive = @F_IsActive, F_IsVisible = @F_IsVisible, " &
                         "F_ImagePath = @F_ImagePath, F_Min_Qnty = @F_Min_Qnty, F_Max_Qnty = @F_Max_Qnty, F_Current_Qnty = @F_Current_Qnty, F_Points = @F_Points, F_Price = @F_Price, " &
                         "F_IsAnotherItem = @F_IsAnotherItem, F_Barcode = @F_Barcode, ShowInPurchases = @ShowInPurchases, RequiredFlavor = @RequiredFlavor, MaximumFlavor = @MaximumFlavor WHERE F_ID = @F_ID",
                         "@F_ID", F_ID, "@P_ID", P_ID, "@F_Layer", F_Layer, "@F_ADesc", F_ADesc, "@F_EDesc", F_EDesc, "@F_Cost", F_Cost, "@F_IsActive", F_IsActive, "@F_IsVisible", F_IsVisible,
                         "@F_ImagePath", F_ImagePath, "@F_Min_Qnty", F_Min_Qnty, "@F_Max_Qnty", F_Max_Qnty, "@F_Current_Qnty", F_Current_Qnty, "@F_Points", F_Points, "@F_Price", F_Price,
                         "@F_IsAnotherItem", F_IsAnotherItem, "@F_Barcode", F_Barcode, "@ShowInPurchases", ShowInPurchases, "@RequiredFlavor", RequiredFlavor, "@MaximumFlavor", MaximumFlavor) > 0
    End Function

    Public Function Flavors_Delete(ByVal F_ID As Integer) As Integer
        ' Any result of zero or more maps to SaveType.Deleted, so an F_ID with no row also reports
        ' Deleted. Only a negative result gives RetarnError.
        Return If(ExecCount("DELETE FROM Flavors WHERE F_ID = @F_ID", "@F_ID", F_ID) >= 0, SaveType.Deleted, SaveType.RetarnError)
    End Function

    ''' <summary>The subcategories whose products have flavors; MyWhere and MyOrder are SQL text as for Flavors_Search.</summary>
    Public Function Flavors_SelectSubCat(ByVal MyWhere As String, ByVal MyOrder As String) As DataSet
        ' MyWhere is appended after "where 1=1" and must begin with a connector such as " and".
        ' MyOrder follows it verbatim, for example "ORDER BY SubCategories.Sub_Cat_ADesc".
        Dim DS As New DataSet
        ' Here flavors are joined to products through Products.P_Barcode, and DISTINCT leaves one
        ' row per subcategory. The query is not filtered by company or branch unless MyWhere adds
        ' that.
        DS.Tables.Add(Fill("SELECT DISTINCT SubCategories.Sub_Cat_ID, SubCategories.Sub_Cat_ADesc, SubCategories.Sub_Cat_EDesc FROM SubCategories " &
                           "INNER JOIN Products ON Products.P_SubCat_No = SubCategories.Sub_Cat_ID INNER JOIN Flavors ON Flavors.P_ID = Products.P_Barcode where 1=1 " & MyWhere & " " & MyOrder))
        Return DS
    End Function

End Class
