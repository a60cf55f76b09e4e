' Stand-in for the host's grid controls (NTSGrid, NTSGridView, NTSGridColumn) on the XtraGrid stand-in.
Imports DevExpress.XtraGrid.Views.Base

Public Class NTSGrid
  Inherits DevExpress.XtraGrid.GridControl
End Class

''' <summary>Grid view with the host's events and row operations on the bound BindingSource.</summary>
Public Class NTSGridView
  Inherits DevExpress.XtraGrid.Views.Grid.GridView
  Public Event NTSFocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)
  Public Event NTSBeforeRowUpdate(ByVal sender As Object, ByVal e As RowAllowEventArgs)
  Public Property NTSMenuContext As Object
  Private m_Menu As CLE__MENU
  Private m_Title As String = ""
  Private m_Insert, m_Update As Boolean

  Public Property NTSAllowInsert As Boolean
    Get
      Return m_Insert
    End Get
    Set(ByVal value As Boolean)
      m_Insert = value
      ApplyEdit()
    End Set
  End Property
  Public Property NTSAllowUpdate As Boolean
    Get
      Return m_Update
    End Get
    Set(ByVal value As Boolean)
      m_Update = value
      ApplyEdit()
    End Set
  End Property
  Public Property NTSAllowDelete As Boolean

  Protected Overrides Function CanEdit() As Boolean
    Return MyBase.CanEdit() AndAlso m_Update
  End Function
  Protected Overrides Function CanInsert() As Boolean
    Return MyBase.CanInsert() AndAlso m_Insert
  End Function

  Protected Overrides Sub OnFocusedRowChanged(ByVal e As FocusedRowChangedEventArgs)
    RaiseEvent NTSFocusedRowChanged(Me, e)
  End Sub
  Protected Overrides Sub OnBeforeRowUpdate(ByVal e As RowAllowEventArgs)
    RaiseEvent NTSBeforeRowUpdate(Me, e)
  End Sub

  Public Sub NTSSetParam(ByVal oMenu As CLE__MENU, ByVal strTitle As String)
    m_Menu = oMenu
    m_Title = strTitle
  End Sub

  ''' <summary>The DataRow of the focused row, Nothing when there is none.</summary>
  Public Function NTSGetCurrentDataRow() As DataRow
    Return GetDataRow(FocusedRowHandle)
  End Function

  ''' <summary>Commits the pending edit. Abort when nothing is changed; else Yes, or the user's answer when bAsk.</summary>
  Public Function NTSSalvaRigaCorrente(ByVal dc As BindingSource, ByVal bRecordChanged As Boolean, ByVal bAsk As Boolean) As DialogResult
    CommitEdit()
    If dc IsNot Nothing Then dc.EndEdit()
    RowDirty = False
    Dim dv As DataView = If(dc Is Nothing, Nothing, TryCast(dc.List, DataView))
    If Not bRecordChanged AndAlso (dv Is Nothing OrElse dv.Table.GetChanges() Is Nothing) Then Return DialogResult.Abort
    If Not bAsk Then Return DialogResult.Yes
    Return MessageBox.Show("Salvare le modifiche?", m_Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
  End Function

  ''' <summary>Deletes the current row of the binding source when NTSAllowDelete; True when done.</summary>
  Public Function NTSDeleteRigaCorrente(ByVal dc As BindingSource, ByVal bAsk As Boolean, ByVal oParam As Object) As Boolean
    If Not NTSAllowDelete OrElse dc Is Nothing OrElse dc.Current Is Nothing Then Return False
    If bAsk AndAlso Ask("Cancellare la riga corrente?") <> DialogResult.Yes Then Return False
    CancelEdit()
    dc.RemoveCurrent()
    Return True
  End Function

  ''' <summary>Drops the pending edit of the current row before the entity restores it; False when refused.</summary>
  Public Function NTSRipristinaRigaCorrenteBefore(ByVal dc As BindingSource, ByVal bAsk As Boolean) As Boolean
    If dc Is Nothing OrElse dc.Current Is Nothing Then Return False
    If bAsk AndAlso Ask("Ripristinare i dati della riga corrente?") <> DialogResult.Yes Then Return False
    CancelEdit()
    dc.CancelEdit()
    Return True
  End Function

  Public Sub NTSRipristinaRigaCorrenteAfter()
    RowDirty = False
    If GridControl IsNot Nothing Then GridControl.Refresh()
  End Sub

  Private Function Ask(ByVal strMsg As String) As DialogResult
    If m_Menu IsNot Nothing AndAlso m_Menu.App IsNot Nothing Then Return m_Menu.App.MsgBoxInfoYesNo_DefYes(strMsg)
    Return MessageBox.Show(strMsg, m_Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
  End Function
End Class

''' <summary>Grid column with the host's editor setup (NTSSetParam*) and Enabled.</summary>
Public Class NTSGridColumn
  Inherits DevExpress.XtraGrid.Columns.GridColumn
  Public Property NTSRepositoryComboBox As Object
  Public Property NTSRepositoryItemCheck As Object
  Public Property NTSRepositoryItemMemo As Object
  Public Property NTSRepositoryItemText As Object
  Public Property NTSForzaVisZoom As Boolean
  Private m_Enabled As Boolean = True
  Private m_Kind As String = ""
  Private m_Format As String = ""
  Private m_MaxLen As Integer
  Private m_Table As DataTable
  Private m_Display, m_Value As String

  Public Property Enabled As Boolean
    Get
      Return m_Enabled
    End Get
    Set(ByVal value As Boolean)
      m_Enabled = value
      Changed()
    End Set
  End Property

  Protected Overrides Function CanEdit() As Boolean
    Return MyBase.CanEdit() AndAlso m_Enabled
  End Function

  Protected Overrides Function CreateDgvColumn() As DataGridViewColumn
    Select Case m_Kind
      Case "CMB"
        Return New DataGridViewComboBoxColumn With {.DataSource = m_Table, .DisplayMember = m_Display, .ValueMember = m_Value,
          .DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
      Case Else
        Dim d As New DataGridViewTextBoxColumn
        d.DefaultCellStyle.Format = m_Format
        If m_MaxLen > 0 Then d.MaxInputLength = m_MaxLen
        Return d
    End Select
  End Function

  Private Sub SetEditor(ByVal strKind As String, Optional ByVal strFormat As String = "", Optional ByVal nMaxLen As Integer = 0)
    m_Kind = strKind
    If strKind <> "CHK" Then CheckValues = Nothing
    m_Format = strFormat
    m_MaxLen = nMaxLen
    EditorChanged()
  End Sub

  Public Sub NTSSetParamSTR(ByVal oMenu As CLE__MENU, ByVal strTitle As String, Optional ByVal nMaxLen As Integer = 0, Optional ByVal bAllowNull As Boolean = False)
    SetEditor("STR", "", nMaxLen)
  End Sub
  Public Sub NTSSetParamNUM(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal strFormat As String, ByVal nMaxLen As Integer, Optional ByVal dMin As Decimal = 0, Optional ByVal dMax As Decimal = 0)
    SetEditor("NUM", strFormat)
  End Sub
  Public Sub NTSSetParamNUMTabe(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal nTabe As Integer)
    SetEditor("NUM", "0")
  End Sub
  Public Sub NTSSetParamDATA(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal bAllowNull As Boolean)
    SetEditor("DATA", "d")
  End Sub
  Public Sub NTSSetParamCHK(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal strChecked As String, ByVal strUnchecked As String)
    CheckValues = {strChecked, strUnchecked}
    SetEditor("CHK")
  End Sub
  Public Sub NTSSetParamCMB(ByVal oMenu As CLE__MENU, ByVal strTitle As String, ByVal dtValues As DataTable, ByVal strDisplay As String, ByVal strValue As String)
    m_Table = dtValues
    m_Display = strDisplay
    m_Value = strValue
    SetEditor("CMB")
  End Sub
End Class
