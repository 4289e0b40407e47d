Partial Class DSAgicgCreditCustumer
End Class
