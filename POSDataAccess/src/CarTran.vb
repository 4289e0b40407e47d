' Declares an empty class with no members.
Imports System.Data.SqlClient

Public Class CarTran

End Class
