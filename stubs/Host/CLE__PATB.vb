Public Class CLE__PATB
End Class
