' Prepares invoice data for the sales report grids. One helper tints the rows of a grid whose
' given column is blank. The other rewrites each byte-array column of an invoice table as a Base64
' text column under the same name, then turns null QR_Code cells into empty strings.
Imports POSBuissnes
Imports System.Data.OleDb
Imports System.Data.SqlClient


Imports AxWMPLib
Imports System.Management

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Imports System.IO.Compression
Imports System.Web
Imports APIProject
Imports System.Web.UI
Imports System.Web.UI.HtmlControls


Imports Microsoft.VisualBasic.CallType
Imports Newtonsoft.Json
Imports System.Net.Security

Imports QuariLia
Imports Microsoft.Web.WebView2.WinForms
Imports POSDataAccess
Imports System.Drawing.Printing


Partial Public Class frm_salesreportmaker
    Inherits System.Windows.Forms.Form

    Private Sub SetBackgroundRowContaineDataInvoiceTransferedToTax(ByRef dataGrid As DataGridView, ColName As String)
        For Each row As DataGridViewRow In dataGrid.Rows

            If Not row.IsNewRow Then
                ' Convert.ToString yields an empty string for Nothing or DBNull, so missing values
                ' count as blank, as does whitespace.
                Dim colValue = Convert.ToString(row.Cells(ColName).Value)
                If String.IsNullOrWhiteSpace(colValue) Then
                    ' Rows that have a value are never reset here, so they keep any colour they
                    ' already had.
                    row.DefaultCellStyle.BackColor = Color.FromArgb(247, 215, 148)
                End If

            End If
        Next

        dataGrid.Refresh()
    End Sub

    Private Sub ProcessingQRColumnWithNullValueInDataTable(ByRef dataTableInvoices As DataTable)
        Try
            ' ToList takes a snapshot because the loop adds and removes columns, which would break
            ' enumeration of the live collection.
            For Each Colm As DataColumn In dataTableInvoices.Columns.Cast(Of DataColumn)().ToList()
                If Colm.DataType Is GetType(Byte()) Then
                    Dim ColumnName As String = Colm.ColumnName
                    ' The "_tmp" suffix avoids a name clash until the original column is removed.
                    Dim DataCol As New DataColumn(ColumnName & "_tmp", GetType(String))
                    dataTableInvoices.Columns.Add(DataCol)
                    ' The stored bytes are kept as Base64 text, so a row with a QR value is not
                    ' shown as one without.
                    For Each dRow As DataRow In dataTableInvoices.Rows
                        If Not IsDBNull(dRow(Colm)) Then dRow(DataCol) = Convert.ToBase64String(CType(dRow(Colm), Byte()))
                    Next
                    dataTableInvoices.Columns.Remove(Colm)
                    ' After the rename, the text column keeps the original name but sits last in
                    ' column order.
                    DataCol.ColumnName = ColumnName
                End If
            Next
            For Each dRow As DataRow In dataTableInvoices.Rows
                ' Raises an error if there is no QR_Code column.
                If IsDBNull(dRow.Item("QR_Code")) Then
                    dRow.Item("QR_Code") = ""
                End If
            Next
        Catch ex As Exception
            ' Failures are only printed, and any conversions finished before the error stay in the
            ' table.
            Debug.Print(ex.Message)
        End Try
    End Sub

End Class
