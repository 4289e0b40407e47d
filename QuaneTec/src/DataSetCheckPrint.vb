Partial Class DataSetCheckPrint
End Class
