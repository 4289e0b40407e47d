' Exports the product items held for weighing scales in the file format of the scale type chosen
' in cmbScaleType, then starts the program named in that type's settings. The click handler reads
' the type's settings row (model, export path, run path, header flag) and derives the output path
' from it. It then branches on the model number. The branches write plain-text PLU and CSV files,
' a fixed-width record file, a tab-separated file, Excel workbooks built through COM interop, or
' updates to an existing workbook through an OLE DB connection. Item rows come from Product and
' Scales queries, filtered by the selected sub-category where a branch passes it. The chosen scale
' index is stored in the user settings at the end.
Imports POSBuissnes
Imports System.Runtime.InteropServices
Imports System.IO

Partial Public Class frm_Products
    Inherits System.Windows.Forms.Form



#Region "Scales"

    ''' <summary>
    ''' Every branch falls back to scale type 21 when nothing is selected in cmbScaleType. The same
    ''' expression is repeated in each query and inside the records written by Cases 1 and 3.
    ''' </summary>
    Private Sub btnExportScaleItems_Click(sender As Object, e As EventArgs) Handles btnExportScaleItems.Click
        ' Fills the form-level dtScaleItem, filtered by the selected sub-category. Case 0 reads
        ' it, and the sub-category file name below is taken from its first row, so an empty result
        ' with a sub-category selected makes the settings block throw.
        dtScaleItem = Product.dtGetScaleItem(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue), ddl_SubCat.SelectedValue)
        Dim dtScale As DataTable
        Dim ScaleModel As Integer
        Dim filePath As String
        Dim RunPath As String
        Dim TwoPaths As String
        Dim HideFirstRow As Boolean

        ' A failure reading the settings of a scale type that has them is ignored. ScaleModel then
        ' stays 0, so the Case 0 branch runs with whatever paths were set before the failure.
        Try
            dtScale = Scales.SelectScaleSettings_ByID(IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue))
            ' ScaleModel picks the Select Case branch below. The text value converts implicitly to
            ' Integer, and a value that does not convert throws into the Catch.
            ScaleModel = dtScale.Rows(0)("ScaleModel").ToString
            filePath = dtScale.Rows(0)("ExportPath").ToString
            RunPath = dtScale.Rows(0)("RunPath").ToString
            ' HideFirstRow is read only by Case 2, where True drops the column-name row and starts
            ' data on sheet row 1.
            HideFirstRow = dtScale.Rows(0)("HideFirstRow").ToString
            ' TwoPaths starts as the folder part of ExportPath: C:\Scale\items.csv gives C:\Scale.
            ' A path with no backslash makes Substring throw.
            TwoPaths = filePath.Substring(0, filePath.LastIndexOf("\"))
            If ddl_SubCat.SelectedValue <> 0 Then
                ' With a sub-category chosen, the file is named after that sub-category but keeps
                ' the last four characters of ExportPath as its extension: C:\Scale\items.csv with
                ' sub-category Fruit gives C:\Scale\Fruit.csv.
                TwoPaths = TwoPaths + "\" & dtScaleItem.Rows(0)("SubCatDesc") & filePath.Substring(filePath.Length - 4, 4)

            Else
                ' With no sub-category (0), TwoPaths is the whole ExportPath. Case 0 then uses it
                ' as a folder, and Case 3 uses it as the file.
                TwoPaths = filePath
            End If
        Catch ex As Exception
            ' Without settings for the scale type there is no path to write to.
            If dtScale Is Nothing OrElse dtScale.Rows.Count = 0 Then
                Call New frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0).ShowDialog()
                Exit Sub
            End If
        End Try

        ' Models 0 to 6 each have a branch. Any other value writes nothing, and only the setting
        ' at the end is stored.
        Select Case ScaleModel

            Case 0 'Pos
                ' As in the other models, a file that can't be written (a wrong export path in the scale
                ' settings) ends in the message that asks for one.
                Try
                Dim BigCatID As Integer

                ' BigCatID limits the sub-category list to the chosen main category. With the box
                ' unchecked, -1 is passed to the query instead.
                If CB_MainCat.Checked = True Then

                    BigCatID = ddl_MainCat.SelectedValue

                Else

                    BigCatID = -1

                End If

                ' IsScale is set before the category query and is left True afterwards.
                Store.IsScale = True
                Dim dtSub_Cat As DataTable = Store.SelectAll_CategoriesInformationsByID(BigCatID).Tables(0)

                ' SelectedValue 0 means no sub-category, so one set of files is written for each
                ' sub-category in dtSub_Cat, into the folder TwoPaths.
                If ddl_SubCat.SelectedValue = 0 Then
                    For i As Integer = 0 To dtSub_Cat.Rows.Count - 1
                        ' The check is on all of dtScaleItem, not on this sub-category, so a
                        ' sub-category with no matching items still gets files holding only the
                        ' header lines.
                        If dtScaleItem.Rows.Count > 0 Then

                            ' First becomes the main PLU file with these 13 columns. Second
                            ' becomes the short list of PLU number, name and barcode digits.
                            Dim First As String = "PLU number,Item number,Description,Unit price,Fixed weight (kg),Quantity,Group number,Best before (days),Sell before (days),Extra text number,Serial number of label,Price type,Tare number"
                            Dim Second As String = "PLU Number , Item Name ,Item Barcode"

                            ' Overwrites <TwoPaths>\<Sub_Cat_ADesc>.txt; folder C:\Scale and
                            ' sub-category Veg give C:\Scale\Veg.txt.
                            Dim Writer As New IO.StreamWriter(TwoPaths + "\" + dtSub_Cat.Rows(i)("Sub_Cat_ADesc") + ".txt", False, System.Text.Encoding.GetEncoding(1250))

                            ' a is the 1-based position in the whole dtScaleItem, not within the
                            ' sub-category, so a row keeps the same PLU number whichever file it
                            ' lands in.
                            For a As Integer = 1 To dtScaleItem.Rows.Count
                                If dtSub_Cat.Rows(i)("Sub_Cat_ID") = dtScaleItem.Rows(a - 1)("CatID") Then

                                    First += vbNewLine & a & ",0000000000000," & dtScaleItem.Rows(a - 1)("P_EDesc")
                                    ' The price goes through Val and then N2, so 12.5 gives 12.50.
                                    ' The fixed fields then fill the remaining columns in header
                                    ' order: fixed weight 0.000, Unit as Quantity, five zeros for
                                    ' group number through serial number, Unit again as Price
                                    ' type, and 0 as Tare number.
                                    First += "," & Val(Val(dtScaleItem.Rows(a - 1)("SaleProduct"))).ToString("N2") & ",0.000," & dtScaleItem.Rows(a - 1)("Unit") & ",0,0,0,0,0," & dtScaleItem.Rows(a - 1)("Unit") & ",0"
                                    ' Substring(2, 5) keeps characters three to seven of the
                                    ' barcode, so 0012345678 gives 12345. A barcode shorter than
                                    ' seven characters throws, and the outer Catch shows the
                                    ' message.
                                    Second += vbNewLine & a & "      ,  " & dtScaleItem.Rows(a - 1)("P_EDesc") & "  ," & dtScaleItem.Rows(a - 1)("P_Barcode").ToString.Substring(2, 5)
                                End If

                            Next

                            Dim ShowProduct As String = ""
                            Dim k As Integer = 1
                            Dim n As Integer = 0
                            Dim enter As Boolean = True

                            ' Builds the list of PLU numbers j, from this sub-category's rows, for
                            ' which none of rows 0 to j-1 has a barcode equal to j. These numbers
                            ' are listed under the warning in the short files.
                            For j As Integer = 1 To dtScaleItem.Rows.Count
                                If dtSub_Cat.Rows(i)("Sub_Cat_ID") = dtScaleItem.Rows(j - 1)("CatID") Then

                                    For k = 0 To j - 1

                                        If dtScaleItem.Rows(k)("P_Barcode") = j Then
                                            enter = False
                                        End If

                                    Next

                                    If enter = True Then
                                        ' Pads j after a leading space: 7 gives " 00007", 42 gives
                                        ' " 00042", and 123 gives " 00123".
                                        If j < 10 Then
                                            ShowProduct += " 0000" & j & vbNewLine
                                        ElseIf j < 100 And j >= 10 Then
                                            ShowProduct += " 000" & j & vbNewLine
                                        Else
                                            ShowProduct += " 00" & j & vbNewLine
                                        End If
                                    End If

                                End If

                                ' Reset for the next j, because the scan only ever sets enter to
                                ' False.
                                enter = True
                            Next

                            ' No encoding is given here, so the .csv and short file use
                            ' StreamWriter's default UTF-8, while the main .txt file was opened
                            ' with code page 1250.
                            Dim WriterShort As New IO.StreamWriter(TwoPaths + "\" + dtSub_Cat.Rows(i)("Sub_Cat_ADesc") + ".csv", False)
                            ' The name appends 2_ShortData.txt to the .txt name, as in
                            ' Veg.txt2_ShortData.txt, and the file receives the same text as the
                            ' .csv file.
                            Dim WriterShort2 As New IO.StreamWriter(TwoPaths + "\" + dtSub_Cat.Rows(i)("Sub_Cat_ADesc") + ".txt" & "2_ShortData.txt", False)

                            If ShowProduct.Trim <> "" Then
                                Second &= vbNewLine & "******  You must add the following items  ******" & vbNewLine & ShowProduct
                            End If

                            ' Each file is written in one call once its whole string is built. An
                            ' exception before this point leaves any file already opened by a
                            ' constructor empty.
                            Writer.Write(First)
                            WriterShort.Write(Second)

                            Writer.Close()
                            WriterShort.Close()
                            Writer.Dispose()
                            WriterShort.Dispose()

                            WriterShort2.Write(Second)

                            WriterShort2.Close()
                            WriterShort2.Close()
                        End If

                    Next
                Else

                    ' With a sub-category chosen, dtScaleItem already holds only that
                    ' sub-category, so every row is written without the category test. The output
                    ' goes to ExportPath itself rather than to TwoPaths.
                    If dtScaleItem.Rows.Count > 0 Then

                        Dim First As String = "PLU number,Item number,Description,Unit price,Fixed weight (kg),Quantity,Group number,Best before (days),Sell before (days),Extra text number,Serial number of label,Price type,Tare number"
                        Dim Second As String = "PLU Number , Item Name ,Item Barcode"

                        Dim Writer As New IO.StreamWriter(filePath, False, System.Text.Encoding.GetEncoding(1250))

                        For a As Integer = 1 To dtScaleItem.Rows.Count

                            First += vbNewLine & a & ",0000000000000," & dtScaleItem.Rows(a - 1)("P_EDesc")
                            First += "," & Val(Val(dtScaleItem.Rows(a - 1)("SaleProduct"))).ToString("N2") & ",0.000," & dtScaleItem.Rows(a - 1)("Unit") & ",0,0,0,0,0," & dtScaleItem.Rows(a - 1)("Unit") & ",0"
                            Second += vbNewLine & a & "      ,  " & dtScaleItem.Rows(a - 1)("P_EDesc") & "  ," & dtScaleItem.Rows(a - 1)("P_Barcode").ToString.Substring(2, 5)

                        Next


                        Dim vShowProduct As String = ""
                        Dim k As Integer = 1
                        Dim n As Integer = 0
                        Dim enter As Boolean = True

                        ' Same missing-number scan as in the per-category branch, here over all
                        ' rows.
                        For j As Integer = 1 To dtScaleItem.Rows.Count

                            For k = 0 To j - 1

                                If dtScaleItem.Rows(k)("P_Barcode") = j Then
                                    enter = False
                                End If

                            Next

                            If enter = True Then
                                If j < 10 Then
                                    vShowProduct += " 0000" & j & vbNewLine
                                ElseIf j < 100 And j >= 10 Then
                                    vShowProduct += " 000" & j & vbNewLine
                                Else
                                    vShowProduct += " 00" & j & vbNewLine
                                End If
                            End If

                            enter = True
                        Next

                        ' Cuts ExportPath at the first .csv and appends 2_ShortData.txt:
                        ' C:\Scale\items.csv gives C:\Scale\items2_ShortData.txt. The split is
                        ' case-sensitive, and this branch writes no separate .csv short file.
                        Dim WriterShort As New IO.StreamWriter(Split(filePath, ".csv", , CompareMethod.Binary)(0) & "2_ShortData.txt", False)

                        If vShowProduct.Trim <> "" Then
                            Second &= vbNewLine & "******  You must add the following items  ******" & vbNewLine & vShowProduct
                        End If

                        Writer.Write(First)
                        WriterShort.Write(Second)


                        Writer.Close()
                        WriterShort.Close()
                        Writer.Dispose()
                        WriterShort.Dispose()

                    End If

                End If

                    Try


                    Catch ex As Exception

                    End Try

                Catch ex As Exception
                    Dim frmmsg As Global.QuaneTec.frm_Msg = New Global.QuaneTec.frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0)
                    frmmsg.ShowDialog()

                End Try

            Case 1 'Axon
                Try
                    Dim saveFile = New SaveFileDialog
                    ' This branch reads its own item list, which takes no sub-category, so the
                    ' selection in ddl_SubCat does not filter it.
                    Dim dt As DataTable = Product.dtGetScaleItemTransfer(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue))

                    If dt.Rows.Count > 0 Then
                        ' Overwrites ExportPath itself in code page 1250. When the query returns
                        ' no rows, no file is written and RunPath is not started.
                        Dim WriterShort As New IO.StreamWriter(filePath, False, System.Text.Encoding.GetEncoding(1250))

                        Dim text As String
                        For i As Integer = 0 To dt.Rows.Count - 1

                            Dim PLUID As String
                            ' PLUID is the five barcode digits left-padded to seven, so 12345
                            ' gives 0012345.
                            PLUID = "0000000" & dt.Rows(i)("P_Barcode").ToString.Substring(2, 5)
                            PLUID = PLUID.Substring(PLUID.Length - 7)


                            Dim Price As String
                            ' Price is the whole-number part of SaleProduct padded to four digits,
                            ' so 12.5 gives 0012. Only the last four digits are kept.
                            Price = CDec(Fix(Val(dt.Rows(i)("SaleProduct"))))
                            Price = "0000" & Price
                            Price = Price.Substring(Price.Length - 4)

                            Dim PriceAfterpoint As String
                            ' The cents come from SaleProduct minus that whole part: 12.5 - 12 =
                            ' 0.5, formatted as 0.50, and the last two characters give 50. A zero
                            ' or negative remainder gives 00.
                            PriceAfterpoint = Val(dt.Rows(i)("SaleProduct")) - Val(Price)
                            If Val(PriceAfterpoint) > 0 Then
                                PriceAfterpoint = Val(PriceAfterpoint).ToString("0.00")
                            Else
                                PriceAfterpoint = "0.00"
                            End If
                            PriceAfterpoint = PriceAfterpoint.Substring(PriceAfterpoint.Length - 2)
                            Dim index As String
                            ' index is the 1-based record number padded to four digits. The first
                            ' record hard-codes 0001, which is the same value.
                            index = "0000" & i + 1
                            index = index.Substring(index.Length - 4)

                            Dim ValidPeriod As String
                            ' ValidPeriod is padded to nine digits, and Val turns an empty or
                            ' non-numeric value into 0.
                            ValidPeriod = "000000000" & Val(dt.Rows(i)("ValidPeriod").ToString)
                            ValidPeriod = ValidPeriod.Substring(ValidPeriod.Length - 9)

                            If i = 0 Then
                                ' Each record holds 1P, the record number, A, PLUID, the price
                                ' digits, the cents, Unit, ValidPeriod, the scale type ID, a fixed
                                ' run of zeros, and then the trimmed name between ## and ####.
                                ' Records are joined by line breaks, with none after the last.
                                text = "1P0001A" & PLUID & Price & PriceAfterpoint & dt.Rows(i)("Unit") & ValidPeriod & IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue) & "000000000000000000000000000000000000000000000000" & "##" & dt.Rows(i)("P_EDesc").ToString.Trim & "####"
                            Else
                                text += vbNewLine & "1P" & index & "A" & PLUID & Price & PriceAfterpoint & dt.Rows(i)("Unit") & ValidPeriod & IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue) & "000000000000000000000000000000000000000000000000" & "##" & dt.Rows(i)("P_EDesc").ToString.Trim & "####"
                            End If
                        Next

                        WriterShort.Write(text)

                        WriterShort.Close()
                        WriterShort.Dispose()
                        Try
                            ' Starts the program or file set as RunPath in the scale settings. A
                            ' failure only shows the error text, and the export file has already
                            ' been written by then.
                            System.Diagnostics.Process.Start(RunPath)
                        Catch ex As Exception
                            MsgBox(Err.Description)
                        End Try
                    End If

                Catch ex As Exception
                    Dim frmmsg As Global.QuaneTec.frm_Msg = New Global.QuaneTec.frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0)
                    frmmsg.ShowDialog()

                End Try

            Case 2 'Excel

                Try
                    Dim saveFile = New SaveFileDialog

                    ' Starts Excel through COM interop. app.Cells writes into the active sheet of
                    ' the new workbook, which is sht.
                    Dim app = New Microsoft.Office.Interop.Excel.Application
                    Dim wb = app.Workbooks.Add
                    Dim sht = DirectCast(wb.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
                    sht.DisplayRightToLeft = True

                    ' One pass runs for each scale category. row keeps counting across categories,
                    ' so their items follow each other on the same sheet, while SHowIndex restarts
                    ' at 0 for each category.
                    Dim dtScaleCat As DataTable = Scales.SelectAll_ScaleCat()
                    Dim row As Integer = 0
                    Dim SHowIndex As Integer = 0

                    For Cat As Integer = 0 To dtScaleCat.Rows.Count - 1

                        ' CatNumber is the 0-based position in dtScaleCat, not its P_SubCat_No,
                        ' and it is the value column 6 receives.
                        Dim CatNumber = Cat

                        SHowIndex = 0
                        Dim dt As DataTable = Product.ExportToExcelSC(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue), dtScaleCat.Rows(Cat)("P_SubCat_No"))
                        If dt.Rows.Count > 0 Then

                            Dim DT2 As DataTable = dt

                            Dim col As Integer = 0

                            ' The column names are written to row 1 again for every category that
                            ' has rows, and data then starts on row 2 (row + 1). With HideFirstRow
                            ' True, no header is written and data starts on row 1.
                            If HideFirstRow = False Then
                                For Each column As DataColumn In DT2.Columns
                                    col = col + 1
                                    app.Cells(1, col) = column.ColumnName
                                Next
                            End If

                            For Each Rowitem As DataRow In DT2.Rows
                                row = row + 1
                                SHowIndex = SHowIndex + 1
                                col = 0

                                For Each column As DataColumn In DT2.Columns

                                    If HideFirstRow = False Then
                                        col = col + 1

                                        ' Columns 6 and 5 are overwritten whatever the query
                                        ' returned there: column 6 gets CatNumber and column 5
                                        ' gets SHowIndex. The third item of the second category
                                        ' gets 3 in column 5 and 1 in column 6.
                                        If col = 6 Then
                                            app.Cells(row + 1, col) = CatNumber
                                        Else
                                            app.Cells(row + 1, col) = Rowitem(column.ColumnName)
                                        End If
                                        If col = 5 Then
                                            app.Cells(row + 1, col) = SHowIndex
                                        End If
                                    Else
                                        col = col + 1
                                        If col = 6 Then
                                            app.Cells(row, col) = CatNumber
                                        Else
                                            app.Cells(row, col) = Rowitem(column.ColumnName)
                                        End If
                                        If col = 5 Then
                                            app.Cells(row, col) = SHowIndex
                                        End If
                                    End If

                                Next
                            Next

                        End If

                    Next

                    sht.Columns.AutoFit()

                    If filePath <> "" Then


                        ' An existing file is deleted first so that SaveAs writes a new one. With
                        ' an empty ExportPath, nothing is saved.
                        If System.IO.File.Exists(filePath) = True Then
                            System.IO.File.Delete(filePath)
                        End If
                        wb.SaveAs(filePath)
                        wb.Close()

                    End If

                    app.Quit()
                    Try
                        System.Diagnostics.Process.Start(RunPath)
                    Catch ex As Exception
                        MsgBox(Err.Description)
                    End Try
                Catch ex As Exception
                    Dim frmmsg As Global.QuaneTec.frm_Msg = New Global.QuaneTec.frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0)
                    frmmsg.ShowDialog()

                End Try

            Case 3  'Toledo

                Try
                    Dim dtScalee As DataTable
                    Dim Toledo As Integer

                    Try

                        ' Reads the settings again to get ScalePrice. If this fails or finds no
                        ' row, Toledo stays 0.
                        dtScalee = Scales.SelectScaleSettings_ByID(IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue))
                        If dtScalee.Rows.Count > 0 Then
                            Toledo = dtScalee.Rows(0)("ScalePrice")
                        End If
                    Catch ex As Exception

                    End Try

                    ' Same query and arguments as at the start of the handler, so the rows keep
                    ' the sub-category filter.
                    dtScaleItem = Product.dtGetScaleItem(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue), ddl_SubCat.SelectedValue)
                    If dtScaleItem.Rows.Count > 0 Then

                        ' Writes to TwoPaths, which is the sub-category-named file when one is
                        ' chosen and ExportPath otherwise.
                        Dim Writer As New IO.StreamWriter(TwoPaths, False, System.Text.Encoding.GetEncoding(1250))

                        Dim First As String = ""

                        For a As Integer = 1 To dtScaleItem.Rows.Count

                            Dim BarcodeLength As Integer = dtScaleItem.Rows(a - 1)("P_Barcode").ToString.Length
                            ' Unlike the other branches, this one keeps every character after the
                            ' first two, so 0012345678 gives 12345678.
                            Dim P_Barcode As String = dtScaleItem.Rows(a - 1)("P_Barcode").ToString.Substring(2, BarcodeLength - 2)
                            ' Each tab-separated line holds the position, the name, the position
                            ' again, the barcode, and 7 when ScalePrice is 0 or 2 otherwise. Then
                            ' come the price in thousandths (12.5 gives 12.500, times 1000, so
                            ' 12500), A for Unit 1 or 4 for any other unit, the scale type ID, 0,
                            ' ValidPeriod, the fixed fields 0, 0, 5 and six zeros. Every line ends
                            ' with a line break.
                            First += "" & a & vbTab & dtScaleItem.Rows(a - 1)("P_EDesc") & vbTab & a & vbTab & P_Barcode & vbTab & IIf(Toledo = 0, 7, 2) & vbTab & Val(Val(dtScaleItem.Rows(a - 1)("SaleProduct")).ToString("0.000") * 1000) & vbTab & IIf(dtScaleItem.Rows(a - 1)("Unit") = 1, "A", 4) & vbTab & IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue) & vbTab & 0 & vbTab & dtScaleItem.Rows(a - 1)("ValidPeriod") & vbTab & "0" & vbTab & "0" & vbTab & "5" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbNewLine


                        Next

                        Writer.Write(First)

                        Writer.Close()
                        Writer.Dispose()

                        Try
                            System.Diagnostics.Process.Start(RunPath)
                        Catch ex As Exception
                            MsgBox(Err.Description)
                        End Try

                    End If

                Catch ex As Exception
                    Dim frmmsg As Global.QuaneTec.frm_Msg = New Global.QuaneTec.frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0)
                    frmmsg.ShowDialog()

                End Try

            Case 4 'Motex

                Try
                    Dim saveFile = New SaveFileDialog
                    ' Writes the query result as it comes: column names on row 1 and each data row
                    ' from row 2, with no columns replaced.
                    Dim dt As DataTable = Product.ExportToExcel(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue))

                    If dt.Rows.Count > 0 Then

                        Dim app = New Microsoft.Office.Interop.Excel.Application
                        Dim wb = app.Workbooks.Add
                        Dim sht = DirectCast(wb.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
                        sht.DisplayRightToLeft = True

                        Dim DT2 As DataTable = dt

                        Dim row As Integer = 0
                        Dim col As Integer = 0

                        For Each column As DataColumn In DT2.Columns
                            col = col + 1
                            app.Cells(1, col) = column.ColumnName
                        Next

                        For Each Rowitem As DataRow In DT2.Rows
                            row = row + 1
                            col = 0
                            For Each column As DataColumn In DT2.Columns
                                col = col + 1
                                app.Cells(row + 1, col) = Rowitem(column.ColumnName)
                            Next
                        Next

                        sht.Columns.AutoFit()

                        If filePath <> "" Then


                            If System.IO.File.Exists(filePath) = True Then
                                System.IO.File.Delete(filePath)
                            End If
                            wb.SaveAs(filePath)
                            wb.Close()

                        End If

                        app.Quit()
                        Try
                            System.Diagnostics.Process.Start(RunPath)
                        Catch ex As Exception
                            MsgBox(Err.Description)
                        End Try

                    End If

                Catch ex As Exception
                    Dim frmmsg As Global.QuaneTec.frm_Msg = New Global.QuaneTec.frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0)
                    frmmsg.ShowDialog()

                End Try

            Case 5

                Try

                    ' The helper table calls run in a set order: DeleteTableScal before the export
                    ' query, then CreateTaleScal and DELETEScal before any InsertTableScal. The
                    ' sheet is later filled from SelectScal, not from dt.
                    Product.DeleteTableScal()
                    Dim saveFile = New SaveFileDialog

                    Dim dt As DataTable = Product.ExportToExcel2(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue), CompID, cmbBranches.SelectedValue)
                    Product.CreateTaleScal()
                    Product.DELETEScal()

                    For i As Integer = 0 To dt.Rows.Count - 1

                        Dim dtUnit As DataTable
                        Dim pUnitNo As Integer

                        ' The unit lookup key is the barcode with 21 in front of it. If no unit
                        ' row is found, Rows(0) throws and the whole export stops at the outer
                        ' Catch with the message.
                        Dim selectscalUnit As String = "21" + dt.Rows(i)("P_Barcode")
                        dtUnit = Product.SelectScalUnit(selectscalUnit, CompID, cmbBranches.SelectedValue)
                        pUnitNo = dtUnit.Rows(0)("P_Unit_No")
                        Try
                            Dim Changeid As Integer = 0
                            ' When GetChangeScaleId returns 1, unit numbers 1 and 2 are swapped,
                            ' so 1 becomes 2 and 2 becomes 1. Other unit numbers, other IDs and a
                            ' failed lookup keep the unit as found.
                            Changeid = Scales.GetChangeScaleId()
                            If Changeid = 1 Then
                                If dtUnit.Rows(0)("P_Unit_No") = "1" Then
                                    pUnitNo = 2
                                ElseIf dtUnit.Rows(0)("P_Unit_No") = "2" Then
                                    pUnitNo = 1
                                End If

                            End If
                        Catch ex As Exception

                        End Try

                        Product.InsertTableScal(pUnitNo, dt.Rows(i)("P_Barcode"), dt.Rows(i)("P_EDesc"), dt.Rows(i)("SaleProduct"))
                    Next

                    ' The sheet is built only when the export query returned rows, but the helper
                    ' table is reset either way.
                    If dt.Rows.Count > 0 Then

                        dt = Product.SelectScal()

                        Dim app = New Microsoft.Office.Interop.Excel.Application
                        Dim wb = app.Workbooks.Add
                        Dim sht = DirectCast(wb.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
                        ' This is the only branch that leaves its sheet left-to-right.
                        sht.DisplayRightToLeft = False

                        Dim DT2 As DataTable = dt

                        Dim row As Integer = 0
                        Dim col As Integer = 0

                        For Each column As DataColumn In DT2.Columns
                            col = col + 1
                            app.Cells(1, col) = column.ColumnName
                        Next

                        For Each Rowitem As DataRow In DT2.Rows
                            row = row + 1
                            col = 0
                            For Each column As DataColumn In DT2.Columns
                                col = col + 1
                                app.Cells(row + 1, col) = Rowitem(column.ColumnName)
                            Next
                        Next

                        sht.Columns.AutoFit()

                        If filePath <> "" Then

                            If System.IO.File.Exists(filePath) = True Then
                                System.IO.File.Delete(filePath)
                            End If
                            wb.SaveAs(filePath)
                            wb.Close()

                        End If

                        app.Quit()
                        Try
                            System.Diagnostics.Process.Start(RunPath)
                        Catch ex As Exception
                            MsgBox(Err.Description)
                        End Try

                    End If

                Catch ex As Exception
                    Dim frmmsg As Global.QuaneTec.frm_Msg = New Global.QuaneTec.frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0)
                    frmmsg.ShowDialog()

                End Try

            Case 6 'Motex2

                Dim ds As DataSet = Company.GetCompanyInformations_ByID(1)
                Dim ComapnyNamke As String

                If ds.Tables(0).Rows.Count > 0 Then
                    ' Column 1 of the first company row becomes item_name. With no row,
                    ' ComapnyNamke stays Nothing and If(..., "") sends an empty string.
                    ComapnyNamke = ds.Tables(0).Rows(0)(1).ToString

                End If

                Try
                    Dim saveFile = New SaveFileDialog

                    Dim app = New Microsoft.Office.Interop.Excel.Application
                    Dim wb = app.Workbooks.Add
                    Dim sht = DirectCast(wb.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
                    sht.DisplayRightToLeft = True

                    Dim dtScaleCat As DataTable = Scales.SelectAll_ScaleCat()
                    Dim SHowIndex As Integer = 0

                    Dim cnsxls As String

                    ' Opens the workbook already at ExportPath through the Jet OLE DB provider for
                    ' Excel 8.0 files. This branch only updates rows that already exist in the
                    ' Item sheet, matched on ID, and adds none.
                    cnsxls = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filePath & ";Extended Properties=Excel 8.0;"
                    Dim cnnxls As New OleDb.OleDbConnection(cnsxls)
                    Dim cmd As New OleDb.OleDbCommand

                    Dim Cat As Integer
                    ' Cat is still 0 at this call, so the category number comes from the first row
                    ' of dtScaleCat, and an empty dtScaleCat throws here. Cat is then reused as
                    ' the row index below.
                    Dim dt As DataTable = Product.ExportToExcelMotex(CompanyIncludeTax, SalePriceType, IIf(cmbScaleType.SelectedValue Is Nothing, 21, cmbScaleType.SelectedValue), dtScaleCat.Rows(Cat)("P_SubCat_No"))
                    If dt.Rows.Count > 0 Then
                        For Cat = 0 To dt.Rows.Count - 1
                            Dim ITemCode As String = dt.Rows(Cat)(2).ToString
                            Dim ITEMNAME As String = dt.Rows(Cat)(3).ToString
                            Dim ITEM_NUM As String = "root"
                            Dim DateNEW As String = "  "
                            cnsxls = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filePath & ";Extended Properties=Excel 8.0;"


                            ' The connection is opened and closed once per row. An exception
                            ' between Open and Close leaves the connection open and skips the
                            ' remaining rows.
                            cnnxls.Open()
                            cmd.Connection = cnnxls
                            Dim txtExcuteData As String = "Update  [Item$] Set item_num= ?,item_name=?,item_name2=?,land=?,additem=?,fix_price=?,piece=?,unitprice=?,weight=?,fmark=?,pos_kind=?,pos_flg=?,pos_code=?,dateprint=?,limit_day=?,limit_time=?,sale_start=?,sale_price=?,sale_day=?,total_weight=?,total_price=?,total_print=?,mg_id=?,info=? where ID=?"
                            cmd.CommandText = txtExcuteData
                            cmd.Parameters.Clear()
                            ' OLE DB binds ? placeholders by position, not by name, so this array
                            ' must follow the SET list and then the WHERE ID. Column 1 goes to
                            ' item_num, the company name to item_name, and ITEMNAME to item_name2.
                            ' Columns 6, 7 and 8 go to fix_price, piece and unitprice, columns 12
                            ' and 13 to pos_flg and pos_code, root to mg_id, and column 0 to ID.
                            ' Every other field gets two spaces.
                            For Each value As Object In New Object() {dt.Rows(Cat)(1), If(ComapnyNamke, ""), ITEMNAME, DateNEW, DateNEW, dt.Rows(Cat)(6), dt.Rows(Cat)(7), dt.Rows(Cat)(8), DateNEW, DateNEW, DateNEW, dt.Rows(Cat)(12), dt.Rows(Cat)(13), DateNEW, DateNEW, DateNEW, DateNEW, DateNEW, DateNEW, DateNEW, DateNEW, DateNEW, ITEM_NUM, DateNEW, dt.Rows(Cat)(0)}
                                cmd.Parameters.AddWithValue("?", value)
                            Next
                            cmd.ExecuteNonQuery()

                            cnnxls.Close()

                        Next

                    End If

                    Try
                        System.Diagnostics.Process.Start(RunPath)
                    Catch ex As Exception
                        MsgBox(Err.Description)
                    End Try
                Catch ex As Exception
                    Dim frmmsg As Global.QuaneTec.frm_Msg = New Global.QuaneTec.frm_Msg(ChangeMessages("Postingnotcomplitepleaseselectpathfromsettings"), False, 0)
                    frmmsg.ShowDialog()

                End Try

        End Select

        ' Runs after every branch, whether it succeeded or showed the message. Only the early Exit
        ' Sub for missing settings skips it.
        My.Settings.DefulteScaleIndex = cmbScaleType.SelectedIndex

    End Sub

#End Region


End Class
