' Declares one part of a Windows Forms form class: its designer-managed controls, form-level
' data-access fields and state fields, and the Dispose override that releases the component
' container before the base form cleans up.
Imports System.Data.SqlClient
Imports POSBuissnes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_OrderSecreen6X
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in the class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblOrderNo6 As System.Windows.Forms.Label
    Friend WithEvents gbxOrderNo5 As System.Windows.Forms.GroupBox
    Friend WithEvents LblCustName5 As System.Windows.Forms.Label
    Friend WithEvents lblTimeEnd5 As System.Windows.Forms.Label
    Friend WithEvents lblTimer5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents dgvOrderNo5 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    ''' <summary>
    ''' These are instance fields, so they keep their values between calls to the form's methods.
    ''' </summary>
    Dim ds As DataSet
    Dim ds2 As DataSet
    Dim ds3 As DataSet
    Dim connetionString As String
    Dim connection As SqlConnection
    Dim adapter As SqlDataAdapter
    Dim command As SqlCommand

    ''' <summary>
    ''' Until assigned, the Integer fields hold 0, IsNext holds False and the strings hold Nothing.
    ''' </summary>
    Dim mintPageSize As Integer
    Dim MaxViewRow As Integer
    Dim MaxAllRow As Integer
    Dim WithTable As Integer
    Dim KeyStr As String
    Dim Key1Str As String
    Dim Key2Str As String
    Dim IsNext As Boolean
    Dim FromDate As Date
    Dim ToDate As Date

    Dim stSettings As A_SharedClass.stSettingProgram
    Dim objShared As A_SharedClass

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's Dispose run even if disposing the components throws.
        Try
            ' The check skips the container when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
