' Declares the designer-generated part of a form: a grid, labels, a picture box, a group box and
' two timers exposed WithEvents, private ADO.NET data-access fields, and a Dispose override that
' releases the designer's component container.
Imports POSBuissnes.A_SharedClass
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_OrderSecreen5X
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    ''' Declaring the timers WithEvents lets methods elsewhere in the partial class handle their
    ''' Tick events through Handles clauses.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer

    ''' <summary>
    ''' Each DataSet is a separate object, so tables filled into one are not seen through the
    ''' others.
    ''' </summary>
    Private ds As DataSet
    Private ds2 As DataSet
    Private ds3 As DataSet
    Private connetionString As String
    Private connection As SqlClient.SqlConnection
    Private adapter As SqlClient.SqlDataAdapter
    Private KeyStr As String
    Private Key1Str As String
    Private Key2Str As String
    Private FromDate As Date
    Private ToDate As Date

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form dispose even if releasing the components throws.
        Try
            ' When disposing is False, as from a finalizer, managed components are left alone, and
            ' the Nothing check covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
