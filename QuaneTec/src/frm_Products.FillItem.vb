' Refreshes the inventory-count grid on the products form. Totals labels are zeroed first, even if
' EventSelect forces an early exit. With the all-materials box checked, it turns category filters
' into IDs (-1 for none), reloads sub-categories when none is filtered, loads the selected store's
' inventory into the shared dtInventoryProduct table and locks manual entry. Unchecked, it empties
' that table and reopens manual entry.
#Region "Imports"
Imports ValroNex
Imports POSBuissnes
Imports System.Data.SqlClient
Imports System.Math
#End Region

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form

#Region "Inventoryofallmaterials - تقرير جرد "
    Private Sub FillItem()
        lblCurr.Text = 0
        lblNewQty.Text = 0
        lblDiffrentQty.Text = 0
        lbl_CostT.Text = 0
        lblCountItems.Text = 0
        If EventSelect = True Then Exit Sub
        If CB_Inventoryofallmaterials.Checked = True Then
            txtSearchBarcod.Clear()
            txtCurrentQuantity.Clear()
            Dim SubCatID As Integer
            If CB_Categories.Checked = True Then
                SubCatID = ComCategories.SelectedValue
            Else
                SubCatID = -1
            End If

            Dim MainCatID As Integer
            If CB_MainCategories.Checked = True Then
                MainCatID = ComMainCategories.SelectedValue
            Else
                MainCatID = -1
            End If
            ' Only reloaded when no sub-category is filtered, so a chosen sub-category is not
            ' replaced while it is in use.
            If SubCatID = -1 Then
                Try
                    Store.IsScale = False
                    ComCategories.DataSource = Store.SelectAll_CategoriesInformationsByID(MainCatID).Tables(0)
                    If InterfaceArabic = InterfaceLanguage Then
                        ComCategories.DisplayMember = "Sub_Cat_ADesc"
                    Else
                        ComCategories.DisplayMember = "Sub_Cat_EDesc"
                    End If
                    ComCategories.ValueMember = "Sub_Cat_ID"
                Catch ex As Exception
                End Try
            End If
            dtInventoryProduct = Product.SelectMaterialinventories(cmbAllStores.SelectedValue, CompanyIncludeTax, SalePriceType, SubCatID, MainCatID)
            gvInventoryProduct.DataSource = dtInventoryProduct

            ' Locked because the whole store is listed, instead of items being entered one by one.
            txtSearchBarcod.Enabled = False
            txtCurrentQuantity.Enabled = False
            btn_Add.Enabled = False
        ElseIf CB_Inventoryofallmaterials.Checked = False Then

            txtSearchBarcod.Clear()
            txtCurrentQuantity.Clear()
            ' dtInventoryProduct must already hold a table here, such as one loaded by the checked
            ' branch.
            dtInventoryProduct.Rows.Clear()
            gvInventoryProduct.DataSource = dtInventoryProduct

            txtSearchBarcod.Enabled = True
            txtCurrentQuantity.Enabled = True
            btn_Add.Enabled = True
        End If

    End Sub
#End Region
End Class
