' Keeps a table of links from a product barcode (P_Barcod) to component barcodes (Barcod_Altrat),
' each with a Quntity and Sub_Cat_ID, and keeps the parent product's P_Cost in step with those
' links. The stand-alone writers each open a connection from ConStr, run one SQL batch and return
' a Boolean that is False on any exception. addAltrativProduct and the OnOpenConniction readers
' instead run on a connection and transaction the caller supplies, so they can join a larger unit
' of work. The readers return DataTables filled by SqlDataAdapter, which opens and closes a closed
' connection itself. Most queries scope rows by CompID and BranchID, and several treat BranchID -1
' as every branch.
Imports System.Data.SqlClient

Public Class RelatedMaterialOfProductDataAcces

    ''' <summary>
    ''' Adds one link and raises the parent's P_Cost by the component's P_Cost times Quntity. For
    ''' example, a component costing 2.5 with Quntity 4 adds 10 to the parent. A component with no
    ''' P_Id match adds 0 through ISNULL. Each call adds its own share again, so P_Cost reflects the
    ''' sum of all links added this way.
    ''' </summary>
    Public Shared Function addBarcod(ByVal P_Barcod As String, ByVal Barcod_Altrat As String, ByVal Quntity As Double, ByVal Sub_Cat_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        cmd.Connection = conn
        ' The batch holds two statements, and ExecuteNonQuery runs them in order: the cost UPDATE
        ' first, then the INSERT of the link row.
        cmd.CommandText = " UPDATE Products Set P_Cost = P_Cost + ISNULL((SELECT P_Cost FROM Products WHERE P_Id = @Barcod_Altrat),0) * @Quntity" & vbCrLf &
"WHERE (P_Id = @P_Barcod) and CompID = @CompID and  BranchID = @BranchID" & vbCrLf &
"INSERT INTO Altratv_item_of_prodact  (P_Barcod, Barcod_Altrat, Quntity, Sub_Cat_ID,CompID,BranchID) VALUES     (@P_Barcod,@Barcod_Altrat,@Quntity, @Sub_Cat_ID,@CompID,@BranchID)"
        cmd.Parameters.AddWithValue("@P_Barcod", P_Barcod)
        cmd.Parameters.AddWithValue("@Barcod_Altrat", Barcod_Altrat)
        cmd.Parameters.AddWithValue("@Quntity", Quntity)
        cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            ' A new SqlConnection starts closed, so this only matters if the object were reused;
            ' closing first lets Open run without an error on an already open connection.
            If (conn.State = ConnectionState.Open) Then
                conn.Close()
            End If
            conn.Open()
            cmd.ExecuteNonQuery()
            ' done becomes True only after both statements have run. The empty Catch swallows
            ' connection and SQL errors, so the caller sees nothing but False.
            done = True
        Catch
        Finally
            If (conn.State = ConnectionState.Open) Then
                conn.Close()
            End If
        End Try
        cmd.Dispose()
        conn.Dispose()
        Return done
    End Function
    ''' <summary>
    ''' Sets the parent's P_Cost to 0 and deletes every link row of that parent for the company and
    ''' branch. The cost reset matches on P_Id alone. The result is the Boolean done boxed as
    ''' Object, and it is True even when no rows matched.
    ''' </summary>
    Public Shared Function DeleteBarcod(ByVal P_Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        cmd.Connection = conn
        cmd.CommandText = "UPDATE Products Set P_Cost = 0 WHERE (P_Id = @P_Barcod) DELETE FROM  Altratv_item_of_prodact WHERE (P_Barcod = @P_Barcod) and  BranchID= @BranchID and  CompID = @CompID "

        cmd.Parameters.AddWithValue("@P_Barcod", P_Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            If (conn.State = ConnectionState.Open) Then
                conn.Close()
            End If
            conn.Open()
            cmd.ExecuteNonQuery()
            done = True
        Catch
        Finally
            If (conn.State = ConnectionState.Open) Then
                conn.Close()
            End If
        End Try
        cmd.Dispose()
        conn.Dispose()
        Return done
    End Function
    ''' <summary>
    ''' Lists a parent's components together with both products' P_ADesc. The LEFT JOINs keep link
    ''' rows whose product rows are missing, with NULL names in that case. Note the aliases:
    ''' Barcod_Altrat holds the component's name and Barcod holds its barcode. Fill opens and closes
    ''' the connection itself.
    ''' </summary>
    Public Shared Function selectBarcod(ByVal P_Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = "SELECT p1.P_ADesc AS Product, a.P_Barcod, p2.P_ADesc AS Barcod_Altrat, a.Quntity, a.Barcod_Altrat AS Barcod, a.Sub_Cat_ID FROM Altratv_item_of_prodact a LEFT JOIN Products p1 ON a.P_Barcod = p1.P_Barcode AND a.BranchID = p1.BranchID AND a.CompID = p1.CompID LEFT JOIN Products p2 ON a.Barcod_Altrat = p2.P_Barcode AND a.BranchID = p2.BranchID AND a.CompID = p2.CompID WHERE a.P_Barcod = @P_Barcod AND (a.BranchID = @BranchID or @BranchID=-1) AND a.CompID = @CompID;"

        cmd.Parameters.AddWithValue("@P_Barcod", P_Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Lists each distinct parent barcode with its P_ADesc, found by a correlated subquery per row.
    ''' If more than one product shares a barcode in the same branch and company, SQL Server raises
    ''' an error because the subquery returns more than one value.
    ''' </summary>
    Public Shared Function GetProduct(ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = "SELECT DISTINCT  P_Barcod ,(SELECT P_ADesc FROM Products " & vbCrLf &
"WHERE (P_Barcode = a.P_Barcod and BranchID=a.BranchID and CompID=a.CompID)) AS product FROM Altratv_item_of_prodact a where (BranchID=@BranchID or @BranchID=-1 ) and CompID=@CompID"
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' The argument is compared with Barcod_Altrat, so this returns the links in which the given
    ''' barcode is the component. The INNER JOIN drops links that have no matching product row, and
    ''' BranchID -1 has no special meaning here.
    ''' </summary>
    Public Shared Function GetSubProduct(ByVal P_Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = "SELECT p.P_ADesc AS Subproduct, a.Quntity, a.Barcod_Altrat, a.Sub_Cat_ID FROM Altratv_item_of_prodact a INNER JOIN Products p     ON a.Barcod_Altrat = p.P_Barcode     AND a.BranchID = p.BranchID     AND a.CompID = p.CompID WHERE a.Barcod_Altrat = @P_Barcod and a.BranchID= @BranchID and a.CompID = @CompID "
        cmd.Parameters.AddWithValue("@P_Barcod", P_Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Runs on the caller's open connection and pending transaction. Unlike GetSubProduct, it
    ''' filters on P_Barcod, so it returns the given parent's components. The command must carry
    ''' tra, because SqlClient rejects a command that runs on a connection with a pending local
    ''' transaction without it. Fill leaves an already open connection open, and Subproduct is NULL
    ''' when no product matches.
    ''' </summary>
    Public Shared Function GetSubProductOnOpenConniction(ByVal conn As SqlConnection, ByVal tra As SqlTransaction, ByVal P_Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.Transaction = tra
        cmd.CommandText = "SELECT     (SELECT     P_ADesc FROM Products  WHERE (P_Barcode = Altratv_item_of_prodact.Barcod_Altrat) and Products.BranchID= @BranchID and Products.CompID = @CompID ) AS Subproduct, Quntity,Barcod_Altrat, Sub_Cat_ID  FROM Altratv_item_of_prodact WHERE (P_Barcod = @P_Barcod) and Altratv_item_of_prodact.BranchID= @BranchID and Altratv_item_of_prodact.CompID = @CompID  "

        cmd.Parameters.AddWithValue("@P_Barcod", P_Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Inserts one SlaveAltrativProduct row inside the caller's transaction. It neither opens,
    ''' closes nor disposes conn and does not commit, so the caller decides whether to commit or
    ''' roll back after a False result.
    ''' </summary>
    Public Shared Function addAltrativProduct(ByVal Inv_No As Integer, ByVal Item_Barcode As String, ByVal Unit_Price As Double, ByVal Qty As Double,
                                              ByVal Item_Cost As Double, ByVal Tax_Per As Double,
                                              ByVal serial As Boolean, ByVal Products_Desc As String, ByVal Service_Per As Double, ByVal Sub_Cat_ID As Integer,
                                              ByVal Sell_Price As Double, ByVal Barcod As String, ByVal conn As SqlConnection, ByVal tra As SqlTransaction,
                                              ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        cmd.Connection = conn
        cmd.CommandText = "INSERT INTO SlaveAltrativProduct(Inv_No, Item_Barcode, Unit_Price, Qty, Item_Cost, Tax_Per, serial, Service_Per, Sub_Cat_ID, Sell_Price, Barcod, Products_Desc,BranchID,CompID)" &
                                                  "VALUES     (@Inv_No,@Item_Barcode,@Unit_Price,@Qty,@Item_Cost,@Tax_Per,@serial,@Service_Per,@Sub_Cat_ID,@Sell_Price,@Barcod,@Products_Desc,@BranchID,@CompID)"
        cmd.Parameters.AddWithValue("@Inv_No", Inv_No)
        cmd.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
        cmd.Parameters.AddWithValue("@Unit_Price", Unit_Price)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@Item_Cost", Item_Cost)
        cmd.Parameters.AddWithValue("@Tax_Per", Tax_Per)
        cmd.Parameters.AddWithValue("@serial", serial)
        cmd.Parameters.AddWithValue("@Products_Desc", Products_Desc)
        cmd.Parameters.AddWithValue("@Service_Per", Service_Per)
        cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        cmd.Parameters.AddWithValue("@Sell_Price", Sell_Price)
        cmd.Parameters.AddWithValue("@Barcod", Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Dim RowAffected As Integer = 0
        Try
            cmd.Transaction = tra
            cmd.ExecuteNonQuery()
            ' RowAffected is set to 1 whenever ExecuteNonQuery returns without throwing, not taken
            ' from its row count. CBool then turns 1 into True and 0 into False.
            RowAffected = 1

        Catch ex As Exception
            RowAffected = 0
        Finally
            cmd.Dispose()

        End Try
        Return CBool(RowAffected)
    End Function
    ''' <summary>
    ''' Deletes every link in which the barcode is the component, within the company and branch. No
    ''' parent's P_Cost is changed. Returns True whenever the statement ran, even if nothing
    ''' matched.
    ''' </summary>
    Public Shared Function DeleteAltrativeBarcod(ByVal Barcod_Altrat As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        cmd.Connection = conn
        cmd.CommandText = "DELETE FROM  Altratv_item_of_prodact WHERE (Barcod_Altrat = @Barcod_Altrat) and BranchID =@BranchID  and CompID=@CompID"

        cmd.Parameters.AddWithValue("@Barcod_Altrat", Barcod_Altrat)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try

            If (conn.State = ConnectionState.Open) Then
                conn.Close()
            End If
            conn.Open()
            cmd.ExecuteNonQuery()
            done = True
        Catch
        Finally
            If (conn.State = ConnectionState.Open) Then
                conn.Close()
            End If
        End Try
        cmd.Dispose()
        conn.Dispose()
        Return done
    End Function
    ''' <summary>
    ''' Finds the parents that use a given component. Both joins match on P_ID, not P_Barcode, and
    ''' the INNER JOINs drop links lacking either product. The P_ADesc and P_EDesc columns describe
    ''' the parent; the Small* columns describe the component.
    ''' </summary>
    Public Shared Function selectProduct_ByBarcodAltrative(ByVal Barcod_Altrat As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = "SELECT Altratv_item_of_prodact.P_Barcod, Altratv_item_of_prodact.Barcod_Altrat, Altratv_item_of_prodact.Quntity, Altratv_item_of_prodact.Sub_Cat_ID, Products_1.P_ADesc, Products_1.P_EDesc, Products.P_ADesc AS SmallItemAr, Products.P_EDesc AS SmallItemEn, Products.P_SubCat_No AS SmallP_SubCat_No FROM Altratv_item_of_prodact INNER JOIN Products AS Products_1 ON Altratv_item_of_prodact.P_Barcod = Products_1.P_ID INNER JOIN Products ON Altratv_item_of_prodact.Barcod_Altrat = Products.P_ID WHERE     (Barcod_Altrat = @Barcod_Altrat)AND (Altratv_item_of_prodact.BranchID = @BranchID or @BranchID=-1) AND Altratv_item_of_prodact.CompID = @CompID"
        cmd.Parameters.AddWithValue("@Barcod_Altrat", Barcod_Altrat)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Same columns and joins as selectProduct_ByBarcodAltrative, but the filter is on the parent
    ''' side, so this lists the components of the barcode given.
    ''' </summary>
    Public Shared Function selectRelatedProductByBarcod(ByVal Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = "SELECT Altratv_item_of_prodact.P_Barcod, Altratv_item_of_prodact.Barcod_Altrat, Altratv_item_of_prodact.Quntity, Altratv_item_of_prodact.Sub_Cat_ID, Products_1.P_ADesc, Products_1.P_EDesc, Products.P_ADesc AS SmallItemAr, Products.P_EDesc AS SmallItemEn, Products.P_SubCat_No AS SmallP_SubCat_No FROM Altratv_item_of_prodact INNER JOIN Products AS Products_1 ON Altratv_item_of_prodact.P_Barcod = Products_1.P_ID INNER JOIN Products ON Altratv_item_of_prodact.Barcod_Altrat = Products.P_ID WHERE (P_Barcod = @P_Barcod) AND (Altratv_item_of_prodact.BranchID = @BranchID or @BranchID=-1) AND Altratv_item_of_prodact.CompID = @CompID"
        cmd.Parameters.AddWithValue("@P_Barcod", Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the parent's P_SubCat_No once per link row, so a parent with three components yields
    ''' three equal rows. The join on P_Barcode ignores branch and company, so products that share a
    ''' barcode across branches multiply the rows further.
    ''' </summary>
    Public Shared Function selectSubGroup_ByBarcodAltrative(ByVal P_Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Object
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = " SELECT     Products.P_SubCat_No FROM         Altratv_item_of_prodact INNER JOIN     Products ON Altratv_item_of_prodact.P_Barcod = Products.P_Barcode WHERE     (Altratv_item_of_prodact.P_Barcod = @P_Barcod) AND (Altratv_item_of_prodact.CompID = @CompID) AND (Altratv_item_of_prodact.BranchID=@BranchID OR @BranchID=-1)"

        cmd.Parameters.AddWithValue("@P_Barcod", P_Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt

    End Function

    ''' <summary>
    ''' Returns the links in which the barcode is the component, with each row's parent P_Barcod.
    ''' Subproduct is the component's own name, repeated on every row. It is NULL when no product in
    ''' that branch and company has the barcode.
    ''' </summary>
    Public Shared Function GetSubProductBarcod_Altrat(ByVal Barcod_Altrat As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = "SELECT (SELECT P_ADesc FROM Products  WHERE (P_Barcode = Altratv_item_of_prodact.Barcod_Altrat) and Products.BranchID = @BranchID and Products.CompID = @CompID ) AS Subproduct, Quntity,Barcod_Altrat, " & vbCrLf &
"Sub_Cat_ID, P_Barcod  FROM Altratv_item_of_prodact WHERE (Barcod_Altrat = @Barcod_Altrat) and Altratv_item_of_prodact.BranchID = @BranchID and Altratv_item_of_prodact.CompID = @CompID "

        cmd.Parameters.AddWithValue("@Barcod_Altrat", Barcod_Altrat)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the component rows of the parent, not a number; a count comes from the table's
    ''' Rows.Count.
    ''' </summary>
    Public Shared Function GetSubProductBarcodCount(ByVal Barcod As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Dim conn As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.CommandText = "SELECT     (SELECT P_ADesc FROM Products  WHERE (P_Barcode = Altratv_item_of_prodact.Barcod_Altrat) and Products.BranchID = @BranchID and Products.CompID = @CompID) AS Subproduct, Quntity,Barcod_Altrat, Sub_Cat_ID, P_Barcod  FROM Altratv_item_of_prodact WHERE (P_Barcod = @P_Barcod) and Altratv_item_of_prodact.BranchID = @BranchID and Altratv_item_of_prodact.CompID = @CompID "

        cmd.Parameters.AddWithValue("@P_Barcod", Barcod)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Transactional form of GetSubProductBarcod_Altrat. It runs on the caller's open connection,
    ''' with tra set for the reason given at GetSubProductOnOpenConniction, and leaves the
    ''' connection open.
    ''' </summary>
    Public Shared Function GetSubProductBarcod_AltratOnOpenConniction(ByVal conn As SqlConnection, ByVal tra As SqlTransaction, ByVal Barcod_Altrat As String, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable

        Dim cmd As New SqlCommand
        Dim done As Boolean = False
        Dim dt As New DataTable
        Dim adp As New SqlDataAdapter
        cmd.Connection = conn
        cmd.Transaction = tra
        cmd.CommandText = "SELECT (SELECT P_ADesc FROM Products  " & vbCrLf &
"WHERE (P_Barcode = Altratv_item_of_prodact.Barcod_Altrat) and Products.BranchID = @BranchID and Products.CompID = @CompID ) AS Subproduct, Quntity,Barcod_Altrat, Sub_Cat_ID, P_Barcod  FROM Altratv_item_of_prodact WHERE     (Barcod_Altrat = @Barcod_Altrat)  and Altratv_item_of_prodact.BranchID = @BranchID and Altratv_item_of_prodact.CompID = @CompID "


        cmd.Parameters.AddWithValue("@Barcod_Altrat", Barcod_Altrat)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        adp.SelectCommand = cmd
        adp.Fill(dt)
        Return dt
    End Function

    ''' <summary>Changes the quantity of a part of a product; the product's cost moves by the change times the part's cost.</summary>
    Public Shared Function updateBorcod(ByVal P_Barcod As Object, ByVal Barcod_Altrat As Object, ByVal Quntity As Object, ByVal Sub_Cat_ID As Object) As Boolean
        ' The old Quntity is read by the first UPDATE before the second UPDATE overwrites it, so
        ' the two statements must stay in this order. For example, a component cost of 3, an old
        ' Quntity of 2 and a new one of 5 add 3 * (5 - 2) = 9 to P_Cost. Without an existing link,
        ' ISNULL counts the old quantity as 0 and the second UPDATE changes nothing. The result is
        ' True when ExecCount returns more than 0.
        Return ExecCount("UPDATE Products SET P_Cost = P_Cost + (SELECT ISNULL(P_Cost, 0) FROM Products WHERE P_Id = @Barcod_Altrat) * " &
                         "(@Quntity - ISNULL((SELECT Quntity FROM Altratv_item_of_prodact WHERE P_Barcod = @P_Barcod AND Barcod_Altrat = @Barcod_Altrat), 0)) WHERE P_Id = @P_Barcod; " &
                         "UPDATE Altratv_item_of_prodact SET Quntity = @Quntity, Sub_Cat_ID = @Sub_Cat_ID WHERE P_Barcod = @P_Barcod AND Barcod_Altrat = @Barcod_Altrat",
                         "@P_Barcod", P_Barcod, "@Barcod_Altrat", Barcod_Altrat, "@Quntity", Quntity, "@Sub_Cat_ID", Sub_Cat_ID) > 0
    End Function

    ''' <summary>The parts of a product with their quantity in the store.</summary>
    Public Shared Function GetSubProductStore(ByVal P_Barcod As String, ByVal StoreNo As Integer) As DataTable
        ' The LEFT JOIN gives StoreQty 0 to components with no MultiStoreQuantity row for that
        ' store. The link has no CompID or BranchID filter, so links from every company and branch
        ' for that parent barcode are returned.
        Return Fill("SELECT p.P_ADesc AS Subproduct, a.Quntity, a.Barcod_Altrat, a.Sub_Cat_ID, ISNULL(m.P_Current_Qnty, 0) AS StoreQty FROM Altratv_item_of_prodact a " &
                    "INNER JOIN Products p ON a.Barcod_Altrat = p.P_Barcode AND a.BranchID = p.BranchID AND a.CompID = p.CompID " &
                    "LEFT JOIN MultiStoreQuantity m ON m.ProductNo = p.P_ID AND m.StoreNo = @StoreNo WHERE a.P_Barcod = @P_Barcod", "@P_Barcod", P_Barcod, "@StoreNo", StoreNo)
    End Function

End Class
