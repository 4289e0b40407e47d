' Declares the main form's child controls and four data fields in the designer-generated part of
' the class; being Partial, it merges with the other declarations of MainForm at compile time.
' Controls are Friend WithEvents, so code in the same assembly can reach them and Handles clauses
' can bind their events. No field has an initializer, so each stays Nothing until assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves its Handles-bound handlers from the old
    ''' instance to the new one.
    ''' </summary>
    Friend WithEvents المشترياتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents مراسلةالعملاءToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents الضرائبToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents الترحيلالىالمحاسبةToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents التذكيراتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Btn_Accounting As Button
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    ''' <summary>
    ''' Declaring a column field does not attach it to this grid; it appears only after being added
    ''' to the grid's Columns collection.
    ''' </summary>
    Friend WithEvents gv_data As DataGridView
    Friend WithEvents Col_S As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents الاقساطToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ادخالالاقساطToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents كشفالاقساطToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تعريفالمحافظةToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تعريفالمناطقToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Btn_Alerts As PictureBox
    Friend WithEvents HToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents البيعToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تقريرالانتظارToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetupScreenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemZIPCode As ToolStripMenuItem
    Friend WithEvents Btn_Close As Button
    Friend WithEvents احصائياتالمبيعاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btn_SalesAccounting As Button
    Friend WithEvents btn_KeyBoard As Button
    Friend WithEvents Panel1 As Panel

    Public dtAdministratorInformation As DataTable
    ''' <summary>
    ''' Dim at class level makes this field Private; indexing it before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Dim arrSetting As String()
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    ''' <summary>
    ''' Public, so code outside this class can read or replace it directly.
    ''' </summary>
    Public oskProcess As Process
    Private DtAlerts As DataTable
End Class
