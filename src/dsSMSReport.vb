Partial Class dsSMSReport
End Class
