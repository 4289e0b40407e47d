Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_PurchaseReportMaker As Button
    Friend WithEvents BackupDataMenuItem As ToolStripMenuItem
    Friend WithEvents كشفحسابعميلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تسديدذمةعميلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents كسفحسابموردToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تسديدذمةموردToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MovingQtyMenuItem As ToolStripMenuItem
    Friend WithEvents GiftVoucherMenuItem As ToolStripMenuItem
    Friend WithEvents اعداداتشاشاتالطلباتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NetTaxReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents بطاقاتالائتمانToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents BeginCashToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintBarcodeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents فتحواغلاقنقطةToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents الموادالبديلةToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents استعلامالنقدToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ScaleSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BranchsMenuItem As ToolStripMenuItem
    Friend WithEvents UpdateBranchsMenuItem As ToolStripMenuItem
    Friend WithEvents TransferBranchsMenuItem As ToolStripMenuItem
    Friend WithEvents مبيعاتالفروعToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TimerScreen1 As Timer
    Friend WithEvents lblInvoiceNumber As Label
    Friend WithEvents flag As Label
    Friend WithEvents DataSet11 As DataSet16
    Friend WithEvents الايجاراتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Rental As ToolStripMenuItem
    Friend WithEvents CashDrawar As ToolStripMenuItem
    Friend WithEvents ToolStripCustomerAccunt As ToolStripMenuItem
    Friend WithEvents مندوبينالمبيعاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents أعداداتطولاتالبلياردToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents مجموعــاتالطـاولاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents أعداداتالطاولاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ترحيلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تعريفالشركاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents استيرادمناكسلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents العقودToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents العميلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents مجموعةالعميلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ملاحظاتالموادToolStripMenuItem As ToolStripMenuItem
End Class
