' Edits saved invoices with inline SQL. Line items in SlaveInv are deleted by invoice number and
' barcode, or all but one barcode, and MasterInvoice's paid and payment values are rewritten. Each
' shared method opens its own connection, returns True when the statement ran and False on any
' exception, and closes the connection on both paths.
Imports System.Data.SqlClient

Public Class EditInvoicesDataAccess

    Public Shared Function bDeleteProductFromInvoice(ByVal P_Barcode, ByVal InviceID) As Boolean
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim bool As Boolean = False
        Try


            cmd.Connection = cn
            ' Removes every line of that invoice carrying the barcode, so repeated lines for one
            ' item all go together.
            cmd.CommandText = "DELETE FROM SlaveInv WHERE     (Inv_No = @Inv_No) AND (Item_Barcode = @Item_Barcode)"
            cmd.Parameters.AddWithValue("@Inv_No", InviceID)
            cmd.Parameters.AddWithValue("@Item_Barcode", P_Barcode)
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
            bool = True
        Catch ex As Exception
            bool = False
            cn.Close()
        End Try
        Return bool
    End Function
    Public Shared Function bChangeTheValueOfTheInvoice(ByVal Paid_Value, ByVal InviceID) As Boolean
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim bool As Boolean = False
        Try
            Dim PyV As Double
            ' \ is integer division, so for whole amounts PyV ends as 5 minus the remainder mod 5.
            ' For example, 23 gives (4*5 - 23) + 5 = 2, while 25 gives 0 + 5 = 5, never 0.
            PyV = (Paid_Value \ 5) * 5 - Paid_Value
            PyV = PyV + 5
            cmd.Connection = cn
            cmd.CommandText = "UPDATE    MasterInvoice SET Paid_Value = @Paid_Value, Payment_Value = @Payment_Value WHERE (Invoice_No = @Invoice_No)"
            cmd.Parameters.AddWithValue("@Paid_Value", Paid_Value)
            cmd.Parameters.AddWithValue("@Payment_Value", PyV)
            cmd.Parameters.AddWithValue("@Invoice_No", InviceID)
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
            bool = True
        Catch ex As Exception
            bool = False
            cn.Close()
        End Try
        Return bool
    End Function
    Public Shared Function bDeleteAllItemFromInvoiceExceptOneItem(ByVal InviceID, ByVal ExceptItem_Barcode) As Boolean
        Dim cn As New SqlClient.SqlConnection(ConStr)
        Dim cmd As New SqlClient.SqlCommand
        Dim bool As Boolean = False
        Try


            cmd.Connection = cn
            ' Under SQL null logic, lines whose Item_Barcode is NULL are kept, because NOT applied
            ' to an unknown comparison stays unknown.
            cmd.CommandText = "DELETE FROM SlaveInv WHERE     (Inv_No = @Inv_No) AND (NOT (Item_Barcode = @Item_Barcode))"
            cmd.Parameters.AddWithValue("@Item_Barcode", ExceptItem_Barcode)
            cmd.Parameters.AddWithValue("@Inv_No", InviceID)
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
            bool = True
        Catch ex As Exception
            bool = False
            cn.Close()
        End Try
        Return bool
    End Function


End Class
