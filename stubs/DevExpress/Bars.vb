' Stand-in for DevExpress.XtraBars: bar manager, bars and items shown as a WinForms ToolStrip.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
  ''' <summary>
  ''' No Standalone member, unlike the DevExpress enum.
  ''' </summary>
  Public Enum BarDockStyle
    None
    Left
    Top
    Right
    Bottom
  End Enum
  Public Enum BarItemPaintStyle
    Standard
    Caption
    CaptionInMenu
    CaptionGlyph
  End Enum

  Public Class ItemClickEventArgs
    Inherits EventArgs
    Public ReadOnly Property Item As BarItem
    Public Sub New(ByVal item As BarItem)
      Me.Item = item
    End Sub
  End Class
  Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

  Public Class BarShortcut
    Public ReadOnly Property Key As Keys
    Public Sub New(ByVal key As Keys)
      Me.Key = key
    End Sub
  End Class

  Public Class LinkPersistInfo
    Public ReadOnly Property Item As BarItem
    Public ReadOnly Property BeginGroup As Boolean
    Public Sub New(ByVal item As BarItem, Optional ByVal beginGroup As Boolean = False)
      Me.Item = item
      Me.BeginGroup = beginGroup
    End Sub
  End Class

  ''' <summary>
  ''' Empty here. In DevExpress the dock control hosts and draws the bars docked on its side.
  ''' </summary>
  Public Class BarDockControl
    Inherits Control
  End Class

  ''' <summary>
  ''' These options are only stored. In DevExpress they change how a bar is drawn and moved, e.g.
  ''' UseWholeRow stretches the bar across its row.
  ''' </summary>
  Public Class BarOptions
    Public Property AllowQuickCustomization As Boolean
    Public Property DisableClose As Boolean
    Public Property DrawDragBorder As Boolean
    Public Property UseWholeRow As Boolean
  End Class

  ''' <summary>Builds a ToolStrip per bar in the top dock control on EndInit; dispatches item shortcuts from the form's keys.</summary>
  Public Class BarManager
    Inherits Component
    Implements ISupportInitialize
    ''' <summary>
    ''' Only stored here. In DevExpress it lets the user customize bars at run time.
    ''' </summary>
    Public Property AllowCustomization As Boolean
    Public Property MaxItemId As Integer
    Public ReadOnly Property Bars As New ItemCollection(Of Bar)
    Public ReadOnly Property DockControls As New ItemCollection(Of BarDockControl)
    Public ReadOnly Property Items As New ItemCollection(Of BarItem)
    Private m_Form As Control

    Public Sub New()
      Items.Added = Sub(i) i.Manager = Me
    End Sub

    Public Property Form As Control
      Get
        Return m_Form
      End Get
      Set(ByVal value As Control)
        m_Form = value
        Dim f As Form = TryCast(value, Form)
        If f IsNot Nothing Then
          f.KeyPreview = True
          AddHandler f.KeyDown, AddressOf Form_KeyDown
        End If
      End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
      Dim docks() As DockStyle = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}
      For i As Integer = 0 To DockControls.Count - 1
        DockControls(i).Dock = docks(Math.Min(i, 3))
        DockControls(i).Size = New Size(0, 0)
      Next
      ' Every bar becomes a ToolStrip docked at the top of the first dock control, whatever its
      ' DockStyle, DockRow and DockCol. DevExpress instead places each bar by those properties.
      For Each b As Bar In Bars
        Dim ts As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top, .Text = b.Text}
        b.Strip = ts
        BarItem.AddLinks(ts.Items, b.LinksPersistInfo, False)
        If DockControls.Count > 0 Then
          DockControls(0).Controls.Add(ts)
          DockControls(0).Height += ts.PreferredSize.Height
        ElseIf m_Form IsNot Nothing Then
          m_Form.Controls.Add(ts)
        End If
      Next
    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
      ' An action item wins over a sub item with the same key (the sub item only drops its menu).
      Dim hit As BarItem = Nothing
      For Each it As BarItem In Items
        If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = e.KeyData AndAlso it.Enabled AndAlso it.Visible Then
          If hit Is Nothing OrElse (TypeOf hit Is BarSubItem AndAlso Not TypeOf it Is BarSubItem) Then hit = it
        End If
      Next
      If hit Is Nothing Then Return
      e.Handled = True
      e.SuppressKeyPress = True
      If TypeOf hit Is BarSubItem Then
        For Each l As ToolStripDropDownItem In hit.Links
          If l.Owner IsNot Nothing AndAlso l.Owner.Visible Then l.ShowDropDown()
        Next
      Else
        hit.PerformClick()
      End If
    End Sub

    ''' <summary>Commits pending grid edits on the form before an item acts.</summary>
    Friend Sub CommitGrids(ByVal c As Control)
      If c Is Nothing Then Return
      For Each child As Control In c.Controls
        Dim g As XtraGrid.GridControl = TryCast(child, XtraGrid.GridControl)
        If g IsNot Nothing Then g.CommitEdit() Else CommitGrids(child)
      Next
    End Sub
  End Class

  Public Class Bar
    Inherits Component
    Public Property BarName As String
    Public Property DockCol As Integer
    Public Property DockRow As Integer
    Public Property DockStyle As BarDockStyle
    Public Property Text As String
    Public ReadOnly Property OptionsBar As New BarOptions
    Public ReadOnly Property LinksPersistInfo As New ItemCollection(Of LinkPersistInfo)
    Protected Friend Property Strip As ToolStrip
  End Class

  ''' <summary>A command: one ToolStripItem per link keeps caption, glyph, enabled and visible in step.</summary>
  Public Class BarItem
    Inherits Component
    Public Event ItemClick As ItemClickEventHandler
    Public Property Id As Integer
    Public Property Name As String
    Public Property ItemShortcut As BarShortcut
    Protected Friend Links As New List(Of ToolStripItem)
    Friend Manager As BarManager
    Private m_Caption As String = ""
    Private m_Glyph As Image
    Private m_Enabled As Boolean = True
    Private m_Visible As Boolean = True

    Public Property Caption As String
      Get
        Return m_Caption
      End Get
      Set(ByVal value As String)
        m_Caption = value
        Refresh()
      End Set
    End Property
    Public Property Glyph As Image
      Get
        Return m_Glyph
      End Get
      Set(ByVal value As Image)
        m_Glyph = value
        Refresh()
      End Set
    End Property
    Public Property Enabled As Boolean
      Get
        Return m_Enabled
      End Get
      Set(ByVal value As Boolean)
        m_Enabled = value
        Refresh()
      End Set
    End Property
    Public Property Visible As Boolean
      Get
        Return m_Visible
      End Get
      Set(ByVal value As Boolean)
        m_Visible = value
        Refresh()
      End Set
    End Property

    ''' <summary>Raises ItemClick when the item is enabled.</summary>
    Public Overridable Sub PerformClick()
      If Not m_Enabled Then Return
      If Manager IsNot Nothing Then Manager.CommitGrids(Manager.Form)
      RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
    End Sub

    Protected Friend Overridable Function CreateLink(ByVal inMenu As Boolean) As ToolStripItem
      If inMenu Then Return New ToolStripMenuItem
      Return New ToolStripButton With {.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText}
    End Function

    Protected Sub Refresh()
      For Each l As ToolStripItem In Links
        l.Text = m_Caption
        l.Image = m_Glyph
        l.Enabled = m_Enabled
        l.Visible = m_Visible
        l.ToolTipText = m_Caption & If(ItemShortcut Is Nothing, "", " (" & New KeysConverter().ConvertToString(ItemShortcut.Key) & ")")
      Next
    End Sub

    Friend Shared Sub AddLinks(ByVal target As ToolStripItemCollection, ByVal infos As IEnumerable(Of LinkPersistInfo), ByVal inMenu As Boolean)
      For Each lp As LinkPersistInfo In infos
        If lp.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
        Dim it As BarItem = lp.Item
        Dim l As ToolStripItem = it.CreateLink(inMenu)
        AddHandler l.Click, Sub() it.PerformClick()
        it.Links.Add(l)
        target.Add(l)
        it.Refresh()
      Next
    End Sub
  End Class

  Public Class BarButtonItem
    Inherits BarItem
    Public Property CloseSubMenuOnClick As Boolean = True
  End Class

  ''' <summary>Drops its links down as menu entries.</summary>
  Public Class BarSubItem
    Inherits BarItem
    Public Property PaintStyle As BarItemPaintStyle
    Public ReadOnly Property LinksPersistInfo As New ItemCollection(Of LinkPersistInfo)

    Protected Friend Overrides Function CreateLink(ByVal inMenu As Boolean) As ToolStripItem
      Dim l As ToolStripDropDownItem
      If inMenu Then l = New ToolStripMenuItem Else l = New ToolStripDropDownButton
      AddLinks(l.DropDownItems, LinksPersistInfo, True)
      Return l
    End Function
  End Class
End Namespace
