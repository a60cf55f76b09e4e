' Stand-in for the host's bar controls (NTSBarManager, NTSBar, NTSBar*Item) on the XtraBars stand-in.
Public Class NTSBarManager
  Inherits DevExpress.XtraBars.BarManager
End Class

Public Class NTSBar
  Inherits DevExpress.XtraBars.Bar
  ''' <summary>Shows each button's caption and shortcut as its tooltip.</summary>
  Public Sub NTSSetToolTip()
    If Strip Is Nothing Then Return
    Strip.ShowItemToolTips = True
  End Sub
End Class

Friend Module NTSGlyph
  ''' <summary>The image of the file, or Nothing when it does not exist or cannot be read.</summary>
  Friend Function Load(ByVal strPath As String) As Image
    Try
      If strPath <> "" AndAlso IO.File.Exists(strPath) Then Return Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strPath)))
    Catch
    End Try
    Return Nothing
  End Function
End Module

Public Class NTSBarButtonItem
  Inherits DevExpress.XtraBars.BarButtonItem
  Private m_GlyphPath As String = ""
  Public Property GlyphPath As String
    Get
      Return m_GlyphPath
    End Get
    Set(ByVal value As String)
      m_GlyphPath = value
      Dim img As Image = NTSGlyph.Load(value)
      If img IsNot Nothing Then Glyph = img
    End Set
  End Property
End Class

Public Class NTSBarMenuItem
  Inherits NTSBarButtonItem
  Public Property NTSIsCheckBox As Boolean
  Public Property Border As DevExpress.XtraEditors.Controls.BorderStyles
End Class

Public Class NTSBarSubItem
  Inherits DevExpress.XtraBars.BarSubItem
  Private m_GlyphPath As String = ""
  Public Property GlyphPath As String
    Get
      Return m_GlyphPath
    End Get
    Set(ByVal value As String)
      m_GlyphPath = value
      Dim img As Image = NTSGlyph.Load(value)
      If img IsNot Nothing Then Glyph = img
    End Set
  End Property
End Class
