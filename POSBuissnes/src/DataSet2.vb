Partial Public Class DataSet2
End Class
