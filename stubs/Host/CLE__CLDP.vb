' Stand-in for the host ERP's call parameters handed to a child program.
Public Class CLE__CLDP
  Public Ditta As String = ""
  Public strParam As String = ""
  Public strPar1 As String = ""
  Public dPar1 As Double
  Public bPar4 As Boolean
  Public bPar5 As Boolean
  Public ctlPar1 As Object
  Public ctlPar2 As Object
  Public ctlPar3 As Object
  Public ctlPar4 As Object
End Class
