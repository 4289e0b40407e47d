Partial Class DataSet9


End Class
