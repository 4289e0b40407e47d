Imports POSDataAccess

''' <summary>
''' Shared calls for changing a saved invoice. Nothing here links the calls, so the caller decides
''' the order of removing items, setting the new value and restocking.
''' </summary>
Public Class EditInvoices
    ''' <summary>
    ''' this function of delete the products from invoices by invoice_No
    ''' </summary>
    ''' <param name="P_Barcode"></param>
    ''' <param name="InviceID"></param>
    ''' <returns>returns boolean </returns>
    ''' <remarks></remarks>
    Public Shared Function DeleteProductFromInvoice(ByVal P_Barcode, ByVal InviceID) As Boolean
        Return EditInvoicesDataAccess.bDeleteProductFromInvoice(P_Barcode, InviceID)
    End Function

    ''' <summary>
    ''' هذه الدالة هي تقوم بتغيير القيمة المطلوب دفعها بعد تغيير قيم او العناصر داخل الفاتورة
    ''' </summary>
    ''' <param name="Paid_Value"></param>
    ''' <param name="InviceID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ChangeTheValueOfTheInvoice(ByVal Paid_Value, ByVal InviceID) As Boolean
        ' Paid_Value has no type and is passed on as given. It is not recalculated here from the
        ' items left on the invoice.
        Return EditInvoicesDataAccess.bChangeTheValueOfTheInvoice(Paid_Value, InviceID)
    End Function

    ''' <summary>
    ''' this function is delete all items from invoice except the item that is passed to the function
    ''' </summary>
    ''' <param name="InviceID"></param>
    ''' <param name="ExceptItem_Barcode"></param>
    ''' <returns>delete all items from invoice and return boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function bDeleteAllItemFromInvoiceExceptOneItem(ByVal InviceID, ByVal ExceptItem_Barcode) As Boolean
        ' The invoice comes first and the barcode second, the reverse of the order in
        ' DeleteProductFromInvoice.
        Return EditInvoicesDataAccess.bDeleteAllItemFromInvoiceExceptOneItem(InviceID, ExceptItem_Barcode)
    End Function

    ''' <summary>
    '''جديدة في المخزن Qty  وهذه الدالة تقوم بزيادة الكمية أي اضافة 
    ''' </summary>
    ''' <param name="P_Barcode"></param>
    ''' <param name="QtyOfSelectedProduct"></param>
    ''' <param name="Store_No"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IncreaseQuantityOfProductByBarCodeAndQuantity(ByVal P_Barcode, ByVal QtyOfSelectedProduct, ByVal Store_No) As Boolean
        ' This goes through ChangeQuantityDataAcces, not EditInvoicesDataAccess. Deleting an item
        ' from an invoice therefore does not put its quantity back in store unless this is also
        ' called.
        Return ChangeQuantityDataAcces.IncreaseQuantityOfProductByBarCodeAndQuantity(P_Barcode, QtyOfSelectedProduct, Store_No)
    End Function

End Class
