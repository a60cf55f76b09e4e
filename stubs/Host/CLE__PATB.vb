' Stand-in for the host ERP's table-path helper (only created by the module).
Public Class CLE__PATB
End Class
