Partial Class DataSet2
End Class
