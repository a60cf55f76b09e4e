' Collects the parameters for generating declarations, either for one customer or supplier account
' or for a selection list, and passes them in a single call to the CLEDIGEDI entity's
' GeneraDichint. Init must run first, because it stores the menu, application and company and
' builds the controls. InitEntity must run before the form loads, because InitControls and the
' Load handler both read oCleGedi.bSediCliente to choose between the customer and supplier wording
' and lookups. The option handlers keep the dependent fields consistent, and CheckSelection guards
' the Procedi button. bGeneAnnullato tells the caller whether generation actually ran once the
' form has closed.
#Region " IMPORTS "

Imports BEMenu
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__STD
#End Region ' IMPORTS


Public Class FRMDIGENE
    Inherits SytaVan.FRM__CHIL

#Region " Dichiarazioni Variabili "

    ''' <summary>
    ''' Business entity shared with the caller. It supplies the customer/supplier switch, the
    ''' reference year (nSediAnno) and the default exemption code, and it performs the lookups and
    ''' the generation itself.
    ''' </summary>
    Public oCleGedi As CLEDIGEDI
    ''' <summary>
    ''' Call parameters received by Init and kept for the lifetime of the form.
    ''' </summary>
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' Result flag read after the form closes. Load sets it to True, and only a GeneraDichint call
    ''' that completes without an exception sets it to False. Closing the window in any other way,
    ''' including Annulla, leaves it True.
    ''' </summary>
    Public bGeneAnnullato As Boolean

#End Region ' Dichiarazioni Variabili 

#Region " Codice generato da Progettazione Windows Form "

    ''' <summary>
    ''' Configures every input with its translated caption and parameters, inside a begin/end init
    ''' pair. Any exception goes to GestError so that the form can still finish initialising.
    ''' </summary>
    Public Overridable Sub InitControls()

        ' The False/True pair around the Try brackets all the NTSSetParam calls. The closing call
        ' sits after the Try so that it still runs when an exception was caught.
        Me.InitControlsBeginEndInit(Me, False)
        Try
            Me.opSingola.NTSSetParam(Me.oMenu, oApp.Tr(Me, 129979026448096133, "Operazione Singola"), "S")
            Me.opFinoimporto.NTSSetParam(Me.oMenu, oApp.Tr(Me, 129979026448096132, "Fino ad importo"), "S")
            Me.opPeriodica.NTSSetParam(Me.oMenu, oApp.Tr(Me, 129979026448096139, "Periodica"), "S")
            Me.edDatdic.NTSSetParam(oMenu, oApp.Tr(Me, 130130971822791163, "Data di emissione"), False)
            Me.edDatainval.NTSSetParam(oMenu, oApp.Tr(Me, 130130971822791169, "Data di inizio validità"), False)
            Me.edScaddic.NTSSetParam(oMenu, oApp.Tr(Me, 130130971822478661, "Data di scadenza"), False)
            Me.opListasel.NTSSetParam(Me.oMenu, oApp.Tr(Me, 129979026448096137, Me.opListasel.Text), "S")
            Me.opCodice.NTSSetParam(Me.oMenu, oApp.Tr(Me, 129979026448095137, Me.opCodice.Text), "S")
            Me.opDescrizione.NTSSetParam(Me.oMenu, oApp.Tr(Me, 129979026438096138, Me.opDescrizione.Text), "S")
            Me.opSingoloforn.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096138, Me.opSingoloforn.Text), "S")
            ' The selection-list code uses the caption of opSingoloforn as its label text.
            Me.edCodlsel.NTSSetParamTabe(Me.oMenu, oApp.Tr(Me, 130130971820916151, Me.opSingoloforn.Text), 198)
            ' The account lookup table depends on whether the entity works on the customer side or
            ' the supplier side. The caption is chosen to match.
            If Me.oCleGedi.bSediCliente = True Then
                Me.edConto.NTSSetParamTabe(Me.oMenu, oApp.Tr(Me, 130130971821384904, "Cod. Cliente"), 4)
            Else
                Me.edConto.NTSSetParamTabe(Me.oMenu, oApp.Tr(Me, 130130971821384905, "Cod. Fornitore"), 5)
            End If
            Me.edDesmerce.NTSSetParam(oMenu, oApp.Tr(Me, 129845870849091752, "Descr. merce"), 100, True)
            Me.edDescr.NTSSetParam(oMenu, oApp.Tr(Me, 129845870849091753, "Descr. operazione"), 0)
            Me.edImporto.NTSSetParam(Me.oMenu, oApp.Tr(Me, 128371099106946000, "Importo massimo"), "#,##0.00", 12, 0, 999999999999D)
            Me.edNumcliente.NTSSetParam(oMenu, oApp.Tr(Me, 129845870849091759, "Numero dichiarazione del cliente"), 16, True)
            Me.edDatcliente.NTSSetParam(oMenu, oApp.Tr(Me, 130130971822791179, "Data dichiarazione del cliente"), True)
            Me.ckDichcorrente.NTSSetParam(oMenu, oApp.Tr(Me, 130130990049470317, "Aggiorna 'Dati sulla dichiarazione corrente'"), "S", "N")
            Me.ckEsenzione.NTSSetParam(oMenu, oApp.Tr(Me, 130130971820291149, "Aggiorna 'Cod. Esenzione IVA'"), "S", "N")
            Me.edCodese.NTSSetParamTabe(oMenu, oApp.Tr(Me, 130130971821384909, "Cod. Esenzione IVA"), 110)
            ' Gives the scripting layer a hook after the standard setup has finished.
            Me.NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        Me.InitControlsBeginEndInit(Me, True)

    End Sub
#End Region

    ''' <summary>
    ''' Stores the entity and subscribes to its RemoteEvent. Call it once, before the form loads.
    ''' Each extra call adds another handler.
    ''' </summary>
    Public Overridable Sub InitEntity(ByRef cleGedi As CLEDIGEDI)

        Me.oCleGedi = cleGedi
        AddHandler oCleGedi.RemoteEvent, AddressOf GestisciEventiEntity

    End Sub


    ''' <summary>
    ''' Stores menu, application and call parameters, picks the company, then builds the designer
    ''' controls. It always returns True.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        Me.oMenu = Menu
        Me.oApp = oMenu.App
        Me.oCallParams = Param


        ' An empty Ditta falls back to the application's current company.
        If Ditta <> "" Then
            Me.DittaCorrente = Ditta
        Else
            Me.DittaCorrente = oApp.Ditta
        End If

        Me.GctlTipoDoc = ""

        Me.InitializeComponent()
        ' Fixes the designer size as the smallest size the user can shrink the form to. This is
        ' only possible after InitializeComponent has set Size.
        MinimumSize = Size

        Return True

    End Function

    ''' <summary>
    ''' Prepares the initial state. It configures the controls, labels them for customers or
    ''' suppliers, fills default dates and codes, and restores the last sort choice. It then runs
    ''' the option handlers by hand so that the enabled states match the starting values.
    ''' </summary>
    Public Overridable Sub FRMDIGENE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strOrdine As String

        Try
            InitControls()

            ' The form starts out as cancelled. Only a successful Procedi clears this flag.
            bGeneAnnullato = True

            If (oCleGedi.bSediCliente) = True Then
                Me.opListasel.Text = "Lista selezionata clienti"
                Me.opSingoloforn.Text = "Singolo cliente"
                ' On the customer side the declaration number and date are handed to
                ' GctlSetVisEnab. On the supplier side they are disabled outright, and
                ' CheckSelection then does not require them.
                Me.GctlSetVisEnab(Me.edNumcliente, False)
                Me.GctlSetVisEnab(Me.edDatcliente, False)
                Me.fmAggiornamento.Text = "Aggiornamento dati in anagrafica cliente:"
            Else
                Me.opListasel.Text = "Lista selezionata fornitori"
                Me.opSingoloforn.Text = "Singolo fornitore"
                Me.edNumcliente.Enabled = False
                Me.edDatcliente.Enabled = False
                Me.fmAggiornamento.Text = "Aggiornamento dati in anagrafica fornitore:"
            End If

            Me.edDatdic.Text = Now.ToShortDateString
            Me.edDatainval.Text = Now.ToShortDateString
            ' Invoked directly so that the Periodica defaults, such as the year-end expiry, are
            ' applied even if no CheckedChanged event fires at load.
            Me.opPeriodica_CheckedChanged(sender, e)

            Me.edDatcliente.Text = ""
            Me.edCodlsel.Text = "0"

            ' The value is read from the same "opCodice" key that cmdProcedi_Click saves: "-1"
            ' means sort by code, "0" means sort by description. When nothing has been saved, the
            ' default "-1" selects code.
            strOrdine = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "opCodice", "-1", " ", "-1")
            If (strOrdine = "-1") Then Me.opCodice.Checked = True
            If (strOrdine = "0") Then Me.opDescrizione.Checked = True

            Me.edConto.Text = "0"
            Me.edDescr.Text = ""
            Me.edImporto.Text = "0"

            ' These run after edCodlsel and edConto have been reset to "0", so that the enabled
            ' state of the list and account fields follows the option buttons.
            Me.opListasel_CheckedChanged(sender, e)
            Me.opSingoloforn_CheckedChanged(sender, e)

            ' Loads the entity's default exemption code before syncing the checkbox. When the box
            ' is unchecked, the handler writes the same code back and locks the field.
            Me.edCodese.Text = oCleGedi.strCodese
            Me.ckEsenzione_CheckedChanged(sender, e)

            Me.GctlSetRoules()
            Me.GctlApplicaDefaultValue(False)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", Me.oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    ''' <summary>
    ''' Validates the form, stores the exemption code and sort order both on the entity and as
    ''' recent settings, then asks the entity to generate. The form closes only after the generation
    ''' call returns without an exception.
    ''' </summary>
    Public Overridable Sub cmdProcedi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click

        Dim bPeriodica As Boolean

        Try
            bPeriodica = False
            ' Runs validation on the control that still has focus, so that its Validated handler
            ' updates the text before it is read below.
            ValidaLastControl()

            ' An invalid selection keeps the form open with focus on the offending field. Nothing
            ' is saved.
            If (Me.CheckSelection()) = False Then Return

            'Salvataggio parametri di default
            oCleGedi.strCodese = Me.edCodese.Text
            oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "Codese", Me.edCodese.Text, " ", "NS.", "SSS", "...")
            ' The sort order is encoded as "-1" for code and "0" for description, the same
            ' encoding that Load reads back.
            oCleGedi.strGeneOrdine = CStr(IIf(Me.opCodice.Checked = True, "-1", "0"))
            oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "opCodice", CStr(IIf(Me.opCodice.Checked = True, "-1", "0")), " ", "NS.", "SSS", "...")

            ' The declaration type is sent as a string: "1" for single operation, "2" for up to an
            ' amount, and "3" otherwise, which is the periodic option. For example, with
            ' opFinoimporto checked, the first IIf fails and the inner one yields "2". Empty
            ' numeric or date text is converted through the NTSC helpers.
            Me.oCleGedi.GeneraDichint( _
                                                 Me.opListasel.Checked, _
                                                 NTSCInt(Me.edCodlsel.Text), _
                                                 Me.opSingoloforn.Checked, _
                                                 NTSCInt(Me.edConto.Text), _
                                                 NTSCStr(IIf(Me.opSingola.Checked = True, "1", IIf(Me.opFinoimporto.Checked = True, "2", "3"))), _
                                                 NTSCDate(Me.edDatdic.Text), _
                                                 NTSCDate(Me.edDatainval.Text), _
                                                 NTSCDate(Me.edScaddic.Text), _
                                                 Me.edDescr.Text, _
                                                 NTSCDec(Me.edImporto.Text), _
                                                 Me.edNumcliente.Text, _
                                                 Me.edDatcliente.Text, _
                                                 bPeriodica, _
                                                 Me.ckDichcorrente.Checked, _
                                                 Me.ckEsenzione.Checked, _
                                                 NTSCInt(Me.edCodese.Text), _
                                                 Me.edDesmerce.Text)

            ' bPeriodica is reset to False before the call. If it is True afterwards, subjects
            ' were skipped because a periodic declaration already existed for them in the year,
            ' and the user is told so.
            If bPeriodica = True Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 129972761644892598, "ATTENZIONE" & vbCrLf & "Sono stati selezionati dei soggetti per i quali esisteva già una dichiarazione di tipo 'periodica' nell'anno selezionato." & vbCrLf & "Tali soggetti sono stati scartati dalla generazione."))
            End If

            ' Cleared only here, after generation, so that the caller can tell that the run
            ' completed.
            bGeneAnnullato = False
            Me.Close()

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Closes the form without generating and marks the run as cancelled.
    ''' </summary>
    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click


        bGeneAnnullato = True
        Me.Close()


    End Sub

    ''' <summary>
    ''' Alt+F1 without Ctrl opens the description in the enlarged editor. The key is marked handled
    ''' only when that succeeds.
    ''' </summary>
    Public Overridable Sub edDescr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edDescr.KeyDown
        ' legge e conferma contenuto nel form esterno
        If e.Alt = True And e.Control = False And e.KeyCode = Keys.F1 Then
            If Me.EsplodiCella(edDescr, lbDescr) Then
                e.Handled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens BigBox on the text of the given memo box and writes the result back into the box. It
    ''' returns False only when an exception occurs, after showing its message.
    ''' </summary>
    Public Overridable Function EsplodiCella(ByVal edTextBox As NTSMemoBox, ByVal lbLabel As NTSLabel) As Boolean
        ' ------------------------------------------------------------------
        ' Copia contenuto dell'oggetto TextBox nella system-mask di input
        ' legge e conferma contenuto nel form esterno
        ' ------------------------------------------------------------------
        Dim strIn As String
        ' A disabled memo box opens the editor as read-only, and its text then comes back
        ' unchanged.
        Dim bReadOnly As Boolean
        ' Passed as False, so BigBox accepts an empty text without asking for confirmation.
        Dim bConfermEmptyOut As Boolean

        strIn = ""
        bReadOnly = False
        bConfermEmptyOut = False

        Try

            strIn = edTextBox.Text
            bReadOnly = Not edTextBox.Enabled
            edTextBox.Text = Me.BigBox(strIn, lbLabel.Text, edTextBox.nMaxLen, edTextBox.bAllowNull, bReadOnly, bConfermEmptyOut)
            EsplodiCella = True
        Catch e As Exception
            oApp.MsgBoxErr(oApp.Tr(Me, 129845871274372695, "Errore in NTSEsplodiCella: |" & e.Message & "|"))
            EsplodiCella = False
        End Try

    End Function

    ''' <summary>
    ''' Builds a modal 600x400 child form at run time with a filling memo and a bottom hint label,
    ''' then shows it. It returns the edited text, or strIn when the editor is read-only, when an
    ''' empty exit is refused, or when the failure happens before the dialog closes. Every control
    ''' it created is disposed before it returns.
    ''' </summary>
    Public Overridable Function BigBox(ByVal strIn As String, ByVal strCaptionForm As String, ByVal nMaxLen As Integer, ByVal bAllowNull As Boolean, ByVal bReadOnly As Boolean, ByVal bConfermEmptyOut As Boolean) As String
        ' -------------------------------------------------------------------------------------
        ' Apro una finestra modale di input per immettere dati
        ' -------------------------------------------------------------------------------------

        Dim frmSys_Std As FRM__CHIL
        Dim lblvSys_Std As NTSLabel
        Dim edtSys_Std As NTSMemoBox
        Dim edxSys_Std As NTSTextBoxStr

        Dim pnlFillS As NTSPanel
        Dim pnlBottS As NTSPanel

        Dim strOut As String

        ' strOut starts as the input, so every path that does not accept the edit returns the
        ' original text.
        strOut = strIn
        frmSys_Std = New FRM__CHIL
        lblvSys_Std = New NTSLabel
        edtSys_Std = New NTSMemoBox
        edxSys_Std = New NTSTextBoxStr

        pnlFillS = New NTSPanel
        pnlBottS = New NTSPanel

        Try

            ' Implementazione a contenitori
            pnlFillS.Parent = frmSys_Std
            pnlBottS.Parent = frmSys_Std

            ' The bottom panel is only as tall as the label it holds. The memo fills the rest of
            ' the form.
            pnlBottS.Height = lblvSys_Std.Height
            pnlBottS.Dock = DockStyle.Bottom
            pnlFillS.Dock = DockStyle.Fill

            frmSys_Std.oMenu = oMenu
            frmSys_Std.oApp = oApp
            ' The dialog runs under "*" rather than the caller's company.
            frmSys_Std.DittaCorrente = "*"

            ' Dimensiono in run-time
            frmSys_Std.StartPosition = FormStartPosition.CenterScreen

            lblvSys_Std.Parent = pnlBottS
            edtSys_Std.Parent = pnlFillS
            frmSys_Std.ShowInTaskbar = False
            frmSys_Std.MinimizeBox = False

            frmSys_Std.Text = strCaptionForm
            frmSys_Std.Height = 400
            frmSys_Std.Width = 600
            lblvSys_Std.TextAlign = ContentAlignment.MiddleCenter
            lblvSys_Std.Text = "--- Premere ESC (o ALT + F4) per chiudere questa finestra ---"
            edtSys_Std.NTSSetParam(Me.oMenu, strCaptionForm, nMaxLen, bAllowNull)
            edtSys_Std.Text = NTSCStr(strIn)

            edtSys_Std.TabIndex = 0
            edtSys_Std.Enabled = Not bReadOnly

            lblvSys_Std.Dock = DockStyle.Bottom
            edtSys_Std.Dock = DockStyle.Fill

            ' In read-only mode the memo is disabled. A zero-sized, enabled text box at tab index
            ' 0 is added, so the form still has an enabled control to hold the focus.
            If bReadOnly = True Then
                edxSys_Std.Parent = frmSys_Std
                edxSys_Std.NTSSetParam(Me.oMenu, "", 0, True)

                edxSys_Std.Top = 0
                edxSys_Std.Left = 0
                edxSys_Std.Height = 0
                edxSys_Std.Width = 0
                edxSys_Std.Visible = True

                edxSys_Std.Text = ""

                edxSys_Std.TabIndex = 0
                edxSys_Std.Enabled = True
            End If

            ' Blocks until the user closes the dialog, for example with Esc or Alt+F4, as the
            ' label says.
            frmSys_Std.ShowDialog()

            If bReadOnly = False Then
                ' When bConfermEmptyOut is set and only blanks were entered, the empty text is
                ' accepted only if the user answers Yes. On No, the original strIn is kept.
                If bConfermEmptyOut And edtSys_Std.Text.Trim = "" Then
                    If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 129845871344310517, "Confermi l'uscita senza inserimento di testo?")) = DialogResult.Yes Then
                        strOut = edtSys_Std.Text
                    End If
                Else
                    strOut = edtSys_Std.Text
                End If
            End If

            lblvSys_Std.Dispose() : lblvSys_Std = Nothing
            edtSys_Std.Dispose() : edtSys_Std = Nothing
            pnlFillS.Dispose() : pnlFillS = Nothing
            pnlBottS.Dispose() : pnlBottS = Nothing
            edxSys_Std.Dispose() : edxSys_Std = Nothing
            frmSys_Std.Dispose() : frmSys_Std = Nothing

            BigBox = strOut
        Catch e As Exception
            oApp.MsgBoxErr(oApp.Tr(Me, 129845872776073124, "Errore in NTSBigBox: |" & e.Message & "|"))
            BigBox = strOut
        End Try

    End Function
    ''' <summary>
    ''' Single operation always targets one subject. The list option is cleared and locked, and the
    ''' expiry date is set equal to the validity start, which CheckSelection later enforces. When
    ''' the option is cleared, the amount and description are reset and locked.
    ''' </summary>
    Public Overridable Sub opSingola_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opSingola.CheckedChanged

        If Me.opSingola.Checked = True Then
            Me.GctlSetVisEnab(Me.edImporto, False)
            Me.GctlSetVisEnab(Me.edDescr, False)
            ' The description stays reachable by Tab only while this option is active. The other
            ' branches remove it from the tab order.
            Me.edDescr.TabStop = True
            Me.opListasel.Checked = False
            Me.opListasel.Enabled = False
            Me.opSingoloforn.Checked = True
            Me.edScaddic.Text = Me.edDatainval.Text
        Else
            Me.edImporto.Text = "0"
            Me.edImporto.Enabled = False
            Me.edDescr.Text = ""
            Me.edDescr.Enabled = False
            Me.edDescr.TabStop = False
            Me.GctlSetVisEnab(Me.opListasel, False)
        End If

    End Sub

    ''' <summary>
    ''' Up to an amount sets the expiry to year end and clears the description. On the customer side
    ''' only, it also forces a single subject. When the option is cleared, the amount is zeroed and
    ''' locked, and on the customer side the list option is released again.
    ''' </summary>
    Public Overridable Sub opFinoImporto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opFinoimporto.CheckedChanged

        If Me.opFinoimporto.Checked = True Then
            Me.GctlSetVisEnab(Me.edImporto, False)

            If (oCleGedi.bSediCliente) = True Then
                Me.opListasel.Checked = False
                Me.opListasel.Enabled = False
                Me.opSingoloforn.Checked = True
            End If
            Me.edDescr.Text = ""


            Me.edDescr.Enabled = False
            Me.edDescr.TabStop = False
            ' Builds "31/12/" followed by the entity year, which is the last day of the reference
            ' year.
            Me.edScaddic.Text = IntSetDate("31/12/" & oCleGedi.nSediAnno)
        Else
            Me.edImporto.Text = "0"
            Me.edImporto.Enabled = False
            If (oCleGedi.bSediCliente) = True Then
                Me.GctlSetVisEnab(Me.opListasel, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the checked state is handled. Periodic declarations need no amount or description, and
    ''' they run to the last day of the reference year. CheckSelection skips the amount check for
    ''' this type.
    ''' </summary>
    Public Overridable Sub opPeriodica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opPeriodica.CheckedChanged

        If Me.opPeriodica.Checked = True Then

            Me.edDescr.Text = ""

            Me.edDescr.Enabled = False
            Me.edDescr.TabStop = False

            Me.GctlSetVisEnab(Me.opListasel, False)

            Me.edImporto.Text = "0"
            Me.edImporto.Enabled = False

            Me.edScaddic.Text = IntSetDate("31/12/" & oCleGedi.nSediAnno)

        End If
    End Sub

    ''' <summary>
    ''' Choosing a selection list brings in the list code and the sort options. Leaving it resets
    ''' the code to "0" and locks those controls, so that a stale list code is never sent.
    ''' </summary>
    Public Overridable Sub opListasel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opListasel.CheckedChanged

        If Me.opListasel.Checked = True Then
            Me.GctlSetVisEnab(Me.edCodlsel, False)
            Me.GctlSetVisEnab(Me.opCodice, False)
            Me.GctlSetVisEnab(Me.opDescrizione, False)
        Else
            Me.edCodlsel.Text = "0"
            Me.edCodlsel.Enabled = False
            Me.opCodice.Enabled = False
            Me.opDescrizione.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The account code is editable only for a single subject. Otherwise it is forced to "0".
    ''' </summary>
    Public Overridable Sub opSingoloforn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opSingoloforn.CheckedChanged
        If Me.opSingoloforn.Checked = True Then
            Me.GctlSetVisEnab(Me.edConto, False)
        Else
            Me.edConto.Text = "0"
            Me.edConto.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Asks the entity to check the list code. An unknown code is reset to "0" with the label
    ''' cleared. A valid code shows the description that the entity left in strDescri.
    ''' </summary>
    Public Overridable Sub edCodlsel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edCodlsel.Validated
        Dim strDescri As String
        strDescri = ""

        Try
            If oCleGedi.edCodlsel_Validated(NTSCInt(Me.edCodlsel.Text), strDescri) = False Then
                Me.edCodlsel.Text = "0"
                Me.lbXxCodlsel.Text = ""
            Else
                Me.lbXxCodlsel.Text = strDescri
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for the customer or supplier account. A rejected code becomes "0", which
    ''' CheckSelection then reports as missing.
    ''' </summary>
    Public Overridable Sub edConto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edConto.Validated
        Dim strDescri As String
        strDescri = ""

        Try
            If oCleGedi.edConto_Validated(NTSCInt(Me.edConto.Text), strDescri) = False Then
                Me.edConto.Text = "0"
                Me.lbXxConto.Text = ""
            Else
                Me.lbXxConto.Text = strDescri
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other lookups, a rejected exemption code restores the value the field held before
    ''' editing, and the label is left as it was.
    ''' </summary>
    Public Overridable Sub edCodese_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edCodese.Validated
        Dim strDescri As String
        strDescri = ""

        Try
            If oCleGedi.edCodese_Validated(NTSCInt(Me.edCodese.Text), strDescri) = False Then
                Me.edCodese.Text = Me.edCodese.OldEditValue.ToString
            Else
                Me.lbXxCodese.Text = strDescri
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the inputs in a fixed order and stops at the first problem, setting focus on that
    ''' field. Hard errors block the run. A year mismatch only asks for confirmation, with Yes as
    ''' the default. Any exception is reported and counts as a failed check.
    ''' </summary>
    Public Overridable Function CheckSelection() As Boolean


        Try
            ' Exactly one target is required: a nonzero list code when the list option is on, and
            ' otherwise a nonzero account code.
            If Me.opListasel.Checked = True Then
                If NTSCInt(Me.edCodlsel.Text) = 0 Then
                    Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131045378332683, "Cod. Lista selezionata obbligatorio."))
                    Me.edCodlsel.Focus()
                    Return False
                End If
            Else
                If NTSCInt(Me.edConto.Text) = 0 Then
                    Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131048205572105, "Cod. " & NTSCStr(IIf(Me.oCleGedi.bSediCliente, "Cliente", "Fornitore")) & " obbligatorio."))
                    Me.edConto.Focus()
                    Return False
                End If
            End If

            If Me.opSingola.Checked = True Then
                If NTSCDate(Me.edScaddic.Text) <> NTSCDate(Me.edDatainval.Text) Then
                    Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131049670425244, "ATTENZIONE" & vbCrLf & "La data di scadenza deve essere uguale alla data di inizio validità."))
                    Me.edScaddic.Focus()
                    Return False
                End If
            End If

            ' Only the single-operation and up-to-amount types need a nonzero amount.
            If Me.opPeriodica.Checked = False Then
                If NTSCDec(Me.edImporto.Text) = 0 Then
                    Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131048205572103, "Importo obbligatorio."))
                    Me.edImporto.Focus()
                    Return False
                End If
            End If


            ' The customer's own declaration number and date are mandatory only on the customer
            ' side.
            If oCleGedi.bSediCliente Then
                If Trim(Me.edNumcliente.Text) = "" Then
                    Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131048205572108, "Numero dichiarazione cliente obbligatorio."))
                    Me.edNumcliente.Focus()
                    Return False
                End If

                If Me.edDatcliente.Text = "" Then
                    Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131048205572109, "Data dichiarazione cliente obbligatorio."))
                    Me.edDatcliente.Focus()
                    Return False
                End If
            End If

            ' The emission date and the validity start must both be on or before the expiry date.
            ' Equal dates pass.
            If NTSCDate(Me.edDatdic.Text) > NTSCDate(Me.edScaddic.Text) Then
                Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131049670425214, "ATTENZIONE" & vbCrLf & "La data di emissione non può essere successiva alla data di scadenza."))
                Me.edDatdic.Focus()
                Return False
            End If

            If NTSCDate(Me.edDatainval.Text) > NTSCDate(Me.edScaddic.Text) Then
                Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131049670425230, "ATTENZIONE" & vbCrLf & "La data di inizio validità non può essere successiva alla data di scadenza."))
                Me.edDatainval.Focus()
                Return False
            End If


            ' Each of the three dates is compared with the entity year on its own. Answering No to
            ' any one of the questions stops the check.
            If Year(NTSCDate(Me.edDatdic.Text)) <> oCleGedi.nSediAnno Then
                If Me.oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 130131049622299922, "ATTENZIONE" & vbCrLf & "La data di emissione non rientra nell'anno indicato." & vbCrLf & "Proseguire ugualmente?")) = DialogResult.No Then
                    Me.edDatdic.Focus()
                    Return False
                End If

            End If

            If Year(NTSCDate(Me.edDatainval.Text)) <> oCleGedi.nSediAnno Then
                If Me.oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 130131049596362269, "ATTENZIONE" & vbCrLf & "La data di inizio validità non rientra nell'anno indicato." & vbCrLf & "Proseguire ugualmente?")) = DialogResult.No Then
                    Me.edDatainval.Focus()
                    Return False
                End If

            End If

            If Year(NTSCDate(Me.edScaddic.Text)) <> oCleGedi.nSediAnno Then
                If Me.oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 130131049596362256, "ATTENZIONE" & vbCrLf & "La data di scadenza non rientra nell'anno indicato." & vbCrLf & "Proseguire ugualmente?")) = DialogResult.No Then
                    Me.edScaddic.Focus()
                    Return False
                End If
            End If

            ' An exemption code is required only when the registry update of the exemption code is
            ' ticked.
            If Me.ckEsenzione.Checked And CInt(Me.edCodese.Text) = 0 Then
                Me.oApp.MsgBoxErr(oApp.Tr(Me, 130131048205572608, "Cod. Esenzione IVA obbligatorio."))
                Me.edCodese.Focus()
                Return False

            End If

            Return True

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        ' Reached only after an exception, so a failed check never lets generation proceed.
        Return False

    End Function

    ''' <summary>
    ''' While unticked, the exemption code is reset to the entity default and locked, so that the
    ''' code saved on Procedi stays the default.
    ''' </summary>
    Public Overridable Sub ckEsenzione_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckEsenzione.CheckedChanged
        If Me.ckEsenzione.Checked = True Then
            Me.GctlSetVisEnab(Me.edCodese, False)
        Else
            Me.edCodese.Text = oCleGedi.strCodese
            Me.edCodese.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Keeps the expiry date equal to the validity start while single operation is selected, which
    ''' matches the rule CheckSelection applies.
    ''' </summary>
    Public Overridable Sub edDatainval_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edDatainval.Validated

        Try
            If Me.opSingola.Checked = True Then
                Me.edScaddic.Text = Me.edDatainval.Text
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try


    End Sub

End Class
