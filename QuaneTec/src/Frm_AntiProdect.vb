Imports POSBuissnes

''' <summary>
''' Edits the list of products linked to the product whose barcode is in BarcodAlter, using the grid
''' gvAlternative, and hands the result back through dtSave. The caller sets BarcodAlter, Type and
''' optionally dtSave before showing the form, because Load reads them. Load fills the grid from
''' dtSave when it has rows, otherwise from the database. The user adds rows through the search
''' dialog or by typing a barcode and pressing Enter. Both paths look the barcode up, reject the
''' product's own barcode and skip barcodes already listed. Save rebuilds dtSave from the grid and
''' closes the form.
''' </summary>
Public Class Frm_AntiProdect
    ''' <summary>
    ''' Holds the latest barcode lookup, shared by the search and Enter handlers; only its first row
    ''' is read.
    ''' </summary>
    Dim dtInformationProdect As New DataTable
    ''' <summary>
    ''' Rows present before Load are shown instead of querying the database; after Save it holds
    ''' Barcod/BAlter pairs.
    ''' </summary>
    Public dtSave As New DataTable
    Public [Type] As Boolean = False
    Public BarcodAlter As String = ""

    Public Sub New()

        ' ChangeLayoutLanguage() change ArabicDirection
        SharedFunction.ChangeLayoutLanguage()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub AntiProdect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ChangeLanguage(Me) change Language 
        SharedFunction.ChangeLanguage(Me)
        SharedFunction.ChangeLanguageGrid(gvAlternative)
        Dim dsViewArticle = New DataSet
        If dtSave.Rows.Count > 0 Then


            For i As Integer = 0 To dtSave.Rows.Count - 1
                ' Looks up each saved BAlter and takes P_ADesc from the first row of the first
                ' table returned.
                dsViewArticle = POSBuissnes.Product.GetProductInformations_ByID(dtSave.Rows(i).Item("BAlter"), compid, localbranchno)
                gvAlternative.Rows.Add(dtSave.Rows(i).Item("BAlter"), dsViewArticle.Tables(0).Rows(0).Item("P_ADesc"))

            Next


        Else
            Dim dt As New DataTable
            ' Type True lists the item's alternatives instead of its conflicting items.
            dt = If([Type], Product.GetProdectAlter(BarcodAlter), Product.GetProdectAnti(BarcodAlter))
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' The barcode comes from the first column for alternatives but from the
                    ' AntiProdect column for conflicting items.
                    gvAlternative.Rows.Add(If([Type], dt.Rows(i).Item(0), dt.Rows(i).Item("AntiProdect")), dt.Rows(i).Item("P_ADesc"))

                Next
            End If
        End If

    End Sub


    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        dtSave.Rows.Clear()
        ' Columns are cleared as well as rows, so dtSave always ends with exactly the two columns
        ' Barcod and BAlter.
        dtSave.Columns.Clear()
        dtSave.Columns.Add("Barcod")
        dtSave.Columns.Add("BAlter")
        For i As Integer = 0 To gvAlternative.Rows.Count - 1
            ' Each grid row becomes one pair with BarcodAlter first, so an empty grid saves an
            ' empty table.
            dtSave.Rows.Add(BarcodAlter, gvAlternative.Rows(i).Cells("Col_Barcod").Value)
        Next

        Me.Close()

    End Sub

    Private Sub btn_Search_Click(sender As Object, e As EventArgs) Handles btn_Search.Click

        Dim frmSearch = New frm_SearchAboutItemByPartOfName("", False, 1)
        frmSearch.ShowDialog()
        ' add barcode to text  
        If frmSearch.isDoneAndSave Then
            ' The barcode is copied only when the dialog reports isDoneAndSave; otherwise the
            ' existing text is looked up.
            txtBarcod.Text = frmSearch.sBarcode
        End If

        Dim nBarcode As Integer
        ' Text that is not an integer, such as "12A", gives an empty table and leads to the
        ' no-item message.
        If Integer.TryParse(txtBarcod.Text, nBarcode) Then
            dtInformationProdect = Product.dtGetProductBarcodeByID2(nBarcode, CompID, LocalBranchNo)
        Else
            dtInformationProdect = New DataTable
        End If
        ' This is a text comparison, so "0123" is not treated as equal to "123".
        If txtBarcod.Text <> BarcodAlter Then
            If dtInformationProdect.Rows.Count > 0 Then
                ' On an empty grid the row is added here, and the loop below then finds it and
                ' sets notInGrid to False, so it is not added twice.
                If gvAlternative.Rows.Count = 0 Then
                    gvAlternative.Rows.Add(dtInformationProdect.Rows(0).Item("P_Barcode"), dtInformationProdect.Rows(0).Item("P_ADesc"))
                End If
                Dim notInGrid As Boolean = True
                For i As Integer = 0 To gvAlternative.Rows.Count - 1
                    If dtInformationProdect.Rows(0).Item("P_Barcode") = gvAlternative.Rows(i).Cells("Col_Barcod").Value Then
                        notInGrid = False
                    End If
                Next
                If notInGrid = True Then
                    gvAlternative.Rows.Add(dtInformationProdect.Rows(0).Item("P_Barcode"), dtInformationProdect.Rows(0).Item("P_ADesc"))

                End If


            Else
                MsgBox("لا يوجد ماده بهذا الرقم")
            End If
        Else
            MsgBox("يحب ادخال مادة متعارضه لهذه المادة")

        End If
    End Sub
    ''' <summary>
    ''' Pressing Enter runs the same lookup as the search button but first checks for empty text and
    ''' uses localized messages.
    ''' </summary>
    Private Sub txtBarcod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcod.KeyDown

        If e.KeyCode = Keys.Enter Then
            If txtBarcod.Text <> BarcodAlter Then

                If txtBarcod.Text <> String.Empty And txtBarcod.Text <> "" Then
                    Dim nBarcode As Integer
                    If Integer.TryParse(txtBarcod.Text, nBarcode) Then
                        dtInformationProdect = Product.dtGetProductBarcodeByID2(nBarcode, CompID, LocalBranchNo)
                    Else
                        dtInformationProdect = New DataTable
                    End If
                    If dtInformationProdect.Rows.Count > 0 Then
                        Dim notInGrid As Boolean = True
                        For i As Integer = 0 To gvAlternative.Rows.Count - 1
                            If dtInformationProdect.Rows(0).Item("P_Barcode") = gvAlternative.Rows(i).Cells("Col_Barcod").Value Then
                                notInGrid = False
                            End If
                        Next
                        If notInGrid = True Then
                            gvAlternative.Rows.Add(dtInformationProdect.Rows(0).Item("P_Barcode"), dtInformationProdect.Rows(0).Item("P_ADesc"))
                        End If

                    Else
                        MsgBox(SharedFunction.ChangeMessages("NoItemForThisNumber"))

                    End If

                Else
                    MsgBox(SharedFunction.ChangeMessages("PleaseEnterItemNo"))

                End If

            Else
                MsgBox(SharedFunction.ChangeMessages("MustBeEnteredOppositionItemIntoThisArticle"))

            End If

            ' The box is cleared after every Enter press, whatever the outcome.
            txtBarcod.Text = ""
        End If
    End Sub

End Class
