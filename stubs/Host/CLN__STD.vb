Public Class CLN__STD
End Class
