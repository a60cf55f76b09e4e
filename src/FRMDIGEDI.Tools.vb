' Toolbar handlers for the form, each acting on rows of the DICHINT table held in
' oCleGedi.dsShared. Every handler first calls Salva() and stops if it returns False, then usually
' asks for confirmation and takes the rows flagged xx_seleziona = 'S'. It then calls an oCleGedi
' method row by row. The refresh-from-registry handler instead works on every row and reports
' total, partial or no success. Errors go to GestError, and the wait cursor is always reset in
' Finally.
Imports SytaVan.CLN__STD

Partial Public Class FRMDIGEDI
    Inherits SytaVan.FRM__CHIL

    ' Entity di collegamento.
    ' ======================

    ' Cancella le dichiarazioni di intento selezionate.
    ' =================================================
    Public Overridable Sub tlbCancellaTutto_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCancellaTutto.ItemClick
        Dim nErr As Integer = 0
        Dim aRows() As DataRow
        Dim mRow As DataRow
        Try
            ' Pending edits are saved first, so the rows read below reflect the stored state; a
            ' False result ends the handler with nothing done.
            If Not Salva() Then Exit Sub
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644892502, "Cancellare le dichiarazioni di intento selezionate?")) = DialogResult.No Then
                Exit Sub
            End If
            ' Select returns an array snapshot of the flagged rows, so deleting rows inside the
            ' loop does not disturb the iteration.
            aRows = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
            If aRows.Length = 0 Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 129972761644892698, "Nessuna dichiarazione selezionata."))
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            For Each mRow In aRows
                ' Each declaration is checked on its own by type, year and number; a refused one
                ' only shows a message and the loop moves to the next row.
                If oCleGedi.TestPreCancella(NTSCStr(mRow("di_tipo")), NTSCInt(mRow("di_anno")), NTSCInt(mRow("di_numero"))) Then
                    ' Salva runs after every single Delete, so each deletion is saved before the
                    ' next row is tested rather than in one batch at the end.
                    mRow.Delete() : oCleGedi.Salva(True, nErr)
                Else
                    oApp.MsgBoxInfo(oApp.Tr(Me, 129972761644892700, "Impossibile cancellare la dichiarazione numero: " & NTSCInt(mRow("di_numero")) & ", in quando movimentata." & vbCrLf & _
                                                                    "Per procedere alla sua cancellazione, prima occorre rimuovere i suoi riferimenti."))
                End If
            Next
        Catch ex As Exception
            ' An exception ends the loop at the current row; rows handled before it have already
            ' gone through their own Salva call.
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Rilegge dall'anagrafica i dati del soggetto intestatario delle dichiarazioni.
    ' =============================================================================
    Public Overridable Sub tlbAnagrafica_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbAnagrafica.ItemClick
        Dim bIsDone As Boolean
        Dim bIsNoupd As Boolean
        Dim bIsErr As Boolean
        Dim nErr As Integer = 0
        Dim aRows() As DataRow
        Dim mRow As DataRow
        Dim dtAnagra As New DataTable
        Try
            If Not Salva() Then Exit Sub
            ' An empty filter returns all rows, so this handler ignores xx_seleziona and refreshes
            ' every declaration in the table.
            aRows = oCleGedi.dsShared.Tables("DICHINT").Select("")
            If aRows.Length = 0 Then Exit Sub
            ' bIsDone starts True and turns False on any failed read or save; bIsNoupd starts True
            ' and turns False as soon as one row saves.
            Me.Cursor = Cursors.WaitCursor : bIsDone = True : bIsNoupd = True
            For Each mRow In aRows
                ' The same dtAnagra table is refilled for each account; when the read fails the
                ' row is left untouched and counted as not done.
                If Not oCleGedi.LeggiAnagra(NTSCInt(mRow("di_conto")), dtAnagra) Then
                    bIsDone = False
                Else
                    mRow.Item("xx_conto") = dtAnagra.Rows(0).Item("an_descr1")
                    mRow.Item("xx_pariva") = dtAnagra.Rows(0).Item("an_pariva")
                    ' A blank tax code, after trimming, falls back to the VAT number, so xx_codfis
                    ' is filled whenever a VAT number exists.
                    mRow.Item("xx_codfis") = IIf(NTSCStr(dtAnagra.Rows(0).Item("an_codfis")).Trim = "", dtAnagra.Rows(0).Item("an_pariva"), dtAnagra.Rows(0).Item("an_codfis"))
                    ' Only an_tpsogiva "D" maps to "S"; any other value, empty included, gives
                    ' "N".
                    mRow.Item("xx_tpsogiva") = IIf(NTSCStr(dtAnagra.Rows(0).Item("an_tpsogiva")) = "D", "S", "N")
                    mRow.Item("xx_persfg") = dtAnagra.Rows(0).Item("an_persfg")
                    mRow.Item("xx_cognome") = dtAnagra.Rows(0).Item("an_cognome")
                    mRow.Item("xx_nome") = dtAnagra.Rows(0).Item("an_nome")
                    mRow.Item("xx_sesso") = dtAnagra.Rows(0).Item("an_sesso")
                    ' Each row is saved on its own; on failure RejectChanges restores only this
                    ' row's values and the loop continues.
                    If Not oCleGedi.Salva(False, nErr) Then
                        mRow.RejectChanges()
                        oApp.MsgBoxErr(oApp.Tr(Me, 129972761644898599, "ATTENZIONE" & vbCrLf & _
                                                                        "Dichiarazione n° " & NTSCInt(mRow("di_numero")) & "," & vbCrLf & _
                                                                        "non è stato possibile aggiornare i campi di anagrafica" & vbCrLf & _
                                                                        "del soggetto intestatario della stessa."))
                        bIsDone = False
                    Else
                        bIsNoupd = False
                    End If
                End If
            Next
            Me.Cursor = Cursors.Default
            ' Example with three rows: one read fails and two save, so bIsNoupd is False and
            ' bIsDone is False, giving the partial message. If every read or save fails, bIsNoupd
            ' stays True and the not-done message wins.
            If bIsNoupd Then
                oApp.MsgBoxErr(oApp.Tr(Me, 129972761744893478, "Operazione di rilettura delle anagrafiche, non eseguita."))
            ElseIf bIsDone Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 129972761744884578, "Operazione di rilettura delle anagrafiche, eseguita con successo."))
            Else
                oApp.MsgBoxErr(oApp.Tr(Me, 129972761744885578, "Operazione di rilettura delle anagrafiche, eseguita solo parzialmente."))
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Aggiorna in anagrafica i dati della dichiarazione corrente, per le dichiarazioni di intento selezionate.
    ' ========================================================================================================
    Public Overridable Sub tlbAggiornadati_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbAggiornadati.ItemClick
        Dim bIsEsep As Boolean
        Dim nErr As Integer = 0
        Dim strNewEsep As String = ""
        Dim nCodese As Integer = 0
        Dim strErrCodese As String = ""
        Dim aRows() As DataRow
        Dim mRow As DataRow
        Try
            If Not Salva() Then Exit Sub
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644894929, "Aggiornare i 'Dati sulla dichiarazione corrente' in anagrafica, per le dichiarazioni di intento selezionate?")) = DialogResult.No Then
                Exit Sub
            End If
            ' The last exemption code used is read from the settings, with "0" as default, and
            ' offered as the input box default; it is written back after the loop.
            oCleGedi.strCodese = oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "CodEse", "0", " ", "0")
            aRows = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
            If aRows.Length = 0 Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 129972761644803598, "Nessuna dichiarazione selezionata."))
                Exit Sub
            End If
            ' The prompt repeats until an empty answer or a numeric code that edCodese_Validated
            ' accepts; a non-numeric answer shows a message and asks again, a rejected number just
            ' asks again.
            While True
                ' nCodese is reset on each pass so a rejected value is never carried into the
                ' update.
                nCodese = 0 : strNewEsep = oApp.InputBoxNew("Aggiornare anche il 'Cod. Esenzione IVA' in anagrafica?" & vbCrLf & _
                                                              "Per aggiornarlo, indicare il 'Cod. Esenzione IVA', poi premere 'OK'." & vbCrLf & _
                                                              "Per non aggiornarlo, premere 'CANCEL', oppure non indicare alcun valore nel campo.", oCleGedi.strCodese, False)
                If strNewEsep <> "" Then
                    If IsNumeric(strNewEsep) Then
                        If oCleGedi.edCodese_Validated(NTSCInt(strNewEsep), strErrCodese) Then
                            ' Only an accepted code replaces strCodese, so the value saved to the
                            ' settings is always one that passed validation or the one loaded.
                            bIsEsep = True : oCleGedi.strCodese = strNewEsep : nCodese = NTSCInt(strNewEsep)
                            Exit While
                        End If
                    Else
                        oApp.MsgBoxErr(oApp.Tr(Me, 129973761644898599, "Inserire un numero."))
                    End If
                Else
                    ' With no code given, bIsEsep False and nCodese 0 are passed to every row.
                    bIsEsep = False
                    Exit While
                End If
            End While
            Me.Cursor = Cursors.WaitCursor
            For Each mRow In aRows
                ' Every selected row gets the same bIsEsep and nCodese, plus its own reference
                ' number and date, expiry and issue dates, account and maximum ceiling amount.
                oCleGedi.AggiornaDati(NTSCStr(mRow("di_tipo")), NTSCInt(mRow("di_anno")), NTSCInt(mRow("di_numero")), nErr, NTSCStr(mRow("di_clinum")), NTSCStr(mRow("di_clidata")), _
                                      NTSCDate(mRow("di_datascad")), NTSCDate(mRow("di_dataemis")), bIsEsep, nCodese, NTSCInt(mRow("di_conto")), True, NTSCDec(mRow("di_impmaxplaf")))
            Next
            Me.Cursor = Cursors.Default
            ' If the user gave no code, this stores back the value loaded at the start.
            oMenu.SaveSettingBus("BSDIGEDI", "RECENT", ".", "Codese", oCleGedi.strCodese, " ", "NS.", "...", "...")
            oApp.MsgBoxInfo(oApp.Tr(Me, 129972761744892298, "Operazione completata con successo."))
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Azzera in anagrafica i dati della dichiarazione corrente, per le dichiarazioni di intento selezionate.
    ' =====================================================================================================
    Public Overridable Sub tlbAzzeradati_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbAzzeradati.ItemClick
        Dim bIsEsReset As Boolean
        Dim nErr As Integer = 0
        Dim aRows() As DataRow
        Dim mRow As DataRow
        Try
            If Not Salva() Then Exit Sub
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644892999, "Azzerare i 'Dati sulla dichiarazione corrente' in anagrafica, per le dichiarazioni di intento selezionate?")) = DialogResult.No Then
                Exit Sub
            End If
            aRows = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
            If aRows.Length = 0 Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 129972761644896598, "Nessuna dichiarazione selezionata."))
                Exit Sub
            End If
            ' The answer is asked once and applied to every selected declaration.
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644893499, "Azzerare anche il 'Cod. Esenzione IVA' in anagrafica, per le dichiarazioni di intento selezionate?")) = DialogResult.No Then
                bIsEsReset = False
            Else
                bIsEsReset = True
            End If
            Me.Cursor = Cursors.WaitCursor
            For Each mRow In aRows
                ' The same bIsEsReset choice is passed for each row, identified by type, year and
                ' number.
                oCleGedi.AzzeraDati(NTSCStr(mRow("di_tipo")), NTSCInt(mRow("di_anno")), NTSCInt(mRow("di_numero")), nErr, bIsEsReset)
            Next
            Me.Cursor = Cursors.Default
            oApp.MsgBoxInfo(oApp.Tr(Me, 129972761744896578, "Operazione completata con successo."))
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Tasto Movimenti.
    ' ================
    Public Overridable Sub tlbMovimenti_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbMovimenti.ItemClick
        Dim oFrmModi As FRMDIMODI = Nothing
        Try
            If Not Salva() Then Exit Sub
            ' With no current grid row the handler ends after saving.
            If grvDich.NTSGetCurrentDataRow() Is Nothing Then Exit Sub
            ' The key fields and di_tipodich are stored on oCleGedi before the modal form is
            ' created, because InitEntity hands this same object to FRMDIMODI.
            oCleGedi.strModiTipo = NTSCStr(grvDich.NTSGetCurrentDataRow()("di_tipo"))
            oCleGedi.nModiAnno = NTSCInt(grvDich.NTSGetCurrentDataRow()("di_anno"))
            oCleGedi.nModiNumero = NTSCInt(grvDich.NTSGetCurrentDataRow()("di_numero"))
            oCleGedi.strModiTipodich = NTSCStr(grvDich.NTSGetCurrentDataRow()("di_tipodich"))
            ' Order matters: the form is created, then Init, then InitEntity with the shared
            ' object, and only then shown.
            oFrmModi = CType(NTSNewFormModal("FRMDIMODI"), FRMDIMODI)
            oFrmModi.Init(oMenu, New CLE__CLDP, DittaCorrente, Nothing)
            oFrmModi.InitEntity(oCleGedi)
            oFrmModi.ShowDialog()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        Finally
            ' The modal form is disposed in Finally whether ShowDialog returned or an exception
            ' was raised.
            If Not oFrmModi Is Nothing Then oFrmModi.Dispose()
            oFrmModi = Nothing
        End Try
    End Sub

End Class
