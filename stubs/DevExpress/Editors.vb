' Stand-in for DevExpress.XtraEditors / XtraTab: editors, group, panel and tab controls on their WinForms counterparts.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls
  Public Enum BorderStyles
    [Default]
    NoBorder
    Simple
    Flat
    HotFlat
    UltraFlat
    Style3D
    Office2003
  End Enum
  Public Enum ButtonPredefines
    Ellipsis
    Combo
    Glyph
  End Enum
  Public Enum CheckStyles
    Standard
    Radio
  End Enum
  Public Enum TextEditStyles
    Standard
    DisableTextEditor
    HideTextEditor
  End Enum
  Public Class EditorButton
    Public ReadOnly Property Kind As ButtonPredefines
    Public Sub New(Optional ByVal kind As ButtonPredefines = ButtonPredefines.Ellipsis)
      Me.Kind = kind
    End Sub
  End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
  ''' <summary>The editors' Properties object; Caption and MaxLength reach the owner control.</summary>
  Public Class RepositoryItem
    Implements ISupportInitialize
    Private ReadOnly m_Owner As Control
    Public ReadOnly Property Appearance As New AppearanceObject
    Public ReadOnly Property AppearanceDisabled As New AppearanceObject
    Public ReadOnly Property Buttons As New ItemCollection(Of EditorButton)
    Public Property AutoHeight As Boolean
    Public Property CheckStyle As CheckStyles
    Public Property DropDownRows As Integer
    Public Property TextEditStyle As TextEditStyles

    Public Sub New(ByVal owner As Control)
      m_Owner = owner
    End Sub
    Public Property Caption As String
      Get
        Return m_Owner.Text
      End Get
      Set(ByVal value As String)
        m_Owner.Text = value
      End Set
    End Property
    Public Property MaxLength As Integer
      Get
        Dim t As TextBoxBase = TryCast(m_Owner, TextBoxBase)
        Return If(t Is Nothing, 0, t.MaxLength)
      End Get
      Set(ByVal value As Integer)
        Dim t As TextBoxBase = TryCast(m_Owner, TextBoxBase)
        ' In this stub, zero or less becomes 32767, while DevExpress reads a MaxLength of zero as
        ' no limit. An owner that is not a text box keeps no value at all, so the getter then
        ' gives 0.
        If t IsNot Nothing Then t.MaxLength = If(value > 0, value, 32767)
      End Set
    End Property
    ''' <summary>True between BeginInit and EndInit: the owner raises no change events.</summary>
    Friend IsLoading As Boolean
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      IsLoading = True
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
      IsLoading = False
    End Sub
  End Class
End Namespace

Namespace DevExpress.XtraEditors
  ''' <summary>Text editor: EditValue is the text; OldEditValue the text it had when it got the focus, else the text.</summary>
  Public Class TextEdit
    Inherits TextBox
    Public ReadOnly Property Properties As RepositoryItem
    Private m_Old As Object
    Public Property OldEditValue As Object
      Get
        Return If(m_Old, Text)
      End Get
      Set(ByVal value As Object)
        m_Old = value
      End Set
    End Property
    Public Sub New()
      Properties = New RepositoryItem(Me)
    End Sub
    Public Property EditValue As Object
      Get
        ' In this stub the value is never Nothing: writing Nothing or DBNull reads back as an
        ' empty string, whereas DevExpress gives back the null value that was set.
        Return Text
      End Get
      Set(ByVal value As Object)
        Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
      End Set
    End Property
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
      m_Old = Text
      MyBase.OnEnter(e)
    End Sub
    Protected Overrides Sub OnValidated(ByVal e As EventArgs)
      MyBase.OnValidated(e)
      m_Old = Nothing
    End Sub
  End Class

  Public Class MemoEdit
    Inherits TextEdit
    Public Sub New()
      Multiline = True
      AcceptsReturn = True
      ScrollBars = Windows.Forms.ScrollBars.Vertical
    End Sub
  End Class

  ''' <summary>Check editor: EditValue is Checked; Properties.Caption is the text.</summary>
  Public Class CheckEdit
    Inherits CheckBox
    Public ReadOnly Property Properties As RepositoryItem
    Public Sub New()
      Properties = New RepositoryItem(Me)
    End Sub
    Public Property EditValue As Object
      Get
        Return Checked
      End Get
      Set(ByVal value As Object)
        Checked = CBool(If(value, False))
      End Set
    End Property
    Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
      If Not Properties.IsLoading Then MyBase.OnCheckedChanged(e)
    End Sub
  End Class

  Public Class ComboBoxEdit
    Inherits ComboBox
    Public ReadOnly Property Properties As RepositoryItem
    Public Sub New()
      Properties = New RepositoryItem(Me)
      ' In this stub the list is always pick-only, whatever TextEditStyle says; in DevExpress the
      ' default Standard style lets the user type free text.
      DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
  End Class

  Public Class SimpleButton
    Inherits Button
  End Class

  Public Class GroupControl
    Inherits GroupBox
    Implements ISupportInitialize
    Public ReadOnly Property Appearance As New AppearanceObject
    Public ReadOnly Property AppearanceCaption As New AppearanceObject
    Private m_Text As String = ""
    Private m_ShowCaption As Boolean = True
    Public Property ShowCaption As Boolean
      Get
        Return m_ShowCaption
      End Get
      Set(ByVal value As Boolean)
        m_ShowCaption = value
        Text = m_Text
      End Set
    End Property
    ''' <summary>The caption; not drawn when ShowCaption is False.</summary>
    Public Overrides Property Text As String
      Get
        Return m_Text
      End Get
      Set(ByVal value As String)
        m_Text = value
        MyBase.Text = If(m_ShowCaption, value, "")
      End Set
    End Property
    Public Property BorderStyle As BorderStyles
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class PanelControl
    Inherits Panel
    Implements ISupportInitialize
    Public ReadOnly Property Appearance As New AppearanceObject
    Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
    Public Shadows Property BorderStyle As BorderStyles
      Get
        ' In this stub only NoBorder comes back as set, and every other style reads back as
        ' Simple; DevExpress returns the style that was set.
        Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Simple)
      End Get
      Set(ByVal value As BorderStyles)
        MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
      End Set
    End Property
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class
End Namespace

Namespace DevExpress.XtraTab
  Public Class XtraTabControl
    Inherits TabControl
    Implements ISupportInitialize
    Public Property SelectedTabPage As XtraTabPage
      Get
        Return TryCast(SelectedTab, XtraTabPage)
      End Get
      Set(ByVal value As XtraTabPage)
        SelectedTab = value
      End Set
    End Property
    Public Property SelectedTabPageIndex As Integer
      Get
        Return SelectedIndex
      End Get
      Set(ByVal value As Integer)
        SelectedIndex = value
      End Set
    End Property
    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
  End Class

  Public Class XtraTabPage
    Inherits TabPage
    Public ReadOnly Property Appearance As New AppearanceObject
  End Class
End Namespace
