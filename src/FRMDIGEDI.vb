' Declares the state of a child form derived from FRM__CHIL: fixed module flag values exposed
' through read-only properties, the toolbar and dock controls, and shared fields for a CLEDIGEDI
' object, call parameters, a dataset with its binding source, and output-file bookkeeping. The
' class is partial, and only construction and disposal are defined here. Every field is public, so
' any code holding the form can read and set them directly.
Imports DevExpress.XtraBars

Imports SytaVan.CLN__STD
Imports SytaVan.CLE__STD
Imports SytaVan.CLN_CFG
Imports SytaVan.CLN_CFG_ANAGRAFICA
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLN__CNTX
Imports SytaVan.CLNfrmDSLIS
Imports System.IO
Imports System.Data.SqlClient
Imports BNDIGEDI

Imports PdfSharp

Partial Public Class FRMDIGEDI
  Inherits FRM__CHIL

#Region " Parametri modulo"
  ''' <summary>
  ''' Each flag pair below is a private field set at declaration with a read-only property over it,
  ''' so callers can read the values but never change them; all but ModuliSup start at zero.
  ''' </summary>
  Private Moduli_P As Integer = 0
  Public ReadOnly Property Moduli() As Integer
    Get
      Return (Moduli_P)
    End Get
  End Property

  Private ModuliExt_P As Integer = 0
  Public ReadOnly Property ModuliExt() As Integer
    Get
      Return (ModuliExt_P)
    End Get
  End Property

  Private ModuliSup_P As Integer = &H200000      'NTS_ChildForm.CheckFinestra
  Public ReadOnly Property ModuliSup() As Integer
    Get
      Return (ModuliSup_P)
    End Get
  End Property

  Private ModuliSupExt_P As Integer = 0
  Public ReadOnly Property ModuliSupExt() As Integer
    Get
      Return (ModuliSupExt_P)
    End Get
  End Property

  Private ModuliPtn_P As Integer = 0
  Public ReadOnly Property ModuliPtn() As Integer
    Get
      Return (ModuliPtn_P)
    End Get
  End Property

  Private ModuliPtnExt_P As Integer = 0
  Public ReadOnly Property ModuliPtnExt() As Integer
    Get
      Return (ModuliPtnExt_P)
    End Get
  End Property
#End Region

  ''' <summary>
  ''' Only dcDich is created with the form, while oCleGedi, oCallParams and dsDich stay Nothing
  ''' until assigned, so they must not be used before that.
  ''' </summary>
  Public oCleGedi As CLEDIGEDI
  Public oCallParams As CLE__CLDP
  Public dsDich As DataSet
  Public dcDich As New BindingSource
  Public nStato As Integer

#Region " Codice generato dal Progettazione Windows Form"

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' The container is released only on an explicit dispose and only if it was ever created; base
    ' disposal runs afterwards in both cases.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Richiesto da Progettazione Windows Form
  Private components As System.ComponentModel.IContainer

  'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
  'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
  Public WithEvents NtsBarManager1 As NTSBarManager
  Public WithEvents tlbMain As NTSBar
  Public WithEvents tlbApri As NTSBarButtonItem
  Public WithEvents tlbRipristina As NTSBarButtonItem
  Public WithEvents tlbRecordSalva As NTSBarButtonItem
  Public WithEvents tlbRecordRipristina As NTSBarButtonItem
  Public WithEvents tlbRecordCancella As NTSBarButtonItem
  Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
  Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
  Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
  Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
  Public WithEvents tlbGuida As NTSBarButtonItem
  Public WithEvents tlbEsci As NTSBarButtonItem
  Public WithEvents tlbStrumenti As NTSBarSubItem
  Public WithEvents tlbCancellaTutto As NTSBarMenuItem
  Public WithEvents tlbDeselezionaTutto As NTSBarMenuItem
  Public WithEvents tlbSelezionaTutto As NTSBarMenuItem
  Public WithEvents tlbImposta As NTSBarMenuItem
  Public WithEvents tlbGenera As NTSBarButtonItem
  Public WithEvents tlbStampante As NTSBarButtonItem
  Public WithEvents tlbVideo As NTSBarButtonItem
  Public WithEvents tlbAzzeradati As NTSBarMenuItem
  Public WithEvents tlbAggiornadati As NTSBarMenuItem
  Public WithEvents tlbMovimenti As NTSBarButtonItem
  ''' <summary>
  ''' Only OpenFileDialog1 is created at declaration; the other WithEvents controls above stay
  ''' Nothing until assigned.
  ''' </summary>
  Public WithEvents OpenFileDialog1 As New NTSOpenFileDialog

#End Region

  ''' <summary>
  ''' lw1 starts as Nothing, so a writer has to be opened before any write; the file names start
  ''' empty and the counters at zero.
  ''' </summary>
  Public lw1 As System.IO.StreamWriter = Nothing
  Public strNomFile As String = ""
  Public strNomFileZip As String = ""
  Public nNumeroRighePerFile As Integer = 0
  Public strRiga As String = ""
  Public nCountRecordB As Integer = 0

End Class
