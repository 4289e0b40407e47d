' A product search form that reruns the name search on every keystroke, shows the results in a
' grid, and applies language settings when it loads.
Imports POSBuissnes

Public Class frm_ProductSearch

    Public Sub New()

        ' This call is required by the designer.
        ChangeLayoutLanguage()
        InitializeComponent()

    End Sub

    Private Sub txtSearchByName_TextChanged(sender As Object, e As EventArgs) Handles txtSearchByName.TextChanged
        Dim DS As DataSet
        DS = Product.SearchProduct(txtSearchByName.Text)
        ' Only the first table of the returned dataset is shown in the grid.
        GV_Products.DataSource = DS.Tables(0)
    End Sub

    Private Sub frmProductSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ChangeLanguage(Me)
        ChangeLanguageGrid(GV_Products)
    End Sub
End Class
