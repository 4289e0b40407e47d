Partial Class dtReceiptVoucher
End Class
