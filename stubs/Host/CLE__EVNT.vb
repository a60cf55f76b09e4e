Public Class CLE__EVNT
End Class
