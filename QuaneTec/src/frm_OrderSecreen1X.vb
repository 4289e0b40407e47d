' Declares the controls and data-access fields of an order display form made of eight matching
' slots, numbered 1 to 8. Each slot has a group box, an order-number label, a grid, a picture box,
' a timer label, a time-end label and a customer-name label. Two timers, twenty-four grid text
' columns and the shared dataset, connection, adapter, key and date-range fields complete the
' class. Dispose releases the component container before the base form.
Imports System.Data.SqlClient
Imports POSBuissnes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_OrderSecreen1X
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Managed objects are released only when disposing is True, meaning an explicit
            ' Dispose call rather than finalization, and only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call must run last so the form's own handle and child controls are torn
            ' down after the components they may depend on.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The fields below are declared WithEvents, so Handles clauses on them bind automatically
    ''' whenever an instance is assigned to a field.
    ''' </summary>
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents gbxOrderNo8 As GroupBox
    Friend WithEvents LblOrderNo8 As Label
    Friend WithEvents gbxOrderNo7 As GroupBox
    Friend WithEvents LblOrderNo7 As Label
    Friend WithEvents gbxOrderNo6 As GroupBox
    Friend WithEvents LblOrderNo6 As Label
    Friend WithEvents gbxOrderNo5 As GroupBox
    Friend WithEvents LblOrderNo5 As Label
    Friend WithEvents gbxOrderNo4 As GroupBox
    Friend WithEvents LblOrderNo4 As Label
    Friend WithEvents gbxOrderNo3 As GroupBox
    Friend WithEvents LblOrderNo3 As Label
    Friend WithEvents gbxOrderNo2 As GroupBox
    Friend WithEvents LblOrderNo2 As Label
    Friend WithEvents gbxOrderNo1 As GroupBox
    Friend WithEvents LblOrderNo1 As Label
    ''' <summary>
    ''' One grid per slot, matching the group boxes and labels above by their number suffix.
    ''' </summary>
    Friend WithEvents dgvOrderNo1 As DataGridView
    Friend WithEvents dgvOrderNo8 As DataGridView
    Friend WithEvents dgvOrderNo7 As DataGridView
    Friend WithEvents dgvOrderNo6 As DataGridView
    Friend WithEvents dgvOrderNo5 As DataGridView
    Friend WithEvents dgvOrderNo4 As DataGridView
    Friend WithEvents dgvOrderNo3 As DataGridView
    Friend WithEvents dgvOrderNo2 As DataGridView
    ''' <summary>
    ''' Picture boxes, timer labels, time-end labels and customer-name labels follow the same
    ''' eight-slot numbering, so a change to one slot should be repeated for all eight.
    ''' </summary>
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblTimer8 As Label
    Friend WithEvents lblTimer7 As Label
    Friend WithEvents lblTimer6 As Label
    Friend WithEvents lblTimer5 As Label
    Friend WithEvents lblTimer4 As Label
    Friend WithEvents lblTimer3 As Label
    Friend WithEvents lblTimer2 As Label
    Friend WithEvents lblTimer1 As Label
    ''' <summary>
    ''' Timer1 and Timer2 are separate timers, so each can run with its own interval and its own
    ''' Tick handler.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lblTimeEnd8 As Label
    Friend WithEvents lblTimeEnd7 As Label
    Friend WithEvents lblTimeEnd6 As Label
    Friend WithEvents lblTimeEnd5 As Label
    Friend WithEvents lblTimeEnd4 As Label
    Friend WithEvents lblTimeEnd3 As Label
    Friend WithEvents lblTimeEnd2 As Label
    Friend WithEvents lblTimeEnd1 As Label
    Friend WithEvents LblCustName8 As Label
    Friend WithEvents LblCustName7 As Label
    Friend WithEvents LblCustName6 As Label
    Friend WithEvents LblCustName5 As Label
    Friend WithEvents LblCustName4 As Label
    Friend WithEvents LblCustName3 As Label
    Friend WithEvents LblCustName2 As Label
    Friend WithEvents LblCustName1 As Label
    Friend WithEvents Timer2 As Timer
    ''' <summary>
    ''' ItemDesc, RowIndex and ItemQty are the only grid columns with descriptive names; the other
    ''' twenty-one are numbered.
    ''' </summary>
    Friend WithEvents ItemDesc As DataGridViewTextBoxColumn
    Friend WithEvents RowIndex As DataGridViewTextBoxColumn
    Friend WithEvents ItemQty As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' In Visual Basic a single As clause applies to every name in the list, so ds, ds2 and ds3 are
    ''' all DataSet and start as Nothing.
    ''' </summary>
    Dim ds, ds2, ds3 As DataSet
    ''' <summary>
    ''' Stays Nothing until assigned, so it must be set before any SqlConnection is built from it.
    ''' </summary>
    Private connetionString As String
    Dim connection As SqlConnection
    Dim adapter As SqlDataAdapter
    ''' <summary>
    ''' All three key fields are String and start as Nothing, because the As clause covers the whole
    ''' list.
    ''' </summary>
    Dim KeyStr, Key1Str, Key2Str As String
    ''' <summary>
    ''' FromDate and ToDate are value types, so before assignment they hold the default DateTime
    ''' value rather than Nothing.
    ''' </summary>
    Dim FromDate As DateTime
    Dim ToDate As DateTime

End Class
