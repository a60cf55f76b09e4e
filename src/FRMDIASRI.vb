' A dialog collects the settings for handling a telematic submission receipt: the first part of
' the submission protocol, the path of the receipt file, and two S/N flags for renumbering the
' protocol's second part and for splitting into several receipts. Init stores the menu,
' application and company before the components are built, and Load then configures the controls.
' Only Ok copies the values into the shared CLEDIGEDI entity and clears bAsriAnnullato. Any other
' way of closing leaves the flag True, so the caller checks it before using the entity's values.
Option Strict Off
Option Explicit On
Imports SytaVan.CLN__STD
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.IO

Partial Public Class FRMDIASRI
  Inherits FRM__CHIL
    ''' <summary>
    ''' The entity that receives the chosen values, assigned by InitEntity. Ok, Apri and the file
    ''' zoom all dereference it, so InitEntity must run before any of them.
    ''' </summary>
    Public oCleGedi As CLEDIGEDI
    Public oCallParams As CLE__CLDP
    'Gestione utente se ha annullato 
	Public bAsriAnnullato As Boolean

   
    Public Overridable Sub InitControls()
        ' The control setup is bracketed by InitControlsBeginEndInit False and True. The closing
        ' True call also runs when a setting throws, because the Catch handles the error.
        InitControlsBeginEndInit(Me, False)
        Try

            ' The protocol field accepts at most 17 characters and the file path at most 255.
            edProtocollo.NTSSetParam(oMenu, oApp.Tr(Me, 129975395529896118, "Protocollo invio telematico (prima parte)"), 17, True)
            edFileric.NTSSetParam(oMenu, oApp.Tr(Me, 129975395529896117, "File ricevuta telematico"), 255, True)

            ' The checkboxes store "S" when checked and "N" when not.
            Me.ckRinumera.NTSSetParam(oMenu, oApp.Tr(Me, 130130990049470313, "Rinumera 2a parte protocollo"), "S", "N")
            Me.ckSpezza.NTSSetParam(oMenu, oApp.Tr(Me, 130130990049470312, "Spezza in più ricevute"), "S", "N")

            edFileric.NTSForzaVisZoom = True

            ' The script hook runs last, after every field has been configured.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch exc As Exception
            CLN__STD.GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub
	Public Overridable Sub InitEntity(ByRef cleGedi As CLEDIGEDI)
        oCleGedi = cleGedi
        ' The form subscribes to the entity's RemoteEvent for as long as the entity is held.
        AddHandler oCleGedi.RemoteEvent, New NTSEventHandler(AddressOf GestisciEventiEntity)

    End Sub
	Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param


        ' An empty Ditta argument falls back to the application's current company.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta

        End If

        GctlTipoDoc = ""

        InitializeComponent()
        ' The designer size becomes the smallest size the window can be shrunk to.
        Me.MinimumSize = Me.Size

        Return True
    End Function
    Public Overridable Sub edFileric_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edFileric.Validated

        Try

            ' A non-blank path to a missing file shows an error and restores the previous value. A
            ' blank or whitespace-only entry such as "  " is accepted and stored as "".
            If Not System.IO.File.Exists(Me.edFileric.Text) And Trim(Me.edFileric.Text) <> "" Then
                Call oApp.MsgBoxErr(oApp.Tr(Me, 130131045378332681, "File non trovato."))
                Me.edFileric.Text = Me.edFileric.OldEditValue.ToString
                Exit Sub
            End If
            If Trim(Me.edFileric.Text) = "" Then
                Me.edFileric.Text = ""
            End If

        Catch exc As Exception
            CLN__STD.GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub
    Public Overridable Sub cmdApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApri.Click
        Try

            ' Any edit still pending in the focused field is validated before the file is opened.
            ValidaLastControl()
            oCleGedi.AvviaFile(Me.edFileric.Text)
        Catch exc As Exception
            CLN__STD.GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub
    '----------------------------------------------
    '   Click del pulsante Ok
    '---------------------------------------------
    Public Overridable Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        Try
            ValidaLastControl()

            ' A whitespace-only protocol counts as empty, so it is rejected and cleared, and the
            ' dialog stays open.
            If Trim(Me.edProtocollo.Text) = "" Then
                Call oApp.MsgBoxErr(oApp.Tr(Me, 129972761644892598, "Protocollo invio telematico obbligatorio."))
                Me.edProtocollo.Text = ""
                Exit Sub
            End If
            If Me.ckRinumera.Checked = True Then
                ' Answering No leaves the dialog open and writes nothing to the entity.
                If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644894920, "Si conferma la decisione di rinumerare la 2a parte del protocollo invio?" & vbCrLf & _
                                                                                  "In tale caso si consiglia di procedere ad una sua verifica.")) = DialogResult.No Then
                    Exit Sub

                End If

            End If
            ' This is the only place where the entity's fields are set and the cancelled flag
            ' becomes False.
            oCleGedi.strAsriProtocollo = Me.edProtocollo.Text
            oCleGedi.bAsriRinumera = Me.ckRinumera.Checked
            oCleGedi.strAsriFileric = Me.edFileric.Text
            oCleGedi.bAsriSpezza = Me.ckSpezza.Checked
            bAsriAnnullato = False

            Me.Close()
        Catch exc As Exception
            CLN__STD.GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub
    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        bAsriAnnullato = True
        Me.Close()
    End Sub
    Public Overridable Sub FRMDIASRI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitControls()
            ' The dialog starts out marked as cancelled, so closing through the window frame reads
            ' the same as Annulla.
            bAsriAnnullato = True
            Me.edProtocollo.Text = ""
            Me.edFileric.Text = ""
            GctlSetRoules()
            GctlApplicaDefaultValue(False)

        Catch exc As Exception
            CLN__STD.GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub
    Public Overridable Sub FRMDIASRI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' Only F5 with no Ctrl, Alt or Shift held triggers the zoom.
            If e.KeyCode = Keys.F5 And e.Control = False And e.Alt = False And e.Shift = False Then
                RecordZoom()

                e.Handled = True

            End If

        Catch exc As Exception
            CLN__STD.GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub
    Public Overridable Sub RecordZoom()


        Try

            ' When the receipt-file field has focus, F5 opens a file picker. Any other field gets
            ' the standard zoom.
            If edFileric.Focused() Then
                OpenFileDialog1.CheckFileExists = True
                OpenFileDialog1.ShowReadOnly = False
                OpenFileDialog1.ShowHelp = False

                OpenFileDialog1.DefaultExt = "*.*"
                OpenFileDialog1.Title = "Selezione file ricevuta telematico"

                OpenFileDialog1.Filter = "Documenti PDF (*.pdf)|*.pdf|" & "Tutti i files (*.*)|*.*"

                ' The picker opens in the entity's strPathDic directory.
                OpenFileDialog1.InitialDirectory = Me.oCleGedi.strPathDic
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.oMenu = Me.oMenu

                OpenFileDialog1.ShowDialog()
                ' A dismissed picker returns an empty name, which leaves the field unchanged. A
                ' chosen path is written directly and is checked again when the field is
                ' validated.
                If OpenFileDialog1.FileName.Trim = "" Then Exit Sub
                Me.edFileric.Text = OpenFileDialog1.FileName
                Exit Sub
            End If
            NTSCallStandardZoom()
            Exit Sub


        Catch exc As Exception
            CLN__STD.GestError(exc, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

End Class
