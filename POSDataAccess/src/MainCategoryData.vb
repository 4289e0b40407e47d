Imports System.Data.SqlClient

''' <summary>
''' Data access for main categories. Every Shared method creates its own connection and command, so
''' no connection or transaction is shared between calls, and each call stands on its own.
''' </summary>
Public Class MainCategoryData

 ''' <summary>
 ''' Returns whatever SP_AddNew_MainCategory passes to RETURN. CatID has no ByVal keyword, but
 ''' VB.NET still passes it by value. Errors are rethrown after the Finally block closes the
 ''' connection.
 ''' </summary>
 Public Shared Function AddMainCategory(CatID As Integer, _
                                        ByVal CatADesc As String, _
                                        ByVal CatEDesc As String, _
                                        ByVal CompId As Integer, _
                                        ByVal BranchId As Integer) As Integer
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand
     ' Starts at 0. It is passed to AddWithValue only so that the ReturnValue parameter is typed
     ' as an integer. It is then overwritten with the procedure's result.
     Dim CatNoReturnValue As Integer
     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_AddNew_MainCategory"
     objCommand.Parameters.AddWithValue("@CatID", CatID)
     objCommand.Parameters.AddWithValue("@CatADesc", CatADesc)
     objCommand.Parameters.AddWithValue("@CatEDesc", CatEDesc)
     objCommand.Parameters.AddWithValue("@CompID", CompId)
     objCommand.Parameters.AddWithValue("@BranchID", BranchId)
     ' The parameter name has no @ because a ReturnValue parameter is matched by direction, not
     ' by name. Its initial value is never sent.
     objCommand.Parameters.AddWithValue("ReturnValue", CatNoReturnValue)
     objCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
     Try
         Con.Open()
         objCommand.ExecuteNonQuery()
         ' Read only after ExecuteNonQuery, because return and output values are filled in
         ' after the command completes.
         CatNoReturnValue = objCommand.Parameters("ReturnValue").Value
         ' A Return inside Try still runs the Finally block first, so the connection is closed
         ' before the caller gets the number. The Object from Value is converted implicitly to
         ' Integer.
         Return CatNoReturnValue
     Catch ex As Exception
         Throw
     Finally
         If Con.State = ConnectionState.Open Then
             Con.Close()
         End If
     End Try
 End Function

 ''' <summary>
 ''' Has no As clause, so it returns Object and the result is always Nothing. Any database error
 ''' reaches the caller through the rethrow.
 ''' </summary>
 Public Shared Function UpdateMainCategory(ByVal CatID As Integer, _
                                           ByVal BranchID As Integer, _
                                           ByVal CatADesc As String, _
                                           ByVal CatEDesc As String, _
                                           ByVal CompID As Integer)
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_Update_MainCategory"
     objCommand.Parameters.AddWithValue("@CatID", CatID)
     objCommand.Parameters.AddWithValue("@BranchID", BranchID)
     objCommand.Parameters.AddWithValue("@CatADesc", CatADesc)
     objCommand.Parameters.AddWithValue("@CatEDesc", CatEDesc)
     objCommand.Parameters.AddWithValue("@CompID", CompID)
     Try
         Con.Open()
         objCommand.ExecuteNonQuery()
     Catch ex As Exception
         Throw
     Finally
         If Con.State = ConnectionState.Open Then
             Con.Close()
         End If
     End Try
 End Function

 ''' <summary>
 ''' Deletes through SP_Delete_MainCategory with the same open, execute and close pattern. Any
 ''' exception is rethrown to the caller after the connection is closed.
 ''' </summary>
 Public Shared Function DeleteMainCategory(ByVal CatID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_Delete_MainCategory"
     objCommand.Parameters.AddWithValue("@CatID", CatID)
     objCommand.Parameters.AddWithValue("@CompID", CompID)
     objCommand.Parameters.AddWithValue("@BranchID", BranchID)
     Try
         Con.Open()
         objCommand.ExecuteNonQuery()
     Catch ex As Exception
         Throw
     Finally
         If Con.State = ConnectionState.Open Then
             Con.Close()
         End If
     End Try
 End Function

 ''' <summary>
 ''' Company and branch filtering happens inside the procedure.
 ''' </summary>
 Public Shared Function SelectAll_MainCategoryInformations(ByVal CompId As Integer, ByVal BranchId As Integer) As DataSet
     ' The connection is never opened here because the adapter's Fill opens and closes it. The
     ' procedure does the company and branch filtering.
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     Dim ObjDataSet As New DataSet
     Dim ObjDataAdapter As New SqlDataAdapter

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_SelectAll_MainCategoryInformations"
     objCommand.Parameters.AddWithValue("@CompID", CompId)
     objCommand.Parameters.AddWithValue("@BranchID", BranchId)
     ObjDataAdapter.SelectCommand = objCommand
     ' Fill puts each result set the procedure returns into its own table in the DataSet, named
     ' Table, Table1 and so on. Callers usually read Tables(0).
     ObjDataAdapter.Fill(ObjDataSet)

     Return ObjDataSet
 End Function

 ''' <summary>
 ''' Builds its query as parameterized text instead of calling a procedure. It returns only the ID
 ''' and both descriptions, sorted by Cat_ID. The -1 branch wildcard is applied in the SQL itself.
 ''' </summary>
 Public Shared Function SelectAll_MainCategoryOrdeByID(ByVal CompId As Integer, ByVal BranchId As Integer) As DataSet
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     Dim ObjDataSet As New DataSet
     Dim ObjDataAdapter As New SqlDataAdapter

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.Text
     ' Passing -1 as BranchId returns the company's categories from every branch.
     objCommand.CommandText = "Select Cat_ID, Cat_ADesc, Cat_EDesc From MainCategories  where CompID=@CompID  and (BranchID=@BranchID or @BranchID=-1 )Order By Cat_ID"
     objCommand.Parameters.AddWithValue("@CompID", CompId)
     objCommand.Parameters.AddWithValue("@BranchID", BranchId)
     ObjDataAdapter.SelectCommand = objCommand
     ObjDataAdapter.Fill(ObjDataSet)

     Return ObjDataSet
 End Function
 ''' <summary>
 ''' Fills a DataTable directly rather than a DataSet. A caller can check Rows.Count to see whether
 ''' Cat_ID MainID exists for that company and branch. Select * returns the columns of both joined
 ''' tables.
 ''' </summary>
 Public Shared Function Check_MainCategoryOrdeByID(ByVal CompId As Integer, ByVal BranchID As Integer, ByVal MainID As Integer) As DataTable
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     Dim ObjDataTable As New DataTable
     Dim ObjDataAdapter As New SqlDataAdapter

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.Text
     ' Because of the inner join, a category is returned only when a Branchs row with the same
     ' branch and company exists. An empty table means no such match.
     objCommand.CommandText = "Select * From MainCategories inner join Branchs on MainCategories.BranchID = Branchs.BranchNo and  MainCategories.CompID = Branchs.CompID  where MainCategories.CompID=@CompID and MainCategories.BranchID = @BranchID  and Cat_ID=@MainID Order By Cat_ID"
     objCommand.Parameters.AddWithValue("@CompID", CompId)
     objCommand.Parameters.AddWithValue("@MainID", MainID)
     objCommand.Parameters.AddWithValue("@BranchID", BranchID)
     ObjDataAdapter.SelectCommand = objCommand
     ObjDataAdapter.Fill(ObjDataTable)

     Return ObjDataTable
 End Function

 ''' <summary>
 ''' Has no company or branch filter, so it returns categories of every company, sorted by
 ''' English then Arabic description.
 ''' </summary>
 Public Shared Function SelectAll_MainCategoryOrdeByDes() As DataSet
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     Dim ObjDataSet As New DataSet
     Dim ObjDataAdapter As New SqlDataAdapter

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.Text
     ' Has no parameters, so the command text is the whole query.
     objCommand.CommandText = "Select Cat_ID, Cat_ADesc, Cat_EDesc From MainCategories Order By Cat_EDesc ASC,Cat_ADesc ASC "
     ObjDataAdapter.SelectCommand = objCommand
     ObjDataAdapter.Fill(ObjDataSet)

     Return ObjDataSet
 End Function

 ''' <summary>
 ''' Looks up one category by its ID, company and branch through a procedure. The DataSet holds
 ''' whatever rows SP_Select_MainCategoryInformations_ByID returns, which may be none.
 ''' </summary>
 Public Shared Function SelectMainCategoryInformations_ByID(ByVal CatID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     Dim ObjDataSet As New DataSet
     Dim ObjDataAdapter As New SqlDataAdapter

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_Select_MainCategoryInformations_ByID"
     objCommand.Parameters.AddWithValue("@CatID", CatID)
     objCommand.Parameters.AddWithValue("@CompID", CompID)
     objCommand.Parameters.AddWithValue("@BranchID", BranchID)
     ObjDataAdapter.SelectCommand = objCommand
     ObjDataAdapter.Fill(ObjDataSet)

     Return ObjDataSet
 End Function

 Public Shared Function SelectLastSrl_MainCategory(ByVal CompId As Integer, ByVal BranchId As Integer) As Integer
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand
     ' Starts at 0 so that AddWithValue types @CatID as an integer before it is switched to an
     ' output parameter.
     Dim MaxID As Integer
     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_GetLastSrl_MainCategory"
     ' Added with the value 0 and then switched to Output, so only the value the procedure
     ' writes back is read.
     objCommand.Parameters.AddWithValue("@CatID", MaxID)
     objCommand.Parameters("@CatID").Direction = ParameterDirection.Output
     objCommand.Parameters.AddWithValue("@CompID", CompId)
     objCommand.Parameters.AddWithValue("@BranchID", BranchId)
     Try
         Con.Open()
         ' The scalar result is discarded. The value comes from the @CatID output parameter.
         objCommand.ExecuteScalar()
         MaxID = objCommand.Parameters("@CatID").Value
         Return MaxID
     Catch ex As Exception
         Throw
     Finally
         If Con.State = ConnectionState.Open Then
             Con.Close()
         End If
     End Try
 End Function

 ''' <summary>
 ''' Returns the RETURN value of SP_CheckMainCategoryChild for the given main category, company and
 ''' branch. Unlike the other write-side methods, it swallows every exception and returns 1.
 ''' </summary>
 Public Shared Function CheckMainCatChild(ByVal MainCatNo As Integer, ByVal CompId As Integer, ByVal BranchId As Integer) As Integer

     Dim ReturnValue As Integer
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand
     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_CheckMainCategoryChild"

     objCommand.Parameters.AddWithValue("@MainCatNo", MainCatNo)
     objCommand.Parameters.AddWithValue("ReturnValue", ReturnValue)
     ' ReturnValue is added between the named inputs. Position does not matter, because inputs are
     ' bound by name and the return slot by its direction.
     objCommand.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
     objCommand.Parameters.AddWithValue("@CompID", CompId)
     objCommand.Parameters.AddWithValue("@BranchID", BranchId)
         Try
             Con.Open()
             objCommand.ExecuteNonQuery()
             ReturnValue = objCommand.Parameters("ReturnValue").Value
             Return ReturnValue
         Catch ex As Exception
             ' Any failure, including a connection error, reports 1 to the caller.
             ReturnValue = 1
             Return ReturnValue
         Finally
             If Con.State = ConnectionState.Open Then
                 Con.Close()
             End If
         End Try
 End Function

 ''' <summary>
 ''' Returns a table with MaxMainCat and MaxSubCat columns for the 'ImportItems' category pair. A
 ''' call can insert rows as a side effect, so each call may change data.
 ''' </summary>
 Public Shared Function GetLastImportItem(ByVal CompID As Integer, _
                                          ByVal BranchID As Integer) As DataTable
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand
     Dim objTable As New DataTable
     Dim objDataAdpter As New SqlDataAdapter
     objCommand.Connection = Con
     objCommand.CommandType = CommandType.Text

     ' The main-category insert has no column list, so its five values must match the declared
     ' column order of MainCategories. As an example, if the highest Cat_ID is 12, the new row
     ' gets 13, and the new subcategory then gets 13 as both Cat_No and MainCategory_ID.
     Try
         ' A single batch of three statements. It creates the 'ImportItems' main category if it
         ' is missing, then the 'ImportItems' subcategory if it is missing, then selects the
         ' pair. LIKE without wildcards compares the whole text, and the existence checks look
         ' across all companies and branches.
         objCommand.CommandText = " if not exists (select Cat_ADesc " & _
" from MainCategories where Cat_ADesc like 'ImportItems') " & _
"  insert into MainCategories " & _
" values((Select MAX(Cat_ID)+1 from MainCategories) ,'ImportItems' ,'ImportItems',@BranchID,@CompID) " & _
"  If Not exists(Select Sub_Cat_ID " & _
" from SubCategories   " & _
" where Sub_Cat_ADesc Like 'ImportItems') " & _
"   insert into SubCategories(Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc" & _
", Cat_No, MainCategory_ID, IsVisible, IsCombo, Sub_Cat_Printer" & _
", Secondary_Printer, IsVisibleInPurchases,CompID,BranchID)   " & _
" values((select MAX(Sub_Cat_ID)+1 from SubCategories)" & _
" ,'ImportItems' ," & _
"'ImportItems',  (select MAX(Cat_ID) from MainCategories where Cat_ADesc like 'ImportItems'),(select MAX(Cat_ID) " & _
"from MainCategories where Cat_ADesc like 'ImportItems'),1,0,NULL,NULL,0,@BranchID,@CompID) " & _
" Select MainCategories.Cat_ID As MaxMainCat, SubCategories.Sub_Cat_ID As MaxSubCat " & _
"  " & _
" From dbo.MainCategories INNER Join SubCategories On MainCategories.Cat_ID = " & _
"   SubCategories.MainCategory_ID where  MainCategories.Cat_ADesc like 'ImportItems'"
         ' Both inserts in the batch use @CompID and @BranchID, so the new rows belong to the
         ' caller's company and branch. The existence checks still ignore them.
         objCommand.Parameters.AddWithValue("@CompID", CompID)
         objCommand.Parameters.AddWithValue("@BranchID", BranchID)
         objDataAdpter.SelectCommand = objCommand
         ' Fill runs every statement in the batch and loads the result of the final SELECT.
         objDataAdpter.Fill(objTable)
         Return objTable
     Catch ex As Exception
         Throw
     Finally
         If Con.State = ConnectionState.Open Then
             ' Fill opened and closed the connection itself, so it is normally already closed
             ' here. The check only matters if the state was left open.
             Con.Close()
         End If
     End Try
 End Function
 ''' <summary>
 ''' If SubCatID does not exist, it is inserted under main category 1. The result is then read
 ''' back.
 ''' </summary>
 Public Shared Function GetLastImportItem(ByVal CompID As Integer, _
                                          ByVal BranchID As Integer, _
                                          ByVal SubCatID As Integer) As DataTable
     ' The overload with SubCatID works by ID instead of by description. It inserts only when no
     ' SubCategories row has that Sub_Cat_ID in any company. It then returns the pair found
     ' through the join.
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand
     Dim objTable As New DataTable
     Dim objDataAdpter As New SqlDataAdapter
     objCommand.Connection = Con
     objCommand.CommandType = CommandType.Text

     Try
         ' For example, when SubCatID is 42 and no row exists, the batch inserts subcategory 42
         ' with both descriptions "SubCatID42", Cat_No and MainCategory_ID 1, IsVisible 1, IsCombo
         ' 0 and IsVisibleInPurchases 0. If main category 1 does not exist, the inner join matches
         ' nothing and the returned table is empty, so the ISNULL calls never produce the zero
         ' rows.
         objCommand.CommandText = " if not exists (select Sub_Cat_ID " & _
" from SubCategories" & _
" where Sub_Cat_ID  =@SubCatID)   insert into SubCategories(Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc" & _
", Cat_No, MainCategory_ID, IsVisible, IsCombo, Sub_Cat_Printer" & _
", Secondary_Printer, IsVisibleInPurchases,CompID,BranchID)   " & _
" values(@SubCatID" & _
" ,@Cat_ADesc ," & _
"@Cat_ADesc, 1,1,1,0,NULL,NULL,0,@BranchID,@CompID) " & _
" Select isnull(MainCategories.Cat_ID,0) As MainCatId, isnull(SubCategories.Sub_Cat_ID,0) As SubCatID " & _
"  " & _
" From dbo.MainCategories INNER Join SubCategories On MainCategories.Cat_ID = " & _
"   SubCategories.MainCategory_ID where  Sub_Cat_ID  =@SubCatID"
         ' @SubCatID is used three times in the batch: in the existence check, the inserted ID and
         ' the final filter. The single parameter serves all three.
         objCommand.Parameters.AddWithValue("@CompID", CompID)
         objCommand.Parameters.AddWithValue("@BranchID", BranchID)
         objCommand.Parameters.AddWithValue("@SubCatID", SubCatID)
         ' Builds the placeholder description, for example "SubCatID42" for SubCatID 42.
         objCommand.Parameters.AddWithValue("@Cat_ADesc", "SubCatID" & SubCatID.ToString)
         objDataAdpter.SelectCommand = objCommand
         objDataAdpter.Fill(objTable)
         ' Returning inside Try still runs Finally. Fill has already closed the connection, so the
         ' state check there normally finds nothing to close.
         Return objTable
     Catch ex As Exception
         Throw
     Finally
         If Con.State = ConnectionState.Open Then
             Con.Close()
         End If
     End Try
 End Function
End Class
