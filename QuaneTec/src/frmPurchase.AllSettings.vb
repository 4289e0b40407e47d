' Applies the cashier's permissions and then the screen's images. The values come from the first
' row of dtCashier. They enable or show buttons and fill the operation flags, the password values
' and the discount ceiling. Next, a series of background images is read from the Images folder
' under mypath. Each image is assigned to its panel or button. Every read opens the shared fs
' field and closes it again, so the loads run one after another.
Imports System.Data.SqlClient
Imports System.IO
Imports POSBuissnes
Imports Newtonsoft.Json
Partial Public Class frmPurchase
    Inherits System.Windows.Forms.Form

    Private Sub FillAllSettings()
        ' Every read below takes row 0 of dtCashier, so the table must already hold at least one
        ' row when this runs.
        btnPrintLastInvoice.Enabled = dtCashier.Rows(0)("AllowPrintInvoice")

        ' Val reads only the leading numeric characters. A DBNull field becomes "" and yields 0,
        ' and "1234x" yields 1234.
        Wasted_Password = Val(dtCashier.Rows(0)("Wasted_Password").ToString)
        ReturnProduct_Password = Val(dtCashier.Rows(0)("ReturnProduct_Password").ToString)
        StaffMeals_Password = Val(dtCashier.Rows(0)("StaffMeals_Password").ToString)
        Sample_Password = Val(dtCashier.Rows(0)("Sample_Password").ToString)
        ' These flags take the column value directly through implicit conversion, unlike the
        ' password values above, which pass through Val.
        AllowStaffOperation = dtCashier.Rows(0)("AllowStaffOperation")
        AllowSampleOperation = dtCashier.Rows(0)("AllowSampleOperation")
        AllowReturnProductOperation = dtCashier.Rows(0)("AllowReturnProductOperation")
        AllowWastedOperation = dtCashier.Rows(0)("AllowWastedOperation")

        ' Without open-cash permission, the button is hidden. The print and discount permissions
        ' only disable their buttons.
        btnOpenCash.Visible = dtCashier.Rows(0)("AllowOpenCash")
        btnDiscount.Enabled = dtCashier.Rows(0)("AllowDiscounOperation")
        DeleteHoldPasswordOfUser = dtCashier.Rows(0)("DeleteItemOfGrid_Password")

        ' Val keeps decimals, so a stored "12.5" gives a general maximum discount of 12.5.
        MaxPerOfDiscountInGeneral = Val(dtCashier.Rows(0)("MaxDiscoun_Per").ToString)

        Try
            ' Each image load has its own Try with an empty Catch. A missing or unreadable file
            ' leaves only that control without a background, and the later loads still run.
            fs = New FileStream(mypath.FullName & "\Images\BottomLogoOfPage.png", FileMode.Open, FileAccess.Read)
            Me.Panel5.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            ' fs is one field reused by every block. Closing it here releases the file before the
            ' next block assigns a new stream.
            If fs IsNot Nothing Then fs.Close()
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\Printer.png", FileMode.Open, FileAccess.Read)
            Me.btnPrintLastInvoice.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\Flavors.png", FileMode.Open, FileAccess.Read)
            Me.btnFlavors.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try


        Try
            fs = New FileStream(mypath.FullName & "\Images\Search.png", FileMode.Open, FileAccess.Read)
            Me.btnSearchAboutItemByName.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\Hold.png", FileMode.Open, FileAccess.Read)
            Me.btnHold.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\Logo.png", FileMode.Open, FileAccess.Read)
            Me.LogoPanel.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\CloseAutoCash.png", FileMode.Open, FileAccess.Read)
            Me.btnCloseAuto.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try


        Try
            fs = New FileStream(mypath.FullName & "\Images\ItemOfGroup.png", FileMode.Open, FileAccess.Read)
            Me.itemOfGroupPNL.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
        Try
            fs = New FileStream(mypath.FullName & "\Images\ReceiptVouchers.png", FileMode.Open, FileAccess.Read)
            Me.btnReceiptVouchers.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\Alarm.png", FileMode.Open, FileAccess.Read)
            Me.btnAlart.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

        Try
            fs = New FileStream(mypath.FullName & "\Images\CashDrawer.png", FileMode.Open, FileAccess.Read)
            ' The cash-drawer image is loaded whether or not the open-cash permission hid this
            ' button.
            Me.btnOpenCash.BackgroundImage = Image.FromStream(fs)
        Catch ex As Exception

        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try

    End Sub

End Class
