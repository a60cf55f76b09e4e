Namespace DevExpress.XtraBars
  Public Class ItemClickEventArgs
    Inherits EventArgs
  End Class
  Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)
  Public Class BarManager
    Inherits System.ComponentModel.Component
  End Class
  Public Class Bar
  End Class
  Public Class BarItem
    Inherits System.ComponentModel.Component
    Public Event ItemClick As ItemClickEventHandler
  End Class
  Public Class BarButtonItem
    Inherits BarItem
  End Class
  Public Class BarSubItem
    Inherits BarItem
  End Class
  Public Class BarDockControl
    Inherits Control
  End Class
End Namespace
Namespace DevExpress.XtraGrid
  Public Class GridControl
    Inherits Control
  End Class
End Namespace
Namespace DevExpress.XtraGrid.Columns
  Public Class GridColumn
    Inherits System.ComponentModel.Component
  End Class
End Namespace
Namespace DevExpress.XtraGrid.Views.Base
  Public Class FocusedRowChangedEventArgs
    Inherits EventArgs
  End Class
  Public Class RowAllowEventArgs
    Inherits EventArgs
  End Class
End Namespace
Namespace DevExpress.XtraGrid.Views.Grid
  Public Class GridView
    Inherits System.ComponentModel.Component
  End Class
End Namespace
