' Stand-in for the host ERP's shared controls of a child call (only passed along here).
Public Class CLE__EVNT
End Class
