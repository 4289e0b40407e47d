' Lays out a screen of eight numbered order panels, each a group box holding labels for the order
' number, customer name, a timer value and an end time, plus a picture box and a grid. The
' constructor builds these controls, and Dispose releases them with the form. The fields at the
' end keep SQL Server data-access objects, three DataSets and paging state at form level, so every
' method of the class shares them between calls.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_OrderSecreen2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it creates them, and any code touching a control before then would fail.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still disposes its own handle and children
        ' even if releasing the component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True); during
            ' finalization they are skipped, since they may already be collected. The container is
            ' Nothing when no non-visual component was registered, hence the null check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls come in sets numbered 1 to 8, one set per group box, so a change to one order panel
    ''' usually needs the same change in the other seven to keep the grid of panels uniform.
    ''' </summary>
    Friend WithEvents LblCustName3 As Label
    Friend WithEvents dgvOrderNo2 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents lblTimeEnd3 As Label
    Friend WithEvents gbxOrderNo3 As GroupBox
    Friend WithEvents lblTimer3 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents dgvOrderNo3 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents LblOrderNo3 As Label
    Friend WithEvents LblOrderNo4 As Label
    Friend WithEvents LblCustName4 As Label
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents lblTimeEnd4 As Label
    Friend WithEvents gbxOrderNo4 As GroupBox
    Friend WithEvents lblTimer4 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents dgvOrderNo4 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents LblCustName1 As Label
    Friend WithEvents lblTimeEnd1 As Label
    Friend WithEvents lblTimer1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents dgvOrderNo1 As DataGridView
    ''' <summary>
    ''' These three grid columns carry descriptive names, while the other grids' columns use the
    ''' generic numbered names.
    ''' </summary>
    Friend WithEvents ItemDesc As DataGridViewTextBoxColumn
    Friend WithEvents RowIndex As DataGridViewTextBoxColumn
    Friend WithEvents ItemQty As DataGridViewTextBoxColumn
    Friend WithEvents LblOrderNo1 As Label
    Friend WithEvents gbxOrderNo2 As GroupBox
    Friend WithEvents LblCustName2 As Label
    Friend WithEvents lblTimeEnd2 As Label
    Friend WithEvents lblTimer2 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents LblOrderNo2 As Label
    Friend WithEvents LblOrderNo5 As Label
    Friend WithEvents gbxOrderNo1 As GroupBox
    Friend WithEvents LblCustName7 As Label
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents gbxOrderNo7 As GroupBox
    Friend WithEvents lblTimeEnd7 As Label
    Friend WithEvents lblTimer7 As Label
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents dgvOrderNo7 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents LblOrderNo7 As Label
    Friend WithEvents LblOrderNo8 As Label
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents LblCustName8 As Label
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents gbxOrderNo8 As GroupBox
    Friend WithEvents lblTimeEnd8 As Label
    Friend WithEvents lblTimer8 As Label
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents dgvOrderNo8 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents gbxOrderNo6 As GroupBox
    Friend WithEvents lblTimeEnd6 As Label
    Friend WithEvents LblCustName6 As Label
    Friend WithEvents lblTimer6 As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents dgvOrderNo6 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents LblOrderNo6 As Label
    Friend WithEvents gbxOrderNo5 As GroupBox
    Friend WithEvents LblCustName5 As Label
    Friend WithEvents lblTimeEnd5 As Label
    Friend WithEvents lblTimer5 As Label
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents dgvOrderNo5 As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Declaring the timers WithEvents lets Tick handlers attach through Handles clauses instead of
    ''' AddHandler.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer

    ''' <summary>
    ''' The DataSets, connection and adapter live at form level, so their contents persist between
    ''' calls until replaced.
    ''' </summary>
    Dim ds As DataSet
    Dim ds2 As DataSet
    Dim ds3 As DataSet
    Dim connetionString As String
    Dim connection As SqlConnection
    Dim adapter As SqlDataAdapter
    ''' <summary>
    ''' A single SqlCommand is created with the form and reused, so text and parameters set by one
    ''' call remain until overwritten.
    ''' </summary>
    Dim command As New SqlClient.SqlCommand
    ''' <summary>
    ''' A page size of 8 equals the number of order panels declared above.
    ''' </summary>
    Dim mintPageSize As Integer = 8
    ''' <summary>
    ''' These row counters start at zero, so arithmetic done before any data loads works on zeros.
    ''' </summary>
    Dim MaxViewRow As Integer = 0
    Dim MaxAllRow As Integer = 0
    Dim WithTable As Integer = 0
    ''' <summary>
    ''' The key strings start as Nothing, not empty, until a value is assigned.
    ''' </summary>
    Dim KeyStr As String
    Dim Key1Str As String
    Dim Key2Str As String
    ''' <summary>
    ''' Starts True, so the first evaluation takes the "next" branch.
    ''' </summary>
    Dim IsNext As Boolean = True
    ''' <summary>
    ''' Both dates hold Date.MinValue until they are set.
    ''' </summary>
    Dim FromDate As Date
    Dim ToDate As Date
End Class
