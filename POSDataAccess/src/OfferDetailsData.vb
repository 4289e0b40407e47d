' Reads and writes the offer tables of a SQL Server database: the conditions of an offer, the
' products attached to each condition, the gift and discount rows of an offer, the product and
' subcategory lists used while building offers, and two lookups of the live offers that cover one
' item. Every function builds its own SqlConnection from ConStr and filters or stamps its rows
' with the CompID and BranchID it is given. Write functions open the connection themselves and
' close it in Finally. Read functions give the command to a SqlDataAdapter, whose Fill opens and
' closes the connection. Related writes run as separate statements on separate connections, such
' as removing a condition and removing its products, so the caller decides their order.
Imports System.Data.SqlClient
''' <summary>
''' Holds no fields, and each function builds its command from its arguments alone, so one instance
''' can serve any number of calls. The two Shared lookups at the end need no instance at all.
''' </summary>
Public Class OfferDetailsData

#Region "Offers_Conditions"

    ''' <summary>
    ''' Inserts one Offer_Conditions row. Any exception returns 1, which the caller takes as a
    ''' failed save. Finally closes the connection whether or not the insert succeeded.
    ''' </summary>
    Function Offer_Insert_Conditions(Offer_No As Integer, Condition_No As Integer, Condition_Descreption As String, required As Integer, Condition_Order As Integer, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ReturnValue As Integer
        cmd.Connection = SqlConnection1
        ' Condition_No comes from the caller and nothing here checks that it is unused.
        ' Offer_Update_Conditions and Offer_Delete_Condition later find the row by Condition_No
        ' with CompID and BranchID, not by Offer_No, so two offers sharing a Condition_No would be
        ' changed together.
        cmd.CommandText = " INSERT INTO Offer_Conditions   (Offer_No, Condition_No, Condition_Descreption, required, Condition_Order,CompID,BranchID )  VALUES     (@Offer_No,@Condition_No,@Condition_Descreption,@required,@Condition_Order,@CompID,@BranchID ) "

        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@Condition_No", Condition_No)
        ' A String parameter set to Nothing is treated by SqlClient as not supplied, so the INSERT
        ' fails and the Catch returns 1. Callers must pass at least an empty description.
        cmd.Parameters.AddWithValue("@Condition_Descreption", Condition_Descreption)
        cmd.Parameters.AddWithValue("@required", required)
        cmd.Parameters.AddWithValue("@Condition_Order", Condition_Order)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' The 0 held in ReturnValue only makes this an int parameter. Its Direction makes
        ' ExecuteNonQuery fill it, and the filled value is then read back.
        cmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ReturnValue = cmd.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
            Return 1
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Finds the row by Condition_No inside the company and branch, so the Offer_No in SET can move
    ''' a condition to another offer. If no row matches, nothing changes and no error is raised. The
    ''' function is declared without As, so the result comes back typed as Object.
    ''' </summary>
    Function Offer_Update_Conditions(Offer_No As Integer, Condition_No As Integer, Condition_Descreption As String, required As Integer, Condition_Order As Integer, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ReturnValue As Integer
        cmd.Connection = SqlConnection1
        ' CompID and BranchID appear only in the WHERE clause, so an update can never move a
        ' condition to another company or branch.
        cmd.CommandText = " UPDATE    Offer_Conditions  SET          Offer_No = @Offer_No, Condition_No = @Condition_No, Condition_Descreption = @Condition_Descreption, required = @required,   Condition_Order = @Condition_Order WHERE     (Condition_No = @Condition_No) and Offer_Conditions.CompID =@CompID and Offer_Conditions.BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@Condition_No", Condition_No)
        cmd.Parameters.AddWithValue("@Condition_Descreption", Condition_Descreption)
        cmd.Parameters.AddWithValue("@required", required)
        cmd.Parameters.AddWithValue("@Condition_Order", Condition_Order)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        cmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue

        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ReturnValue = cmd.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists the products of one condition, each with its description, sale price and cost.
    ''' Offer_Condition_Items.P_Barcode is joined to Products.P_ID inside the same company and
    ''' branch, so a condition product with no matching product row is left out. CompanyIncludeTax
    ''' and SalePriceType choose which price query runs.
    ''' </summary>
    Function selectOfferConditions_ByCondition_No(Condition_No As Integer, CompanyIncludeTax As Boolean, SalePriceType As Integer, CompID As Integer, BranchID As Integer)
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand()
        Dim Redr As Boolean = False
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        Cmd.Connection = sqlconnection1
        ' With CompanyIncludeTax False, price and cost are grossed up by the product's tax rate.
        ' For example, P_Price1 100 with Tax_Value 15 comes back as 100 * (1 + 15 * .01) = 115,
        ' and P_Cost 60 comes back as 69.
        If CompanyIncludeTax = False Then
            Cmd.CommandText = " 
SELECT Offer_Condition_Items.P_Barcode, Offer_Condition_Items.Qty, Offer_Condition_Items.Price, Offer_Condition_Items.Offer_Qty_Mode, Offer_Condition_Items.AllowShowAllProducts, 
Offer_Condition_Items.Offer_No, Offer_Condition_Items.Condition_No, Products.P_ADesc,Products.P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1, Products.P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost 
FROM Offer_Condition_Items 
INNER JOIN Products ON Offer_Condition_Items.P_Barcode = Products.P_ID  and Offer_Condition_Items.CompID =Products.CompID and Offer_Condition_Items.BranchID=Products.BranchID
INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID 
WHERE (Offer_Condition_Items.Condition_No = @Condition_No) and Offer_Condition_Items.CompID =@CompID and Offer_Condition_Items.BranchID=@BranchID 
"
        Else
            ' SalePriceType 1 runs the same grossed-up query as the False case. Only
            ' CompanyIncludeTax True with any other SalePriceType returns the stored prices
            ' unchanged.
            If SalePriceType = 1 Then


                Cmd.CommandText = "
SELECT Offer_Condition_Items.P_Barcode, Offer_Condition_Items.Qty, Offer_Condition_Items.Price, Offer_Condition_Items.Offer_Qty_Mode, Offer_Condition_Items.AllowShowAllProducts,
Offer_Condition_Items.Offer_No, Offer_Condition_Items.Condition_No, Products.P_ADesc,Products.P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1, Products.P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost 
FROM Offer_Condition_Items 
INNER JOIN Products ON Offer_Condition_Items.P_Barcode = Products.P_ID and Offer_Condition_Items.CompID =Products.CompID and Offer_Condition_Items.BranchID=Products.BranchID
INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID 
WHERE (Offer_Condition_Items.Condition_No = @Condition_No) and Offer_Condition_Items.CompID =@CompID and Offer_Condition_Items.BranchID=@BranchID
"
            Else
                ' This text has no Tax join, so products whose P_Tax matches no Tax row still
                ' appear. The two taxed texts drop such products through their INNER JOIN.
                Cmd.CommandText = "
SELECT Offer_Condition_Items.P_Barcode, Offer_Condition_Items.Qty, Offer_Condition_Items.Price, Offer_Condition_Items.Offer_Qty_Mode, Offer_Condition_Items.AllowShowAllProducts, 
Offer_Condition_Items.Offer_No, Offer_Condition_Items.Condition_No, Products.P_ADesc,Products.P_Price1 , Products.P_Cost 
FROM Offer_Condition_Items 
INNER JOIN Products ON Offer_Condition_Items.P_Barcode = Products.P_ID and Offer_Condition_Items.CompID =Products.CompID and Offer_Condition_Items.BranchID=Products.BranchID 
WHERE (Offer_Condition_Items.Condition_No = @Condition_No) and Offer_Condition_Items.CompID =@CompID and Offer_Condition_Items.BranchID=@BranchID 
"
            End If
        End If
        ' All three query texts use the same three parameters, so they are added once after the
        ' branch.
        Cmd.Parameters.AddWithValue("@Condition_No", Condition_No)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Adp.SelectCommand = Cmd
        ' Fill opens the closed connection and closes it again, so no Open or Close is needed
        ' here. A SQL error is not caught and reaches the caller.
        Adp.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Returns the OfferGift_Qty rows of one offer: gift barcode, gift quantity, gift price and the
    ''' Gift_On_Price and Gift_On_Qty flags. The result is empty when the offer has no gift row in
    ''' this company and branch.
    ''' </summary>
    Function selectOfferConditions_ByOffer_No(Offer_No As Integer, CompID As Integer, BranchID As Integer)
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand()
        Dim Redr As Boolean = False
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        Cmd.Connection = sqlconnection1

        Cmd.CommandText = " SELECT     Offer_No, P_Barcode_Gift , Qty_Gift , Price_Gift ,Gift_On_Price,Gift_On_Qty FROM OfferGift_Qty 
WHERE (Offer_No = @Offer_No)  and CompID =@CompID and BranchID=@BranchID "
        Cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Adp.SelectCommand = Cmd
        Adp.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Returns the Offer_Conditions rows of one offer, one per condition, with description,
    ''' required flag and Condition_Order. The condition products are not included. There is no
    ''' ORDER BY, so a caller that needs the Condition_Order sequence must sort the table itself.
    ''' </summary>
    Function selectOfferCondition_Items_ByOfferNo(Offer_No As Integer, CompID As Integer, BranchID As Integer)
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand()
        Dim Redr As Boolean = False
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        Cmd.Connection = sqlconnection1

        Cmd.CommandText = " SELECT     Offer_No, Condition_No, Condition_Descreption, required, Condition_Order FROM Offer_Conditions 
WHERE     (Offer_No = @Offer_No) and CompID =@CompID and BranchID=@BranchID "
        Cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Adp.SelectCommand = Cmd
        Adp.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Removes the conditions with this Condition_No in the company and branch. Their product rows
    ''' in Offer_Condition_Items stay until Offer_Delete_Condition_Items is called with the same
    ''' number.
    ''' </summary>
    Function Offer_Delete_Condition(Condition_No As Integer, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnection1
        cmd.CommandText = " DELETE FROM Offer_Conditions WHERE     (Condition_No = @Condition_No) and CompID =@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@Condition_No", Condition_No)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Removes every condition of the offer. The offer's condition products and gift rows are
    ''' removed only by Offer_Delete_Condition_ItemsByOfferNo and Offer_Delete__Gift_Qty, each on
    ''' its own connection.
    ''' </summary>
    Function Offer_Delete_ConditionByOfferNo(Offer_No As Integer, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnection1
        cmd.CommandText = " DELETE FROM Offer_Conditions WHERE (Offer_No = @Offer_No) and CompID =@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
#End Region

#Region "Offers_Conditions_Items"
    ''' <summary>
    ''' Adds one product to a condition. Nothing here checks that Offer_No and Condition_No name an
    ''' existing Offer_Conditions row, so the link rests on the values the caller passes.
    ''' AddWithValue sends AllowShowAllProducts as a bit and Qty and Price as floats.
    ''' </summary>
    Function Offer_Insert_Condition_Items(Offer_No As Integer, Condition_No As Integer, P_Barcode As String, Qty As Double, Price As Double, Offer_Qty_Mode As Integer, AllowShowAllProducts As Boolean, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ReturnValue As Integer
        cmd.Connection = SqlConnection1
        cmd.CommandText = " INSERT  INTO Offer_Condition_Items(Offer_No, Condition_No, P_Barcode, Qty, Price, Offer_Qty_Mode,AllowShowAllProducts,CompID,BranchID)  VALUES     (@Offer_No,@Condition_No,@P_Barcode,@Qty,@Price,@Offer_Qty_Mode,@AllowShowAllProducts,@CompID,@BranchID) "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@Condition_No", Condition_No)
        cmd.Parameters.AddWithValue("@P_Barcode", P_Barcode)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@Price", Price)
        cmd.Parameters.AddWithValue("@Offer_Qty_Mode", Offer_Qty_Mode)
        cmd.Parameters.AddWithValue("@AllowShowAllProducts", AllowShowAllProducts)
        cmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ReturnValue = cmd.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Rewrites the product rows of one condition of one offer. Condition_No is used only to find
    ''' rows and is never changed.
    ''' </summary>
    Function Offer_Update_Conditions_Items(Offer_No As Integer, Condition_No As Integer, P_Barcode As String, Qty As Double, Price As Double, Offer_Qty_Mode As Integer, AllowShowAllProducts As Boolean, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ReturnValue As Integer
        cmd.Connection = SqlConnection1
        ' The WHERE clause matches on Offer_No and Condition_No, not on P_Barcode. When a
        ' condition holds several products, every one of them is overwritten with this single
        ' barcode, quantity, price and mode.
        cmd.CommandText = " UPDATE Offer_Condition_Items  SET              Offer_No = @Offer_No, P_Barcode = @P_Barcode, Qty = @Qty, Price = @Price, Offer_Qty_Mode = @Offer_Qty_Mode, AllowShowAllProducts = @AllowShowAllProducts
WHERE     (Offer_No = @Offer_No) and (Condition_No = @Condition_No) and CompID =@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@Condition_No", Condition_No)
        cmd.Parameters.AddWithValue("@P_Barcode", P_Barcode)
        cmd.Parameters.AddWithValue("@Qty", Qty)
        cmd.Parameters.AddWithValue("@Price", Price)
        cmd.Parameters.AddWithValue("@Offer_Qty_Mode", Offer_Qty_Mode)
        cmd.Parameters.AddWithValue("@AllowShowAllProducts", AllowShowAllProducts)
        ' SqlClient binds text-command parameters by name, so adding ReturnValue before @CompID
        ' and @BranchID has no effect on the statement.
        cmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ReturnValue = cmd.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Deletes every product row of the condition in the company and branch, whatever its Offer_No.
    ''' </summary>
    Function Offer_Delete_Condition_Items(Condition_No As Integer, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnection1
        cmd.CommandText = "DELETE FROM Offer_Condition_Items WHERE (Condition_No = @Condition_No) and CompID =@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@Condition_No", Condition_No)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Deletes the products of all conditions of the offer at once. This is the counterpart of
    ''' Offer_Delete_ConditionByOfferNo for the items table.
    ''' </summary>
    Function Offer_Delete_Condition_ItemsByOfferNo(Offer_No As Integer, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnection1
        cmd.CommandText = "DELETE FROM Offer_Condition_Items WHERE (Offer_No = @Offer_No) and CompID =@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

#End Region

#Region "OfferGift_Qty"

    ''' <summary>
    ''' Adds one gift or discount row to an offer, with the flags SeclecedItem, SameItem and
    ''' CustomerChoose and the SameItemDiscount text. Any failure returns 1, as in
    ''' Offer_Insert_Conditions.
    ''' </summary>
    Function Offer_Insert_Gift_Qty(Offer_No As Integer, P_Barcode_Gift As String, Qty_Gift As Double, Price_Gift As Double, Gift_ModePrice As Integer,
                                   Total_Offer_Price As Double, Offer_Discount_Per As Double, Gift_On_Price As Boolean, Gift_On_Qty As Boolean, SeclecedItem As Boolean, SameItem As Boolean, CustomerChoose As Boolean, SameItemDiscount As String, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ReturnValue As Integer
        cmd.Connection = SqlConnection1
        ' Gift_ID is the highest Gift_ID in the whole OfferGift_Qty table plus one, read without a
        ' CompID or BranchID filter, so ids run across all companies and branches. An empty table
        ' gives ISNULL(NULL, 0) + 1 = 1, and a table whose top Gift_ID is 7 gives 8.
        cmd.CommandText = " INSERT   INTO OfferGift_Qty(Offer_No,Gift_ID, P_Barcode_Gift, Qty_Gift, Price_Gift, Gift_ModePrice, Total_Offer_Price, Offer_Discount_Per, Gift_On_Price, Gift_On_Qty,SeclecedItem, SameItem,
CustomerChoose, SameItemDiscount,CompID,BranchID )  VALUES     (@Offer_No,(SELECT ISNULL (MAX(Gift_ID) ,0 ) + 1 FROM OfferGift_Qty),@P_Barcode_Gift,@Qty_Gift,@Price_Gift,@Gift_ModePrice,@Total_Offer_Price,@Offer_Discount_Per,@Gift_On_Price,@Gift_On_Qty,@SeclecedItem, @SameItem,
@CustomerChoose, @SameItemDiscount,@CompID,@BranchID )"

        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        ' In VB, comparing a String with = Nothing is also True for "", so a missing or empty gift
        ' barcode is stored as "1".
        If (P_Barcode_Gift = Nothing) Then
            cmd.Parameters.AddWithValue("@P_Barcode_Gift", "1")
        Else
            cmd.Parameters.AddWithValue("@P_Barcode_Gift", P_Barcode_Gift)
        End If
        ' A zero quantity or total offer price is never stored.
        ' It is passed as the string "1", which SQL Server converts to the column type. Example:
        ' Qty_Gift 0 is saved as 1, so a stored 1 may stand for a value that was never
        ' set.
        If Qty_Gift = 0 Then
            cmd.Parameters.AddWithValue("@Qty_Gift", "1")
        Else
            cmd.Parameters.AddWithValue("@Qty_Gift", Qty_Gift)
        End If
        If Price_Gift = 0 Then
            cmd.Parameters.AddWithValue("@Price_Gift", Price_Gift)
        Else
            cmd.Parameters.AddWithValue("@Price_Gift", Price_Gift)
        End If

        If Total_Offer_Price = 0 Then
            cmd.Parameters.AddWithValue("@Total_Offer_Price", "1")
        Else
            cmd.Parameters.AddWithValue("@Total_Offer_Price", Total_Offer_Price)
        End If
        If Offer_Discount_Per = 0 Then
            cmd.Parameters.AddWithValue("@Offer_Discount_Per", Offer_Discount_Per)
        Else
            cmd.Parameters.AddWithValue("@Offer_Discount_Per", Offer_Discount_Per)
        End If
        ' Gift_ModePrice goes over as an int, and the four flags that follow go over as bits.
        cmd.Parameters.AddWithValue("@Gift_ModePrice", Gift_ModePrice)
        cmd.Parameters.AddWithValue("@Gift_On_Price", Gift_On_Price)
        cmd.Parameters.AddWithValue("@Gift_On_Qty", Gift_On_Qty)
        cmd.Parameters.AddWithValue("@SeclecedItem", SeclecedItem)
        cmd.Parameters.AddWithValue("@SameItem", SameItem)
        cmd.Parameters.AddWithValue("@CustomerChoose", CustomerChoose)
        ' SameItemDiscount is a String. If it is Nothing, the parameter counts as not supplied,
        ' the INSERT fails and the Catch returns 1.
        cmd.Parameters.AddWithValue("@SameItemDiscount", SameItemDiscount)

        cmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ReturnValue = cmd.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
            Return 1
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Overwrites every OfferGift_Qty row of the offer in this company and branch with the same
    ''' values. Gift_ID, SeclecedItem, SameItem, CustomerChoose and SameItemDiscount keep their
    ''' stored values. An offer without a gift row is not given one.
    ''' </summary>
    Function Offer_Update_Gift_Qty(Offer_No As Integer, P_Barcode_Gift As String, Qty_Gift As Double, Price_Gift As Double, Gift_ModePrice As Integer,
                                   Total_Offer_Price As Double, Offer_Discount_Per As Double, Gift_On_Price As Boolean, Gift_On_Qty As Boolean, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim ReturnValue As Integer
        cmd.Connection = SqlConnection1
        cmd.CommandText = " UPDATE    OfferGift_Qty  SET Offer_No = @Offer_No, P_Barcode_Gift = @P_Barcode_Gift, Qty_Gift = @Qty_Gift, Price_Gift = @Price_Gift, Gift_ModePrice = @Gift_ModePrice, " &
" Total_Offer_Price = @Total_Offer_Price, Offer_Discount_Per = @Offer_Discount_Per, Gift_On_Price = @Gift_On_Price, Gift_On_Qty = @Gift_On_Qty  WHERE     (Offer_No = @Offer_No) and CompID =@CompID and BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        ' As in the insert, Nothing or "" becomes "1", and a zero quantity or total offer price
        ' becomes 1.
        If (P_Barcode_Gift = Nothing) Then
            cmd.Parameters.AddWithValue("@P_Barcode_Gift", "1")
        Else
            cmd.Parameters.AddWithValue("@P_Barcode_Gift", P_Barcode_Gift)
        End If
        If Qty_Gift = 0 Then
            cmd.Parameters.AddWithValue("@Qty_Gift", "1")
        Else
            cmd.Parameters.AddWithValue("@Qty_Gift", Qty_Gift)
        End If
        If Price_Gift = 0 Then
            cmd.Parameters.AddWithValue("@Price_Gift", Price_Gift)
        Else
            cmd.Parameters.AddWithValue("@Price_Gift", Price_Gift)
        End If

        If Total_Offer_Price = 0 Then
            cmd.Parameters.AddWithValue("@Total_Offer_Price", "1")
        Else
            cmd.Parameters.AddWithValue("@Total_Offer_Price", Total_Offer_Price)
        End If
        If Offer_Discount_Per = 0 Then
            cmd.Parameters.AddWithValue("@Offer_Discount_Per", Offer_Discount_Per)
        Else
            cmd.Parameters.AddWithValue("@Offer_Discount_Per", Offer_Discount_Per)
        End If
        cmd.Parameters.AddWithValue("@Gift_ModePrice", Gift_ModePrice)
        cmd.Parameters.AddWithValue("@Gift_On_Price", Gift_On_Price)
        cmd.Parameters.AddWithValue("@Gift_On_Qty", Gift_On_Qty)

        cmd.Parameters.AddWithValue("ReturnValue", ReturnValue)
        cmd.Parameters("ReturnValue").Direction = ParameterDirection.ReturnValue
        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
            ReturnValue = cmd.Parameters("ReturnValue").Value
            Return ReturnValue
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function
    Function Offer_Delete__Gift_Qty(Offer_No As Integer, CompID As Integer, BranchID As Integer)
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnection1
        ' Removes all gift rows of the offer. Because the insert takes MAX(Gift_ID) + 1, an id is
        ' handed out again only after every higher id has been deleted.
        cmd.CommandText = "DELETE FROM OfferGift_Qty WHERE (Offer_No = @Offer_No) and OfferGift_Qty.CompID =@CompID and OfferGift_Qty.BranchID=@BranchID "
        cmd.Parameters.AddWithValue("@Offer_No", Offer_No)
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            SqlConnection1.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

#End Region

#Region "GetMaxNo"

    ''' <summary>
    ''' Returns the highest Condition_No among the Offer_Condition_Items rows of the company and
    ''' branch. It reads the items table, not Offer_Conditions, so a condition that has no product
    ''' yet is not counted.
    ''' </summary>
    Function GetMaxConditionNo(CompID As Integer, BranchID As Integer) As Integer
        Dim SqlConnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand
        Dim Ptype As Integer
        cmd.Connection = SqlConnection1
        ' The SELECT assigns MAX to the output parameter instead of returning a row. The value is
        ' therefore read from the parameter, and the ExecuteScalar result is not used.
        cmd.CommandText = "Select @ConditionNo = Max(Condition_No) From  Offer_Condition_Items where Offer_Condition_Items.CompID =@CompID and Offer_Condition_Items.BranchID=@BranchID"
        cmd.Parameters.AddWithValue("@ConditionNo", Ptype)
        cmd.Parameters("@ConditionNo").Direction = ParameterDirection.Output
        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Try
            SqlConnection1.Open()
            cmd.ExecuteScalar()
            ' With no matching rows, MAX is NULL and the parameter holds DBNull. Converting that
            ' to Integer throws, the Catch takes it, and the function ends without Return, so
            ' callers get the Integer default 0. For example, an empty branch yields 0 and a
            ' branch whose top Condition_No is 12 yields 12.
            Ptype = cmd.Parameters("@ConditionNo").Value
            Return Ptype
        Catch ex As Exception
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Function

#End Region

#Region "Select"


    ''' <summary>
    ''' Lists all products of the company and branch with both sale prices, discount, quantities,
    ''' cost, English description and subcategory. It prices them by the same CompanyIncludeTax and
    ''' SalePriceType rule as selectOfferConditions_ByCondition_No.
    ''' </summary>
    Function selectProduct(CompanyIncludeTax As Boolean, SalePriceType As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand()
        Dim Redr As Boolean = False
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        Cmd.Connection = sqlconnection1
        If CompanyIncludeTax = False Then
            ' P_Price2 is grossed up as well. For example, P_Price2 80 with Tax_Value 5 comes back
            ' as 80 * 1.05 = 84, while P_Discount and the quantities are returned as stored.
            Cmd.CommandText = "SELECT     P_Barcode, P_ADesc, P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1 , P_Price2 * (1 + Tax.Tax_Value * .01) AS P_Price2 , P_Discount, 
P_Current_Qnty, P_Start_Qty, P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost, P_EDesc, Product_Quantity,P_SubCat_No 
FROM Products 
INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID  where Products.CompID =@CompID and Products.BranchID=@BranchID "
        Else
            If SalePriceType = 1 Then
                Cmd.CommandText = "SELECT P_Barcode, P_ADesc, P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1 , P_Price2 * (1 + Tax.Tax_Value * .01) AS P_Price2 , P_Discount, P_Current_Qnty, P_Start_Qty, 
P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost, P_EDesc, Product_Quantity,P_SubCat_No  
FROM         Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID where Products.CompID =@CompID and Products.BranchID=@BranchID "
            Else
                ' Prices are untaxed here, but the Tax INNER JOIN remains, so a product whose
                ' P_Tax matches no Tax row is left out in all three modes.
                Cmd.CommandText = "SELECT     P_Barcode, P_ADesc, P_Price1, P_Price2 , P_Discount, P_Current_Qnty, P_Start_Qty, P_Cost , P_EDesc, Product_Quantity,P_SubCat_No 
FROM         Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID where Products.CompID =@CompID and Products.BranchID=@BranchID "
            End If
        End If
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Adp.SelectCommand = Cmd
        Adp.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Returns every subcategory of the company and branch. Cat_No, IsCombo and MainCategory_ID let
    ''' the caller group or filter the rows. There is no ORDER BY.
    ''' </summary>
    Function SelectAllSubCategoryInformations(CompID As Integer, BranchID As Integer) As DataTable
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim cmd As New SqlCommand()
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        cmd.Connection = sqlconnection1
        cmd.CommandText = "SELECT Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, IsCombo, MainCategory_ID 
FROM SubCategories where CompID =@CompID and BranchID=@BranchID "

        cmd.Parameters.AddWithValue("@CompID", CompID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Adp.SelectCommand = cmd
        Adp.Fill(Dt)
        Return Dt
    End Function
    ''' <summary>
    ''' Lists the products of one subcategory with the same tax rule as selectProduct. Unlike
    ''' selectProduct, the untaxed text drops the Tax join, so that mode also returns products whose
    ''' P_Tax has no Tax row.
    ''' </summary>
    Function SelectAllProductInformations(SubCatID As Integer, CompanyIncludeTax As Boolean, SalePriceType As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter
        Cmd.Connection = sqlconnection1
        If CompanyIncludeTax = False Then
            Cmd.CommandText = "SELECT    P_SubCat_No, P_Barcode, P_ADesc, P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1 , P_Price2 * (1 + Tax.Tax_Value * .01) AS P_Price2 , P_Discount, P_Current_Qnty, P_Start_Qty, P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost, P_EDesc, Product_Quantity FROM Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID WHERE     (P_SubCat_No = @P_SubCat_No) and (CompID=@CompID) and (BranchID=@BranchID) "
        Else
            If SalePriceType = 1 Then
                Cmd.CommandText = "SELECT    P_SubCat_No, P_Barcode, P_ADesc, P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1 , P_Price2 * (1 + Tax.Tax_Value * .01) AS P_Price2 , P_Discount, P_Current_Qnty, P_Start_Qty, P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost, P_EDesc, Product_Quantity FROM Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID WHERE     (P_SubCat_No = @P_SubCat_No)  and (CompID=@CompID) and (BranchID=@BranchID) "
            Else
                Cmd.CommandText = "SELECT    P_SubCat_No, P_Barcode, P_ADesc, P_Price1 , P_Price2 , P_Discount, P_Current_Qnty, P_Start_Qty, P_Cost , P_EDesc, Product_Quantity FROM 
Products WHERE (P_SubCat_No = @P_SubCat_No)  and (CompID=@CompID) and (BranchID=@BranchID) "

            End If
        End If
        Cmd.Parameters.AddWithValue("@P_SubCat_No", SubCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Adp.SelectCommand = Cmd
        Adp.Fill(Dt)
        Return Dt
    End Function
    ''' <summary>
    ''' Looks up products by P_Barcode in the company and branch. The table is empty when nothing
    ''' matches and holds more than one row if the barcode repeats. The offer queries in this class
    ''' join to Products.P_ID rather than P_Barcode.
    ''' </summary>
    Function selectProductByBarcod(Barcod As String, CompanyIncludeTax As Boolean, SalePriceType As Integer, CompID As Integer, BranchID As Integer) As DataTable
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand()
        Dim Redr As Boolean = False
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        Cmd.Connection = sqlconnection1
        If CompanyIncludeTax = False Then
            Cmd.CommandText = "SELECT     P_Barcode, P_ADesc, P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1, P_Price2 * (1 + Tax.Tax_Value * .01) AS P_Price2 , P_EDesc,P_Current_Qnty,
P_SubCat_No,P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost 
FROM Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID   WHERE     (P_Barcode = @P_Barcode) and Products.CompID = @CompID and Products.BranchID = @BranchID "
        Else
            If SalePriceType = 1 Then
                Cmd.CommandText = "SELECT     P_Barcode, P_ADesc, P_Price1 * (1 + Tax.Tax_Value * .01) AS P_Price1, P_Price2 * (1 + Tax.Tax_Value * .01) AS P_Price2 , P_EDesc,P_Current_Qnty,P_SubCat_No,
P_Cost * (1 + Tax.Tax_Value * .01) AS P_Cost FROM Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID   WHERE (P_Barcode = @P_Barcode) and Products.CompID = @CompID and Products.BranchID = @BranchID  "
            Else
                Cmd.CommandText = "SELECT     P_Barcode, P_ADesc, P_Price1 , P_Price2 , P_EDesc,P_Current_Qnty,P_SubCat_No,P_Cost FROM Products INNER JOIN Tax ON Products.P_Tax = Tax.Tax_ID 
WHERE     (P_Barcode = @P_Barcode) and Products.CompID = @CompID and Products.BranchID = @BranchID "
            End If
        End If
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        Cmd.Parameters.AddWithValue("@P_Barcode", Barcod)
        Adp.SelectCommand = Cmd
        Adp.Fill(Dt)
        Return Dt
    End Function

    ''' <summary>
    ''' Finds live offers in which the given item is both a condition product and the gift product.
    ''' The nested joins read from the inside out. Offer_Conditions joins Offer on Offer_No.
    ''' Offer_Condition_Items joins the offer, with the offer's CompID and BranchID matched to the
    ''' product's. OfferGift_Qty joins on Offer_No. The final ON requires Products.P_ID to equal
    ''' both Offer_Condition_Items.P_Barcode and OfferGift_Qty.P_Barcode_Gift.
    ''' </summary>
    Public Shared Function SelectOfferForItem(ItemNo As String, CompID As Integer, BranchID As Integer)
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand()
        Dim Redr As Boolean = False
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        Cmd.Connection = sqlconnection1
        ' A row qualifies only when the server's current time lies between Offer_Period_M_Frome
        ' and Offer_Period_M_To, inclusive, Effective is 0 and the condition has required = 1. The
        ' hour columns are returned but not filtered. Offer_Conditions is tied to the other tables
        ' only through Offer_No, so an offer with two required conditions returns each matching
        ' row twice.
        Cmd.CommandText = " SELECT Offer.Offer_Id, Offer.Offer_Period_M_Frome, Offer.Offer_Period_M_To, Offer.Offer_Period_H_Frome, Offer.Offer_Period_H_To, Offer_Conditions.required, OfferGift_Qty.P_Barcode_Gift, 
OfferGift_Qty.Qty_Gift, OfferGift_Qty.Price_Gift, OfferGift_Qty.Gift_ModePrice, OfferGift_Qty.Total_Offer_Price, OfferGift_Qty.Offer_Discount_Per, OfferGift_Qty.Gift_On_Price, OfferGift_Qty.Gift_On_Qty, 
OfferGift_Qty.SeclecedItem, OfferGift_Qty.SameItem, OfferGift_Qty.CustomerChoose, OfferGift_Qty.SameItemDiscount, Products.P_ID, Offer_Condition_Items.Qty, Offer_Condition_Items.Price 
FROM Products 
INNER JOIN Offer_Condition_Items 
INNER JOIN Offer_Conditions
INNER JOIN Offer ON Offer_Conditions.Offer_No = Offer.Offer_Id ON Offer_Condition_Items.Offer_No = Offer.Offer_Id and Offer.CompID = Products.CompID and  Offer.BranchID = Products.BranchID
INNER JOIN OfferGift_Qty ON Offer.Offer_Id = OfferGift_Qty.Offer_No ON Products.P_ID = Offer_Condition_Items.P_Barcode AND Products.P_ID = OfferGift_Qty.P_Barcode_Gift and OfferGift_Qty.CompID = Products.CompID and  OfferGift_Qty.BranchID = Products.BranchID
WHERE GetDate() BETWEEN Offer.Offer_Period_M_Frome AND Offer.Offer_Period_M_To AND Offer_Conditions.required = 1 AND Products.P_ID = @ItemNo AND Offer.Effective = 0  
and  Products.CompID =@CompID  and   Products.BranchID = @BranchID 
and  Offer_Condition_Items.CompID =@CompID  and   Offer_Condition_Items.BranchID = @BranchID 
and  Offer_Conditions.CompID =@CompID  and   Offer_Conditions.BranchID = @BranchID "

        ' @ItemNo is compared with Products.P_ID, and the same CompID and BranchID values bind
        ' every table filter in the WHERE clause.
        Cmd.Parameters.AddWithValue("@ItemNo", ItemNo)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Adp.SelectCommand = Cmd
        Adp.Fill(Dt)
        Return Dt
    End Function
    ''' <summary>
    ''' Finds live offers that list the item in OffersDetails. Each row carries the offer names and
    ''' periods, the product description, and the row's ActiveOfferPrice, ChoseItems, OfferQty and
    ''' OfferPrice. Every join matches CompID and BranchID as well as the key, and the time-window
    ''' and Effective = 0 rules match SelectOfferForItem.
    ''' </summary>
    Public Shared Function SelectOfferForItemNew(ItemNo As String, CompID As Integer, BranchID As Integer)
        Dim sqlconnection1 As New SqlConnection(ConStr)
        Dim Cmd As New SqlCommand()
        Dim Redr As Boolean = False
        Dim Dt As New DataTable
        Dim Adp As New SqlDataAdapter()
        Try

            Cmd.Connection = sqlconnection1
            Cmd.CommandText = " SELECT Offer.Offer_Id, Offer.Offer_Name_A, Offer.Offer_Name_E, Offer.Offer_Period_M_Frome, Offer.Offer_Period_M_To, Offer.Offer_Period_H_Frome, Offer.Offer_Period_H_To, 
Products.P_ID, Products.P_ADesc, OffersDetails.ActiveOfferPrice, OffersDetails.ChoseItems, OffersDetails.OfferQty, OffersDetails.OfferPrice 
FROM OffersDetails 
INNER JOIN Offer ON OffersDetails.OfferNo = Offer.Offer_Id and Offer.CompID = OffersDetails.CompID and Offer.BranchID = OffersDetails.BranchID 
INNER JOIN Products ON OffersDetails.ItemNo = Products.P_ID   and Products.CompID = OffersDetails.CompID and Products.BranchID = OffersDetails.BranchID 
WHERE GetDate() BETWEEN Offer.Offer_Period_M_Frome AND Offer.Offer_Period_M_To AND Products.P_ID = @ItemNo AND Offer.Effective = 0 and Products.CompID=@CompID  and Products.BranchID=@BranchID"

            Cmd.Parameters.AddWithValue("@ItemNo", ItemNo)
            Cmd.Parameters.AddWithValue("@CompID", CompID)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Adp.SelectCommand = Cmd
            Adp.Fill(Dt)
        Catch ex As Exception
            ' Any failure, including one from opening the connection, is only written to debug
            ' output, and Debug.Print does nothing in release builds. The caller then receives the
            ' empty or partly filled table, so a DataTable is returned either way.
            Debug.Print(ex.Message)
        End Try
        Return Dt
    End Function
#End Region

End Class
