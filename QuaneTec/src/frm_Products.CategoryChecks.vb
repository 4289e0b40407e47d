' Handles the category filter checkboxes on the products form. Ticking a box loads subcategory
' rows from Store into its combo box, labelled in Arabic or English according to
' InterfaceLanguage. Unticking a box disables its combo box. Unticking the main-category box also
' unticks CB_SubCat, so that handler runs its disabling path. When a load fails, the exception
' message is shown and the box is unticked, which re-enters the same handler on its unchecked
' path. GetTable supplies an empty schema for product quantity and cost rows.
Imports POSBuissnes

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the five count and cost labels, reloads or disables ComCategories, then refreshes the
    ''' items through FillItem. Cat stays 0 when CB_MainCategories is unticked, so the lookup then
    ''' runs with ID 0.
    ''' </summary>
    Private Sub CB_Categories_CheckedChanged(sender As Object, e As EventArgs) Handles CB_Categories.CheckedChanged
        lblCurr.Text = 0
        lblNewQty.Text = 0
        lblDiffrentQty.Text = 0
        lbl_CostT.Text = 0
        lblCountItems.Text = 0
        Dim Cat As Integer
        If CB_MainCategories.Checked = True Then
            Cat = ComMainCategories.SelectedValue
        End If
        If CB_Categories.Checked = True Then
            Try
                ComCategories.DataSource = Store.SelectAll_CategoriesInformationsByID(Cat).Tables(0)

                If (InterfaceArabic = InterfaceLanguage) Then
                    ComCategories.DisplayMember = "Sub_Cat_ADesc"
                Else

                    ComCategories.DisplayMember = "Sub_Cat_EDesc"
                End If

                ComCategories.ValueMember = "Sub_Cat_ID"

            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
                ' Unticking raises CheckedChanged again, which takes the Else path, disables the
                ' combo and calls FillItem. The Return stops this call from running FillItem a
                ' second time.
                CB_Categories.Checked = False
                Return
            End Try


            ComCategories.Enabled = True
        Else
            ComCategories.Enabled = False
        End If
        FillItem()
    End Sub
    ''' <summary>
    ''' Builds an empty table with nine typed columns; no rows are added here.
    ''' </summary>
    Function GetTable() As DataTable
        Dim Table As New DataTable()
        Table.Columns.Add("P_Barcode", GetType(String))
        Table.Columns.Add("P_ADesc", GetType(String))
        Table.Columns.Add("P_Cost", GetType(Double))
        Table.Columns.Add("ActualQuantity", GetType(Double))
        Table.Columns.Add("differenceQuantity", GetType(Double))
        Table.Columns.Add("DifferenceCost", GetType(Double))
        Table.Columns.Add("Categories", GetType(Integer))
        Table.Columns.Add("P_Start_Qty", GetType(Double))
        Table.Columns.Add("CostBalance", GetType(Double))
        Return Table
    End Function
    ''' <summary>
    ''' Enables the main-category list when ticked. When unticked, it disables both lists and
    ''' unticks CB_SubCat, which runs Cb_SubCat_CheckedChanged on its unchecked path. CB_SubCat is
    ''' left enabled in either case.
    ''' </summary>
    Private Sub Cb_MainCat_CheckedChanged(sender As Object, e As EventArgs) Handles CB_MainCat.CheckedChanged

        Dim Cat As Integer
        Dim MainCat As Integer
        If (CB_MainCat.Checked = True) Then

            ddl_MainCat.Enabled = True

            MainCat = ddl_MainCat.SelectedValue
        Else
            ddl_MainCat.Enabled = False
            ddl_SubCat.Enabled = False
            CB_SubCat.Checked = False
            Cat = -1
            MainCat = -1
        End If

        If (CB_SubCat.Checked = True) Then
            Cat = ddl_SubCat.SelectedValue
        Else
            Cat = -1
        End If

        CB_SubCat.Enabled = True
    End Sub

    Private Sub Cb_SubCat_CheckedChanged(sender As Object, e As EventArgs) Handles CB_SubCat.CheckedChanged

        Dim Cat As Integer
        If (CB_SubCat.Checked = True) Then

            Cat = ddl_SubCat.SelectedValue
        Else
            Cat = -1
        End If

        Dim MainCat As Integer
        ' MainCat becomes -1 when the main-category filter is off, and that value is passed to the
        ' subcategory lookup.
        If (CB_MainCat.Checked = True) Then
            MainCat = ddl_MainCat.SelectedValue
        Else
            MainCat = -1
        End If


        If (CB_SubCat.Checked = True) Then
            If (CB_MainCat.Checked) = True Then
                MainCat = ddl_MainCat.SelectedValue
            End If
            If (CB_SubCat.Checked = True) Then

                Try
                    Store.IsScale = True

                    Dim DVcust As DataTable = Store.SelectAll_CategoriesInformationsByID(MainCat).Tables(0)

                    ddl_SubCat.DataSource = DVcust

                    ' A placeholder row with Sub_Cat_ID 0 is added at index 0, so the list opens
                    ' on an entry covering every subcategory. Only the description column for the
                    ' active language is filled.
                    Dim dr As DataRow = DVcust.NewRow()

                    If (InterfaceArabic = InterfaceLanguage) Then
                        ddl_SubCat.DisplayMember = "Sub_Cat_ADesc"

                        dr("Sub_Cat_ID") = "0"
                        dr("Sub_Cat_ADesc") = "الكل"

                        DVcust.Rows.InsertAt(dr, 0)
                    Else
                        ddl_SubCat.DisplayMember = "Sub_Cat_EDesc"


                        dr("Sub_Cat_ID") = "0"

                        dr("Sub_Cat_EDesc") = "All"


                        DVcust.Rows.InsertAt(dr, 0)
                    End If

                    ddl_SubCat.ValueMember = "Sub_Cat_ID"
                    ' Selects the placeholder row, because its ID 0 matches this value.
                    ddl_SubCat.SelectedValue = 0
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                    ' Unticking re-enters this handler on its unchecked path, which disables
                    ' ddl_SubCat.
                    CB_SubCat.Checked = False
                    Return
                End Try
            End If
            ddl_SubCat.Enabled = True
            ' The main list stays usable only while its own checkbox is ticked.
            ddl_MainCat.Enabled = CB_MainCat.Checked
            CB_SubCat.Enabled = True
        Else
            ddl_SubCat.Enabled = False
            If (CB_SubCat.Checked = True) Then

                Cat = ddl_SubCat.SelectedValue
            Else
                Cat = -1
            End If
        End If
    End Sub
End Class
