' Declares the form's control fields and its Init function, which must run before any of those
' controls exist. Init stores the menu, its application object and the call parameters, then sets
' DittaCorrente from the Ditta argument or the application's value. It then resets GctlTipoDoc,
' builds the controls and fixes the form's minimum size.
Partial Public Class FRMDIGETE
    Inherits FRM__CHIL

    ''' <summary>
    ''' Declared WithEvents so that handlers with Handles clauses on these controls attach whenever
    ''' a control object is assigned to the field.
    ''' </summary>
    Public WithEvents ckInviaEmail As NTSCheckBox
    Public WithEvents edEmail2 As NTSTextBoxStr
    Public WithEvents Label45 As NTSLabel
    Public WithEvents edEmail1 As NTSTextBoxStr
    Public WithEvents Label44 As NTSLabel
    Public WithEvents edB35 As NTSTextBoxData
    Public WithEvents edB56 As NTSTextBoxData
    Public WithEvents FolderBrowserDialog1 As NTSFolderBrowserDialog
    Public WithEvents Line3 As NTSLabel
    Public WithEvents Line2 As NTSLabel
    Public WithEvents pnTab2 As NTSPanel
    Public WithEvents ckSelTab As NTSCheckBox
    Public WithEvents Label26 As NTSLabel
    Public WithEvents fmFrame4 As NTSGroupBox
    Public WithEvents edB48 As NTSTextBoxData
    Public WithEvents edB50 As NTSTextBoxStr
    Public WithEvents LabelB50 As NTSLabel
    Public WithEvents LabelB49 As NTSLabel
    Public WithEvents edB49 As NTSTextBoxStr
    Public WithEvents LabelB48 As NTSLabel
    Public WithEvents edB46 As NTSTextBoxStr
    Public WithEvents LabelB46 As NTSLabel
    Public WithEvents edB45 As NTSTextBoxStr
    Public WithEvents LabelB45 As NTSLabel
    Public WithEvents LabelB42 As NTSLabel
    Public WithEvents cbB42 As NTSComboBox
    Public WithEvents edB41 As NTSTextBoxStr
    Public WithEvents LabelB41 As NTSLabel
    Public WithEvents fmFrame5 As NTSGroupBox
    Public WithEvents opB47_1 As NTSRadioButton
    Public WithEvents opB47_0 As NTSRadioButton
    Public WithEvents pn2Tab3 As NTSPanel
    Public WithEvents ckStampaModello As NTSCheckBox
    Public WithEvents fmFrame9 As NTSGroupBox
    Public WithEvents pnPulsanti As NTSPanel
    Public WithEvents Label1 As NTSLabel
    Public WithEvents NtsLabel1 As NTSLabel
    Public WithEvents Line4 As NTSLabel
    Public WithEvents edB2 As NTSTextBoxStr
    Public WithEvents LabelB2 As NTSLabel
    Public WithEvents pn3Tab1 As NTSPanel
    Public WithEvents edB38 As NTSTextBoxStr
    Public WithEvents LabelB38 As NTSLabel
    Public WithEvents LabelPersonaNonFisica As NTSLabel
    Public WithEvents LabelB50bis As NTSLabel
    Public WithEvents ckZipFile As NTSCheckBox
    Public WithEvents ckB59 As NTSCheckBox
    Public WithEvents edB20 As NTSTextBoxStr
    Public WithEvents lbB20 As NTSLabel
    Public WithEvents ckB47 As NTSCheckBox
    Public WithEvents pn1BisTab3 As NTSPanel
    Public WithEvents fmQuadroA As NTSGroupBox
    Public WithEvents NtsButton1 As NTSButton
    Public WithEvents ckB50 As NTSCheckBox
    Public WithEvents ckB54 As NTSCheckBox
    Public WithEvents ckB53 As NTSCheckBox
    Public WithEvents ckB52 As NTSCheckBox
    Public WithEvents ckB51 As NTSCheckBox
    Public WithEvents ckB49 As NTSCheckBox

#Region " Codice generato da Progettazione Windows Form "
    ''' <summary>
    ''' Menu and Param are passed ByRef but only read here; oMenu and oCallParams keep the
    ''' references.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        ' oApp is reached through the menu, so a Nothing Menu throws here before anything else is
        ' set.
        oApp = oMenu.App
        oCallParams = Param
        ' An empty Ditta, which is the default, falls back to oApp.Ditta: Init(m, p) takes the
        ' application's value, while Init(m, p, "X") sets "X".
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        GctlTipoDoc = ""

        InitializeComponent()
        ' Read after InitializeComponent so the designed size, not the default form size, becomes
        ' the floor; the form can grow but never shrink below its layout.
        Me.MinimumSize = Me.Size

        ' Always True; Init fails only by throwing an exception.
        Return True
    End Function
#End Region
End Class
