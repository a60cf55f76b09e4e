' Button handlers and combo setup for a dialog that gathers many fields, confirms the operation
' and hands the values on. The OK handler runs these steps in order: validate, ask for
' confirmation, normalise the field text, save each field with oMenu.SaveSettingBus, copy the
' values into oCleGedi, then clear bGeteAnnullato and close. The Cancel handler sets
' bGeteAnnullato to True and closes. The path button fills edPath, which the OK handler later
' trims and gives a trailing backslash. CaricaCombo fills cbB42 with codes "00" to "09", and the
' OK handler both saves and copies its SelectedValue.
Imports System.Data.OleDb
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__STD

Partial Public Class FRMDIGETE
    Inherits FRM__CHIL


#Region " Dichiarazioni "
#End Region

    ''' <summary>
    ''' Nothing is saved or copied unless CheckSelection succeeds and the user doesn't answer No.
    ''' After either early exit the form stays open and bGeteAnnullato is left unchanged.
    ''' </summary>
    Public Overridable Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try

            Dim ris As System.Windows.Forms.DialogResult

            ValidaLastControl()

            ' A False result ends the handler with no prompt, so the user can correct the fields
            ' and press OK again.
            If CheckSelection() = False Then Exit Sub

            'SE NON È PREVISTO L'INVIO MAIL
            If ckInviaEmail.Checked = False Then
                ' Without email sending, one generic confirmation is shown, asking whether to
                ' generate the file.
                ris = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129355247849316139, "Si conferma la generazione del file telematico?"))
                'SE E' PREVISTO L'INVIO MAIL
            Else

                'indirizzo anche in CC
                If edEmail2.Text.Trim = "" Or edEmail1.Text.Trim.ToLower = edEmail2.Text.Trim.ToLower Then
                    ris = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129358597245613308, "Si conferma la generazione e contemporanea spedizione, del file telematico, all'indirizzo di posta elettronica:" & vbNewLine &
                                                                                       " --> |" & edEmail1.Text & "| ?"))
                Else
                    ' Both addresses are listed only when the second one is filled in and differs
                    ' from the first.
                    ris = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129358598634645498, "Si conferma la generazione e contemporanea spedizione, del file telematico, ai seguenti indirizzi di posta elettronica:" & vbNewLine &
                                                                                       " --> |" & edEmail1.Text & "|" & vbNewLine &
                                                                                       " --> |" & edEmail2.Text & "| ?"))
                End If
            End If


            ' Every branch above assigns ris, so this check is always reached with a value. Only
            ' No stops the handler.
            If ris = DialogResult.No Then Exit Sub

            ' The uppercase text is written back into the controls, so both the settings saved
            ' below and the values copied into oCleGedi use the uppercase form.
            edB2.Text = edB2.Text.ToUpper
            edB20.Text = edB20.Text.ToUpper
            edB27.Text = edB27.Text.ToUpper
            edB31.Text = edB31.Text.ToUpper
            edB32.Text = edB32.Text.ToUpper
            edB33.Text = edB33.Text.ToUpper
            edB36.Text = edB36.Text.ToUpper
            edB37.Text = edB37.Text.ToUpper
            edB38.Text = edB38.Text.ToUpper
            edB41.Text = edB41.Text.ToUpper
            edB45.Text = edB45.Text.ToUpper
            edB46.Text = edB46.Text.ToUpper
            edB49.Text = edB49.Text.ToUpper
            edB50.Text = edB50.Text.ToUpper
            edB52.Text = edB52.Text.ToUpper
            edPath.Text = edPath.Text.Trim

            ' The path always ends in a backslash after this step. For example, "C:\Out" becomes
            ' "C:\Out\", and an empty path becomes "\".
            If Strings.Right(edPath.Text, 1) <> "\" Then edPath.Text &= "\"

            'memorizzo i valori del control utente nella Tabella DITTE_SETTINGS
            '#######Sezione copia del Control utente##################################################

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "opA4", IIf(opA4_0.Checked, "0", "1").ToString, " ", "NS.", "SSS", "...")

            ' Each setting is stored under its own key. Option pairs are saved as "0"/"1", most
            ' check boxes as "1"/"0", and ZipFile and InviaEMail as "-1"/"0". These calls run
            ' before the oCleGedi copy, so an exception there leaves the settings already saved.
            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckSelTab", IIf(ckSelTab.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB41", edB41.Text, " ", "NS.", "SSS", "...")

            ' The raw SelectedValue is saved. After CaricaCombo it is the "cod" string, such as
            ' "03".
            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "cbB42", cbB42.SelectedValue, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB20", edB20.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB45", edB45.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB46", edB46.Text, " ", "NS.", "SSS", "...")

            ' The opB47 pair is saved as "M"/"F", while the same choice is copied into oCleGedi as
            ' 0/1 further down.
            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "opB47", IIf(opB47_0.Checked, "M", "F").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB48", edB48.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB49", edB49.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB50", edB50.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB47", IIf(ckB47.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB52", edB52.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "edB56", edB56.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB59", IIf(ckB59.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB49", IIf(ckB49.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB50", IIf(ckB50.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB51", IIf(ckB51.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB52", IIf(ckB52.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB53", IIf(ckB53.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ckB54", IIf(ckB54.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")

            ' For this key and InviaEMail, a checked box is saved as "-1" rather than the "1" used
            ' by the other check boxes.
            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "ZipFile", IIf(ckZipFile.Checked, "-1", "0").ToString, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "InviaEMail", IIf(ckInviaEmail.Checked, "-1", "0").ToString, " ", "NS.", "SSS", "...")

            ' The address is saved as typed, without trimming, although the copy into oCleGedi is
            ' trimmed.
            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "EMail1", edEmail1.Text, " ", "NS.", "SSS", "...")

            'indirizzo anche in CC
            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "EMail2", edEmail2.Text, " ", "NS.", "SSS", "...")

            Call oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "StampaModello", IIf(ckStampaModello.Checked, "1", "0").ToString, " ", "NS.", "SSS", "...")
            '##################################################################################################

            'caricamento cleGEDI
            oCleGedi.strDatiB27 = edB27.Text
            ' These text fields are copied without trimming, unlike most of the fields that
            ' follow.
            oCleGedi.strDatiB2 = edB2.Text
            oCleGedi.strDatiB29 = edB29.Text
            oCleGedi.strDatiB31 = edB31.Text

            ' The first option yields 0 and the other yields 1.
            oCleGedi.nDatiA4 = NTSCInt(IIf(opA4_0.Checked, "0", "1"))

            ' These fields are trimmed first and then passed through ConvCaratteriSpeciali.
            oCleGedi.strDatiB32 = ConvCaratteriSpeciali(edB32.Text.Trim)
            oCleGedi.strDatiB33 = ConvCaratteriSpeciali(edB33.Text.Trim)
            oCleGedi.strDatiB38 = ConvCaratteriSpeciali(edB38.Text.Trim)


            ' When the option group is disabled, -1 is stored whatever its check state. Otherwise
            ' the first option gives 0 and the second gives 1.
            If opB34_0.Enabled = True Then
                oCleGedi.nDatiB34 = NTSCInt(IIf(opB34_0.Checked, "0", "1"))
            Else
                oCleGedi.nDatiB34 = -1
            End If


            oCleGedi.strDatiB35 = edB35.Text.Trim
            oCleGedi.strDatiB36 = ConvCaratteriSpeciali(edB36.Text.Trim)
            oCleGedi.strDatiB37 = edB37.Text.Trim

            oCleGedi.bDatiSelTab = ckSelTab.Checked

            oCleGedi.strDatiB41 = edB41.Text

            ' NTSCStr is applied to the combo value here, whereas the save above passed it
            ' unconverted.
            oCleGedi.strDatiB42 = NTSCStr(cbB42.SelectedValue)

            oCleGedi.strDatiB20 = edB20.Text

            oCleGedi.strDatiB45 = ConvCaratteriSpeciali(edB45.Text.Trim)
            oCleGedi.strDatiB46 = ConvCaratteriSpeciali(edB46.Text.Trim)

            ' The check state that was saved above as "M"/"F" is stored here as 0 for opB47_0 and
            ' 1 otherwise.
            oCleGedi.nDatiB47 = NTSCInt(IIf(opB47_0.Checked, "0", "1"))
            oCleGedi.strDatiB48 = edB48.Text.Trim
            oCleGedi.strDatiB49 = ConvCaratteriSpeciali(edB49.Text.Trim)
            oCleGedi.strDatiB50 = edB50.Text.Trim

            ' Check boxes from here on are copied as integers 1/0 rather than as booleans.
            oCleGedi.nDatiFirmaB47 = NTSCInt(IIf(ckB47.Checked, 1, 0))

            oCleGedi.strDatiB52 = edB52.Text.Trim

            oCleGedi.strDatiB56 = edB56.Text

            'SEZIONE FRAME FIRMA INVIO
            oCleGedi.nDatiB59 = NTSCInt(IIf(ckB59.Checked, 1, 0))
            ' Each flag is stored independently, so any combination of these boxes can be passed
            ' on.
            oCleGedi.nDatiB49 = NTSCInt(IIf(ckB49.Checked, 1, 0))
            oCleGedi.nDatiB50 = NTSCInt(IIf(ckB50.Checked, 1, 0))
            oCleGedi.nDatiB51 = NTSCInt(IIf(ckB51.Checked, 1, 0))
            oCleGedi.nDatiB52 = NTSCInt(IIf(ckB52.Checked, 1, 0))
            oCleGedi.nDatiB53 = NTSCInt(IIf(ckB53.Checked, 1, 0))
            oCleGedi.nDatiB54 = NTSCInt(IIf(ckB54.Checked, 1, 0))

            ' The zip choice is copied as a boolean, although its setting was saved as "-1"/"0".
            oCleGedi.bDatiZipFile = ckZipFile.Checked

            'Generazione invio  e-mail
            oCleGedi.bDatiInviaEmail = ckInviaEmail.Checked
            ' The addresses are trimmed here, but the choice between the one- and two-address
            ' message above used its own trimmed comparison.
            oCleGedi.strDatiEmail1 = edEmail1.Text.Trim
            oCleGedi.strDatiEmail2 = edEmail2.Text.Trim

            'Stampa o non stampa il modello
            oCleGedi.bDatiStampaModello = ckStampaModello.Checked

            ' This flag is cleared only after every value has been copied. An exception anywhere
            ' earlier skips this line and Me.Close.
            bGeteAnnullato = False
            Me.Close()

        Catch ex As Exception
            ' Any exception goes to GestError with this form and oApp's error details. The form
            ' then stays open.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            ' The flag is set before Close, so it already reads True by the time the form closes.
            bGeteAnnullato = True
            Me.Close()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click
        Try
            ' The dialog lets the user create a new folder.
            FolderBrowserDialog1.ShowNewFolderButton = True
            ' Only an OK result replaces edPath. Cancelling the dialog keeps the current text.
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                edPath.Text = FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub CaricaCombo()

        Dim tabella As New DataTable

        Try
            ' Both columns hold strings: "cod" becomes the combo value and "val" the displayed
            ' text.
            tabella.Columns.Add("cod", GetType(String))
            tabella.Columns.Add("val", GetType(String))
            ' Code "00" stands for no selection. Each description repeats its code as a prefix, so
            ' the displayed text starts with the saved value.
            tabella.Rows.Add("00", "00 - (Nessuno)")
            tabella.Rows.Add("01", "01 - Rappresentante legale, negoziale, o di fatto, socio amministratore")
            tabella.Rows.Add("02", "02 - Rappresentante di minore, inabilitato o interdetto, ovvero curatore dell'eredità giacente, amministratore di eredità devoluta sotto condizione sospensiva o in favore di nascituro non ancora concepito, amministratore di sostegno per le persone con limitata capacità di agire")
            tabella.Rows.Add("03", "03 - Curatore fallimentare")
            tabella.Rows.Add("04", "04 - Commissario liquidatore (liquidazione coatta amministrativa ovvero amministrazione straordinaria)")
            tabella.Rows.Add("05", "05 - Commissario giudiziale (amministrazione controllata) ovvero custode giudiziario (custodia giudiziaria), ovvero amministratore giudiziario in qualità di rappresentante dei beni sequestrati")
            tabella.Rows.Add("06", "06 - Rappresentante fiscale di soggetto non residente")
            tabella.Rows.Add("07", "07 - Erede")
            tabella.Rows.Add("08", "08 - Liquidatore (liquidazione volontaria)")
            tabella.Rows.Add("09", "09 - Soggetto tenuto a rappresentare la dichiarazione ai fini IVA per conto del soggetto estinto a seguito di operazioni straordinarie o altre trasformazioni sostanziali soggettive (cessionario d'azienda, società beneficiaria, incorporante, conferitaria, ecc.)")
            ' AcceptChanges marks the added rows as unchanged before the table is bound.
            tabella.AcceptChanges()

            ' Once ValueMember is set to "cod", SelectedValue returns the two-digit code string
            ' that the OK handler saves and copies.
            cbB42.DataSource = tabella
            cbB42.ValueMember = "cod"
            cbB42.DisplayMember = "val"

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

End Class
