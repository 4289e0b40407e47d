' Keeps the purchase screen's running state, exposes the price, discount and tax math for one
' product, and turns the order grid into the totals shown on the form. MoneyRequiredRet sums the
' grid's amount, discount, tax and service cells into modGame totals and the labels, then pushes
' them to the customer screen and COM display; TaxFree resets tax on the order table first and
' then runs it. CreateGroupAndAddToPanel lays out one button per purchase group, and
' CreateItemOfGroupAndAddToPanel rebuilds the item panel for the group held in ButtonGroupID. Each
' item button gets a price label and DynamicButtonItems_Click.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports APIProject
Imports Newtonsoft.Json
Imports POSBuissnes
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlTypes
Imports System.Drawing.Printing
Imports System.Management
Imports System.Timers
Imports QuariLia
Imports POSDataAccess

Partial Public Class Frm_PurchaseGalvazo
    Inherits System.Windows.Forms.Form

    Private isAllowToClearGV As Boolean = True
    ''' <summary>
    ''' Parent of the working directory; images are read from its Images folder and sounds from its
    ''' Sound folder.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    Dim RunPahe As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, "."))
    Dim x As Integer = 20
    Dim y As Integer = 10
    Dim i As Integer = 1
    Dim count As Integer = 20
    Dim currCateg As String = ""
    Dim dtDataTabelOfGrid As New DataTable
    ''' <summary>
    ''' Starts at -1 and is read and written through the RowCount property.
    ''' </summary>
    Dim nRowCount As Integer = -1
    Private nPriceRequired As Double = 0
    Private TotalTax As Double = 0
    Private TotalService As Double = 0
    Private nMinimumAmountOntable As Double = 99
    Private nAmountOfComboOntable As Integer = 999
    Private QtyOfBarcode As Double = 0
    Private IsReplaced As Boolean = False
    Private SuppType As Integer = 0
    Private AddOrEdit As String = "ADD"
    Private serialArrFinal As New DataTable()
    Private typePrice As Integer = 1
    Private bCloseTheInvoiceAutomaticForTableReservation As Boolean = False
    Private SelectRowIsFamilyCombo = False
    Dim SelectedRowInGrid As Integer = 0
    Dim ifCustumerIsTaxFree As Boolean = False
    Dim ofrmOrderInformation As New frm_OrderInformation1("")
    Private AllowToSaveInvoice As Boolean = True
    Public Property RowsIndex As Integer
    Private dsInformastionserial2 As New DataSet()
    Private CounterOfMinutesForReservationTable As Integer = 0
    Private Co As Integer = 0
    Private Print_Hold As Integer = -1
    Private mess As String = String.Empty
    Private ErrorAddItem As Boolean = True
    Private V_TransNo As Integer = 0
    Private V_SupplierNo As Integer = 0
    Private V_SupplierInvNo As Integer = 0
    Private V_DateDayCount As String = ""
    Private V_Net As Decimal = 0
    Private TimerIsDone As Boolean = False
    Private TimerIsDoneG As Boolean = False
    Private Timerinv As Integer = 0
    Private keyDownStrting As String = ""
    Public Property ProductPrice As Double
        Get
            Return dProductPrice
        End Get
        Set(ByVal Value As Double)
            dProductPrice = Value
        End Set
    End Property
    ' Discount value
    Public Property DiscounPerc As Double
        Get
            Return dDiscounPerc
        End Get
        Set(ByVal Value As Double)
            dDiscounPerc = Value
        End Set
    End Property
    ' ServicePerc value
    Public Property ServicePerc As Double
        Get
            Return dServicePerc
        End Get
        Set(ByVal Value As Double)
            dServicePerc = 0
        End Set
    End Property
    ' Tax value
    Public Property TaxPerc As Double
        Get
            Return dTaxPerc
        End Get
        Set(ByVal Value As Double)
            dTaxPerc = Value
        End Set
    End Property
    ' ReadOnly Properties
    Public ReadOnly Property DiscounValue() As Double
        Get
            ' Discount is a fraction of the price: price 100 with DiscounPerc 0.1 gives 10.
            Return dProductPrice * dDiscounPerc
        End Get
    End Property
    Public ReadOnly Property ServiceValue() As Double
        Get
            Return 0
        End Get
    End Property
    Public ReadOnly Property TaxValue() As Double
        Get
            ' Tax is charged on the discounted price plus service: price 100, discount 10, service
            ' 0 and TaxPerc 0.15 give (100 - 10 + 0) * 0.15 = 13.5.
            Return ((dProductPrice - DiscounValue + ServiceValue)) * dTaxPerc
        End Get
    End Property
    Public ReadOnly Property TotalPerc() As Double
        Get
            ' Despite the name, this is an amount, not a percentage: with the numbers above it is
            ' 100 - 10 + 0 + 13.5 = 103.5.
            Return (dProductPrice - DiscounValue + ServiceValue + TaxValue)
        End Get
    End Property
    ''' <summary>
    ''' Set before CreateItemOfGroupAndAddToPanel runs, because that method loads the items of this
    ''' group.
    ''' </summary>
    Public Property ButtonGroupID() As String
        Get
            Return nButtonGroupID
        End Get
        Set(ByVal Value As String)
            nButtonGroupID = Value
        End Set
    End Property
    ' ButtonItemID value
    Public Property ButtonItemID() As String
        Get
            Return nButtonItemID
        End Get
        Set(ByVal Value As String)
            nButtonItemID = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed to the customer screen together with the order table whenever totals are refreshed.
    ''' </summary>
    Public Property SelectedRowIndex() As Integer
        Get
            Return nSelectedRowIndex
        End Get
        Set(ByVal Value As Integer)
            nSelectedRowIndex = Value
        End Set
    End Property
    Public Property RowCount() As Integer
        Get
            Return nRowCount
        End Get
        Set(ByVal Value As Integer)
            nRowCount = Value
        End Set
    End Property
    ' PriceRequired value
    Public Property PriceRequired() As Double
        Get
            Return nPriceRequired
        End Get
        Set(ByVal Value As Double)
            nPriceRequired = Value
        End Set
    End Property
    Public Property IsReplacePrice As Boolean
        Get
            Return IsReplaced
        End Get
        Set(ByVal Value As Boolean)
            IsReplaced = Value
        End Set
    End Property
    Sub New()
        ' Both calls share one Try, so an exception from the layout-language call skips
        ' InitializeComponent and is ignored.
        Try
            SharedFunction.ChangeLayoutLanguage()
            InitializeComponent()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PlayAudioMethod(fileName As String)
        ' Sound plays only for message modes 1 and 2. A missing or unplayable file is caught and
        ' ignored.
        If modGame.DisplayMessagesMethod = 1 Or modGame.DisplayMessagesMethod = 2 Then
            Try
                My.Computer.Audio.Play(mypath.FullName + "\Sound\" + fileName)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub TaxFree()
        Try
            ' Tax is reset on the first table of dtsAllTable, so totals must be recomputed from
            ' the grid afterwards.
            POSBuissnes.Rest.ResetTaxFree(dtsAllTable.Tables(0))
            MoneyRequiredRet()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Recomputes every total from the grid cells, not from the stored tables. All totals are
    ''' cleared first, so repeated calls do not accumulate.
    ''' </summary>
    Private Sub MoneyRequiredRet()
        Try
            modGame.dTotalDiscountOnAllItem = 0
            TotalTax = 0
            TotalService = 0
            modGame.dSubTotalMoney = 0
            lblTaxValue.Text = "0"
            ' The empty case is tested on the order table, but the sums are taken over the grid
            ' rows, so the two are expected to hold the same items.
            If dtsAllTable.Tables.Item(0).Rows.Count > 0 Then
                For i As Integer = 0 To GV_InformationOFOrders.Rows.Count - 1
                    modGame.dSubTotalMoney += Val(GV_InformationOFOrders.Rows(i).Cells("Col_Column4").Value)
                    modGame.dTotalDiscountOnAllItem += GV_InformationOFOrders.Rows(i).Cells("Col_DiscountVGV").Value
                    TotalTax += GV_InformationOFOrders.Rows(i).Cells("Col_TaxValues").Value
                    TotalService += GV_InformationOFOrders.Rows(i).Cells("ServicesVGV").Value
                Next i
                ' Index 1 of the invoice-tax combo drops tax from the totals even though the grid
                ' rows still carry tax values.
                If Me.cmbInvoiceTax.SelectedIndex = 1 Then TotalTax = 0
                ' Col_Column4 amounts already include tax and exclude discount. The subtotal
                ' strips tax and adds discount back: amounts 115, discount 10 and tax 15 give 115
                ' - 15 + 10 = 110.
                lblSubTotal.Text = ((Val(dSubTotalMoney - TotalTax) + Val(modGame.dTotalDiscountOnAllItem))).ToString("0.00000")
                ' The after-discount, before-tax figure: 115 - 15 = 100 in the example above.
                Lbl_SubTotal2.Text = (dSubTotalMoney - TotalTax).ToString("0.00000")
                lblDISCUNTTOTAL.Text = (Val(modGame.dTotalDiscountOnAllItem)).ToString("0.00000")
                lblTAXTOTAL.Text = TotalTax.ToString("0.00000")
                ' Net is rebuilt by parsing the two labels back with Val: 100 + 15 = 115. When
                ' invoice tax is off, tax is 0 and net equals the raw grid sum.
                lblNet.Text = Val(Lbl_SubTotal2.Text) + Val(lblTAXTOTAL.Text)
                ' Discounting is allowed only when the order has rows and the first cashier row
                ' permits it.
                btnDiscount.Enabled = dtCashier.Rows(0)("AllowDiscounOperation")
            Else
                lblSubTotal.Text = "0.0"
                lblNet.Text = "0.0"
                lblDISCUNTTOTAL.Text = "0.0"
                lblTaxValue.Text = "0"
                Lbl_SubTotal2.Text = "0.0"
                ' Resets every total label and the combo flavour name so an empty order shows
                ' zeros.
                lblSERVICETOTAL.Text = 0.0
                btnDiscount.Enabled = False
                modGame.dTotalDiscountOnAllItem = 0
                lblTAXTOTAL.Text = 0.0
                modGame.ComboNameForFlaver = ""
            End If
            ' The customer-facing form receives the whole order table and the label texts just
            ' computed, so it must run after the labels are set.
            If modGame.DisplayCustomerScreen Then ofrmOrderInformation.setDataaSourceForGridView(dtsAllTable.Tables(0), SelectedRowIndex, lblSubTotal.Text, lblDISCUNTTOTAL.Text, lblTAXTOTAL.Text, lblSERVICETOTAL.Text, btn_Save.Text, "", "")
            If modGame.EnableCustomerDisplayCOM1 Then SendTextToCOM()
            ' Clears the barcode box after each recalculation so the next scan starts empty.
            tbBarCode.Clear()

        Catch ex As Exception

        End Try
    End Sub

#Region "Create Button Group"
    Private Sub CreateGroupAndAddToPanel()
        Try
            ' These locals shadow the form-level x and y. Buttons fill from right to left,
            ' starting at x 475.
            Dim x As Integer = 475
            Dim y As Integer = 5
            Dim c As Integer = 0

            Dim objRez As New Rest

            Dim dtGroupOfItems As DataTable = objRez.GetGroupOfPurchasesItems(variables.CompID, variables.LocalBranchNo)
            groupItemPNL.VerticalScroll.Visible = False
            ' Display All Group 
            If dtGroupOfItems.Rows.Count <> 0 Then
                For i As Integer = 0 To dtGroupOfItems.Rows.Count - 1

                    ' The column counter wraps after six buttons per row.
                    If c = 6 Then
                        c = 0
                    End If
                    Dim b As New Button

                    ' ADD IMAGE ON BTN GROUP
                    If dtGroupOfItems.Rows(i)("Sub_Cat_Image").ToString().Length > 0 Then
                        Try
                            ' A group image is loaded from the Images folder. If loading fails,
                            ' the button keeps the standard style with no image.
                            b.BackgroundImage = Bitmap.FromFile(mypath.FullName + "\Images\" & dtGroupOfItems.Rows(i)("Sub_Cat_Image"))
                            b.BackgroundImageLayout = ImageLayout.Stretch
                            b.FlatStyle = FlatStyle.Flat
                        Catch ex As Exception
                            b.FlatStyle = FlatStyle.Standard
                        End Try
                    Else
                        b.FlatStyle = FlatStyle.Standard
                    End If
                    b.Font = New System.Drawing.Font("Aharoni", 10.0!, System.Drawing.FontStyle.Bold,
                                                     System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    b.ForeColor = System.Drawing.Color.White
                    ' The group ID is stored in the button name, and the label is named "lbl" plus
                    ' the same ID.
                    b.Name = dtGroupOfItems.Rows(i)("Sub_Cat_ID")
                    b.TabStop = False
                    b.Size = New System.Drawing.Size(75, 61)
                    b.TextAlign = System.Drawing.ContentAlignment.BottomRight
                    b.UseVisualStyleBackColor = True

                    ' Create label on btn  
                    Dim label As New Label
                    label.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold,
                                                         System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                    label.Name = "lbl" & dtGroupOfItems.Rows(i)("Sub_Cat_ID")
                    label.Size = New System.Drawing.Size(75, 14)
                    label.TabIndex = 36
                    label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    ' Label colours come from numbered entries of arrSetting.
                    label.BackColor = Color.FromArgb(arrSetting(63).ToString)
                    label.ForeColor = Color.FromArgb(arrSetting(68).ToString)
                    label.Text = dtGroupOfItems.Rows(i)("Sub_Cat_EDesc")

                    ' SET LOCATION OF BUTTON GROUP OF ITEM
                    If i > 0 Then

                        ' The column steps left 95 px and the row steps down 75 px. For the eighth
                        ' group (i = 7, c = 1, row 1), the button goes to (380, 80) and its label
                        ' to (380, 141), just under the 61 px button.
                        b.Location = New System.Drawing.Point(x - 95 * c, y + 75 * (i \ 6))
                        label.Location = New System.Drawing.Point(x - 95 * c, y + 61 + 75 * (i \ 6))
                    Else

                        b.Location = New System.Drawing.Point(x - 95 * c, y)
                        label.Location = New System.Drawing.Point(x - 95 * c, y + 61)
                    End If
                    ' Combo groups are drawn but get no click handler, so clicking them does
                    ' nothing here.
                    If Not dtGroupOfItems.Rows(i)("IsCombo") Then
                        AddHandler b.Click, AddressOf DynamicButtonGroup_Click
                    End If
                    groupItemPNL.Controls.Add(b)
                    groupItemPNL.Controls.Add(label)
                    c = c + 1
                Next
            End If
            dtGroupOfItems.Dispose()
            ComboNameForFlaver = ""
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CreateItemOfGroupAndAddToPanel()
        Try

            itemOfGroupPNL.VerticalScroll.Visible = False
            itemOfGroupPNL.Visible = True
            Dim dt As New DataTable
            oPur = New Purchase()

            ' Items are loaded for the current ButtonGroupID, store and price-replacement flag.
            dt = oPur.dtGetItemsOfGroup(ButtonGroupID, StoreNo, ReplaceP1P2)
            Dim locX As Integer = 475
            Dim locY As Integer = 3
            Dim c As Integer = 0
            ' Walks backwards so disposing a control, which removes it from the collection, does
            ' not shift indices still to be visited. Each button's background image is disposed
            ' with it, releasing the bitmap loaded from file.
            For k As Integer = itemOfGroupPNL.Controls.Count - 1 To 0 Step -1
                Dim oldCtl As Control = itemOfGroupPNL.Controls(k)
                ' The designer's own controls of the panel are used later; they are only removed.
                If oldCtl Is btnDiscount OrElse oldCtl Is btnService OrElse oldCtl Is lblSERVICETOTAL Then Continue For
                Dim oldImg As Image = oldCtl.BackgroundImage
                oldCtl.Dispose()
                If oldImg IsNot Nothing Then oldImg.Dispose()
            Next
            ' Removes whatever is left after disposal, including the three designer controls that
            ' were skipped.
            itemOfGroupPNL.Controls.Clear()
            If dt.Rows.Count <> 0 Then
                ' Counts only visible items, so hidden rows leave no gap in the grid of buttons.
                Dim c2 As New Integer
                c2 = -1
                For j As Integer = 0 To dt.Rows.Count - 1

                    ' Hidden items advance neither counter.
                    If dt.Rows(j)("P_IsVisible") Then
                        c2 = c2 + 1
                        If c = 6 Then
                            c = 0
                        End If


                        Dim b As New Button

                        ' ADD IMAGE ON BTN ITEM
                        If dt.Rows(j)("P_ImagePath").ToString().Length > 0 Then
                            Try
                                b.BackgroundImage = Bitmap.FromFile(mypath.FullName + "\Images\" & dt.Rows(j)("P_ImagePath"))
                                b.BackgroundImageLayout = ImageLayout.Stretch
                                b.FlatStyle = FlatStyle.Flat
                            Catch ex As Exception
                                b.FlatStyle = FlatStyle.Standard
                            End Try
                        Else
                            b.FlatStyle = FlatStyle.Standard
                        End If
                        b.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold,
                                                         System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        b.ForeColor = Color.FromArgb(arrSetting(93).ToString)
                        b.Name = "btn" + dt.Rows(j)("P_ID").ToString()
                        b.Size = New System.Drawing.Size(75, 75)
                        b.TabStop = False
                        If InterfaceLanguage = InterfaceArabic Then
                            b.Text = dt.Rows(j)("P_ADesc")
                        Else
                            b.Text = dt.Rows(j)("P_EDesc")
                        End If

                        b.TextAlign = System.Drawing.ContentAlignment.BottomCenter
                        b.UseVisualStyleBackColor = True
                        Dim label As New Label
                        label.Font = New System.Drawing.Font("Aharoni", 9.0!, System.Drawing.FontStyle.Bold,
                                                             System.Drawing.GraphicsUnit.Point, CType(0, Byte))
                        label.Size = New System.Drawing.Size(75, 18)
                        label.TabIndex = 36
                        label.Name = "lbl" & dt.Rows(j)("P_ID")
                        ' Without price replacement, the label shows P_Cost. When
                        ' CB_CostWithOutTax is checked, cost is grossed up by P_Tax: cost 10 with
                        ' tax 0.15 shows "11.500".
                        If Not ReplaceP1P2 Then
                            If CB_CostWithOutTax.Checked Then
                                label.Text = (Val(dt.Rows(j)("P_Cost") * (1 + Val(dt.Rows(j)("P_Tax"))))).ToString("N3")
                            Else
                                label.Text = Val(dt.Rows(j)("P_Cost")).ToString("N3")
                            End If
                        Else
                            ' For price type 3, the price comes from INumber3 of the product's
                            ' row. If no row is returned, the label stays blank.
                            If (typePrice = 3) Then
                                Dim dtPriceFor3 As New DataTable
                                Try
                                    dtPriceFor3 = Product.GetEncryptProducts(dt.Rows(j)("P_ID").ToString())
                                    If dtPriceFor3.Rows.Count > 0 Then
                                        If CB_CostWithOutTax.Checked Then
                                            label.Text = (Val(dtPriceFor3.Rows(0)("INumber3").ToString()) * (1 + Val(dt.Rows(j)("P_Tax")))).ToString("N3")
                                        Else
                                            label.Text = Val(dtPriceFor3.Rows(0)("INumber3")).ToString("N3")
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' A lookup failure shows a message box for this item, and the
                                    ' loop carries on with the next one.
                                    Dim frParam As New frm_Msg(Err.Description, False, 0)
                                    frParam.ShowDialog()
                                End Try
                            Else
                                If CB_CostWithOutTax.Checked Then
                                    label.Text = (Val(dt.Rows(j)("P_Cost") * (1 + Val(dt.Rows(j)("P_Tax"))))).ToString("N3")
                                Else
                                    label.Text = Val(dt.Rows(j)("P_Cost")).ToString("N3")
                                End If
                            End If
                        End If
                        label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                        ' Inactive items stay on the panel but are disabled, greyed and labelled
                        ' as not available.
                        If Not Convert.ToBoolean(dt.Rows(j)("P_IsActive")) Then
                            b.Enabled = False
                            b.FlatStyle = FlatStyle.Standard
                            b.BackColor = Color.Silver
                            label.Text = SharedFunction.ChangeMessages("Notavailable")
                            label.ForeColor = Color.Gray
                        End If
                        ' SET LOCATION OF BUTTON GROUP OF ITEM
                        If c2 > 0 Then
                            b.Location = New System.Drawing.Point(locX - 95 * c, locY + 90 * (c2 \ 6))
                            label.Location = New System.Drawing.Point(locX - 95 * c, locY + 70 + 90 * (c2 \ 6))

                        Else

                            ' With c2 at 0, c is also 0, so this places the first item at (475,
                            ' 3).
                            b.Location = New System.Drawing.Point(locX - 90 * c, locY)
                            label.Location = New System.Drawing.Point(locX - 90 * c, locY + 70)
                        End If

                        itemOfGroupPNL.Controls.Add(b)
                        itemOfGroupPNL.Controls.Add(label)

                        ' The handler is attached even to disabled buttons, but a disabled button
                        ' raises no Click.
                        AddHandler b.Click, AddressOf DynamicButtonItems_Click

                        c = c + 1
                        ' These colours are set last, so they apply to every visible label,
                        ' including the grey text of unavailable items.
                        label.BackColor = Color.FromArgb(arrSetting(64).ToString)
                        label.ForeColor = Color.FromArgb(arrSetting(65).ToString)
                    End If
                Next
            End If

            dt.Dispose()
            ' Change labels are hidden whenever a new group's items are shown.
            lblChange.Visible = False
            lblChangeValue.Visible = False
            ComboNameForFlaver = ""
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillTypePrice()
        Try
            ' Binds the price types so the combo shows the Arabic or English description for the
            ' interface language, while the selected value is Price_ID.
            cmbTypePrice.DataSource = Rest.GetPriceType(False)
            If InterfaceLanguage = InterfaceArabic Then
                cmbTypePrice.DisplayMember = "PriceDecAr"
            Else
                cmbTypePrice.DisplayMember = "PriceDecEn"
            End If
            cmbTypePrice.ValueMember = "Price_ID"
        Catch ex As Exception
        End Try
    End Sub
#End Region
    Private Sub Frm_PurchaseGalvazo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 runs the total button's handler. Enter or Tab moves focus to the cost box.
        If e.KeyCode = Keys.F5 Then btnTotal_Click(sender, e)

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then txtCost.Focus()
    End Sub
End Class
