' Stand-in for the host's editors and containers (NTSTextBox*, NTSCheckBox, NTSComboBox, NTSPanel, ...) on the XtraEditors stand-in.

''' <summary>What the host's text editors share: designer fields and the check on leaving.</summary>
Public MustInherit Class NTSTextEdit
  Inherits DevExpress.XtraEditors.TextEdit
  Public Property NTSDbField As String = ""
  Public Property NTSForzaVisZoom As Boolean
  Public Property NTSOldValue As String = ""

  Public Sub NTSSetParamTabe(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal nTabe As Integer)
    Properties.MaxLength = 0
  End Sub

  ''' <summary>A value the editor refuses is replaced by the value it had on entry.</summary>
  Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
    If Not IsValid(Text) Then Text = If(OldEditValue, "").ToString()
    MyBase.OnValidating(e)
  End Sub

  Protected Overridable Function IsValid(ByVal strText As String) As Boolean
    Return True
  End Function
End Class

Public Class NTSTextBoxStr
  Inherits NTSTextEdit
  Public Property TextStr As String
    Get
      Return Text
    End Get
    Set(ByVal value As String)
      Text = value
    End Set
  End Property
  Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal nMaxLen As Integer, Optional ByVal bAllowNull As Boolean = False)
    Properties.MaxLength = nMaxLen
  End Sub
End Class

''' <summary>Numeric editor: refuses text that is not a number in range; shows the value with NTSFormat.</summary>
Public Class NTSTextBoxNum
  Inherits NTSTextEdit
  Public Property NTSFormat As String = "0"
  Public Property TextDec As Decimal
  Public Property TextInt As Integer
  Private m_Min, m_Max As Decimal

  Public Sub New()
    TextAlign = HorizontalAlignment.Right
  End Sub

  Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal strFormat As String, ByVal nMaxLen As Integer, Optional ByVal dMin As Decimal = 0, Optional ByVal dMax As Decimal = 0)
    Properties.MaxLength = nMaxLen + If(strFormat.Contains("."), 4, 0)
    NTSFormat = strFormat
    m_Min = dMin
    m_Max = dMax
  End Sub

  Protected Overrides Function IsValid(ByVal strText As String) As Boolean
    Dim d As Decimal
    If Not Decimal.TryParse(strText, d) Then Return False
    Return m_Max <= m_Min OrElse (d >= m_Min AndAlso d <= m_Max)
  End Function

  Protected Overrides Sub OnValidated(ByVal e As EventArgs)
    Dim d As Decimal
    If Decimal.TryParse(Text, d) Then Text = d.ToString(NTSFormat)
    MyBase.OnValidated(e)
  End Sub
End Class

''' <summary>Date editor: refuses text that is not a date (empty is allowed when bAllowNull).</summary>
Public Class NTSTextBoxData
  Inherits NTSTextEdit
  Public Property TextData As Date
  Private m_AllowNull As Boolean

  Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal bAllowNull As Boolean)
    Properties.MaxLength = 10
    m_AllowNull = bAllowNull
  End Sub

  Protected Overrides Function IsValid(ByVal strText As String) As Boolean
    Return IsDate(strText) OrElse (m_AllowNull AndAlso strText.Trim = "")
  End Function
End Class

Public Class NTSMemoBox
  Inherits DevExpress.XtraEditors.MemoEdit
  Public Property NTSDbField As String = ""
  Public nMaxLen As Integer
  Public bAllowNull As Boolean
  Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal nMaxLen As Integer, Optional ByVal bAllowNull As Boolean = False)
    Me.nMaxLen = nMaxLen
    Me.bAllowNull = bAllowNull
    Properties.MaxLength = nMaxLen
  End Sub
End Class

Public Class NTSCheckBox
  Inherits DevExpress.XtraEditors.CheckEdit
  Public Property NTSCheckValue As String = "S"
  Public Property NTSUnCheckValue As String = "N"
  Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal strChecked As String, ByVal strUnchecked As String)
    NTSCheckValue = strChecked
    NTSUnCheckValue = strUnchecked
  End Sub
End Class

''' <summary>A check editor that behaves as a radio button: checking it unchecks the radio buttons beside it.</summary>
Public Class NTSRadioButton
  Inherits DevExpress.XtraEditors.CheckEdit
  Public Property NTSCheckValue As String = "S"

  Public Sub New()
    AutoCheck = False
  End Sub

  Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal strChecked As String)
    NTSCheckValue = strChecked
  End Sub

  Protected Overrides Sub OnClick(ByVal e As EventArgs)
    Checked = True
    MyBase.OnClick(e)
  End Sub

  ''' <summary>Drawn as a radio button.</summary>
  Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
    e.Graphics.Clear(If(BackColor = Color.Transparent AndAlso Parent IsNot Nothing, Parent.BackColor, BackColor))
    Dim y As Integer = (Height - 13) \ 2
    ControlPaint.DrawRadioButton(e.Graphics, New Rectangle(0, y, 13, 13), If(Checked, ButtonState.Checked, ButtonState.Normal) Or If(Enabled, ButtonState.Normal, ButtonState.Inactive))
    TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(17, 0, Width - 17, Height), If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
  End Sub

  Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
    If Checked AndAlso Parent IsNot Nothing Then
      For Each c As Control In Parent.Controls
        If c IsNot Me AndAlso TypeOf c Is NTSRadioButton Then CType(c, NTSRadioButton).Checked = False
      Next
    End If
    MyBase.OnCheckedChanged(e)
  End Sub
End Class

Public Class NTSComboBox
  Inherits DevExpress.XtraEditors.ComboBoxEdit
  Public Property NTSDbField As String = ""
  Public Sub NTSSetParam(ByVal strTitle As String)
  End Sub
End Class

Public Class NTSButton
  Inherits DevExpress.XtraEditors.SimpleButton
  Public Property ImagePath As String
  Public Property ImageText As String
  Public Property NTSContextMenu As Object
  Public Property ShowToolTips As Boolean
End Class

Public Class NTSLabel
  Inherits Label
  Public Property NTSDbField As String = ""
  Public Property Tooltip As String = ""
End Class

Public Class NTSGroupBox
  Inherits DevExpress.XtraEditors.GroupControl
End Class

Public Class NTSPanel
  Inherits DevExpress.XtraEditors.PanelControl
  Public Property NTSActiveTrasparency As Boolean
End Class

Public Class NTSSplitter
  Inherits Splitter
End Class

Public Class NTSTabControl
  Inherits DevExpress.XtraTab.XtraTabControl
End Class

Public Class NTSTabPage
  Inherits DevExpress.XtraTab.XtraTabPage
  Public Property Enable As Boolean
    Get
      Return Enabled
    End Get
    Set(ByVal value As Boolean)
      Enabled = value
    End Set
  End Property
End Class

''' <summary>The file dialog of the host; FileName keeps its value when the dialog is cancelled. ShowDialog is overridable so
''' that a test can answer the dialog.</summary>
Public Class NTSOpenFileDialog
  Inherits System.ComponentModel.Component
  Public Property oMenu As CLE__MENU
  Public Property CheckFileExists As Boolean = True
  Public Property DefaultExt As String = ""
  Public Property FileName As String = ""
  Public Property Filter As String = ""
  Public Property InitialDirectory As String = ""
  Public Property ShowHelp As Boolean
  Public Property ShowReadOnly As Boolean
  Public Property Title As String = ""

  Public Overridable Function ShowDialog() As DialogResult
    Using d As New OpenFileDialog With {.CheckFileExists = CheckFileExists, .DefaultExt = DefaultExt, .FileName = FileName, .Filter = Filter,
        .InitialDirectory = InitialDirectory, .ShowHelp = ShowHelp, .ShowReadOnly = ShowReadOnly, .Title = Title}
      ShowDialog = d.ShowDialog()
      If ShowDialog = DialogResult.OK Then FileName = d.FileName
    End Using
  End Function
End Class

Public Class NTSFolderBrowserDialog
  Inherits System.ComponentModel.Component
  Public Property SelectedPath As String = ""
  Public Property ShowNewFolderButton As Boolean = True

  Public Function ShowDialog() As DialogResult
    Using d As New FolderBrowserDialog With {.SelectedPath = SelectedPath, .ShowNewFolderButton = ShowNewFolderButton}
      ShowDialog = d.ShowDialog()
      If ShowDialog = DialogResult.OK Then SelectedPath = d.SelectedPath
    End Using
  End Function
End Class
