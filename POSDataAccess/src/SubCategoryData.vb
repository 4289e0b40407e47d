' Reads and writes SubCategories rows in SQL Server, always scoped by company and usually by
' branch. Each shared function builds its own SqlConnection from ConStr and a SqlCommand with
' named parameters. It then either executes the command or fills a DataTable or DataSet through a
' SqlDataAdapter. Nothing is shared between calls except the connection string, so the functions
' can be called in any order. Writes use inline SQL for insert and update and a stored procedure
' for delete, while reads mix inline SELECTs with stored procedures. Several reads treat a
' BranchID of -1 as "every branch".
#Region "Imports"

Imports POSBuissnes
Imports sqlH.SQLhelper
Imports System.Data.SqlClient

#End Region

Public Class SubCategoryData

#Region "Insert	Procedures"

    ''' <summary>
    ''' Inserts one row, with Sub_Cat_ID taken from the caller rather than generated here. It
    ''' returns 0 when the statement runs and 1 when any exception occurs, including a failed Open
    ''' or a duplicate key, so callers must test the code because nothing is thrown.
    ''' </summary>
    Public Shared Function AddSubCategory(ByVal subCatID As Integer, ByVal SubCatADesc As String, ByVal SubCatEDesc As String, ByVal CatNo As Integer, ByVal SubCatImage As String, ByVal SubCatPrinter As String, ByVal SecondaryPrinter As String, ByVal IsCombo As Boolean, ByVal MainCategory_ID As Integer, ByVal IsVisible As Boolean, ByVal IsVisibleInPurchases As Boolean, ByVal CompId As Integer, ByVal BranchId As Integer, ByVal FromTime As DateTime, ByVal ToTime As DateTime)


        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        Cmd.CommandText = "Insert INTO SubCategories(Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, IsCombo, MainCategory_ID, IsVisible,IsVisibleInPurchases,CompID,BranchID,FromTime,ToTime) " &
                          "Values (@SubCatID, @SubCatADesc, @SubCatEDesc, @CatNo, @SubCatImage, @SubCatPrinter, @SecondaryPrinter,@IsCombo,@MainCategory_ID,@IsVisible,@IsVisibleInPurchases,@CompID,@BranchID,@FromTime,@ToTime)"

        ' With CommandType.Text the parameters are bound by name, so the order of these
        ' AddWithValue calls does not have to follow the column list.
        Cmd.Parameters.AddWithValue("@FromTime", FromTime)
        Cmd.Parameters.AddWithValue("@ToTime", ToTime)


        Cmd.Parameters.AddWithValue("@SubCatID", subCatID)
        Cmd.Parameters.AddWithValue("@SubCatADesc", SubCatADesc)
        Cmd.Parameters.AddWithValue("@SubCatEDesc", SubCatEDesc)
        Cmd.Parameters.AddWithValue("@CatNo", CatNo)
        Cmd.Parameters.AddWithValue("@SubCatImage", SubCatImage)
        ' A printer value of "-1" is the caller's way of saying "no printer" and is stored as
        ' NULL. Any other string is stored as given.
        If SubCatPrinter <> "-1" Then
            Cmd.Parameters.AddWithValue("@SubCatPrinter", SubCatPrinter)
        Else
            Cmd.Parameters.AddWithValue("@SubCatPrinter", DBNull.Value)
        End If
        ' The secondary printer is tested differently from the main one: here only a Nothing
        ' reference becomes NULL, so a "-1" passed to this insert is stored literally.
        If Not IsNothing(SecondaryPrinter) Then
            Cmd.Parameters.AddWithValue("@SecondaryPrinter", SecondaryPrinter)
        Else
            Cmd.Parameters.AddWithValue("@SecondaryPrinter", DBNull.Value)
        End If
        Cmd.Parameters.AddWithValue("@IsCombo", IsCombo)
        Cmd.Parameters.AddWithValue("@MainCategory_ID", MainCategory_ID)
        Cmd.Parameters.AddWithValue("@IsVisible", IsVisible)
        Cmd.Parameters.AddWithValue("@IsVisibleInPurchases", IsVisibleInPurchases)
        Cmd.Parameters.AddWithValue("@CompID", CompId)
        Cmd.Parameters.AddWithValue("@BranchID", BranchId)

        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
            Return 0
        Catch ex As Exception
            Return 1
        Finally
            ' Closing only when the connection is open matters because Open may have thrown and
            ' left it closed.
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns the company's rows with this Sub_Cat_ID joined to their branch rows. The ID is not
    ''' filtered by branch, so the same ID existing in branches 1 and 2 yields two rows. A
    ''' subcategory whose BranchID/CompID pair has no Branchs row is dropped by the inner join. An
    ''' empty table means no match.
    ''' </summary>
    Public Shared Function Check_SubCategoryByID(ByVal CompId As Integer, ByVal Sub_Cat_ID As Integer) As DataTable

        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Dt As New DataTable
        Dim DA As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "Select * From SubCategories inner join Branchs on SubCategories.BranchID = Branchs.BranchNo and  SubCategories.CompID = Branchs.CompID  where SubCategories.CompID=@CompID  and Sub_Cat_ID=@Sub_Cat_ID Order By Sub_Cat_ID "
        '----
        Cmd.Parameters.AddWithValue("@CompID", CompId)
        Cmd.Parameters.AddWithValue("@Sub_Cat_ID", Sub_Cat_ID)
        '----
        DA.SelectCommand = Cmd
        ' Fill opens the closed connection itself and closes it again afterwards, which is why no
        ' Open or Close appears here.
        DA.Fill(Dt)

        Return Dt

    End Function
#End Region

#Region "Update	Procedures"

    ''' <summary>
    ''' Updates every editable column of one row identified by Sub_Cat_ID, CompID and BranchID
    ''' together. If no row matches all three, ExecuteNonQuery simply affects zero rows and no error
    ''' is raised.
    ''' </summary>
    Public Shared Function UpdateSubCategory(ByVal SubCatID As Integer, ByVal SubCatADesc As String, ByVal SubCatEDesc As String, ByVal CatNo As Integer, ByVal SubCatImage As String, ByVal SubCatPrinter As String, ByVal SecondaryPrinter As String, ByVal IsCombo As Boolean, ByVal MainCategory_ID As Integer, ByVal isVisible As Boolean, ByVal IsVisibleInPurchases As Boolean, ByVal CompId As Integer, ByVal BranchId As Integer, ByVal FromTime As DateTime, ByVal ToTime As DateTime)


        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        Cmd.CommandText = "Update SubCategories  " &
                          "Set Sub_Cat_ADesc = @SubCatADesc, Sub_Cat_EDesc = @SubCatEDesc, Cat_No = @CatNo,  Sub_Cat_Image = @SubCatImage, " &
                          "Sub_Cat_Printer = @SubCatPrinter,  Secondary_Printer = @SecondaryPrinter,  IsCombo = @IsCombo , " &
                          "MainCategory_ID = @MainCategory_ID ,IsVisible=@IsVisible , IsVisibleInPurchases = @IsVisibleInPurchases , " & vbCrLf &
                          " FromTime = @FromTime , ToTime=@ToTime  " &
                          "Where Sub_Cat_ID = @SubCatID  and CompID=@CompID and BranchID=@BranchID "

        Cmd.Parameters.AddWithValue("@FromTime", FromTime)
        Cmd.Parameters.AddWithValue("@ToTime", ToTime)

        Cmd.Parameters.AddWithValue("@SubCatID", SubCatID)
        Cmd.Parameters.AddWithValue("@isVisible", isVisible)
        Cmd.Parameters.AddWithValue("@SubCatADesc", SubCatADesc)
        Cmd.Parameters.AddWithValue("@SubCatEDesc", SubCatEDesc)
        Cmd.Parameters.AddWithValue("@CatNo", CatNo)
        Cmd.Parameters.AddWithValue("@SubCatImage", SubCatImage)
        If SubCatPrinter <> "-1" Then
            Cmd.Parameters.AddWithValue("@SubCatPrinter", SubCatPrinter)
        Else
            Cmd.Parameters.AddWithValue("@SubCatPrinter", DBNull.Value)
        End If
        ' Unlike the insert, the update maps a secondary printer of "-1" to NULL, the same rule it
        ' applies to the main printer.
        If SecondaryPrinter <> "-1" Then
            Cmd.Parameters.AddWithValue("@SecondaryPrinter", SecondaryPrinter)
        Else
            Cmd.Parameters.AddWithValue("@SecondaryPrinter", DBNull.Value)
        End If
        Cmd.Parameters.AddWithValue("@IsCombo", IsCombo)
        Cmd.Parameters.AddWithValue("@MainCategory_ID", MainCategory_ID)
        Cmd.Parameters.AddWithValue("@IsVisibleInPurchases", IsVisibleInPurchases)
        Cmd.Parameters.AddWithValue("@CompID", CompId)
        Cmd.Parameters.AddWithValue("@BranchID", BranchId)

        ' Any exception is passed on to the caller, so a failed update is not mistaken for
        ' success.
        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            ' The Finally still runs after the rethrow, so the connection is released whether or
            ' not the statement fails.
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function

#End Region

#Region "Delete	Procedures"

    ''' <summary>
    ''' The delete logic lives in SP_Delete_SubCategory. Only the key triple is sent, and what else
    ''' the procedure removes is decided there.
    ''' </summary>
    Public Shared Function DeleteSubCategory(ByVal SubCatID As Integer, ByVal CompId As Integer, ByVal BranchId As Integer)


        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        ' With StoredProcedure the parameter names must match those the procedure declares, or SQL
        ' Server reports a missing or unknown parameter.
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "SP_Delete_SubCategory"
        Cmd.Parameters.AddWithValue("@SubCatID", SubCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompId)
        Cmd.Parameters.AddWithValue("@BranchID", BranchId)

        ' Errors from the stored procedure are passed on to the caller, as in the update.
        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try


    End Function

#End Region

#Region "Select All Procedures"
''' <summary>
''' Loads rows through SP_Select_SubCategoryInformations_ByMainCatID, sending only CompID and
''' BranchID. Either value at zero or below throws ArgumentException before any connection is
''' opened, so -1 cannot be used here to mean all branches.
''' </summary>
Public Shared Function SelectAll_SubCategoryInformations(ByVal CompId As Integer, ByVal BranchId As Integer) As DataTable
        Dim dt As New DataTable()
        If CompId > 0 AndAlso BranchId > 0 Then
            ' Retrieve data based on CompId and BranchId
            Using Con As New SqlConnection(ConStr)
                Using Cmd As New SqlCommand("SP_Select_SubCategoryInformations_ByMainCatID", Con)
                    Cmd.CommandType = CommandType.StoredProcedure
                    ' Explicitly typed int parameters avoid AddWithValue's type inference.
                    Cmd.Parameters.Add("@CompID", SqlDbType.Int).Value = CompId
                    Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Value = BranchId

                    Using Da As New SqlDataAdapter()
                        Da.SelectCommand = Cmd
                        ' Opening the connection first means Fill leaves it open, and the
                        ' enclosing Using block is what closes and disposes it.
                        Con.Open()
                        Da.Fill(dt)
                    End Using
                End Using
            End Using
        Else
            ' Throw an exception if CompId or BranchId is invalid
            Throw New ArgumentException("Invalid CompId, or BranchId")
        End If
        Return dt
    End Function
#End Region

#Region "Select Specific Procedures"

    ''' <summary>
    ''' Returns whatever result sets SP_Select_SubCategoryInformations_ByID produces. Each set
    ''' becomes one table in the DataSet, named Table, Table1 and so on.
    ''' </summary>
    Public Shared Function SelectSubCategoryInformations_ByID(ByVal SubCatID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "SP_Select_SubCategoryInformations_ByID"
        Cmd.Parameters.AddWithValue("@SubCatID", SubCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        '----
        Da.SelectCommand = Cmd
        Da.Fill(Ds)

        Return Ds

    End Function
    ''' <summary>
    ''' Reads the single subcategory's columns, including NumberOfPrint and the time window. With
    ''' BranchId -1 the branch test passes for every row. For example, ID 5 existing in branches 1
    ''' and 2 then gives two rows, while BranchId 2 gives one.
    ''' </summary>
    Public Shared Function SelectSubCategoryInformationsNew_ByID(ByVal SubCatID As Integer, ByVal CompId As Integer, ByVal BranchId As Integer) As DataSet

        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandText = "SELECT     Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No, Sub_Cat_Image, Sub_Cat_Printer, Secondary_Printer, IsCombo, MainCategory_ID, " & vbCrLf &
                          "NumberOfPrint,IsVisible,IsVisibleInPurchases ,FromTime,ToTime   FROM         SubCategories WHERE     (Sub_Cat_ID = @SubCatID)  and CompID=@CompID and (BranchID=@BranchID or @BranchID=-1 )"
        Cmd.Parameters.AddWithValue("@SubCatID", SubCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompId)
        Cmd.Parameters.AddWithValue("@BranchID", BranchId)
        '----
        Da.SelectCommand = Cmd
        Da.Fill(Ds)

        Return Ds

    End Function
    Public Shared Function SelectSubCategoryInformations_ByMainCatID(ByVal MainCatID As Integer, ByVal CompId As Integer, ByVal BranchId As Integer) As DataSet

        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "SP_Select_SubCategoryInformations_ByMainCatID"
        Cmd.Parameters.AddWithValue("@CatNo", MainCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompId)
        Cmd.Parameters.AddWithValue("@BranchID", BranchId)
        '----
        Da.SelectCommand = Cmd
        Da.Fill(Ds)

        Return Ds

    End Function
    ''' <summary>
    ''' Lists the subcategories under one Cat_No ordered by Sub_Cat_ID, leaving out rows where
    ''' IsCombo is set. BranchID -1 widens the list to all branches of the company.
    ''' </summary>
    Public Shared Function SelectSubCategoryInformations_ByMainCatIDOrderByID(ByVal MainCatID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet


        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "Select Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No From SubCategories Where Cat_No = @CatNo and IsCombo=0   and CompID=@CompID and (BranchID=@BranchID or @BranchID=-1 ) order By Sub_Cat_ID "
        '----
        Cmd.Parameters.AddWithValue("@CatNo", MainCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        '----
        Da.SelectCommand = Cmd
        Da.Fill(Ds)

        Return Ds

    End Function


    ''' <summary>
    ''' Same filter as the ID-ordered variant, but ordered by Sub_Cat_ADesc and then Sub_Cat_EDesc.
    ''' Rows with equal first descriptions are therefore arranged by the second.
    ''' </summary>
    Public Shared Function SelectSubCategoryInformations_ByMainCatIDOrderByDesc(ByVal MainCatID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet

        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "Select Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No From SubCategories Where Cat_No = @CatNo and IsCombo=0 and CompID=@CompID and (BranchID=@BranchID or @BranchID=-1 ) order By Sub_Cat_ADesc ASC,Sub_Cat_EDesc ASC "
        '----
        Cmd.Parameters.AddWithValue("@CatNo", MainCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        '----
        Da.SelectCommand = Cmd
        Da.Fill(Ds)

        Return Ds

    End Function

    ''' <summary>
    ''' Asks SP_GetLastSrl_SubCategory for the last serial of this company and branch. The result is
    ''' 0 whenever the call or the conversion fails.
    ''' </summary>
    Public Shared Function SelectLastSrl_SubCategory(ByVal CompID As Integer, ByVal BranchID As Integer) As Integer


        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim subCatID As Integer
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "SP_GetLastSrl_SubCategory"
        ' The local is still 0 here, and AddWithValue infers an int parameter from it. Because the
        ' direction is Output, only the value the procedure writes back is read.
        Cmd.Parameters.AddWithValue("@subCatID", subCatID)
        Cmd.Parameters("@subCatID").Direction = ParameterDirection.Output
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchID", BranchID)
        '----

        Try
            Con.Open()
            Cmd.ExecuteScalar()
            ' The procedure hands the last serial back only through the output parameter, so the
            ' ExecuteScalar result is ignored. A DBNull output makes CInt throw. That is caught,
            ' and the function ends with Integer's default value of 0.
            subCatID = CInt(Cmd.Parameters("@subCatID").Value)
            Return subCatID
        Catch ex As Exception

        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

    End Function

#End Region

#Region "Select From Sales Procedures"

    ''' <summary>
    ''' The parameters are untyped, so AddWithValue infers each SQL type from the runtime value the
    ''' caller passes. The query lists each subcategory used on one invoice of one POS together with
    ''' its two printers. DISTINCT collapses repeated lines, so three lines of the same subcategory
    ''' give one row.
    ''' </summary>
    Public Shared Function GetAll_SubCategoryInformationsFromInvoice(ByVal InvoiceNumber, ByVal PosNo, ByVal CompID, ByVal BranchID) As DataTable


        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "SELECT DISTINCT SlaveInv.Sub_Cat_ID, SubCategories.Sub_Cat_Printer, SubCategories.Secondary_Printer " & vbCrLf &
                          "FROM SlaveInv " & vbCrLf &
                          "INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID and SlaveInv.BranchNo = SubCategories.BranchID and SlaveInv.CompID = SubCategories.CompID" & vbCrLf &
                          "WHERE (SlaveInv.Inv_No = @InvNo) AND (SlaveInv.POSNo = @POSNo)  " &
                          " AND SlaveInv.CompID = @CompID  AND SlaveInv.BranchNo = @BranchNo "
        Cmd.Parameters.AddWithValue("@InvNo", InvoiceNumber)
        Cmd.Parameters.AddWithValue("@POSNo", PosNo)
        Cmd.Parameters.AddWithValue("@CompID", CompID)
        Cmd.Parameters.AddWithValue("@BranchNo", BranchID)
        '----
        Da.SelectCommand = Cmd
        Da.Fill(Ds)

        ' Fill creates the table even when no rows come back, so an unknown invoice yields an
        ' empty table rather than an index error.
        Return Ds.Tables(0)

    End Function

#End Region

    ''' <summary>
    ''' Lists the subcategories under one Cat_No, including those where IsCombo is set, with
    ''' BranchID -1 meaning all branches. There is no ORDER BY, so the row order is whatever SQL
    ''' Server returns.
    ''' </summary>
    Public Shared Function SelectSubCategoryInformations_ByMainCatID_FormSubCat(ByVal MainCatID As Integer, ByVal CompId As Integer, ByVal BranchId As Integer) As DataSet

        Dim Con As New SqlConnection(ConStr)
        '----
        Dim Cmd As New SqlCommand
        Dim Ds As New DataSet
        Dim Da As New SqlDataAdapter
        '----
        Cmd.Connection = Con
        Cmd.CommandType = CommandType.Text
        Cmd.CommandText = "Select Sub_Cat_ID, Sub_Cat_ADesc, Sub_Cat_EDesc, Cat_No From SubCategories " &
                            " Where Cat_No = @CatNo  and CompID=@CompID and ( BranchID=@BranchID or @BranchID=-1 )"
        '----
        Cmd.Parameters.AddWithValue("@CatNo", MainCatID)
        Cmd.Parameters.AddWithValue("@CompID", CompId)
        Cmd.Parameters.AddWithValue("@BranchID", BranchId)
        '----
        Da.SelectCommand = Cmd
        Da.Fill(Ds)

        Return Ds

    End Function
End Class
