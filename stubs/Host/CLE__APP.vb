Public Class CLE__APP
  Public ErrorLogDir As String = ""
End Class
