' Partial frmPurchase code that sets up the form's culture and layout and keeps its price figures
' and invoice totals. Single-line arithmetic comes from the product properties: DiscounValue, then
' TaxValue, then TotalPerc. MoneyRequired is the central step for the whole invoice. It walks the
' first table of dtsAllTable, rebuilds the subtotal, discount, tax and service sums, and writes
' them to the labels and the total button. It also renumbers the rows and pushes the same texts to
' the customer screen and the COM display when those are enabled. TaxFree and other callers change
' the lines first and then call MoneyRequired, so the shown totals always follow the latest table
' contents.
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.IO.Ports
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports POSBuissnes

Partial Public Class frmPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Points to the parent of the working directory, and PlayAudioMethod looks for its Sound
    ''' folder there.
    ''' </summary>
    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    Dim RunPahe As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, "."))
    Dim x As Integer = 20
    Dim y As Integer = 10
    Dim i As Integer = 1
    Dim c1 As Integer = 0
    Dim c2 As Integer = 0
    Dim count As Integer = 20
    Dim currCateg As String = ""


    Public dtDataTabelOfGrid As New DataTable

    ''' <summary>
    ''' The UI culture is set before InitializeComponent so that the localized resources it loads
    ''' come out in the chosen language.
    ''' </summary>
    Public Sub New()
        If InterfaceLanguage = InterfaceArabic Then
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("ar")
        Else
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        End If
        InitializeComponent()
        ' Mono takes no LayoutSettings from a resource: the table gets the sales screen's columns and rows here.
        For Each w In {55.0!, 45.0!} : TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, w)) : Next
        For Each h In {12.0!, 30.0!, 23.0!, 17.0!, 18.0!} : TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, h)) : Next
        ' Mono lays the totals over the lines' panel, whose row span holds their cell; .NET moves them to the next free one.
        TableLayoutPanel1.SetRow(Panel3, 3)
    End Sub

#Region "Play Audio For Message "
    ''' <summary>
    ''' Plays a sound only when DisplayMessagesMethod is 1 or 2, from the Sound folder under mypath;
    ''' a missing file or playback error is swallowed, so the caller carries on silently.
    ''' </summary>
    Private Sub PlayAudioMethod(fileName As String)
        If DisplayMessagesMethod = 1 Or DisplayMessagesMethod = 2 Then
            Try
                My.Computer.Audio.Play(mypath.FullName & "\Sound\" & fileName)

            Catch ex As Exception

            End Try

        End If

    End Sub
#End Region

#Region "Mapic local variable"

    ''' <summary>
    ''' Stays -1 until something assigns RowCount.
    ''' </summary>
    Dim nRowCount As Integer = -1
    Property SelectedRowIndex As Integer
        Get
            Return nSelectedRowIndex
        End Get
        Set(value As Integer)
            nSelectedRowIndex = value
        End Set
    End Property
    Property RowCount As Integer
        Get
            Return nRowCount
        End Get
        Set(value As Integer)
            nRowCount = value
        End Set
    End Property
    Property ProductPrice As Double
        Get
            Return dProductPrice
        End Get
        Set(value As Double)
            dProductPrice = value
        End Set
    End Property
    Property DiscounPerc As Double
        Get
            Return dDiscounPerc
        End Get
        Set(value As Double)
            dDiscounPerc = value
        End Set
    End Property

    Property ServicePerc As Double
        Get
            Return dServicePerc

        End Get
        Set(value As Double)

            dServicePerc = 0
        End Set
    End Property
    Property TaxPerc As Double
        Get
            Return dTaxPerc

        End Get
        Set(value As Double)
            dTaxPerc = value
        End Set
    End Property

    ''' <summary>
    ''' DiscounPerc is applied as a fraction of the price: a price of 10 with 0.1 gives a discount
    ''' of 1.
    ''' </summary>
    ReadOnly Property DiscounValue As Double
        Get
            Return ProductPrice * DiscounPerc
        End Get
    End Property
    ReadOnly Property ServiceValue As Double
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Tax is charged on the price after discount plus service; ServiceValue returns Nothing, which
    ''' is 0 for a Double. With price 10, discount 0.1 and tax 0.16 this gives (10 - 1 + 0) * 0.16 =
    ''' 1.44.
    ''' </summary>
    ReadOnly Property TaxValue As Double
        Get
            Return (ProductPrice - DiscounValue + ServiceValue) * TaxPerc

        End Get
    End Property
    ''' <summary>
    ''' Continuing that example: 10 - 1 + 0 + 1.44 = 10.44.
    ''' </summary>
    ReadOnly Property TotalPerc As Double
        Get
            Return ProductPrice - DiscounValue + ServiceValue + TaxValue
        End Get
    End Property
    Private nPriceRequired As Double = 0.0
    Property PriceRequired As Double
        Get
            Return nPriceRequired
        End Get
        Set(ByVal value As Double)
            nPriceRequired = value
        End Set
    End Property
    Property ButtonGroupID As String
        Get
            Return nButtonGroupID
        End Get
        Set(value As String)
            nButtonGroupID = value
        End Set
    End Property

    Property ButtonItemID As String
        Get
            Return nButtonItemID
        End Get
        Set(value As String)
            nButtonItemID = value
        End Set
    End Property
    Private TotalTax As Double = 0.0
    Private TotalService As Double = 0.0
    Dim nMinimumAmountOntable As Double = 99.0
    Dim nAmountOfComboOntable As Integer = 999
    Dim QtyOfBarcode As Double = 0.0

#End Region

#Region "Moneyvailable"

    ''' <summary>
    ''' Recomputes every invoice figure from the grid table, so it must run after any line is added,
    ''' changed or removed; the running sums are zeroed first so repeated calls don't accumulate.
    ''' </summary>
    Private Sub MoneyRequired()
        dTotalDiscountOnAllItem = 0
        TotalTax = 0
        TotalService = 0
        dSubTotalMoney = 0
        dTotalTax = 0

        If dtsAllTable.Tables(0).Rows.Count > 0 Then
            For r As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                ' Each line contributes SalePrice times Quantity, and the discount, tax and
                ' service columns hold per-line amounts that are summed directly.
                dSubTotalMoney += Val((dtsAllTable.Tables(0).Rows(r)("SalePrice")) * (dtsAllTable.Tables(0).Rows(r)("Quantity")))
                dTotalDiscountOnAllItem += dtsAllTable.Tables(0).Rows(r)("DiscountV")
                ' TotalTax only counts when the first invoice-tax option is selected, while
                ' dTotalTax always gathers every line's tax. With the second option, the displayed
                ' total therefore leaves tax out even though dTotalTax still has it.
                If cmbInvoiceTax.SelectedIndex = 0 Then
                    TotalTax += dtsAllTable.Tables(0).Rows(r)("TaxV")
                End If
                dTotalTax += dtsAllTable.Tables(0).Rows(r)("TaxV")
                TotalService += dtsAllTable.Tables(0).Rows(r)("ServicesV")
            Next
            ' Rounds the subtotal to three decimals by formatting and reading it back.
            dSubTotalMoney = CDbl(dSubTotalMoney.ToString("N3"))
            If InterfaceLanguage = InterfaceEnglish Then
                lblSubTotal.Text = dSubTotalMoney & " JD"
            Else
                lblSubTotal.Text = dSubTotalMoney
            End If
            Dim TotalWithoutService As Double = (dSubTotalMoney - dTotalDiscountOnAllItem) + TotalTax
            dTotalPrice = (dSubTotalMoney - dTotalDiscountOnAllItem) + TotalService + TotalTax
            If InterfaceLanguage = InterfaceEnglish Then
                btnTotal.Text = "TOTAL  " & dTotalPrice.ToString("N2") & "  JD"
            Else
                btnTotal.Text = dTotalPrice.ToString("N2") & "          المجموع"
            End If
            btnDiscount.Enabled = dtCashier.Rows(0)("AllowDiscounOperation")

            If cmbInvoiceTax.SelectedIndex = 1 Then
                lblTAXTOTAL.Text = 0
            Else
                lblTAXTOTAL.Text = TotalTax.ToString("N3")
            End If
            ' Non-zero discount and service sums show three decimals; zero shows as "0.0" through
            ' the N1 format.
            If dTotalDiscountOnAllItem > 0.0 Then
                If InterfaceLanguage = InterfaceEnglish Then
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString("N3") & " JD"
                Else
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString("N3")
                End If
            Else
                If InterfaceLanguage = InterfaceEnglish Then
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString("N1") & " JD"
                Else
                    lblDISCUNTTOTAL.Text = dTotalDiscountOnAllItem.ToString("N1")
                End If
            End If
            If TotalService > 0 Then
                lblSERVICETOTAL.Text = TotalService.ToString("N3")
            Else
                lblSERVICETOTAL.Text = TotalService.ToString("N1")
            End If
            ' Numbers the rows in reverse, so with 3 rows the first gets 3 and the last gets 1.
            For r As Integer = 0 To dtsAllTable.Tables(0).Rows.Count - 1
                dtsAllTable.Tables(0).Rows(r).Item("IndexRow") = dtsAllTable.Tables(0).Rows.Count - (r)
            Next
        Else
            ' With no lines, every label and the total button are reset to zero text, and
            ' discounting is disabled because there is nothing to discount.
            lblSubTotal.Text = "0.0"

            lblDISCUNTTOTAL.Text = "0.0"
            If InterfaceLanguage = InterfaceEnglish Then
                btnTotal.Text = "TOTAL         0.0 JD"
            Else
                btnTotal.Text = "0.0         المجموع"

            End If
            lblSERVICETOTAL.Text = CDbl(0)
            btnDiscount.Enabled = False
            dTotalDiscountOnAllItem = 0
            lblTAXTOTAL.Text = CDbl(0)
            ComboNameForFlaver = ""
        End If

        ' The customer screen receives the label texts as already formatted, so it shows exactly
        ' what the cashier sees.
        If DisplayCustomerScreen = True Then
            ofrmOrderInformation.setDataaSourceForGridView(dtsAllTable.Tables(0), SelectedRowIndex, lblSubTotal.Text,
                                                           lblDISCUNTTOTAL.Text, lblTAXTOTAL.Text, lblSERVICETOTAL.Text, btnTotal.Text, "", "")
        End If
        If EnableCustomerDisplayCOM1 = True Then
            SendTextToCOM()
        End If
        ' Clears the barcode box and returns focus to it so the next scan goes straight in.
        tbBarCode.Clear()
        tbBarCode.Focus()

    End Sub

#End Region

#Region " Global variable "

    Dim IsReplaced As Boolean = False
    Dim SuppType As Integer = 0
    Dim typePrice As Integer = 1
#End Region

#Region "Reservation Table Chair"
    Dim CounterOfMinutesForReservationTable As Integer = 0
    Dim bCloseTheInvoiceAutomaticForTableReservation As Boolean = False

#End Region
    Dim bAllowCallingbtnTotal_Click As Boolean = True

    Dim SelectRowIsFamilyCombo As Boolean = False
    Dim SelectedRowInGrid As Integer = 0

    Dim ifCustumerIsTaxFree As Boolean = False
    ''' <summary>
    ''' Created once with the form and reused by MoneyRequired whenever the customer screen is
    ''' enabled.
    ''' </summary>
    Dim ofrmOrderInformation As New frm_OrderInformation1("")
    Dim AllowToSaveInvoice As Boolean = True
    Property IsReplacePrice As Boolean
        Get
            Return IsReplaced
        End Get
        Set(ByVal Value As Boolean)
            IsReplaced = Value
        End Set
    End Property
#Region "Tax Free"
    ''' <summary>
    ''' Hands the line table to ResetTaxFree, then recomputes the totals so the labels reflect the
    ''' changed lines.
    ''' </summary>
    Private Sub TaxFree()
        POSBuissnes.Rest.ResetTaxFree(dtsAllTable.Tables(0))
        MoneyRequired()
    End Sub
#End Region


End Class
