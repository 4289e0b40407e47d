' Declares the controls of an order display form: grids with text columns, labels, a group box, a
' picture box and two timers. It also holds class-level data-access state, namely three datasets,
' a SQL connection string, a connection and an adapter, plus key strings and a from/to date pair.
Imports System.Resources
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_OrderSecreen4X
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when called from Dispose, not from the
            ' finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base cleanup still runs if disposing the component container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer

    ''' <summary>
    ''' These fields start as Nothing until something assigns them.
    ''' </summary>
    Dim ds As DataSet
    Dim ds2 As DataSet
    Dim ds3 As DataSet
    Dim connetionString As String
    Dim connection As SqlConnection
    Dim adapter As SqlDataAdapter

    Dim KeyStr As String
    Dim Key1Str As String
    Dim Key2Str As String
    ''' <summary>
    ''' Until assigned, both dates hold the default Date value, not today.
    ''' </summary>
    Dim FromDate As Date
    Dim ToDate As Date

End Class
