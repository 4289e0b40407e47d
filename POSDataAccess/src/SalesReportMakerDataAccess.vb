Imports System.Data.SqlClient
Imports POSBuissnes
Imports System.Net.Http

Partial Public Class SalesReportMakerDataAcces


	''' <summary>
	''' Builds one parameterised SELECT over completed invoices, adding a WHERE clause only for each
	''' filter argument not set to its "no filter" value. Most filters use -1 for this; Tax_Per uses
	''' "Select All", and the discount bounds also skip zero or negative values. Rows are joined to
	''' the cashier, the customer, the invoice lines and the payment type, and the result is
	''' returned as a DataTable.
	''' </summary>
	Public Shared Function FillMasterInvoicesFullSearch(ByVal TopInvoice As Object, ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object, ByVal Cashier_No As Object, ByVal Customer_No As Object,
														 ByVal payment_type_No As Object, ByVal Item_Barcode As Object, ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object, ByVal EndDiscount_Per As Object, ByVal Point_Number As Object, ByVal Order_Type As Object, ByVal SortType As Object, ByVal ViewAllPoints As Object, Optional ByVal NoinvoicePrinted As Object = "", Optional ByVal CompID As Object = 1, Optional ByVal BranchNo As Object = 1) As DataTable
		Dim Connection As New SqlConnection(ConStr(False))
		Dim command As New SqlCommand
		Dim adp As New SqlDataAdapter
		command.Connection = Connection
		Dim pointno As String
		' When ViewAllPoints is False, results are limited to the point number returned by
		' PosFromTxt for this company and branch. Otherwise no point clause is added.
		If ViewAllPoints = False Then
			pointno = "AND point_No = " & PosFromTxt(CompID, BranchNo) & " "
		Else
			pointno = ""
		End If

		' An empty or "0" NoinvoicePrinted keeps the caller's TopInvoice. Any other value replaces
		' it: for example "50" becomes "top(50)".
		If (NoinvoicePrinted <> "") And (NoinvoicePrinted <> "0") Then
			TopInvoice = "top(" & NoinvoicePrinted & ")"
		End If
		' TopInvoice is placed directly between DISTINCT and the first column, so it must be empty
		' or a complete TOP clause. The FULL OUTER JOIN to SlaveInv yields one row per invoice
		' line, and DISTINCT folds them back to one row per invoice. The constant Hold of 0 marks
		' these rows as completed sales.
		Dim QueryStr As String = "SELECT DISTINCT " & TopInvoice & "MasterInvoice.Invoice_No, MasterInvoice.Sell_Date,CONVERT(nvarchar(15), 
                                        MasterInvoice.Sell_Time, 8) AS Sell_Time, Users.User_Full_Name, 
                                        Customers.Cust_Name, MasterInvoice.Paid_Value,point_No,cast(isnull(CardType,0) as int) as CardType ,payment_type_No as Pymnt_Type_ID ,Customers.Cust_ID ,Customers.Cust_Address ,Customers.Cust_Phone " & ", 0 as Hold , QR_Code " & " FROM MasterInvoice 
                                        INNER JOIN USERS ON MasterInvoice.Cashier_No = Users.Users_ID and MasterInvoice.Company_No =Users.CompID and  MasterInvoice.Branch_No =Users.BranchID
                                        INNER JOIN Customers ON MasterInvoice.Customer_No = Customers.Cust_ID and MasterInvoice.Company_No =Customers.CompID  
                                        FULL OUTER JOIN  SlaveInv ON MasterInvoice.Invoice_No = SlaveInv.Inv_No and MasterInvoice.Company_No =SlaveInv.CompID    
                                        AND MasterInvoice.Branch_No = SlaveInv.BranchNo " &
															   "INNER JOIN PaymentsTypes PayTyp ON PayTyp.Pymnt_Type_ID =MasterInvoice .payment_type_No " &
																   "WHERE (MasterInvoice.Sell_Time >= @Start_Sell_Time) AND (MasterInvoice.Sell_Time <= @End_Sell_Time) and MasterInvoice.Company_No = @CompID and MasterInvoice.Branch_No =@BranchNo " & " " & pointno
		command.Parameters.AddWithValue("@CompID", CompID)
		command.Parameters.AddWithValue("@BranchNo", BranchNo)
		' CustInfo is matched as a substring of the customer name or phone, or as a LIKE pattern
		' on the invoice number. It is reset to empty once bound, so the filter applies to this
		' search only.
		If Not CustInfo = "" Then

			QueryStr &= " AND( (Customers.Cust_Name Like N'%' + @CustInfo + N'%')  OR  (Customers.Cust_Phone  Like   N'%' + @CustInfo + N'%') OR (MasterInvoice.Invoice_no like @CustInfo ))"
			command.Parameters.AddWithValue("@CustInfo", CustInfo)
			CustInfo = ""
		End If

		' A time of only ":" counts as no time. The start then falls back to midnight and the end
		' to 23:59:59 of the end date, so whole days are covered.
		If StarTime.ToString().Trim() <> ":" Then
			command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
		Else
			command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
		End If

		If EndTime.ToString().Trim() <> ":" Then
			command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
		Else
			command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
		End If

		' A -1 or DBNull payment type adds no filter. The Tax_Free type is not matched on
		' payment_type_No; it selects invoices that carry a tax-free card number instead.
		If (payment_type_No <> -1) AndAlso Not (payment_type_No.Equals(DBNull.Value)) Then
			If (payment_type_No) <> SalesReportMaker_CustomerCarsDataAcces.PaymentsTypes.Tax_Free Then

				QueryStr &= " AND (MasterInvoice.payment_type_No = @payment_type_No) "
				command.Parameters.AddWithValue("@payment_type_No", payment_type_No)
			Else
				QueryStr &= "AND (MasterInvoice.Tax_free_Card_No IS NOT NULL)"
			End If
		End If

		' Each discount bound is applied only when it is positive. A value of 0 or -1 leaves that
		' side of the range open.
		If EndDiscount_Per <> -1 And Not EndDiscount_Per <= 0 Then
			QueryStr &= " AND (SlaveInv.Discount_Per <= @EndDiscount_Per)"
			command.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
		End If
		If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then
			QueryStr &= " AND (SlaveInv.Discount_Per >= @StartDiscount_Per) "
			command.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
		End If
		' The caller passes a percentage, while the stored Tax_Per is compared as a fraction. For
		' example, 15 is bound as 0.15.
		If Tax_Per <> "Select All" Then
			QueryStr &= " AND (SlaveInv.Tax_Per = @Tax_Per) "
			command.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
		End If
		If Sub_Cat_ID <> -1 Then
			QueryStr &= " AND (SlaveInv.Sub_Cat_ID = @Sub_Cat_ID) "
			command.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
		End If

		' Line-level filters on SlaveInv keep an invoice if any of its lines matches. DISTINCT
		' then returns that invoice once.
		If Item_Barcode <> -1 And Not Item_Barcode Is Nothing Then
			QueryStr &= " AND (SlaveInv.Item_Barcode = @Item_Barcode)"
			command.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
		End If

		If Cashier_No <> -1 Then
			QueryStr &= " AND (MasterInvoice.Cashier_No = @Cashier_No)"
			command.Parameters.AddWithValue("@Cashier_No", Cashier_No)
		End If

		If Customer_No <> -1 Then
			QueryStr &= " AND (MasterInvoice.Customer_No= @Customer_No)"
			command.Parameters.AddWithValue("@Customer_No", Customer_No)
		End If
		If Point_Number <> -1 Then
			QueryStr &= " AND (MasterInvoice.point_No = @point_No)"
			command.Parameters.AddWithValue("@point_No", Point_Number)
		End If

		If Order_Type <> -1 Then
			QueryStr &= " AND (MasterInvoice.Order_Type_No= @Order_Type)"
			command.Parameters.AddWithValue("@Order_Type", Order_Type)
		End If
		' SortType is appended after ORDER BY exactly as given. It must therefore name columns
		' from the select list.
		command.CommandText = (QueryStr & " ORDER BY  ") + SortType
		' The timeout is 360 seconds, allowing for wide date ranges over large invoice tables.
		command.CommandTimeout = 360
		Dim dt As New DataTable
		Try
			adp.SelectCommand = command
			adp.Fill(dt)
			Return dt
		Catch ex As Exception
			' Errors are rethrown unchanged to the caller. The Finally block still releases the
			' command, connection and adapter.
			Throw

		Finally
			command.Dispose()
			Connection.Dispose()
			adp.Dispose()
			dt.Dispose()
		End Try
	End Function

	''' <summary>
	''' Lists held orders, not completed invoices, in the same column layout as
	''' FillMasterInvoicesFullSearch, with Hold set to 1. A single batch works through the staging
	''' table TBlWait in order. It adds the CompID and BranchID columns if absent, deletes this
	''' company and branch's rows, inserts the newly aggregated holds, and selects them back. Only
	''' holds whose Hold_Number is at least BlackStart are included.
	''' </summary>
	Public Shared Function FillMasterInvoicesFullSearchBlack(ByVal TopInvoice As Object, ByVal StartDate As Object, ByVal EndDate As Object, ByVal StarTime As Object, ByVal EndTime As Object,
																ByVal Cashier_No As Object, ByVal Customer_No As Object,
																ByVal payment_type_No As Object, ByVal Item_Barcode As Object,
																ByVal Sub_Cat_ID As Object, ByVal Tax_Per As Object, ByVal StartDiscount_Per As Object,
																ByVal EndDiscount_Per As Object, ByVal Point_Number As Object, ByVal Order_Type As Object,
																ByVal SortType As Object, ByVal ViewAllPoints As Object, ByVal BlackStart As Object, ByVal BranchID As Object, ByVal CompID As Object, Optional ByVal NoinvoicePrinted As Object = "") As DataTable
		Dim Connection As New SqlConnection(ConStr(False))
		Dim command As New SqlCommand
		Dim adp As New SqlDataAdapter
		command.Connection = Connection


		If (NoinvoicePrinted <> "") And (NoinvoicePrinted <> "0") Then
			TopInvoice = "top(" & NoinvoicePrinted & ")"
		End If

		Dim QueryStr As String = ""
		' The column check adds CompID and BranchID with a default of 1, so older rows still fall
		' under the per-branch delete and select. XACT_ABORT makes any runtime error roll back the
		' whole transaction. TABLOCKX with HOLDLOCK keeps an exclusive table lock until COMMIT, so
		' concurrent calls run one after another rather than mixing rows.
		QueryStr = "If OBJECT_ID('TBlWait', 'U') IS NOT NULL   " & vbCrLf & vbCrLf & "BEGIN " & vbCrLf & vbCrLf & "IF COL_LENGTH('dbo.TBlWait', 'CompID') IS NULL" & vbCrLf & "EXEC('ALTER TABLE dbo.TBlWait ADD CompID INT NOT NULL DEFAULT 1');" & vbCrLf & vbCrLf & "IF COL_LENGTH('dbo.TBlWait', 'BranchID') IS NULL" & vbCrLf & "EXEC('ALTER TABLE dbo.TBlWait ADD BranchID INT NOT NULL DEFAULT 1');" & vbCrLf & "End" & vbCrLf & vbCrLf & "BEGIN" & vbCrLf & "SET XACT_ABORT ON; BEGIN TRAN; delete from  TBlWait WITH (TABLOCKX, HOLDLOCK) where CompID=@CompID and BranchID = @BranchID " & vbCrLf & vbCrLf & vbCrLf & "End "
		' Paid_Value splits each line into bundle and single units. For Qty 5, OfferQty 2,
		' Sell_Price 10 and OfferPrice 15, there are 2 bundles (30) plus 1 single unit (10),
		' giving 40. That amount is divided by 1+Tax_Per, multiplied by 1+Service_Per and
		' 1−Discount_Per, then by 1+Tax_Per again. With no service and a 10% discount the result
		' is 36. A null or zero OfferQty uses divisor 1 and no bundles, so every unit is charged
		' at Sell_Price. ISNULL gives 0 for holds with no lines.
		QueryStr += " insert into TBlWait " &
						"Select DISTINCT " & TopInvoice & " Hold_Table.Hold_Number As Invoice_No , CAST( Hold_Table.HoldTime As Date) As Sell_Date,CONVERT(nvarchar(15), Hold_Table.HoldTime, 8) As Sell_Time, " &
						" Users.User_Full_Name, Customers.Cust_Name, ISNULL( " &
						" SUM((((  " &
						" (SlaveTable.Qty - ISNULL(SlaveTable.OfferQty, 0) * Convert(Int, SlaveTable.Qty / Case ISNULL(SlaveTable.OfferQty, 0) " &
						" When 0 Then 1 Else SlaveTable.OfferQty End) ) * SlaveTable.Sell_Price +  ((Case ISNULL(SlaveTable.OfferQty, 0) When 0 Then 0 Else CONVERT(INT, (SlaveTable.Qty /  " &
						" Case ISNULL(SlaveTable.OfferQty, 0) When 0 Then 1  " &
						" Else " &
						" SlaveTable.OfferQty End)) End) * ISNULL(SlaveTable.OfferPrice, 0)) / (SlaveTable.Tax_Per + 1)) *  " &
						" (1 + SlaveTable.Service_Per)) * " &
						" (1 - SlaveTable.Discount_Per)) * (1 + SlaveTable.Tax_Per)) " &
						" ,0)As   Paid_Value,  " &
						" PointNo As point_No, cast(0 As int) As CardType,1 As Pymnt_Type_ID ,Customers.Cust_ID ,
                            Customers.Cust_Address ,Customers.Cust_Phone " & " , 1 As Hold, Hold_Table.CompID as CompID , Hold_Table.BranchID as BranchID FROM Hold_Table INNER JOIN " &
						" USERS On Hold_Table.CasheerNo = Users.Users_ID and Hold_Table .BranchID = USERS.BranchID INNER JOIN " &
						" Customers On Hold_Table.CustomerID = Customers.Cust_ID FULL OUTER JOIN " &
						" SlaveTable On Hold_Table.Hold_Number = SlaveTable.Table_No and Hold_Table .BranchID = SlaveTable.BranchID " &
						" WHERE (Hold_Table.HoldTime >= @Start_Sell_Time) And (Hold_Table.HoldTime <= @End_Sell_Time)" &
						" and  Hold_Table.Hold_Number >= @BlackStart  and Hold_Table.CompID =@CompID  and Hold_Table.BranchID =@BranchID"

		' The CustInfo filter works as in the invoice search, but matches Hold_Number. It is also
		' cleared after use.
		If Not CustInfo = "" Then
			QueryStr &= " AND( (Customers.Cust_Name Like N'%' + @CustInfo + N'%')  OR  (Customers.Cust_Phone  Like   N'%' + @CustInfo + N'%') OR (Hold_Table.Hold_Number like @CustInfo ))"
			command.Parameters.AddWithValue("@CustInfo", CustInfo)
			CustInfo = ""
		End If

		If StarTime.ToString().Trim() <> ":" Then
			command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " " & StarTime))
		Else
			command.Parameters.AddWithValue("@Start_Sell_Time", Convert.ToDateTime(StartDate & " 00:00"))
		End If

		If EndTime.ToString().Trim() <> ":" Then
			command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " " & EndTime))
		Else
			command.Parameters.AddWithValue("@End_Sell_Time", Convert.ToDateTime(EndDate & " 23:59:59"))
		End If

		' Both parameters are used three times: by the delete, by the insert's WHERE clause and by
		' the final select. All three therefore operate on the same company and branch.
		command.Parameters.AddWithValue("@CompID", CompID)
		command.Parameters.AddWithValue("@BranchID", BranchID)


		' As in the invoice search, each discount bound is applied only when it is positive.
		If EndDiscount_Per <> -1 And Not EndDiscount_Per <= 0 Then
			QueryStr &= " AND (SlaveTable.Discount_Per <= @EndDiscount_Per)"
			command.Parameters.AddWithValue("@EndDiscount_Per", EndDiscount_Per)
		End If
		If StartDiscount_Per <> -1 And Not StartDiscount_Per <= 0 Then
			QueryStr &= " AND (SlaveTable.Discount_Per >= @StartDiscount_Per) "
			command.Parameters.AddWithValue("@StartDiscount_Per", StartDiscount_Per)
		End If

		Try
			' If comparing or scaling Tax_Per throws, the error is discarded and the tax filter is
			' simply left out.
			If Tax_Per <> "Select All" Then
				QueryStr &= " AND (SlaveTable.Tax_Per = @Tax_Per) "
				command.Parameters.AddWithValue("@Tax_Per", Tax_Per * 0.01)
			End If
		Catch ex As Exception
		End Try

		If Sub_Cat_ID <> -1 Then
			QueryStr &= " AND (SlaveTable.Sub_Cat_ID = @Sub_Cat_ID) "
			command.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
		End If

		If Item_Barcode <> -1 And Not Item_Barcode Is Nothing Then
			QueryStr &= " AND (SlaveTable.Item_Barcode = @Item_Barcode)"
			command.Parameters.AddWithValue("@Item_Barcode", Item_Barcode)
		End If

		' CInt lets the string and numeric forms of -1 both mean "no filter" for the cashier,
		' customer and point.
		If Not CInt(Cashier_No) = -1 Then
			QueryStr &= " AND (Hold_Table.CasheerNo = @Cashier_No)"
			command.Parameters.AddWithValue("@Cashier_No", Cashier_No)
		End If

		If Not CInt(Customer_No) = -1 Then
			QueryStr &= " AND (Hold_Table.CustomerID= @Customer_No)"
			command.Parameters.AddWithValue("@Customer_No", Customer_No)
		End If
		If Not CInt(Point_Number) = -1 Then
			QueryStr &= " AND (Hold_Table.PointNo = @point_No)"
			command.Parameters.AddWithValue("@point_No", Point_Number)
		End If

		' BlackStart is always bound, because the hold-number floor in the WHERE clause is
		' unconditional.
		command.Parameters.AddWithValue("@BlackStart", BlackStart)

		' The GROUP BY is needed because Paid_Value is a SUM over the lines. It includes CompID
		' and BranchID so that they can be inserted alongside each hold.
		QueryStr &= "  group by Hold_Table.CompID ,Hold_Table.BranchID,Hold_Table.Hold_Number  , Hold_Table.HoldTime, Users.User_Full_Name,  Customers.Cust_Name, PointNo, Customers.Cust_ID, " & " Customers.Cust_Address, Customers.Cust_Phone,  " & " Hold_Table.HoldTime "
		' The final select reads back only this company and branch's staged rows, ordered by date.
		' COMMIT closes the transaction opened at the top of the batch and releases the table
		' lock.
		QueryStr &= " select * from TBlWait where CompID = @CompID and BranchID=@BranchID ORDER BY Sell_Date COMMIT TRAN "

		command.CommandText = QueryStr
		command.CommandTimeout = 360

		Dim dr As New DataTable
		Try
			adp.SelectCommand = command
			adp.Fill(dr)
			Return dr
		Catch ex As Exception
			' A failure is only written to debug output. Execution then continues to the Return
			' after the Try block, so the caller receives the table instead of an exception.
			Debug.Print(ex.Message)
		Finally
			command.Dispose()
			Connection.Dispose()
			adp.Dispose()
			dr.Dispose()
		End Try
		Return dr
	End Function
End Class
