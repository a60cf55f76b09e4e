Public Class CLEDIGEDI
  Inherits CLE__BASN
End Class
