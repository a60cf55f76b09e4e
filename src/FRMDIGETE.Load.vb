' Sets up and fills a form that collects declarant, signatory and intermediary data, plus output
' options (folder, compression, e-mail, model print), for producing a telematic file. InitControls
' gives each control its caption and parameters. InitEntity binds the form to a CLEDIGEDI entity
' and subscribes to its RemoteEvent. The Load handler calls InitControls, fills company data from
' the TABANAZ table, then restores last-used values from the "BSDIGEDI"/"RECENT" settings. The
' shared bOnLoading flag stays raised while fields are filled in code, so the Validated handlers
' skip their checks during that time.
Imports SytaVan.CLN__STD

Partial Public Class FRMDIGETE
    Inherits FRM__CHIL

    '*-------------------------------------------------------------------------------*
    '*-----------------------   VARIABILI PUBBLICHE -----------------------------------*
    '*-------------------------------------------------------------------------------*

    '******************************************************************************
    'INIZIALIZZAZIONE DEL FORM
    '******************************************************************************

    Public Overridable Sub InitControls()

        ' Every NTSSetParam call shares this single Try, so an exception on one control stops the
        ' configuration of all later controls and is reported through GestError.
        Try

            ' Check boxes receive "S" and "N" as their two trailing values, while option buttons
            ' receive only "S".
            ckStampaModello.NTSSetParam(oMenu, oApp.Tr(Me, 130244015023519917, "Stampa modello a video"), "S", "N")

            opA4_0.NTSSetParam(oMenu, oApp.Tr(Me, 129352398116325786, "Soggetti che inviano le proprie dichiarazioni"), "S")
            opA4_1.NTSSetParam(oMenu, oApp.Tr(Me, 129352398134312916, "C.A.F./Commercialista"), "S")

            ' The numeric argument matches each field's expected width: 11 for 'Partita Iva', 16
            ' for the fiscal codes and 2 for a province abbreviation.
            edB27.NTSSetParam(oMenu, oApp.Tr(Me, 129352378120733684, "Partita Iva"), 11, True)
            edB2.NTSSetParam(oMenu, oApp.Tr(Me, 130244129730286747, "Codice Fiscale del soggetto obbligato"), 16, True)
            edB29.NTSSetParam(oMenu, oApp.Tr(Me, 129352379160226724, "Telefono - Prefisso e numero"), 12, True)
            edB31.NTSSetParam(oMenu, oApp.Tr(Me, 129352378783649764, "Indirizzo di posta elettronica"), 100, True)

            edB32.NTSSetParam(oMenu, oApp.Tr(Me, 129352380448117974, "Cognome"), 24, True)
            edB33.NTSSetParam(oMenu, oApp.Tr(Me, 129352380535963144, "Nome"), 20, True)
            opB34_0.NTSSetParam(oMenu, oApp.Tr(Me, 129352381093016781, "Maschio"), "S")
            opB34_1.NTSSetParam(oMenu, oApp.Tr(Me, 129352381186409241, "Femmina"), "S")
            ' Date fields take no numeric argument, only the caption and the trailing flag.
            edB35.NTSSetParam(oMenu, oApp.Tr(Me, 128595426236250000, "Data di nascita"), True)
            edB36.NTSSetParam(oMenu, oApp.Tr(Me, 129352381347658686, "Comune o stato estero di nascita"), 40, True)
            edB37.NTSSetParam(oMenu, oApp.Tr(Me, 129352384243015098, "Provincia (sigla) del comune di nascita"), 2, True)
            edB38.NTSSetParam(oMenu, oApp.Tr(Me, 129352384741071332, "Denominazione o ragione sociale"), 60, True)

            ' ckSelTab is given an empty caption text.
            ckSelTab.NTSSetParam(oMenu, oApp.Tr(Me, 130244015377361629, ""), "S", "N")

            edB41.NTSSetParam(oMenu, oApp.Tr(Me, 129352390069459528, "Codice Fiscale"), 16, True)
            ' The combo box gets only a caption here; CaricaCombo is called later, during Load.
            cbB42.NTSSetParam(oApp.Tr(Me, 129352391156024688, "Codice carica"))
            edB20.NTSSetParam(oMenu, oApp.Tr(Me, 129352390069459548, "Codice Fiscale società dichiarante"), 11, True)
            edB45.NTSSetParam(oMenu, oApp.Tr(Me, 129352391684432766, "Cognome"), 24, True)
            edB46.NTSSetParam(oMenu, oApp.Tr(Me, 129352391897661306, "Nome"), 20, True)

            opB47_0.NTSSetParam(oMenu, oApp.Tr(Me, 129352392759793626, "Maschio"), "S")
            opB47_1.NTSSetParam(oMenu, oApp.Tr(Me, 129352392776940966, "Femmina"), "S")

            edB48.NTSSetParam(oMenu, oApp.Tr(Me, 129352392199507221, "Data di nascita"), True)
            edB49.NTSSetParam(oMenu, oApp.Tr(Me, 129352392389602476, "Comune o stato estero di nascita"), 40, True)
            edB50.NTSSetParam(oMenu, oApp.Tr(Me, 129352392876016656, "Provincia (sigla) di nascita"), 2, True)

            ckB47.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720722, "Firma del dichiarante"), "S", "N")

            edB52.NTSSetParam(oMenu, oApp.Tr(Me, 129352395664656531, "Codice fiscale dell'intermediario"), 16, True)
            edB56.NTSSetParam(oMenu, oApp.Tr(Me, 129352396407958566, "Data dell'impegno"), True)
            ckB59.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720723, "Firma dell'intermediario "), "S", "N")

            ckB49.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720724, "Dichiarazione IVA annuale presentata"), "S", "N")
            ckB50.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720725, "Esportazioni"), "S", "N")
            ckB51.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720726, "Cessioni intracomunitarie"), "S", "N")
            ckB52.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720727, "Cessioni verso San Marino"), "S", "N")
            ckB53.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720728, "Operazioni assimilate"), "S", "N")
            ckB54.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720729, "Operazioni straordinarie"), "S", "N")

            ' edPath and the two e-mail fields pass 0 where the other text fields pass a width.
            edPath.NTSSetParam(oMenu, oApp.Tr(Me, 129352398939622701, "Nome cartella contenente il file telematico generato"), 0, True)
            ckZipFile.NTSSetParam(oMenu, oApp.Tr(Me, 130288931737720720, "Comprimi il/i file(s) generato/i"), "S", "N")
            ckInviaEmail.NTSSetParam(oMenu, oApp.Tr(Me, 129352399981968096, "Invio del file telematico tramite e-mail"), "S", "N")
            edEmail1.NTSSetParam(oMenu, oApp.Tr(Me, 129352399432852851, "Indirizzo principale"), 0, True)
            edEmail2.NTSSetParam(oMenu, oApp.Tr(Me, 129352399669214676, "Secondo indirizzo (facoltativo)"), 0, True)

            ' Runs after every control is configured, so a script attached to "InitControls" sees
            ' them already set up.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch excp As Exception
            GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    ''' <summary>
    ''' The entity is kept in oCleGedi, which Load reads later. Each call adds another subscription,
    ''' so calling this twice would run GestisciEventiEntity twice per RemoteEvent.
    ''' </summary>
    Public Overridable Sub InitEntity(ByRef cleGedi As CLEDIGEDI)
        Me.oCleGedi = cleGedi
        AddHandler oCleGedi.RemoteEvent, AddressOf GestisciEventiEntity
    End Sub

    '******************************************************************************
    'FINE INIZIALIZZAZIONE DEL FORM
    '******************************************************************************

    '******************************************************************************
    'AZIONI SUL FORM
    '******************************************************************************

    Public Overridable Sub FRMDIGETE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim dttDitta As New DataTable
        Dim drwDitta As DataRow

        Dim strSesso As String
        Dim strB47 As String
        Dim strB59 As String
        Dim strB49 As String
        Dim bInviaEmail As Boolean
        Try
            ' Raised before any field is filled, so edB27_Validated and edB2_Validated skip
            ' uppercasing and checking. The Finally block lowers it again even if loading fails.
            bOnLoading = True

            ' Carica i controlli dell'interfaccia utente
            InitControls()

            bGeteAnnullato = True

            ' Dates are cleared first. edB35 is refilled only for a natural-person company, while
            ' edB48 and edB56 are refilled from saved settings further down.
            edB35.Text = ""
            edB48.Text = ""
            edB56.Text = ""

            'Legge i dati dell'azienda in uso
            If oMenu.ValCodiceDb(DittaCorrente, DittaCorrente, "TABANAZ", "S", "", dttDitta, "", "", "") Then

                drwDitta = dttDitta.Rows(0)

                edB27.Text = NTSCStr(drwDitta.Item("tb_azpiva"))
                edB2.Text = NTSCStr(drwDitta.Item("tb_azcodf"))
                edB29.Text = NTSCStr(drwDitta.Item("tb_aztelef"))
                edB31.Text = NTSCStr(drwDitta.Item("tb_azemail"))

                ' The value "F" selects a natural person: name, sex and birth fields are filled
                ' and the company-name field is disabled. Any other value fills the company name
                ' and disables the personal fields, unchecking both sex options.
                If NTSCStr(drwDitta.Item("tb_azpersfg")) = "F" Then
                    bPersonaFisica = True

                    LabelPersonaNonFisica.Enabled = False
                    LabelB38.Enabled = False
                    edB38.Enabled = False

                    edB32.Text = NTSCStr(drwDitta.Item("tb_azcognome"))
                    edB33.Text = NTSCStr(drwDitta.Item("tb_aznome"))

                    strSesso = NTSCStr(drwDitta.Item("tb_sesso"))

                    ' A stored sex other than "M" or "F" leaves both options unchecked.
                    If strSesso = "M" Then
                        opB34_0.Checked = True
                    ElseIf strSesso = "F" Then
                        opB34_1.Checked = True
                    End If

                    edB35.Text = NTSCStr(drwDitta.Item("tb_datnasc"))
                    edB36.Text = NTSCStr(drwDitta.Item("tb_locnasc"))
                    edB37.Text = NTSCStr(drwDitta.Item("tb_pronasc"))
                Else
                    bPersonaFisica = False

                    LabelB32.Enabled = False
                    LabelB33.Enabled = False
                    LabelB35.Enabled = False
                    LabelB36.Enabled = False
                    LabelB37.Enabled = False
                    LabelB37bis.Enabled = False
                    edB32.Enabled = False
                    edB33.Enabled = False
                    edB35.Enabled = False
                    edB36.Enabled = False
                    edB37.Enabled = False
                    opB34_0.Checked = False
                    opB34_1.Checked = False
                    opB34_0.Enabled = False
                    opB34_1.Enabled = False

                    edB38.Text = NTSCStr(drwDitta.Item("tb_azrags1"))
                End If

                drwDitta = Nothing

            End If

            ' Called before the saved selection is assigned to cbB42 below.
            CaricaCombo()

            ' Each setting is read from section "BSDIGEDI"/"RECENT" with a default. "0" checks the
            ' first option and "1" the second; any other stored value leaves both options
            ' untouched.
            Dim strA4 As String = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "opA4", "0", " ", "0")
            If strA4 = "0" Then
                opA4_0.Checked = True
            ElseIf strA4 = "1" Then
                opA4_1.Checked = True
            End If

            ' This uses the same pattern: a missing setting yields "0", which unchecks the box.
            Dim strSelTab As String = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "ckSelTab", "0", " ", "0")
            If strSelTab = "0" Then
                ckSelTab.Checked = False
            ElseIf strSelTab = "1" Then
                ckSelTab.Checked = True
            End If

            edB41.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB41", "", " ", "")
            ' When no code has been saved, the selection falls back to "00".
            cbB42.SelectedValue = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "cbB42", "00", " ", "00")
            edB20.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB20", "", " ", "")
            edB45.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB45", "", " ", "")
            edB46.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB46", "", " ", "")

            ' strSesso is reused for the signatory, independently of the company's sex. With no
            ' saved value the default "M" checks opB47_0.
            strSesso = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "opB47", "M", " ", "M")
            If strSesso = "M" Then
                opB47_0.Checked = True
            ElseIf strSesso = "F" Then
                opB47_1.Checked = True
            End If

            edB48.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB48", "", " ", "")
            edB49.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB49", "", " ", "")
            edB50.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB50", "", " ", "")

            ' The default here is "1", so the declarant-signature box starts checked on first use,
            ' unlike the other boxes, which default to "0".
            strB47 = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "ckB47", "1", " ", "1")
            If strB47 = "0" Then
                ckB47.Checked = False
            ElseIf strB47 = "1" Then
                ckB47.Checked = True
            End If

            edB52.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB52", "", " ", "")
            edB56.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "edB56", "", " ", "")

            strB59 = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "ckB59", "0", " ", "0")
            If strB59 = "0" Then
                ckB59.Checked = False
            ElseIf strB59 = "1" Then
                ckB59.Checked = True
            End If

            strB49 = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "ckB49", "0", " ", "0")
            If strB49 = "0" Then
                ckB49.Checked = False
            ElseIf strB49 = "1" Then
                ckB49.Checked = True
            End If
            ' Invoked explicitly so the handler's work runs even when the restored value equals
            ' the current one and no CheckedChanged event fires.
            ckB49_CheckedChanged(sender, e)


            '******************************************
            edPath.Text = oCleGedi.strPathDic


            ' The stored "0"/"1" strings go into Boolean targets through VB's implicit conversion,
            ' so "1" gives True and "0" gives False.
            ckZipFile.Checked = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "ZipFile", "0", " ", "0")
            bInviaEmail = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "InviaEMail", "0", " ", "0")
            edEmail1.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "EMail1", "", " ", "").Trim
            edEmail2.Text = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "EMail2", "", " ", "").Trim
            ' The saved flag is read into bInviaEmail first but applied only after both address
            ' fields have been filled.
            ckInviaEmail.Checked = bInviaEmail

            ' The same implicit string-to-Boolean conversion applies, with "0" (unchecked) as the
            ' default.
            ckStampaModello.Checked = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "StampaModello", "0", " ", "0")

            ' Called last, once every value has been loaded and while bOnLoading is still True.
            GctlSetRoules()

        Catch excp As Exception
            GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        Finally
            bOnLoading = False

        End Try
    End Sub


    Public Overridable Sub FRMDIGETE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            ' Escape is routed to cmdAnnulla_Click with Nothing as its arguments and marked as
            ' handled; all other keys pass through unchanged.
            Select Case e.KeyCode
                Case Keys.Escape
                    cmdAnnulla_Click(Me, Nothing)
                    e.Handled = True
            End Select

        Catch excp As Exception
            GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    '*--------------------------------------------------------------------------------*
    Public Overridable Sub edB27_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB27.Validated

        Try
            ' Programmatic fills during Load are ignored here.
            If bOnLoading = False Then

                ' The text is uppercased before the blank test, so an empty field is accepted
                ' without any check.
                edB27.Text = edB27.Text.ToUpper

                If edB27.Text.Trim = "" Then Exit Sub

                ' CheckCfpi is called with kind 2 for this field. On failure, the message names
                ' the field label and the first tab's caption from its fourth character on (Mid
                ' 4). The previous value from OldEditValue is then restored, or the field is
                ' blanked if there was none.
                If oApp.CheckCfpi(2, edB27.Text) = False Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 129355166984486759, "ATTENZIONE" & vbCrLf & "Il valore inserito in '" & LabelB27.Text & "'," & vbCrLf & "indicato nel tab '" & Mid(tsDati.TabPages(0).Text, 4) & "'," & vbCrLf & "NON è corretto."))
                    If Not IsNothing(edB27.OldEditValue) Then
                        edB27.Text = edB27.OldEditValue.ToString
                    Else
                        edB27.Text = ""
                    End If
                    ' Focus moves back only when the first tab is already showing, so the user is
                    ' not pulled off another tab.
                    If tsDati.SelectedTabPageIndex = 0 Then edB27.Focus()
                    Exit Sub
                End If
            End If
        Catch excp As Exception
            GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub
    '*--------------------------------------------------------------------------------*
    Public Overridable Sub edB2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB2.Validated

        Try
            If bOnLoading = False Then

                edB2.Text = edB2.Text.ToUpper

                If edB2.Text.Trim = "" Then Exit Sub

                ' This follows the same flow as edB27_Validated, but checks with kind 3 and
                ' reports LabelB2 in the message.
                If oApp.CheckCfpi(3, edB2.Text) = False Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 130244130225960077, "ATTENZIONE" & vbCrLf & "Il valore inserito in '" & LabelB2.Text & "'," & vbCrLf & "indicato nel tab '" & Mid(tsDati.TabPages(0).Text, 4) & "'," & vbCrLf & "NON è corretto."))
                    If Not IsNothing(edB2.OldEditValue) Then
                        edB2.Text = edB2.OldEditValue.ToString
                    Else
                        edB2.Text = ""
                    End If
                    If tsDati.SelectedTabPageIndex = 0 Then edB2.Focus()
                    Exit Sub
                End If
            End If
        Catch excp As Exception
            GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub
    '*--------------------------------------------------------------------------------*


End Class
