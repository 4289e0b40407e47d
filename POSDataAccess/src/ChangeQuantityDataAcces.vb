' Adjusts stock and related point-of-sale records in SQL Server. Sale lines in a DataTable lower
' product quantities, returns raise them, and held-order and invoice rows are updated. Before
' changing stock, each stock method calls CheckStoreNo on the store id: a true SalesStore flag
' sends the change to the Products table, and otherwise to that store's MultiStoreQuantity row.
' Rows flagged IsReplP1P2 take a separate path that lowers ActionUser.INumber2 and logs an
' ActionDate row built from values passed through Encrypt. Methods taking conn and tra run inside
' the caller's open transaction and turn any failure into a "Save Failed" exception, while the
' rest open and close connections built from ConStr themselves.
Imports System.Data
Imports System.Data.SqlClient
Public Class ChangeQuantityDataAcces
	Dim ds As New DataSet
	''' <summary>
	''' The instance methods reuse this one connection, opening and closing it around every row they
	''' write.
	''' </summary>
	Dim oSqlConnection As SqlConnection
	''' <summary>
	''' Replaced by a new command for each row, so parameters added for one row never carry over to
	''' the next.
	''' </summary>
	Dim oSqlCommand As SqlCommand
	Dim oSqlDataAdapter As SqlDataAdapter

	''' <summary>
	''' Only builds the connection from ConStr; nothing is opened until a method runs a statement.
	''' </summary>
	Sub New()
		oSqlConnection = New SqlConnection(ConStr)
	End Sub



	''' <summary>
	''' Each row runs as its own statement on the shared connection, with no transaction, so rows
	''' written before a failing one stay written. A row whose statement throws is skipped and the
	''' loop goes on. Unlike the transactional variant below, the Products update here has no CompID
	''' or BranchID filter and no QtyLessThanZero check.
	''' </summary>
	Sub ReducingQuantityOfProduct(ByVal dtAllProduct As DataTable, ByVal StoreNo As Integer, ByVal BranchID As Integer, ByVal CompID As Integer)
		Dim i As Integer
		For i = 0 To dtAllProduct.Rows.Count - 1
			Try
				oSqlCommand = New SqlCommand
				oSqlDataAdapter = New SqlDataAdapter
				oSqlCommand.Connection = oSqlConnection
				Dim strSql As String = String.Empty
				' A DBNull flag cannot be compared with False and throws here, which the Catch
				' turns into a skipped row.
				If dtAllProduct.Rows(i).Item("IsReplP1P2") = False Then
					' CheckStoreNo runs its own query on its own connection for every row, even
					' though StoreNo is the same for the whole table.
					If CheckStoreNo(StoreNo) = True Then
						strSql = "UPDATE     Products " & _
									"SET P_Current_Qnty = P_Current_Qnty - @P_Current_Qnty " & _
									"WHERE (P_ID = @P_ID)"
						oSqlCommand.CommandText = strSql
						oSqlCommand.Parameters.AddWithValue("@P_ID", dtAllProduct.Rows(i).Item("P_ID"))
						oSqlCommand.Parameters.AddWithValue("@P_Current_Qnty", dtAllProduct.Rows(i).Item("Quantity"))
					Else
						' Upsert in one batch: an existing row for this product, store, branch and
						' company is decreased. Otherwise a row is inserted with the negated
						' quantity, so the sale is still counted; with Quantity 3 and no row, the
						' new P_Current_Qnty is -3. All four cost columns of a new row receive the
						' same @lastcost.
						oSqlCommand.CommandText = "IF (SELECT COUNT(*) FROM MultiStoreQuantity" & vbCrLf & _
						"WHERE StoreNo = @StoreNo AND ProductNo = @ProductNo and BranchID = @BranchID and CompID = @CompID)> 0 " & _
							"BEGIN " & _
							"UPDATE    MultiStoreQuantity " & _
								"SET              P_Current_Qnty = P_Current_Qnty - @NewQty " & _
							"WHERE     (ProductNo = @ProductNo) AND (StoreNo = @StoreNo) and BranchID = @BranchID and CompID = @CompID " & _
							"END " & _
						"ELSE " & _
							"BEGIN " & _
							"INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,BranchID,CompID) " & _
							"VALUES    " & vbCrLf & _
					  "               (@ProductNo,@StoreNo,@NewQty * -1,@lastcost,@lastcost,@lastcost,@lastcost,@BranchID,@CompID)" & _
							"END "
						oSqlCommand.Connection = oSqlConnection
						oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
						oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
						oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
						oSqlCommand.Parameters.AddWithValue("@NewQty", dtAllProduct.Rows(i).Item("Quantity"))
						' Unit cost is taken as the row's P_Cost divided by its Quantity; P_Cost
						' 30 and Quantity 3 give 10.
						oSqlCommand.Parameters.AddWithValue("@lastcost", Val(dtAllProduct.Rows(i).Item("P_Cost")) / Val(dtAllProduct.Rows(i).Item("Quantity")))
						oSqlCommand.Parameters.AddWithValue("@ProductNo", dtAllProduct.Rows(i).Item("P_ID"))
					End If
				Else
					' Both statements go in one batch. IString is matched against Encrypt(P_ID),
					' so it must hold the product id in the same form Encrypt produces, while
					' INumber2 is lowered by the plain quantity.
					strSql = "UPDATE ActionUser " & _
								"SET INumber2 = INumber2 - @ThisNumber3 " & _
								"WHERE (IString = @ThisString) and  CompID =@CompID  and BranchID = @BranchID " & _
								"INSERT INTO ActionDate (ThisDate, ThisNumber, ThisNumber2, ThisString,CompID,BranchID)" & vbCrLf & _
								"VALUES (@ThisDate,@ThisNumber,@ThisNumber2,@ThisString,@CompID,@BranchID)"
					oSqlCommand.CommandText = strSql
					oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
					oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
					oSqlCommand.Parameters.AddWithValue("@ThisDate", Encrypt(Date.Now))
					' Gross price is SalePrice times (Tax + 1), with Tax read as a fraction;
					' SalePrice 100 and Tax 0.14 give 114 before Encrypt.
					oSqlCommand.Parameters.AddWithValue("@ThisNumber", Encrypt(Val(dtAllProduct.Rows(i).Item("SalePrice")) * (Val(dtAllProduct.Rows(i).Item("Tax")) + 1)))
					oSqlCommand.Parameters.AddWithValue("@ThisNumber2", Encrypt(dtAllProduct.Rows(i).Item("Quantity")))
					oSqlCommand.Parameters.AddWithValue("@ThisString", Encrypt(dtAllProduct.Rows(i).Item("P_ID")))
					' Passed without Encrypt because the UPDATE subtracts it arithmetically from
					' INumber2.
					oSqlCommand.Parameters.AddWithValue("@ThisNumber3", dtAllProduct.Rows(i).Item("Quantity"))
				End If
				oSqlDataAdapter.SelectCommand = oSqlCommand
				' Open throws on a connection that is already open, so any leftover open state is
				' cleared first.
				If oSqlConnection.State = ConnectionState.Open Then oSqlConnection.Close()
				oSqlConnection.Open()
				oSqlCommand.ExecuteNonQuery()
			Catch ex As Exception
			Finally
				' Runs after every row, whether it succeeded or not, so the next iteration starts
				' from a closed connection.
				oSqlConnection.Close()
			End Try
		Next
	End Sub
	''' <summary>
	''' Transactional variant: every statement is enlisted in tra on conn, and the first failing row
	''' throws "Save Failed" and ends the loop, leaving rollback to the caller. The parameter order
	''' here is CompID then BranchID, the reverse of ReducingQuantityOfProduct.
	''' </summary>
	Shared Sub ReducingQuantityOfProductOnOpenConniction(ByVal conn As SqlConnection, ByVal tra As SqlTransaction, ByVal dtAllProduct As DataTable, ByVal StoreNo As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
		Dim ds As New DataSet
		Dim i As Integer
		Dim oSqlCommand As SqlCommand
		Dim oSqlDataAdapter As SqlDataAdapter


		For i = 0 To dtAllProduct.Rows.Count - 1
			oSqlCommand = New SqlCommand
			oSqlDataAdapter = New SqlDataAdapter
			oSqlCommand.Connection = conn
			Dim strSql As String = String.Empty
			If dtAllProduct.Rows(i).Item("IsReplP1P2") = False Then


				If CheckStoreNo(StoreNo) = True Then
					' With QtyLessThanZero = 0 the subtracting statement always subtracts, so stock can
					' go negative. With QtyLessThanZero = 1 it subtracts only if the result stays
					' at or above zero. The statement before it sets stock
					' to 0 for flag-1 products whose stock is below the sold quantity.
					strSql = "UPDATE Products " & _
								"SET P_Current_Qnty = 0 " & _
								"WHERE  (P_ID = @P_ID) AND (P_Current_Qnty < @P_Current_Qnty AND QtyLessThanZero = 1) " & _
								"And Products.CompID =@CompID  and Products.BranchID =@BranchID " & _
								" UPDATE     Products " & _
								"SET P_Current_Qnty = P_Current_Qnty - @P_Current_Qnty " & _
								"WHERE (P_ID = @P_ID) AND (P_Current_Qnty - @P_Current_Qnty >= 0 Or QtyLessThanZero = 0) " & _
								"  And Products.CompID =@CompID  and Products.BranchID =@BranchID "
					' Worked cases for sale quantity 5. Stock 2 with flag 1: the first statement
					' sets 0, then 0 - 5 >= 0 fails, so stock ends at 0. Stock 2 with flag 0: the
					' first statement is skipped and stock ends at -3. Stock 7 with flag 1: 7 < 5
					' is false, so only the second statement runs, leaving 2.
					oSqlCommand.CommandText = strSql
					oSqlCommand.Parameters.AddWithValue("@P_ID", dtAllProduct.Rows(i).Item("P_ID"))
					oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
					oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
					oSqlCommand.Parameters.AddWithValue("@P_Current_Qnty", dtAllProduct.Rows(i).Item("Quantity"))
				Else
					' Same upsert as in ReducingQuantityOfProduct, including the negated quantity
					' for a new row, but run inside the caller's transaction.
					oSqlCommand.CommandText = "IF (SELECT COUNT(*) FROM MultiStoreQuantity WHERE " & _
						"StoreNo = @StoreNo AND ProductNo = @ProductNo And CompID =@CompID  and BranchID =@BranchID)> 0 " & _
						"BEGIN " & _
							"UPDATE    MultiStoreQuantity " & _
							"SET    P_Current_Qnty = P_Current_Qnty - @NewQty " & _
							"WHERE     (ProductNo = @ProductNo) AND (StoreNo = @StoreNo) " & _
							" And CompID =@CompID  and BranchID =@BranchID " & _
						"END " & _
						"ELSE " & _
							"BEGIN " & _
						"INSERT INTO MultiStoreQuantity (ProductNo, StoreNo, P_Current_Qnty, lastcost,LowerCost,HeightCost,P_Cost,CompID,BranchID) " & _
						"VALUES     (@ProductNo,@StoreNo,@NewQty * -1,@lastcost,@lastcost,@lastcost,@lastcost,@CompID,@BranchID)" & _
						"END "
					oSqlCommand.Connection = conn
					oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
					oSqlCommand.Parameters.AddWithValue("@NewQty", dtAllProduct.Rows(i).Item("Quantity"))
					oSqlCommand.Parameters.AddWithValue("@lastcost", Val(dtAllProduct.Rows(i).Item("P_Cost")) / Val(dtAllProduct.Rows(i).Item("Quantity")))
					oSqlCommand.Parameters.AddWithValue("@ProductNo", dtAllProduct.Rows(i).Item("P_ID"))
					oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
					oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
				End If
			Else
				' In this variant the ActionUser update matches on IString alone, and the
				' ActionDate row gets no CompID or BranchID.
				strSql = "UPDATE     ActionUser " & _
							"SET INumber2 = INumber2 - @ThisNumber3 " & _
							"WHERE (IString = @ThisString)  " & _
							"INSERT INTO ActionDate (ThisDate, ThisNumber, ThisNumber2, ThisString) " & _
							"VALUES (@ThisDate,@ThisNumber,@ThisNumber2,@ThisString)"
				oSqlCommand.CommandText = strSql
				oSqlCommand.Parameters.AddWithValue("@ThisDate", Encrypt(Date.Now))
				oSqlCommand.Parameters.AddWithValue("@ThisNumber", Encrypt(Val(dtAllProduct.Rows(i).Item("SalePrice")) * (Val(dtAllProduct.Rows(i).Item("Tax")) + 1)))
				oSqlCommand.Parameters.AddWithValue("@ThisNumber2", Encrypt(dtAllProduct.Rows(i).Item("Quantity")))
				oSqlCommand.Parameters.AddWithValue("@ThisString", Encrypt(dtAllProduct.Rows(i).Item("P_ID")))
				oSqlCommand.Parameters.AddWithValue("@ThisNumber3", dtAllProduct.Rows(i).Item("Quantity"))
			End If
			oSqlDataAdapter.SelectCommand = oSqlCommand
			Try
				' A command on a connection with a pending local transaction must carry that
				' transaction, or ExecuteNonQuery throws.
				oSqlCommand.Transaction = tra
				oSqlCommand.ExecuteNonQuery()
			Catch ex As Exception
				' The original exception is discarded, so callers see only the generic message.
				Throw New Exception("Save Failed")
			Finally
				oSqlCommand.Dispose()
			End Try
		Next

	End Sub
	''' <summary>
	''' Lowers ManufacturingQty by the given amount inside the caller's transaction, with no company
	''' or branch filter and no floor at zero.
	''' </summary>
	Shared Sub ReducingManufacturingQtyOfProductOnOpenConniction(ByVal conn As SqlConnection, ByVal tra As SqlTransaction, ByVal P_Current_Qnty As Double, ByVal P_ID As String)
		Dim ds As New DataSet
		Dim oSqlCommand As SqlCommand
		Dim oSqlDataAdapter As SqlDataAdapter

		oSqlCommand = New SqlCommand
		oSqlDataAdapter = New SqlDataAdapter
		oSqlCommand.Connection = conn
		Dim strSql As String = String.Empty


		strSql = "UPDATE Products " & _
					"SET ManufacturingQty = ManufacturingQty - @P_Current_Qnty " & _
					"WHERE (P_ID = @P_ID) "
		oSqlCommand.CommandText = strSql
		oSqlCommand.Parameters.AddWithValue("@P_ID", P_ID)
		oSqlCommand.Parameters.AddWithValue("@P_Current_Qnty", P_Current_Qnty)

		oSqlDataAdapter.SelectCommand = oSqlCommand
		Try
			oSqlCommand.Transaction = tra
			oSqlCommand.ExecuteNonQuery()
		Catch ex As Exception
			Throw New Exception("Save Failed")
		Finally
			oSqlCommand.Dispose()
		End Try

	End Sub
	''' <summary>
	''' Returns the store's SalesStore flag, which callers read as "true means stock lives in
	''' Products". Fill opens and closes the connection itself, and this query runs outside any
	''' caller transaction. Database errors propagate, while an empty result or a DBNull flag throws
	''' a non-SQL exception, which is swallowed, so the function ends returning False.
	''' </summary>
	Public Shared Function CheckStoreNo(ByVal StoreNo As Object) As Boolean
		Dim oSqlConnection As New SqlConnection(ConStr)
		Dim oSqlCommand As New SqlCommand
		Dim oSqlDataAdapter As New SqlDataAdapter
		oSqlCommand.Connection = oSqlConnection
		oSqlCommand.CommandText = "SELECT * FROM Stores WHERE (Store_ID = @Store_ID) "
		oSqlCommand.Connection = oSqlConnection
		oSqlCommand.Parameters.AddWithValue("@Store_ID", StoreNo)
		Dim dt As New DataTable
		Try
			oSqlDataAdapter.SelectCommand = oSqlCommand
			oSqlDataAdapter.Fill(dt)
			' An unknown store id leaves dt empty, so Rows(0) throws. A failed query is passed on.
			' For the unknown id the catch lets the function return False, and callers then use
			' MultiStoreQuantity instead of Products.
			If dt.Rows(0).Item("SalesStore") Then
				Return True
			Else
				Return False
			End If
		Catch ex As SqlException
			Throw
		Catch ex As Exception
		Finally
			oSqlCommand.Dispose()
			oSqlConnection.Dispose()
			oSqlDataAdapter.Dispose()
			dt.Dispose()
		End Try
	End Function
	Public Shared Sub ReducingQuantityOfProductByBarCodeAndQuantity(ByVal P_Barcode As Object, ByVal Quantity As Object, ByVal conn As Object, ByVal tra As Object, ByVal StoreNo As Object, ByVal CompID As Object, ByVal BranchID As Object)
		Dim CanContinue As Boolean = False
		Dim ds As New DataSet
		Dim oSqlCommand As New SqlCommand
		Dim oSqlDataAdapter As New SqlDataAdapter
		' This cast sits outside the Try, so a conn of the wrong type fails with its own exception
		' instead of "Save Failed".
		oSqlCommand.Connection = DirectCast(conn, SqlConnection)
		Dim strSql As String = String.Empty
		If CheckStoreNo(StoreNo) = True Then
			strSql = "UPDATE     Products " & vbCrLf & _
						"SET P_Current_Qnty = P_Current_Qnty - @P_Current_Qnty " & vbCrLf & _
						"WHERE (P_ID = @P_ID) and CompID = @CompID and BranchID = @BranchID "

		Else
			strSql = "UPDATE     MultiStoreQuantity " & vbCrLf & _
						"SET P_Current_Qnty = P_Current_Qnty - @P_Current_Qnty " & vbCrLf & _
				  "WHERE (ProductNo = @P_ID) AND StoreNo = @StoreNo and CompID = @CompID and BranchID = @BranchID "
		End If

		oSqlCommand.CommandText = strSql
		oSqlCommand.Parameters.AddWithValue("@CompID", CompID)
		oSqlCommand.Parameters.AddWithValue("@BranchID", BranchID)
		oSqlCommand.Parameters.AddWithValue("@P_ID", P_Barcode)
		oSqlCommand.Parameters.AddWithValue("@P_Current_Qnty", Quantity)
		oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
		oSqlDataAdapter.SelectCommand = oSqlCommand
		Try

			' Inside the Try, a tra of the wrong type also ends up as "Save Failed".
			oSqlCommand.Transaction = DirectCast(tra, SqlTransaction)
			oSqlCommand.ExecuteNonQuery()
			CanContinue = True
		Catch ex As Exception
			Throw New Exception("Save Failed")
		Finally
			oSqlCommand.Dispose()
		End Try
	End Sub
	''' <summary>
	''' Sets the product's ManufacturingQty to 0 inside the caller's transaction.
	''' </summary>
	Public Shared Sub UpdateManufacturingQty(ByVal P_Barcode As Object, ByVal conn As Object, ByVal tra As Object)

		Dim CanContinue As Boolean = False
		Dim ds As New DataSet
		Dim oSqlCommand As New SqlCommand
		Dim oSqlDataAdapter As New SqlDataAdapter
		oSqlCommand.Connection = DirectCast(conn, SqlConnection)
		Dim strSql As String = String.Empty

		strSql = "UPDATE     Products " & _
					"SET ManufacturingQty = 0 " & _
					"WHERE (P_ID = @P_ID)"


		oSqlCommand.CommandText = strSql
		oSqlCommand.Parameters.AddWithValue("@P_ID", P_Barcode)
		oSqlDataAdapter.SelectCommand = oSqlCommand
		Try

			oSqlCommand.Transaction = DirectCast(tra, SqlTransaction)
			oSqlCommand.ExecuteNonQuery()
			CanContinue = True
		Catch ex As Exception
			Throw New Exception("Save Failed")
		Finally
			oSqlCommand.Dispose()
		End Try
	End Sub
	''' <summary>
	''' Adds the quantity back on a connection of its own, outside any transaction. Any failure,
	''' including a database error from CheckStoreNo, gives False. A statement that matches no row
	''' still returns True.
	''' </summary>
	Public Shared Function IncreaseQuantityOfProductByBarCodeAndQuantity(ByVal P_Barcode As Object, ByVal Quantity As Object, ByVal StoreNo As Object) As Boolean
		Dim CanContinue As Boolean = False
		Dim oSqlConnection As New SqlConnection(ConStr)
		Try
			Dim oSqlCommand As New SqlCommand
			oSqlCommand.Connection = oSqlConnection
			Dim strSql As String = String.Empty
			If CheckStoreNo(StoreNo) = True Then
				strSql = "UPDATE     Products " & _
						 "SET P_Current_Qnty = P_Current_Qnty + @P_Current_Qnty " & _
						"WHERE (P_ID = @P_ID)"
			Else
				strSql = "UPDATE     MultiStoreQuantity " & _
									 "SET P_Current_Qnty = P_Current_Qnty + @P_Current_Qnty " & _
									"WHERE (ProductNo = @P_ID) AND StoreNo = @StoreNo "
			End If

			oSqlCommand.CommandText = strSql
			oSqlCommand.Parameters.AddWithValue("@P_ID", P_Barcode)
			oSqlCommand.Parameters.AddWithValue("@P_Current_Qnty", Quantity)
			oSqlCommand.Parameters.AddWithValue("@StoreNo", StoreNo)
			oSqlConnection.Open()
			oSqlCommand.ExecuteNonQuery()
			CanContinue = True
		Catch ex As Exception
			CanContinue = False
			oSqlConnection.Close()
		Finally
			oSqlConnection.Close()
		End Try
		Return CanContinue
	End Function
	''' <summary>
	''' Writes the same value to both QtyInHold and Qty for this barcode on held order Table_No;
	''' True does not mean a row matched.
	''' </summary>
	Public Shared Function ChangeTheQuantitySlaveTableByHoldNumber(ByVal P_Barcode As Object, ByVal QuantityInHold As Object, ByVal HoldNumber As Object) As Boolean
		Dim CanContinue As Boolean = False
		Dim oSqlConnection As New SqlConnection(ConStr)
		Try
			Dim oSqlCommand As New SqlCommand
			oSqlCommand.Connection = oSqlConnection
			Dim strSql As String = String.Empty

			strSql = "UPDATE    SlaveTable " & _
						 "SET  QtyInHold = @QtyInHold, Qty = @QtyInHold " & _
					  "WHERE     (Table_No = @Table_No) AND (Item_Barcode = @Item_Barcode)"

			oSqlCommand.CommandText = strSql
			oSqlCommand.Parameters.AddWithValue("@Item_Barcode", P_Barcode)
			oSqlCommand.Parameters.AddWithValue("@QtyInHold", QuantityInHold)
			oSqlCommand.Parameters.AddWithValue("@Table_No", HoldNumber)
			oSqlConnection.Open()
			oSqlCommand.ExecuteNonQuery()
			CanContinue = True
		Catch ex As Exception
			CanContinue = False
			oSqlConnection.Close()
		Finally
			oSqlConnection.Close()
		End Try
		Return CanContinue
	End Function
	''' <summary>
	''' Removes the barcode's line from held order Table_No; True only means the DELETE ran without
	''' error.
	''' </summary>
	Public Shared Function DeleteItemFromSlaveTableByHoldNumber(ByVal P_Barcode As Object, ByVal HoldNumber As Object) As Boolean
		Dim CanContinue As Boolean = False
		Dim oSqlConnection As New SqlConnection(ConStr)
		Try
			Dim oSqlCommand As New SqlCommand
			oSqlCommand.Connection = oSqlConnection
			Dim strSql As String = String.Empty

			strSql = "DELETE FROM SlaveTable  " & _
					  "WHERE (Table_No = @Table_No) AND (Item_Barcode = @Item_Barcode)"

			oSqlCommand.CommandText = strSql
			oSqlCommand.Parameters.AddWithValue("@Item_Barcode", P_Barcode)
			oSqlCommand.Parameters.AddWithValue("@Table_No", HoldNumber)
			oSqlConnection.Open()
			oSqlCommand.ExecuteNonQuery()
			CanContinue = True
		Catch ex As Exception
			CanContinue = False
			oSqlConnection.Close()
		Finally
			oSqlConnection.Close()
		End Try
		Return CanContinue
	End Function
	''' <summary>
	''' Adds one to the invoice's print counter; a NULL Print_copy stays NULL, because NULL + 1 is
	''' NULL in SQL.
	''' </summary>
	Public Shared Function IncreaseNumberOfPrintOfInvoice(ByVal InvoiceID As Object) As Boolean
		Dim CanContinue As Boolean = False
		Dim oSqlConnection As New SqlConnection(ConStr)
		Try
			Dim oSqlCommand As New SqlCommand
			oSqlCommand.Connection = oSqlConnection
			Dim strSql As String = String.Empty

			strSql = "UPDATE    MasterInvoice " & _
						 "SET  Print_copy = Print_copy + 1 " & _
					  "WHERE     (Invoice_No = @Invoice_No)"

			oSqlCommand.CommandText = strSql
			oSqlCommand.Parameters.AddWithValue("@Invoice_No", InvoiceID)
			oSqlConnection.Open()
			oSqlCommand.ExecuteNonQuery()
			CanContinue = True
		Catch ex As Exception
			CanContinue = False
			oSqlConnection.Close()
		Finally
			oSqlConnection.Close()
		End Try
		Return CanContinue
	End Function

	''' <summary>
	''' Only rows with IsReplP1P2 True are added back, the opposite selection from the reduction
	''' methods' stock path. There is no Catch, so the first failure propagates after Finally closes
	''' the connection, and earlier rows stay applied.
	''' </summary>
	Sub IncreaseQuantityOfProduct(ByVal dtAllProduct As DataTable, ByVal Store_No As Integer)
		Dim i As Integer
		For i = 0 To dtAllProduct.Rows.Count - 1
			If dtAllProduct.Rows(i).Item("IsReplP1P2") = True Then
				Try
					oSqlCommand = New SqlCommand
					oSqlDataAdapter = New SqlDataAdapter
					oSqlCommand.Connection = oSqlConnection
					Dim strSql As String = String.Empty
					If CheckStoreNo(Store_No) = True Then
						strSql = "UPDATE Products " & _
									"SET P_Current_Qnty = P_Current_Qnty + @P_Current_Qnty " & _
									"WHERE (P_ID = @P_ID)"
					Else
						strSql = "UPDATE MultiStoreQuantity " & _
									"SET P_Current_Qnty = P_Current_Qnty + @P_Current_Qnty " & _
									"WHERE (ProductNo = @P_ID) AND StoreNo = @StoreNo "

					End If

					oSqlCommand.CommandText = strSql
					oSqlCommand.Parameters.AddWithValue("@P_ID", dtAllProduct.Rows(i).Item("P_ID"))
					oSqlCommand.Parameters.AddWithValue("@P_Current_Qnty", dtAllProduct.Rows(i).Item("Quantity"))
					oSqlCommand.Parameters.AddWithValue("@StoreNo", Store_No)
					oSqlDataAdapter.SelectCommand = oSqlCommand
					oSqlConnection.Open()
					oSqlCommand.ExecuteNonQuery()
				Finally
					oSqlConnection.Close()
				End Try
			End If

		Next
	End Sub
	Public Shared Sub IncresingQuantityOfProductByBarCodeAndQuantity(ByVal P_Barcode As Object, ByVal Quantity As Object, ByVal conn As Object, ByVal tra As Object)
	End Sub
	''' <summary>
	''' Recomputes Paid_Value from the invoice's SlaveInv lines inside the caller's transaction and
	''' overwrites the stored value. An invoice with no lines gets 0 through ISNULL.
	''' </summary>
	Public Shared Sub ComputePaidValue(ByVal conn As SqlConnection, ByVal tra As SqlTransaction, ByVal InvNo As Integer)
		Dim ds As New DataSet
		Dim oSqlCommand As SqlCommand
		Dim oSqlDataAdapter As SqlDataAdapter
		oSqlCommand = New SqlCommand
		oSqlDataAdapter = New SqlDataAdapter
		oSqlCommand.Connection = conn
		Dim strSql As String = String.Empty
		' Per line, offer groups are INT(Qty / OfferQty) and the remaining units are Qty minus
		' OfferQty times groups. A zero or NULL OfferQty gives divisor 1, zero groups and all
		' units at Sell_Price. The line value is units times Sell_Price plus groups times
		' OfferPrice divided by (1 + Tax_Per), then multiplied by (1 + Service_Per), (1 -
		' Discount_Per) and (1 + Tax_Per). Example: Qty 7, OfferQty 3, Sell_Price 10, OfferPrice
		' 25, Tax_Per 0.1, no service or discount gives 1 unit and 2 groups, so (10 + 50 / 1.1) ×
		' 1.1 = 61.
		strSql = " UPDATE MasterInvoice " & _
					"Set Paid_Value = " & _
					"(Select ISNULL(SUM(((( " & _
					"(SlaveInv.Qty - ISNULL(SlaveInv.OfferQty, 0) * " & _
					" Convert(Int, SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) When 0 Then 1 Else SlaveInv.OfferQty End) " & _
					") * SlaveInv.Sell_Price +  " & _
					" ((CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 0 ELSE CONVERT(INT, (SlaveInv.Qty / CASE ISNULL(SlaveInv.OfferQty, 0) WHEN 0 THEN 1  " & _
					"  Else SlaveInv.OfferQty End)) End) * ISNULL(SlaveInv.OfferPrice, 0)) / (SlaveInv.Tax_Per + 1)) * (1 + SlaveInv.Service_Per)) *  " & _
					"  (1 - SlaveInv.Discount_Per)) * (1 + SlaveInv.Tax_Per)) ,0)AS TotalPrice   " & _
					"  From SlaveInv Where SlaveInv.Inv_No = @InvNo) " & _
					"where MasterInvoice.Invoice_No=@InvNo "


		oSqlCommand.CommandText = strSql
		oSqlCommand.Parameters.AddWithValue("@InvNo", InvNo)

		oSqlDataAdapter.SelectCommand = oSqlCommand
		Try
			oSqlCommand.Transaction = tra
			oSqlCommand.ExecuteNonQuery()
		Catch ex As Exception
			Throw New Exception("Save Failed")
		Finally
			oSqlCommand.Dispose()
		End Try

	End Sub

End Class
