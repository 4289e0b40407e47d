Partial Class dtsOrderInformation
End Class
