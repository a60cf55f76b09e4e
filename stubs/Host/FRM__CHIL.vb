' Stand-in for the host ERP's child form: the services the module's forms inherit (no scripts or user rules here).
Imports System.ComponentModel

Public Class FRM__CHIL
  Inherits System.Windows.Forms.Form

  Public oApp As CLE__APP
  Public oMenu As CLE__MENU
  Public oScript As Object
  Public DittaCorrente As String = ""
  Public GctlTipoDoc As String = ""
  Public bRemoting As Boolean
  Public strRemoteServer As String = ""
  Public strRemotePort As String = ""
  ' Members the designers set
  Public frmPopup As New NTSToolTipController
  Public frmAuto As New NTSToolTipController
  Public dttSmartArt As New DataTable
  Public NTSLastControlFocussed As Control

  ' The host's child forms see their keys first (F5 zoom and the like in their KeyDown).
  Public Sub New()
    KeyPreview = True
  End Sub

  ''' <summary>A form of the named type from the caller's assembly.</summary>
  Public Function NTSNewFormModal(ByVal strNome As String) As Form
    Return CType(Activator.CreateInstance(Me.GetType().Assembly.GetType("SytaVan." & strNome, True)), Form)
  End Function

  ''' <summary>Esc closes a child form shown as a dialog (the larger editor of FRMDIGENE tells the user so).</summary>
  Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
    If keyData = Keys.Escape AndAlso Modal Then
      Close()
      Return True
    End If
    Return MyBase.ProcessDialogKey(keyData)
  End Function

  ''' <summary>Shows and enables a control, grid column or toolbar item.</summary>
  Public Sub GctlSetVisEnab(ByVal oControl As Object, ByVal bPar As Boolean)
    oControl.Visible = True
    oControl.Enabled = True
  End Sub

  Public Sub GctlSetRoules()
  End Sub

  Public Sub GctlApplicaDefaultValue(ByVal bPar As Boolean)
  End Sub

  Public Function GctlControllaOutNotEqual() As Boolean
    Return True
  End Function

  Public Sub InitControlsBeginEndInit(ByVal oForm As Form, ByVal bEnd As Boolean)
  End Sub

  Public Function NTSScriptExec(ByVal strFunzione As String, ByVal oForm As Object, ByVal oParams As Object) As Object
    Return Nothing
  End Function

  ''' <summary>No zoom tables here.</summary>
  Public Sub NTSCallStandardZoom()
  End Sub

  ''' <summary>Validates the active control, so that its value reaches the data.</summary>
  Public Function ValidaLastControl() As Boolean
    Return Me.Validate()
  End Function

  Private bChiuso As Boolean
  Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
    bChiuso = True
    MyBase.OnFormClosed(e)
  End Sub

  ''' <summary>Shows what the entity reports: TipoEvento "ERROR" as an error, anything else as information; a
  ''' dialog already closed (still attached to the shared entity) shows nothing.</summary>
  Public Overridable Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
    If e.Message = "" OrElse bChiuso OrElse IsDisposed Then Return
    If e.TipoEvento.ToUpper = "ERROR" Then oApp.MsgBoxErr(e.Message) Else oApp.MsgBoxInfo(e.Message)
  End Sub

  ''' <summary>The report's selection formula and the module's filter, joined.</summary>
  Public Function CrpeResolveFormula(ByVal oForm As Object, ByVal strFormula As Object, ByVal strWhere As String) As String
    Dim s As String = CLN__STD.NTSCStr(strFormula)
    Return If(s = "", strWhere, "(" & s & ") AND (" & strWhere & ")")
  End Function

  Public Sub NTSProcessStart(ByVal strFile As String, ByVal strArgs As String)
    CLN__STD.NTSProcessStart(strFile, strArgs)
  End Sub
End Class

''' <summary>The designers' tooltip controllers (frmPopup, frmAuto): their appearance only.</summary>
Public Class NTSToolTipController
  Public ReadOnly Appearance As New NTSToolTipAppearance
End Class

Public Class NTSToolTipAppearance
  Public BackColor As Color
  Public GradientMode As Drawing2D.LinearGradientMode
  Public ReadOnly Options As New NTSToolTipAppearanceOptions
End Class

Public Class NTSToolTipAppearanceOptions
  Public UseBackColor As Boolean
  Public UseImage As Boolean
End Class
