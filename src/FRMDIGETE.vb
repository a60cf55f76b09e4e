' Declares the controls and shared state of a child form derived from FRM__CHIL, together with its
' Dispose override. The controls sit in WithEvents fields and are grouped under a three-page tab
' control, with panels and group boxes holding labels, paired radio buttons and string text boxes.
' Besides the controls, public fields hold two helper objects, three Boolean flags and an output
' string.
#Region "Imports"
Imports SytaVan.CLN__STD
Imports SytaVan.CLDP__PAGEFORMULA
#End Region

Partial Public Class FRMDIGETE
  Inherits FRM__CHIL

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets handlers bind to these controls through Handles clauses, and Public lets other
  ''' code reach each control directly.
  ''' </summary>
  Public WithEvents cmdOk As SytaVan.NTSButton
  Public WithEvents cmdAnnulla As SytaVan.NTSButton
  Public WithEvents tsDati As SytaVan.NTSTabControl
  Public WithEvents NtsTabPage1 As SytaVan.NTSTabPage
  Public WithEvents NtsTabPage2 As SytaVan.NTSTabPage
  Public WithEvents NtsTabPage3 As SytaVan.NTSTabPage
  Public WithEvents LabelB27 As SytaVan.NTSLabel
  Public WithEvents pn1Tab1 As SytaVan.NTSPanel
  Public WithEvents LabelB31 As SytaVan.NTSLabel
  Public WithEvents fmFrame2 As SytaVan.NTSGroupBox
  Public WithEvents opA4_1 As SytaVan.NTSRadioButton
  Public WithEvents opA4_0 As SytaVan.NTSRadioButton
  Public WithEvents edB31 As SytaVan.NTSTextBoxStr
  Public WithEvents edB27 As SytaVan.NTSTextBoxStr
  Public WithEvents LabelB29 As SytaVan.NTSLabel
  Public WithEvents edB29 As SytaVan.NTSTextBoxStr
  Public WithEvents pn2Tab1 As SytaVan.NTSPanel
  Public WithEvents LabelB37 As SytaVan.NTSLabel
  Public WithEvents edB37 As SytaVan.NTSTextBoxStr
  Public WithEvents edB36 As SytaVan.NTSTextBoxStr
  Public WithEvents edB32 As SytaVan.NTSTextBoxStr
  Public WithEvents fmFrame3 As SytaVan.NTSGroupBox
  Public WithEvents opB34_1 As SytaVan.NTSRadioButton
  Public WithEvents opB34_0 As SytaVan.NTSRadioButton
  Public WithEvents LabelB37bis As SytaVan.NTSLabel
  Public WithEvents LabelB36 As SytaVan.NTSLabel
  Public WithEvents LabelB35 As SytaVan.NTSLabel
  Public WithEvents LabelB32 As SytaVan.NTSLabel
  Public WithEvents LabelPersonaFisica As SytaVan.NTSLabel
  Public WithEvents LabelB33 As SytaVan.NTSLabel
  Public WithEvents edB33 As SytaVan.NTSTextBoxStr
  Public WithEvents pn1Tab3 As SytaVan.NTSPanel
  Public WithEvents edB52 As SytaVan.NTSTextBoxStr
  Public WithEvents LabelB52 As SytaVan.NTSLabel
  Public WithEvents LabelB56 As SytaVan.NTSLabel
  Public WithEvents fmFrame7 As SytaVan.NTSGroupBox
  Public WithEvents cmdPath As SytaVan.NTSButton
  Public WithEvents edPath As SytaVan.NTSTextBoxStr
  Public WithEvents fmFrame8 As SytaVan.NTSGroupBox

  ' classe per dati xml
  Public oCleGedi As CLEDIGEDI

  ' classe lanciata da START
  Public oCallParams As CLE__CLDP
  ''' <summary>
  ''' This field has no initializer, so Visual Basic starts it at False.
  ''' </summary>
  Public bGeteAnnullato As Boolean
  Public bOnLoading As Boolean = False
  Public bPersonaFisica As Boolean = False
  ''' <summary>
  ''' This starts as an empty string rather than Nothing, so it can be concatenated or measured
  ''' before anything is assigned to it.
  ''' </summary>
  Public strOut As String = ""

  ''' <summary>
  ''' This attribute makes the debugger step over the constructor.
  ''' </summary>
  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
  End Sub

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' When disposing is False (the finalizer path), managed objects must not be touched, and
    ' components may still be Nothing, so both conditions are checked.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    ' This runs last and unconditionally, so the base form releases its own resources even when
    ' components is Nothing.
    MyBase.Dispose(disposing)
  End Sub

End Class
