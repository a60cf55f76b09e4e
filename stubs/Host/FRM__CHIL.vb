Public Class FRM__CHIL
  Inherits System.Windows.Forms.Form
End Class
