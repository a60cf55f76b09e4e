Public Class NTSBarManager
  Inherits DevExpress.XtraBars.BarManager
End Class
Public Class NTSBar
  Inherits DevExpress.XtraBars.Bar
End Class
Public Class NTSBarButtonItem
  Inherits DevExpress.XtraBars.BarButtonItem
End Class
Public Class NTSBarSubItem
  Inherits DevExpress.XtraBars.BarSubItem
End Class
Public Class NTSBarMenuItem
  Inherits DevExpress.XtraBars.BarButtonItem
End Class
Public Class NTSGrid
  Inherits DevExpress.XtraGrid.GridControl
End Class
Public Class NTSGridView
  Inherits DevExpress.XtraGrid.Views.Grid.GridView
  Public Event NTSFocusedRowChanged As EventHandler(Of DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs)
  Public Event NTSBeforeRowUpdate As EventHandler(Of DevExpress.XtraGrid.Views.Base.RowAllowEventArgs)
End Class
Public Class NTSGridColumn
  Inherits DevExpress.XtraGrid.Columns.GridColumn
End Class
Public Class NTSTextBoxStr
  Inherits TextBox
End Class
Public Class NTSTextBoxNum
  Inherits TextBox
End Class
Public Class NTSTextBoxData
  Inherits TextBox
End Class
Public Class NTSMemoBox
  Inherits TextBox
End Class
Public Class NTSCheckBox
  Inherits CheckBox
End Class
Public Class NTSRadioButton
  Inherits RadioButton
End Class
Public Class NTSComboBox
  Inherits ComboBox
End Class
Public Class NTSButton
  Inherits Button
End Class
Public Class NTSLabel
  Inherits Label
End Class
Public Class NTSGroupBox
  Inherits GroupBox
End Class
Public Class NTSPanel
  Inherits Panel
End Class
Public Class NTSSplitter
  Inherits Splitter
End Class
Public Class NTSTabControl
  Inherits TabControl
End Class
Public Class NTSTabPage
  Inherits TabPage
End Class
Public Class NTSOpenFileDialog
  Inherits System.ComponentModel.Component
End Class
Public Class NTSFolderBrowserDialog
  Inherits System.ComponentModel.Component
End Class
