' Saves and reads default values for a company and branch: store, main and sub category, tax rate
' and unit. Each call works through a stored procedure on its own SqlConnection built from ConStr.
' SetLastValues and UpdateValues send the same seven values to SP_SetLastValues and
' SP_UpdateLastValues. Only SetLastValues passes a failure on to its caller. GetValues reads the
' saved values back as a DataSet.
Imports System.Data.SqlClient

Public Class LastValuesData


 ''' <summary>
 ''' There is no As clause, so the return type is Object, and with no Return statement it always
 ''' returns Nothing. Callers learn of a failure only from the exception rethrown in the Catch.
 ''' </summary>
 Public Shared Function SetLastValues(ByVal StoreID As Integer, ByVal MainCatID As Integer, ByVal SubCatID As Integer, ByVal TaxVal As Double, ByVal UnitID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_SetLastValues"

     ' Parameters bind to the stored procedure by name, not by position, so each name must match
     ' one the procedure declares and the order in which they are added does not matter.
     objCommand.Parameters.AddWithValue("@CompID", CompID)
     objCommand.Parameters.AddWithValue("@BranchID", BranchID)
     objCommand.Parameters.AddWithValue("@StoreNo", StoreID)
     objCommand.Parameters.AddWithValue("@MainCatNo", MainCatID)
     objCommand.Parameters.AddWithValue("@SubCatNo", SubCatID)
     objCommand.Parameters.AddWithValue("@TaxVal", TaxVal)
     objCommand.Parameters.AddWithValue("@UnitNo", UnitID)

     Try
         Con.Open()
         objCommand.ExecuteNonQuery()
     Catch ex As Exception
         Throw
     Finally
         ' Open may itself have thrown and left the connection closed, so Close runs only when the
         ' State is Open.
         If Con.State = ConnectionState.Open Then
             Con.Close()
         End If
     End Try
 End Function

 ''' <summary>
 ''' Takes the same arguments as SetLastValues but calls SP_UpdateLastValues.
 ''' A failure is dropped: the product screen calls this after its save has succeeded, only to
 ''' keep the chosen store, category, tax and unit as defaults for the next item.
 ''' </summary>
 Public Shared Function UpdateValues(ByVal StoreID As Integer, ByVal MainCatID As Integer, ByVal SubCatID As Integer, ByVal TaxVal As Double, ByVal UnitID As Integer, ByVal CompID As Integer, ByVal BranchID As Integer)
     Dim Con As New SqlConnection(ConStr)
     Dim objCommand As New SqlCommand

     objCommand.Connection = Con
     objCommand.CommandType = CommandType.StoredProcedure
     objCommand.CommandText = "SP_UpdateLastValues"

     objCommand.Parameters.AddWithValue("@StoreNo", StoreID)
     objCommand.Parameters.AddWithValue("@MainCatNo", MainCatID)
     objCommand.Parameters.AddWithValue("@SubCatNo", SubCatID)
     objCommand.Parameters.AddWithValue("@TaxVal", TaxVal)
     objCommand.Parameters.AddWithValue("@UnitNo", UnitID)
     objCommand.Parameters.AddWithValue("@CompID", CompID)
     objCommand.Parameters.AddWithValue("@BranchID", BranchID)

     Try
         Con.Open()
         objCommand.ExecuteNonQuery()
     Catch ex As Exception
     Finally
         If Con.State = ConnectionState.Open Then
             Con.Close()
         End If
     End Try
 End Function

 ''' <summary>
 ''' Fill opens the closed connection itself and closes it again afterwards, so no Open or Close is
 ''' written here. There is no Try, so any SQL error reaches the caller. The DataSet receives one
 ''' table for each result set the procedure returns.
 ''' </summary>
 Public Shared Function GetValues(ByVal CompID As Integer, ByVal BranchID As Integer) As DataSet
     Dim Con As New SqlConnection(ConStr)
     Dim Com As New SqlCommand
     Dim DataSet As New DataSet
     Dim DataAdapter As New SqlDataAdapter
     Com.Connection = Con
     Com.CommandType = CommandType.StoredProcedure
     Com.CommandText = "SP_GetLastValues"
     Com.Parameters.AddWithValue("@CompID", CompID)
     Com.Parameters.AddWithValue("@BranchID", BranchID)
     DataAdapter.SelectCommand = Com
     DataAdapter.Fill(DataSet)

     Return DataSet
 End Function

End Class
