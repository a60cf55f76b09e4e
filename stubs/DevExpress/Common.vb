' Stand-in for DevExpress.Utils / DevExpress.LookAndFeel: enums, appearance objects, item collections.
Imports System.Collections.ObjectModel

Namespace DevExpress.Utils
  Public Enum DefaultBoolean
    [True]
    [False]
    [Default]
  End Enum
  Public Enum HorzAlignment
    [Default]
    Near
    Center
    Far
  End Enum
  Public Enum WordWrap
    [Default]
    Wrap
    NoWrap
  End Enum

  Public Class AppearanceOptions
    Public Property UseBackColor As Boolean
    Public Property UseForeColor As Boolean
    Public Property UseFont As Boolean
    Public Property UseTextOptions As Boolean
    Public Property UseImage As Boolean
  End Class

  Public Class TextOptions
    Public Property HAlignment As HorzAlignment
    Public Property WordWrap As WordWrap
  End Class

  ''' <summary>Appearance settings (inert: the look stays the WinForms one).</summary>
  Public Class AppearanceObject
    Public Property BackColor As Color
    Public Property ForeColor As Color
    Public Property Font As Font
    Public Property GradientMode As Drawing2D.LinearGradientMode
    Public ReadOnly Property Options As New AppearanceOptions
    Public ReadOnly Property TextOptions As New TextOptions
    ''' <summary>The tab header (tab page) or focused cell (grid view) appearance: one inert sub-object.</summary>
    Public ReadOnly Property Header As AppearanceObject
      Get
        If m_Header Is Nothing Then m_Header = New AppearanceObject
        Return m_Header
      End Get
    End Property
    ''' <summary>
    ''' In DevExpress, FocusedCell belongs to the grid view's appearance collection and is a
    ''' separate object from a tab page's Header; in this stub both names give the same object.
    ''' </summary>
    Public ReadOnly Property FocusedCell As AppearanceObject
      Get
        Return Header
      End Get
    End Property
    Private m_Header As AppearanceObject
  End Class

  ''' <summary>Designer collection with AddRange; Added is called for each new item.</summary>
  Public Class ItemCollection(Of T)
    Inherits Collection(Of T)
    Friend Added As Action(Of T)
    Public Sub AddRange(ByVal items As T())
      For Each i As T In items
        Add(i)
      Next
    End Sub
    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
      MyBase.InsertItem(index, item)
      If Added IsNot Nothing Then Added(item)
    End Sub
  End Class
End Namespace

Namespace DevExpress.LookAndFeel
  Public Enum LookAndFeelStyle
    Flat
    UltraFlat
    Style3D
    Office2003
    Skin
  End Enum
  Public Class UserLookAndFeel
    Public Property Style As LookAndFeelStyle
    Public Property UseDefaultLookAndFeel As Boolean = True
  End Class
End Namespace
