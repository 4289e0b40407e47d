Imports System.Data.OleDb
Imports Webeye
Imports System.Math
Imports POSBuissnes
Imports System.Runtime.InteropServices
Imports POSDataAccess


Partial Public Class frm_OrderSecreen6X
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region
#Region "Button Click"

    ''' <summary>
    ''' Drives an order screen of eight order panels, each a group box holding a grid and two
    ''' labels, where the yellow panel marks the current one. Refresh2 picks the panel just before
    ''' the yellow one, wrapping from the first to the eighth. If that panel's grid has more rows
    ''' below what is shown, it pages forward by reloading rows with a later IndexRow. Otherwise it
    ''' records a screen transaction, clears that order's ReturnToOrderScreen1 flag and reloads the
    ''' screen through btnExecute_Click. It then makes the first panel yellow again, and the click
    ''' and enter handlers here do nothing.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub LblOrderNo1_Click(sender As Object, e As EventArgs) Handles LblOrderNo1.Click

    End Sub

#End Region

    Private Sub gbxOrderNo1_Enter(sender As Object, e As EventArgs) Handles gbxOrderNo1.Enter

    End Sub

#Region "Refresh With Out Repack Query"
    ''' <summary>
    ''' Precondition: a GroupBox in TableLayoutPanel1 must be yellow, or the four control names
    ''' below stay unset before they are used to look up controls.
    ''' </summary>
    Public Sub Refresh2()

        IsNext = True
        Dim LastVisibleGRPName As String
        Dim strTempGrp As String
        Dim strDgvOrderNo As String
        Dim strLblOrderNo As String
        Dim strLblCustName As String


        ' The loop stops at the first yellow GroupBox and treats its Tag as the panel number. For
        ' example, Tag 3 selects gbxOrderNo2, dgvOrderNo2, LblOrderNo2 and LblCustName2, while Tag
        ' 1 wraps to the set numbered 8.
        For Each CntrlCaption As Control In TableLayoutPanel1.Controls
            If TypeOf CntrlCaption Is GroupBox Then
                If CntrlCaption.BackColor = Color.Yellow Then
                    Select Case CntrlCaption.Tag
                        Case 1
                            strTempGrp = "gbxOrderNo8"
                            strDgvOrderNo = "dgvOrderNo8"
                            strLblOrderNo = "LblOrderNo8"
                            strLblCustName = "LblCustName8"
                            Exit For
                        Case Else
                            strDgvOrderNo = "dgvOrderNo" & CInt(CntrlCaption.Tag) - 1
                            strTempGrp = "gbxOrderNo" & CInt(CntrlCaption.Tag) - 1
                            strLblOrderNo = "LblOrderNo" & CInt(CntrlCaption.Tag) - 1
                            strLblCustName = "LblCustName" & CInt(CntrlCaption.Tag) - 1
                            Exit For
                    End Select
                End If
            End If
        Next
        'Typing to the next Order
        If CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False) < CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).RowCount AndAlso Not CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).Rows(CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False)).Index = CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).Rows(CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).RowCount - 1).Index Then

            'Change 28102017
            MaxViewRow = CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False)

            ' Paging happens only when some rows are not fully displayed and the first such row is
            ' not the grid's last row. Cells(2) is IndexRow, the third column of both queries, so
            ' the reload takes rows whose IndexRow is greater than that first partly hidden row's
            ' value. MaxViewRow keeps the displayed count.
            Dim intLastRowIndex As Integer = CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).Rows(CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).DisplayedRowCount(False)).Cells(2).Value
            ' A grid Tag of 0 marks an invoice order, read from SlaveInv by the invoice number
            ' kept in the order label's Tag. Any other Tag marks a table order, read from
            ' TempSlaveTable by table and order number. Both queries keep only items whose
            ' subcategory prints to screen 1.
            If CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).Tag = 0 Then
                ExecuteSlaveQuery("SELECT SlaveInv.Ptoducts_Desc, SlaveInv.Qty,IndexRow FROM SlaveInv INNER JOIN SubCategories ON SlaveInv.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 1) AND Inv_No = " & CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblOrderNo), Label).Tag & " AND IndexRow > " & intLastRowIndex & " ORDER BY SubCategories.Sub_Cat_ID ", False)
            Else
                Dim strStringCustName As String = CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblCustName), Label).Text
                ' The table number is cut from the customer label text. The first 5 characters are
                ' skipped, and if the rest is not numeric, its last 5 characters are dropped as
                ' well. The text must therefore be at least 5 characters long.
                Dim strTableNo As String = strStringCustName.Substring(5, strStringCustName.Length - 5)
                If Not IsNumeric(strTableNo.Trim) Then
                    strTableNo = strTableNo.Substring(0, strTableNo.Length - 5)
                End If
                ExecuteSlaveQuery("SELECT TempSlaveTable.Ptoducts_Desc, TempSlaveTable.Qty,TempSlaveTable.IndexRow FROM TempSlaveTable INNER JOIN SubCategories ON TempSlaveTable.Sub_Cat_ID = SubCategories.Sub_Cat_ID LEFT OUTER JOIN Screens ON SubCategories.Secondary_Printer = Screens.ScreenNo WHERE (Screens.ScreenNo = 1) AND TempSlaveTable.Table_No = " & strTableNo & " AND TempSlaveTable.Order_No = " & CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblOrderNo), Label).Tag & " AND IndexRow > " & intLastRowIndex & " ORDER BY SubCategories.Sub_Cat_ID ", False)
            End If
            ' An empty result leaves the grid bound to the rows it already shows.
            If ds2.Tables(0).Rows.Count > 0 Then
                CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).DataSource = ds2.Tables(0)
            End If
        Else 'Change Status of TempSlaveTable or SlaveInv
            ' Reached when there is nothing further to page. The order is closed out on this
            ' screen only if ds, filled elsewhere, still holds rows.
            If ds.Tables(0).Rows.Count > 0 Then
                If CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strDgvOrderNo), DataGridView).Tag = 0 Then
                    ' Only the INSERT statements carry the @NowDate placeholder, and they are the
                    ' calls made with True. The UPDATE clears ReturnToOrderScreen1 on
                    ' MasterInvoice for this invoice.
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblOrderNo), Label).Tag & ",0,0)", True)
                    ExecuteUpdateQuery("UPDATE MasterInvoice SET ReturnToOrderScreen1 = 0 WHERE (Invoice_No = " & CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblOrderNo), Label).Tag & ")", False)
                Else
                    Dim strStringCustName As String = CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblCustName), Label).Text
                    Dim strTableNo As String = strStringCustName.Substring(5, strStringCustName.Length - 5)
                    If Not IsNumeric(strTableNo.Trim) Then
                        strTableNo = strTableNo.Substring(0, strTableNo.Length - 5)
                    End If
                    ' The not-numeric trim runs a second time here, so a further 5-character
                    ' suffix can be removed before the table number goes into both statements.
                    If Not IsNumeric(strTableNo.Trim) Then
                        strTableNo = strTableNo.Substring(0, strTableNo.Length - 5)
                    End If
                    ExecuteUpdateQuery("INSERT INTO ScreensTransactions (ScreenNo, TransactionType, TransactionDate, Invoice_No, IsTable,TableNo) VALUES (1,1,@NowDate," & CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblOrderNo), Label).Tag & ",1," & strTableNo & ")", True)
                    ExecuteUpdateQuery("UPDATE TempSlaveTable SET ReturnToOrderScreen1 = 0 WHERE (order_no = " & CType(Me.TableLayoutPanel1.Controls(strTempGrp).Controls(strLblOrderNo), Label).Tag & " AND Table_No = " & strTableNo & ")", False)
                End If
                ' The page size goes back to 8 rows before btnExecute_Click reloads the panels.
                mintPageSize = Integer.Parse(8)
                btnExecute_Click()
            End If
        End If
        ' Whatever panel was handled, the highlight returns to the first panel, so the next call
        ' to Refresh2 works on the eighth panel, because Tag 1 wraps to 8.
        gbxOrderNo1.BackColor = Color.Yellow
        gbxOrderNo2.BackColor = Color.White
        gbxOrderNo3.BackColor = Color.White
        gbxOrderNo4.BackColor = Color.White
        gbxOrderNo5.BackColor = Color.White
        gbxOrderNo6.BackColor = Color.White
        gbxOrderNo7.BackColor = Color.White
        gbxOrderNo8.BackColor = Color.White


    End Sub

#End Region


End Class
