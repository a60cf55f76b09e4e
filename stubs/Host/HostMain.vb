Public Module HostMain
  Public Sub Main()
  End Sub
End Module
