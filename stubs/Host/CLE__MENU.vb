Public Class CLE__MENU
  Public App As CLE__APP
  Public oCleComm As CLE__COMM
End Class
