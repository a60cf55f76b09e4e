Public Class CLE__ZIP
End Class
