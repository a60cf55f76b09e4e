' Stand-in for DevExpress.XtraGrid: the grid control shows its main view in a DataGridView bound to a BindingSource.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
  Public Enum ColumnFilterMode
    Value
    DisplayText
  End Enum

  Public Class GridNavigator
    Public Property Name As String
  End Class

  Public Class GridControl
    Inherits UserControl
    Implements ISupportInitialize
    Friend ReadOnly Dgv As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .MultiSelect = False,
      .SelectionMode = DataGridViewSelectionMode.CellSelect, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Public ReadOnly Property ViewCollection As New ItemCollection(Of BaseView)
    Public ReadOnly Property EmbeddedNavigator As New GridNavigator
    Private m_View As BaseView
    Private m_Data As Object

    Public Sub New()
      Controls.Add(Dgv)
    End Sub

    Public Property MainView As BaseView
      Get
        Return m_View
      End Get
      Set(ByVal value As BaseView)
        m_View = value
        If value IsNot Nothing Then value.GridControl = Me
      End Set
    End Property

    Public Property DataSource As Object
      Get
        Return m_Data
      End Get
      Set(ByVal value As Object)
        m_Data = value
        If m_View IsNot Nothing Then m_View.Bind(value)
      End Set
    End Property

    ''' <summary>True when the grid (or its inner DataGridView) holds the focus.</summary>
    Public Shadows ReadOnly Property Focused As Boolean
      Get
        Dim f As Form = FindForm()
        Return ContainsFocus OrElse (f IsNot Nothing AndAlso (f.ActiveControl Is Me OrElse f.ActiveControl Is Dgv))
      End Get
    End Property

    Friend Sub CommitEdit()
      If m_View IsNot Nothing Then m_View.CommitEdit()
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
      CommitEdit()
      MyBase.OnValidating(e)
    End Sub

    ''' <summary>
    ''' These are empty in this stub, so settings made during designer initialization take effect at
    ''' once; DevExpress defers them until EndInit.
    ''' </summary>
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
  Public Enum ShowFilterPanelMode
    [Default]
    ShowAlways
    Never
  End Enum

  Public Class FocusedRowChangedEventArgs
    Inherits EventArgs
    Public ReadOnly Property PrevFocusedRowHandle As Integer
    Public ReadOnly Property FocusedRowHandle As Integer
    Public Sub New(ByVal prev As Integer, ByVal focused As Integer)
      PrevFocusedRowHandle = prev
      FocusedRowHandle = focused
    End Sub
  End Class

  Public Class RowAllowEventArgs
    Inherits EventArgs
    Public ReadOnly Property RowHandle As Integer
    Public Property Allow As Boolean = True
    Public Sub New(ByVal rowHandle As Integer)
      Me.RowHandle = rowHandle
    End Sub
  End Class

  ''' <summary>The view option groups (inert settings).</summary>
  Public Class ViewOptions
    ''' <summary>
    ''' Apart from NewItemRowPosition, which CanInsert reads, none of these settings changes
    ''' anything in this stub, while DevExpress applies each of them to the view.
    ''' </summary>
    Public Property AllowRowSizing As Boolean
    Public Property AllowFilterEditor As Boolean
    Public Property EnterMoveNextColumn As Boolean
    Public Property UseTabKey As Boolean
    Public Property EnableAppearanceFocusedRow As Boolean
    Public Property ColumnAutoWidth As Boolean
    Public Property EnableAppearanceEvenRow As Boolean
    Public Property NewItemRowPosition As NewItemRowPosition
    Public Property ShowFilterPanelMode As ShowFilterPanelMode
    Public Property ShowGroupPanel As Boolean
  End Class

  Public MustInherit Class BaseView
    Inherits Component
    Implements ISupportInitialize
    Public Property Name As String
    Public MustOverride Property GridControl As GridControl
    Friend MustOverride Sub Bind(ByVal data As Object)
    Protected Friend MustOverride Sub CommitEdit()
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
  Public Enum GroupFooterShowMode
    Hidden
    VisibleIfExpanded
    VisibleAlways
  End Enum
  Public Enum NewItemRowPosition
    None
    Top
    Bottom
  End Enum

  ''' <summary>Rows are the items of the bound BindingSource (row handle = list index); columns map to DataGridView columns.</summary>
  Public Class GridView
    Inherits BaseView
    Private Const InvalidRowHandle As Integer = -2147483648
    Public ReadOnly Property Columns As New ItemCollection(Of GridColumn)
    ''' <summary>
    ''' In this stub these values are only stored: none of them reaches the DataGridView, whereas
    ''' DevExpress uses them for filtering, footers and row sizing.
    ''' </summary>
    Public Property ActiveFilterEnabled As Boolean
    Public ReadOnly Property Appearance As New AppearanceObject
    Public Property CustomizationFormBounds As Rectangle
    Public Property GroupFooterShowMode As GroupFooterShowMode
    Public Property MinRowHeight As Integer
    Public Property RowHeight As Integer
    Public ReadOnly Property OptionsCustomization As New ViewOptions
    Public ReadOnly Property OptionsFilter As New ViewOptions
    Public ReadOnly Property OptionsNavigation As New ViewOptions
    Public ReadOnly Property OptionsSelection As New ViewOptions
    Public ReadOnly Property OptionsView As New ViewOptions
    Private m_Grid As GridControl
    Private Dgv As DataGridView
    Private Bs As BindingSource
    Private m_Enabled As Boolean = True
    Private m_Dirty, m_Busy, m_InEvent, m_DgvMoving As Boolean
    Private m_PrevHandle As Integer = InvalidRowHandle
    Private m_PrevRow As Object
    Private m_Focused As GridColumn

    Public Sub New()
      Columns.Added = Sub(c)
                        c.View = Me
                        RebuildColumns()
                      End Sub
    End Sub

    Public Overrides Property GridControl As GridControl
      Get
        Return m_Grid
      End Get
      Set(ByVal value As GridControl)
        If value Is m_Grid Then Return
        m_Grid = value
        Dgv = value.Dgv
        ' The DataGridView moves its current cell after raising MouseDown, whether or not it held the focus.
        AddHandler Dgv.MouseDown, Sub() m_DgvMoving = True
        AddHandler Dgv.MouseUp, Sub() m_DgvMoving = False
        AddHandler Dgv.RowLeave, Sub() m_DgvMoving = m_DgvMoving OrElse Dgv.ContainsFocus
        AddHandler Dgv.Leave, Sub() m_DgvMoving = False
        AddHandler Dgv.CurrentCellChanged, Sub()
                                             m_DgvMoving = False
                                             If Dgv.CurrentCell IsNot Nothing Then m_Focused = Columns.FirstOrDefault(Function(c) c.DgvCol Is Dgv.Columns(Dgv.CurrentCell.ColumnIndex))
                                           End Sub
        AddHandler Dgv.CellFormatting, AddressOf Dgv_CellFormatting
        AddHandler Dgv.CellPainting, AddressOf Dgv_CellPainting
        AddHandler Dgv.CellClick, Sub(s, e) ToggleCheck(e.RowIndex, e.ColumnIndex)
        AddHandler Dgv.KeyDown, Sub(s, e)
                                  If e.KeyCode = Keys.Space AndAlso Dgv.CurrentCell IsNot Nothing Then ToggleCheck(Dgv.CurrentCell.RowIndex, Dgv.CurrentCell.ColumnIndex)
                                End Sub
        AddHandler Dgv.CellValueChanged, Sub()
                                           If Not m_Busy Then m_Dirty = True
                                         End Sub
        AddHandler Dgv.DataError, Sub(s, e) e.ThrowException = False
        RebuildColumns()
      End Set
    End Property

    Public Property Enabled As Boolean
      Get
        Return m_Enabled
      End Get
      Set(ByVal value As Boolean)
        m_Enabled = value
        ApplyEdit()
      End Set
    End Property

    Friend Overrides Sub Bind(ByVal data As Object)
      m_Busy = True
      If Bs IsNot Nothing Then
        RemoveHandler Bs.PositionChanged, AddressOf Bs_Changed
        RemoveHandler Bs.ListChanged, AddressOf Bs_Changed
      End If
      Bs = Nothing
      If data IsNot Nothing Then Bs = If(TryCast(data, BindingSource), New BindingSource(data, ""))
      m_Dirty = False
      If Dgv IsNot Nothing Then Dgv.DataSource = Bs
      If Bs IsNot Nothing Then
        AddHandler Bs.PositionChanged, AddressOf Bs_Changed
        AddHandler Bs.ListChanged, AddressOf Bs_Changed
      End If
      m_Busy = False
      CheckFocusedRow()
    End Sub

    Private Sub Bs_Changed(ByVal sender As Object, ByVal e As EventArgs)
      If m_Busy Then Return
      ' A move made by the DataGridView is handled once it has finished moving.
      If m_DgvMoving AndAlso Dgv.IsHandleCreated Then
        Dgv.BeginInvoke(New Action(AddressOf CheckFocusedRow))
      Else
        CheckFocusedRow()
      End If
    End Sub

    ''' <summary>On a move to another row: an edited row that is left raises the before-update (Allow = False moves
    ''' back to it); then the focused-row change is raised.</summary>
    Private Sub CheckFocusedRow()
      Dim h As Integer = FocusedRowHandle
      Dim r As Object = RowObject(h)
      If h = m_PrevHandle AndAlso r Is m_PrevRow Then Return
      If m_Dirty AndAlso m_PrevRow IsNot Nothing AndAlso RowObject(m_PrevHandle) Is m_PrevRow Then
        m_Dirty = False
        Dim a As New RowAllowEventArgs(m_PrevHandle)
        m_Busy = True
        Try
          Bs.EndEdit()
          OnBeforeRowUpdate(a)
          If Not a.Allow Then
            m_Dirty = True
            Bs.Position = m_PrevHandle
            Return
          End If
        Finally
          m_Busy = False
        End Try
      End If
      Dim e As New FocusedRowChangedEventArgs(m_PrevHandle, h)
      m_PrevHandle = h
      m_PrevRow = r
      m_InEvent = True
      Try
        OnFocusedRowChanged(e)
      Finally
        m_InEvent = False
      End Try
    End Sub

    Private Function RowObject(ByVal h As Integer) As Object
      If h < 0 OrElse Bs Is Nothing OrElse h >= Bs.Count Then Return Nothing
      Return If(GetDataRow(h), Bs(h))
    End Function

    ''' <summary>Combo cells show the display member of their value.</summary>
    Private Sub Dgv_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
      Dim cd As DataGridViewComboBoxColumn = TryCast(Dgv.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
      Dim t As DataTable = If(cd Is Nothing, Nothing, TryCast(cd.DataSource, DataTable))
      If t Is Nothing OrElse e.Value Is Nothing Then Return
      For Each x As DataRow In t.Rows
        If x(cd.ValueMember).ToString() = e.Value.ToString() Then
          e.Value = x(cd.DisplayMember).ToString()
          e.FormattingApplied = True
        End If
      Next
    End Sub

    ''' <summary>Check cells are drawn as a box ticked when the value is the column's checked value.</summary>
    Private Sub Dgv_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
      If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
      Dim c As GridColumn = ColumnOf(e.ColumnIndex)
      If c Is Nothing OrElse c.CheckValues Is Nothing Then Return
      e.PaintBackground(e.ClipBounds, True)
      Dim r As New Rectangle(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2, 13, 13)
      ControlPaint.DrawCheckBox(e.Graphics, r, If(Object.Equals(If(e.Value, "").ToString(), c.CheckValues(0)), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
      e.Handled = True
    End Sub

    Private Function ColumnOf(ByVal colIndex As Integer) As GridColumn
      If colIndex < 0 Then Return Nothing
      Return Columns.FirstOrDefault(Function(x) x.DgvCol Is Dgv.Columns(colIndex))
    End Function

    ''' <summary>Switches an editable check cell between the column's checked and unchecked values.</summary>
    Private Sub ToggleCheck(ByVal rowIndex As Integer, ByVal colIndex As Integer)
      Dim c As GridColumn = ColumnOf(colIndex)
      If rowIndex < 0 OrElse c Is Nothing OrElse c.CheckValues Is Nothing OrElse Not (CanEdit() AndAlso c.CanEdit()) Then Return
      Dim cur As Object = GetRowCellValue(rowIndex, c)
      SetRowCellValue(rowIndex, c, c.CheckValues(If(Object.Equals(If(cur, "").ToString(), c.CheckValues(0)), 1, 0)))
      m_Dirty = True
      Dgv.InvalidateCell(colIndex, rowIndex)
    End Sub

    ''' <summary>
    ''' In this stub no public FocusedRowChanged event is raised, so only an override of this method
    ''' sees the change; DevExpress's GridView exposes it as an event that handlers can subscribe
    ''' to.
    ''' </summary>
    Protected Overridable Sub OnFocusedRowChanged(ByVal e As FocusedRowChangedEventArgs)
    End Sub
    Protected Overridable Sub OnBeforeRowUpdate(ByVal e As RowAllowEventArgs)
    End Sub

    ''' <summary>Ends the cell and row edit so the values reach the data row.</summary>
    Protected Friend Overrides Sub CommitEdit()
      If Dgv IsNot Nothing AndAlso Dgv.IsCurrentCellInEditMode Then Dgv.EndEdit()
      If Bs IsNot Nothing Then Bs.EndEdit()
    End Sub

    ''' <summary>Drops the pending cell and row edit.</summary>
    Protected Sub CancelEdit()
      If Dgv IsNot Nothing Then Dgv.CancelEdit()
      If Bs IsNot Nothing Then Bs.CancelEdit()
      m_Dirty = False
      If Dgv IsNot Nothing Then Dgv.Invalidate()
    End Sub

    Protected Property RowDirty As Boolean
      Get
        Return m_Dirty
      End Get
      Set(ByVal value As Boolean)
        m_Dirty = value
      End Set
    End Property

    Public Property FocusedRowHandle As Integer
      Get
        If Bs Is Nothing OrElse Bs.Count = 0 OrElse Bs.Position < 0 Then Return InvalidRowHandle
        Return Bs.Position
      End Get
      Set(ByVal value As Integer)
        If Bs Is Nothing Then Return
        If Dgv IsNot Nothing AndAlso Dgv.IsCurrentCellInEditMode Then Dgv.EndEdit()
        Bs.Position = value
      End Set
    End Property

    Public Property FocusedColumn As GridColumn
      Get
        If m_Focused Is Nothing Then Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).FirstOrDefault()
        Return m_Focused
      End Get
      Set(ByVal value As GridColumn)
        m_Focused = value
        Dim h As Integer = FocusedRowHandle
        If Dgv IsNot Nothing AndAlso value.DgvCol IsNot Nothing AndAlso value.DgvCol.Visible AndAlso h >= 0 AndAlso h < Dgv.RowCount Then Dgv.CurrentCell = Dgv.Rows(h).Cells(value.DgvCol.Index)
      End Set
    End Property

    Public ReadOnly Property RowCount As Integer
      Get
        Return If(Bs Is Nothing, 0, Bs.Count)
      End Get
    End Property

    ''' <summary>
    ''' Only rows bound as DataRowView give a DataRow here. For a list of plain objects every row
    ''' handle gives Nothing, so GetRowCellValue and SetRowCellValue neither read nor write, while
    ''' DevExpress reads and writes the object's own properties.
    ''' </summary>
    Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
      If Bs Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= Bs.Count Then Return Nothing
      Dim v As DataRowView = TryCast(Bs(rowHandle), DataRowView)
      Return If(v Is Nothing, Nothing, v.Row)
    End Function

    Private Shared Function FieldOf(ByVal col As Object) As String
      Return If(TypeOf col Is GridColumn, CType(col, GridColumn).FieldName, CStr(col))
    End Function

    Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As Object) As Object
      Dim r As DataRow = GetDataRow(rowHandle)
      Return If(r Is Nothing, Nothing, r(FieldOf(column)))
    End Function

    Public Function GetFocusedRowCellValue(ByVal column As Object) As Object
      Return GetRowCellValue(FocusedRowHandle, column)
    End Function

    Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As Object, ByVal value As Object)
      Dim r As DataRow = GetDataRow(rowHandle)
      If r IsNot Nothing Then r(FieldOf(column)) = If(value, DBNull.Value)
    End Sub

    ''' <summary>Writes the value into the focused cell as an edit of the focused row.</summary>
    Public Sub SetFocusedValue(ByVal value As Object)
      If FocusedColumn Is Nothing OrElse FocusedRowHandle < 0 Then Return
      If Dgv IsNot Nothing Then Dgv.CancelEdit()
      SetRowCellValue(FocusedRowHandle, FocusedColumn, value)
      m_Dirty = True
    End Sub

    Protected Overridable Function CanEdit() As Boolean
      Return m_Enabled
    End Function
    Protected Overridable Function CanInsert() As Boolean
      Return m_Enabled AndAlso OptionsView.NewItemRowPosition <> NewItemRowPosition.None
    End Function

    ''' <summary>Applies the view's and the columns' editability, visibility and order to the DataGridView.</summary>
    Protected Sub ApplyEdit()
      If Dgv Is Nothing Then Return
      Dgv.AllowUserToAddRows = CanInsert()
      For Each c As GridColumn In Columns
        ApplyColumn(c)
      Next
      ApplyOrder()
    End Sub

    Friend Sub RebuildColumns()
      If Dgv Is Nothing Then Return
      Dgv.Columns.Clear()
      For Each c As GridColumn In Columns
        Dim d As DataGridViewColumn = c.CreateDgvColumn()
        d.Name = c.Name
        d.DataPropertyName = c.FieldName
        ' Every column is made unsortable here, and AllowSort is never read; DevExpress columns
        ' sort on a header click by default.
        d.SortMode = DataGridViewColumnSortMode.NotSortable
        c.DgvCol = d
        Dgv.Columns.Add(d)
      Next
      ApplyEdit()
    End Sub

    Friend Sub ColumnChanged(ByVal c As GridColumn)
      If Dgv Is Nothing Then Return
      ' Inside a row change of the DataGridView, layout changes wait until it has finished.
      If m_InEvent AndAlso Dgv.IsHandleCreated Then
        Dgv.BeginInvoke(New Action(Sub()
                                     ApplyColumn(c)
                                     ApplyOrder()
                                   End Sub))
      Else
        ApplyColumn(c)
        ApplyOrder()
      End If
    End Sub

    Private Sub ApplyColumn(ByVal c As GridColumn)
      Dim d As DataGridViewColumn = c.DgvCol
      If d Is Nothing OrElse d.DataGridView Is Nothing Then Return
      d.HeaderText = c.Caption
      d.DataPropertyName = c.FieldName
      If c.Width > 0 Then d.Width = c.Width
      ' Check cells are toggled by the view itself.
      d.ReadOnly = c.CheckValues IsNot Nothing OrElse Not (CanEdit() AndAlso c.CanEdit())
      d.Visible = c.Visible
    End Sub

    Private Sub ApplyOrder()
      Dim n As Integer = 0
      For Each c As GridColumn In Columns.Where(Function(x) x.DgvCol IsNot Nothing AndAlso x.DgvCol.DataGridView IsNot Nothing).OrderBy(Function(x) If(x.VisibleIndex < 0, Integer.MaxValue, x.VisibleIndex)).ToList()
        c.DgvCol.DisplayIndex = n
        n += 1
      Next
    End Sub
  End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
  Public Class ColumnOptions
    Friend Changed As Action
    Private m_AllowEdit As Boolean = True
    Private m_ReadOnly As Boolean
    Public Property AllowSort As DefaultBoolean
    Public Property AllowFilter As Boolean = True
    Public Property AllowEdit As Boolean
      Get
        Return m_AllowEdit
      End Get
      Set(ByVal value As Boolean)
        m_AllowEdit = value
        If Changed IsNot Nothing Then Changed()
      End Set
    End Property
    Public Property [ReadOnly] As Boolean
      Get
        Return m_ReadOnly
      End Get
      Set(ByVal value As Boolean)
        m_ReadOnly = value
        If Changed IsNot Nothing Then Changed()
      End Set
    End Property
  End Class

  ''' <summary>A view column; VisibleIndex -1 means hidden.</summary>
  Public Class GridColumn
    Inherits Component
    Public Property Name As String = ""
    Public Property FieldName As String = ""
    Public Property FilterMode As ColumnFilterMode
    Public ReadOnly Property AppearanceCell As New AppearanceObject
    Public ReadOnly Property OptionsColumn As New ColumnOptions
    Public ReadOnly Property OptionsFilter As New ColumnOptions
    Friend View As GridView
    Friend DgvCol As DataGridViewColumn
    ''' <summary>Checked and unchecked values of a check column; Nothing for other columns.</summary>
    Protected Friend CheckValues As String()
    Private m_Caption As String = ""
    Private m_Width As Integer
    Private m_VisibleIndex As Integer = -1

    Public Sub New()
      OptionsColumn.Changed = AddressOf Changed
    End Sub

    Public Property Caption As String
      Get
        Return m_Caption
      End Get
      Set(ByVal value As String)
        m_Caption = value
        Changed()
      End Set
    End Property
    Public Property Width As Integer
      Get
        Return m_Width
      End Get
      Set(ByVal value As Integer)
        m_Width = value
        Changed()
      End Set
    End Property
    Public Property VisibleIndex As Integer
      Get
        Return m_VisibleIndex
      End Get
      Set(ByVal value As Integer)
        m_VisibleIndex = value
        Changed()
      End Set
    End Property
    Public Property Visible As Boolean
      Get
        Return m_VisibleIndex >= 0
      End Get
      Set(ByVal value As Boolean)
        If value = Visible Then Return
        If value Then
          m_VisibleIndex = 0
          If View IsNot Nothing Then m_VisibleIndex = View.Columns.Max(Function(c) c.m_VisibleIndex) + 1
        Else
          m_VisibleIndex = -1
        End If
        Changed()
      End Set
    End Property

    Protected Friend Overridable Function CanEdit() As Boolean
      Return OptionsColumn.AllowEdit AndAlso Not OptionsColumn.ReadOnly
    End Function

    Protected Friend Overridable Function CreateDgvColumn() As DataGridViewColumn
      Return New DataGridViewTextBoxColumn
    End Function

    Protected Sub Changed()
      If View IsNot Nothing Then View.ColumnChanged(Me)
    End Sub

    ''' <summary>Rebuilds the view's columns after the cell editor changed.</summary>
    Protected Sub EditorChanged()
      If View IsNot Nothing Then View.RebuildColumns()
    End Sub
  End Class
End Namespace
