' Part of the main form: the constructor applies the layout language before building controls, a
' helper centers the flow panel and invoice button horizontally, GetPointInfo reads a point ID
' from a file to look up its contract value, and the window caption is set to fixed support
' contact text.
Imports System.Data.SqlClient
Imports System.IO
Imports ValroNex
Imports POSBuissnes
Imports POSDataAccess

Imports Compute.Extensions


Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web
Imports QuariLia.Helper
Imports Newtonsoft.Json

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Dim mypath As New DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    Dim keyDownStrting As String = ""

    Dim ScreensDT As New DataTable
    Dim ofrmOrderInformation As New frm_OrderInformation1("")
    Dim ofrmOrderSecreen As New frm_OrderSecreen1X
    Dim ofrmOrderSecreen3 As New frm_OrderSecreen3
    Dim ofrmOrderSecreen4 As New frm_OrderSecreen4X
    Dim ofrmOrderSecreen5 As New frm_OrderSecreen5X
    Dim ofrmOrderSecreen6 As New frm_OrderSecreen6X

    Public server As String = "1"
    Public server2 As String = "0"

    ''' <summary>
    ''' Holds the point's contract value as a string; it falls back to 0 when the value is DBNull or
    ''' the lookup throws.
    ''' </summary>
    Dim Contract As String = 0
    Dim lblVersion As String = ""
    Public Sub New(Optional ByVal _lblVersion As String = "")

        ' Runs before InitializeComponent, so controls are created under the chosen layout
        ' language.
        SharedFunction.ChangeLayoutLanguage()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        lblVersion = _lblVersion
    End Sub

#Region "SetCenterFlowLayout"
    Private Sub CenterFlowLayoutPanelAndbtnInvoice()
        If GSShowPurch = True Then
            FlowLayoutPanel1.Left = (Me.ClientSize.Width / 2) - (FlowLayoutPanel1.Width / 2)
        Else
            ' When purchases are hidden, the panel shifts left by the purchase button's width; for
            ' example, a 1000 client width, 400 panel and 100 button gives 500-200-100 = 200.
            FlowLayoutPanel1.Left = CInt((Me.ClientSize.Width / 2) - (FlowLayoutPanel1.Width / 2) - (Me.btn_Pucchase.Width))
        End If
        btnInvoice.Left = (Me.ClientSize.Width / 2) - (btnInvoice.Width / 2)
    End Sub
#End Region

    Private Sub GetPointInfo()

        Dim PointID As String

        ' Only the file's first line is used as the point ID; the file is read outside the Try
        ' below.
        Dim reader = New StreamReader($"{Directory.GetCurrentDirectory()}\pos.txt")
        PointID = reader.ReadLine()

        reader.Close()
        Try

            ' A non-numeric ID or an empty result table ends in the Catch, which sets Contract to
            ' 0.
            Dim dt = POSBuissnes.PointOfSales.SelectPoints_InformationsInformations_ByID(CInt(PointID), CompID, LocalBranchNo)

            If IsDBNull(dt.Rows(0).Item("Contract")) Then
                Contract = 0
            Else
                Contract = dt.Rows(0).Item("Contract")
            End If


        Catch ex As Exception
            Contract = 0
        End Try

    End Sub

    Private Sub SetTitleForm()
        Dim DisplayText As String = ""

        DisplayText = "Contact: +1(555)010-0100 support@pos-vendor.example support number: +1(555)010-0199 " +
                      "www.pos-vendor.example"
        Me.Text = DisplayText
    End Sub

End Class
