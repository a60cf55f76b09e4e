Public Class CLE__CLDP
End Class
