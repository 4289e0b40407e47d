Imports System.Data.SqlClient
Imports ValroNex
Imports System.Reflection
Imports System.Security.Claims

''' <summary>
''' Display flags shared by every form; both stay False until set.
''' </summary>
Public Module Var
    Public ShowProduct As Boolean ''for Showing Product
    Public ShowCost As Boolean ''for Showing Cost
    Dim _BranchID As Integer = 1
End Module
