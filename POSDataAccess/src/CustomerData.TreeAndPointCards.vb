''' <summary>
''' The customer tree (Customers_Tree: one node per customer under its main customer) and its
''' settings (CustTree_Settinge), the call-centre branch of a customer and a points card opened
''' with a starting count.
''' </summary>
Partial Public Class CustomerData

    ''' <summary>The tree rows of one customer.</summary>
    Public Shared Function SelectCustomer_Tree(ByVal Sub_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        Return Fill("SELECT * FROM Customers_Tree WHERE Sub_ID = @Sub_ID AND CompID = @CompID AND BranchID = @BranchID", "@Sub_ID", Sub_ID, "@CompID", CompID, "@BranchID", BranchID)
    End Function

    Public Shared Function SelectCustomer_TreeAll(ByVal CompID As Integer, ByVal BranchID As Integer) As DataTable
        ' The LEFT JOIN keeps tree rows whose Sub_ID has no matching customer, with Cust_Name then
        ' NULL. The join matches on company but not branch. Ordering by Tree_ID then Level_ID puts
        ' each tree's rows together, lower levels first.
        Return Fill("SELECT Customers_Tree.*, Customers.Cust_Name FROM Customers_Tree LEFT JOIN Customers ON Customers.Cust_ID = Customers_Tree.Sub_ID AND Customers.CompID = Customers_Tree.CompID " &
                    "WHERE Customers_Tree.CompID = @CompID AND Customers_Tree.BranchID = @BranchID ORDER BY Customers_Tree.Tree_ID, Customers_Tree.Level_ID", "@CompID", CompID, "@BranchID", BranchID)
    End Function

    ''' <summary>The next tree row ID.</summary>
    Public Shared Function Max_treeID(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer
        ' ISNULL turns the NULL MAX of an empty company and branch into 0, so the first ID is 1.
        ' If the highest ID is 7, the result is 8. IDs are counted per company and branch, not
        ' across the table.
        Return CInt(Scalar("SELECT ISNULL(MAX(ID), 0) + 1 FROM Customers_Tree WHERE CompID = @CompID AND BranchID = @BranchID", "@CompID", CompID, "@BranchID", BranchID))
    End Function

    Public Shared Function InsertCustomerTree(ByVal ID As Integer, ByVal Sub_ID As Integer, ByVal Level_ID As Integer, ByVal Main_ID As Integer, ByVal Tree_ID As Integer, ByVal Node_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        ' ID is stored exactly as given, so callers take it from Max_treeID first. The result is
        ' True only when ExecCount returns a positive count.
        Return ExecCount("INSERT INTO Customers_Tree (ID, Sub_ID, Level_ID, Main_ID, Tree_ID, Node_ID, CompID, BranchID) VALUES (@ID, @Sub_ID, @Level_ID, @Main_ID, @Tree_ID, @Node_ID, @CompID, @BranchID)",
                         "@ID", ID, "@Sub_ID", Sub_ID, "@Level_ID", Level_ID, "@Main_ID", Main_ID, "@Tree_ID", Tree_ID, "@Node_ID", Node_ID, "@CompID", CompID, "@BranchID", BranchID) > 0
    End Function

    Public Shared Function UpdateCustomerTree(ByVal ID As Integer, ByVal Sub_ID As Integer, ByVal Level_ID As Integer, ByVal Main_ID As Integer, ByVal Tree_ID As Integer, ByVal Node_ID As String, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        ' The row is found by Sub_ID, CompID and BranchID, and Sub_ID itself is never changed. ID
        ' is overwritten with the value passed in. If no row matches, ExecCount returns 0 and the
        ' result is False.
        Return ExecCount("UPDATE Customers_Tree SET ID = @ID, Level_ID = @Level_ID, Main_ID = @Main_ID, Tree_ID = @Tree_ID, Node_ID = @Node_ID WHERE Sub_ID = @Sub_ID AND CompID = @CompID AND BranchID = @BranchID",
                         "@ID", ID, "@Sub_ID", Sub_ID, "@Level_ID", Level_ID, "@Main_ID", Main_ID, "@Tree_ID", Tree_ID, "@Node_ID", Node_ID, "@CompID", CompID, "@BranchID", BranchID) > 0
    End Function

    Public Shared Function DeletCustomerTree(ByVal Sub_ID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        ' The test is >= 0, so the result is True even when no row was deleted. The insert and
        ' update methods return False in that case.
        Return ExecCount("DELETE FROM Customers_Tree WHERE Sub_ID = @Sub_ID AND CompID = @CompID AND BranchID = @BranchID", "@Sub_ID", Sub_ID, "@CompID", CompID, "@BranchID", BranchID) >= 0
    End Function

    Public Shared Function GetAll_CustomerTree() As DataTable
        ' No company or branch filter is applied, so tree rows from every company and branch come
        ' back. They use the same ordering as SelectCustomer_TreeAll.
        Return Fill("SELECT * FROM Customers_Tree ORDER BY Tree_ID, Level_ID")
    End Function

    Public Shared Function InsertCustomerTree_Setting(ByVal Sub_ID As Integer, ByVal Level As Integer, ByVal Main_ID As Integer, ByVal NodeID As String, ByVal Up_Tolevel As Integer, ByVal Level1 As Double, ByVal Level2 As Double,
                                                      ByVal Level3 As Double, ByVal Level4 As Double, ByVal Level5 As Double, ByVal All_level As Double, ByVal G_St As Integer, ByVal P_St As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        ' The Sub_ID argument is written to the Cust_ID column. Level1 to Level5 and All_level are
        ' stored as Doubles without any check.
        Return ExecCount("INSERT INTO CustTree_Settinge (Cust_ID, Level, Main_ID, NodeID, Up_Tolevel, Level1, Level2, Level3, Level4, Level5, All_level, G_St, P_St, CompID, BranchID) " &
                         "VALUES (@Cust_ID, @Level, @Main_ID, @NodeID, @Up_Tolevel, @Level1, @Level2, @Level3, @Level4, @Level5, @All_level, @G_St, @P_St, @CompID, @BranchID)",
                         "@Cust_ID", Sub_ID, "@Level", Level, "@Main_ID", Main_ID, "@NodeID", NodeID, "@Up_Tolevel", Up_Tolevel, "@Level1", Level1, "@Level2", Level2, "@Level3", Level3, "@Level4", Level4,
                         "@Level5", Level5, "@All_level", All_level, "@G_St", G_St, "@P_St", P_St, "@CompID", CompID, "@BranchID", BranchID) > 0
    End Function

    ''' <summary>Moves a customer's settings row under another main customer.</summary>
    Public Shared Function UpdateCustomerTree_Setting2(ByVal Cust_ID As Integer, ByVal Level As Integer, ByVal Main_ID As Integer, ByVal NodeID As String) As Boolean
        ' Only Cust_ID is matched, with no company or branch filter, so every settings row with
        ' that Cust_ID is changed. The test is >= 0, so the result is True even when no row
        ' matched.
        Return ExecCount("UPDATE CustTree_Settinge SET Level = @Level, Main_ID = @Main_ID, NodeID = @NodeID WHERE Cust_ID = @Cust_ID", "@Level", Level, "@Main_ID", Main_ID, "@NodeID", NodeID, "@Cust_ID", Cust_ID) >= 0
    End Function

    Public Shared Function UpdateCustomerBranch(ByVal custID As Integer, ByVal BranchIDCallCenter As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As Boolean
        ' Only BranchIDCallCenter changes. CompID and BranchID pick the customer's own row, while
        ' BranchIDCallCenter holds the separate call-centre branch.
        Return ExecCount("UPDATE Customers SET BranchIDCallCenter = @BranchIDCallCenter WHERE Cust_ID = @Cust_ID AND CompID = @CompID AND BranchID = @BranchID",
                         "@BranchIDCallCenter", BranchIDCallCenter, "@Cust_ID", custID, "@CompID", CompID, "@BranchID", BranchID) > 0
    End Function

    Public Shared Function AddNewPointCard(ByVal PointsCard As String, ByVal CountPoints As Decimal) As Boolean
        ' CountPoints becomes the card's starting TotalOfPoint. Nothing here checks whether
        ' PointCardNo already exists.
        Return ExecCount("INSERT INTO PointCard (PointCardNo, TotalOfPoint) VALUES (@PointCardNo, @TotalOfPoint)", "@PointCardNo", PointsCard, "@TotalOfPoint", CountPoints) > 0
    End Function
End Class
