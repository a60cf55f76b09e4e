' Handles the toolbar, grid and opening paths of the form that manages declarations of intent.
' Apri shows the FRMDISEDI filter dialog, either interactively or driven by call parameters,
' prepares the per-year document folder, and sets the filters and columns for the customer or
' supplier side. It then loads DICHINT into dsDich through oCleGedi and binds the grid. Genera
' reruns loading after the FRMDIGENE dialog and keeps the earlier selection flags. The PDF handler
' checks the selected rows, fills TTDICHINT under oCleGedi.lInstidTTDichint and opens FRMPDGENP.
' Most handlers call Salva first, so they never act on unsaved edits.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports SytaVan.CLN__STD
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports SytaVan.CLE__APP

Partial Public Class FRMDIGEDI
    Inherits FRM__CHIL


#Region " W R A P P E R    Designer Controls"

#End Region

#Region " Scrittura stampa "
    ''' <summary>
    ''' Prints the selected declarations to PDF. It saves, asks for confirmation, and requires every
    ''' selected row to be in telematic status "R". It then resets the temp table, checks that
    ''' attachments exist (logging missing ones), copies each row into TTDICHINT, and finally hands
    ''' a report filter and an attachment table to FRMPDGENP.
    ''' </summary>
    Public Overridable Sub tlbStampaPDF_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaPDF.ItemClick
        Dim oCallParams As CLE__CLDP = Nothing
        Dim strWhere As String
        Dim strSort As String
        Dim strFile As String = ""
        Dim strField As String = ""
        Dim strSQLIni As String = ""
        Dim tbPdfPar As New DataTable
        Dim numConto As Integer
        Dim strAllegatoDic As String = ""
        Dim strAllegatoTel As String = ""
        Dim dtRowsAllegati() As DataRow
        Dim bChk As Boolean
        Dim tbAllegati As DataTable
        Dim drAll As DataRow
        Try

            ' If Salva fails, nothing is printed.
            If Not Salva() Then
                Exit Sub
            End If


            If oApp.MsgBoxInfoYesNo_DefYes(Me.oApp.Tr(Me, 129972761644894920, "Eseguire la stampa in PDF, delle dichiarazioni di intento selezionate?")) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The selection comes from the xx_seleziona column of the shared dataset; only rows
            ' flagged 'S' count.
            dtRowsAllegati = Me.oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")

            If dtRowsAllegati.Length = 0 Then
                oApp.MsgBoxInfo(Me.oApp.Tr(Me, 129972961544896598, "Nessuna dichiarazione selezionata."))
                Exit Sub
            End If

            ' One selected row in any other status stops the whole print before the temp table or
            ' the log is touched.
            For Each drAll In dtRowsAllegati
                If NTSCStr(drAll.Item("di_statustel")) <> "R" Then

                    Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 128972761644897599, "ATTENZIONE" & vbCrLf & _
                                                 "Esistono dichiarazioni selezionate, che non si trovano nello status di invio telematico: 'assegnato ricevuta'." & vbCrLf & _
                                                 "Impossibile procedere."))
                    Exit Sub

                End If
            Next

            ' Resets the TTDICHINT rows tied to this form's instance id before they are filled
            ' again from the current selection.
            oMenu.ResetTblInstId("TTDICHINT", False, Me.oCleGedi.lInstidTTDichint)

            dtRowsAllegati = Me.oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")

            ' Each tbAllegati row links an upper-cased attachment path (FILE) to the account
            ' number (VALUE) under the key "Conto". The table reaches the print form as ctlPar3.
            tbAllegati = New DataTable

            tbAllegati.Columns.Add("FILE", GetType(String))

            tbAllegati.Columns.Add("KEY", GetType(String))

            tbAllegati.Columns.Add("VALUE", GetType(String))

            Me.oCleGedi.LogStart("BNDIGEDI.LOG", "Controllo esistenza allegati")

            ' bChk only records that some file is missing; the loop keeps going, so every missing
            ' attachment is written to the log in one pass.
            bChk = False

            For Each dr As DataRow In dtRowsAllegati

                numConto = NTSCInt(dr("di_conto"))

                strAllegatoDic = CLN__STD.NTSCStr(dr.Item("di_filedic"))

                ' An empty path means no attachment, so it is not checked.
                If strAllegatoDic <> "" Then
                    If Not System.IO.File.Exists(strAllegatoDic) Then

                        Me.oCleGedi.LogWrite("DICHIARAZIONE D'INTENTO  ANNO: " & _
                                             CLN__STD.NTSCStr(dr("di_anno")) & "  NUMERO: " & _
                                             CLN__STD.NTSCStr(dr("di_numero")) & "  ALLEGATO: '" & strAllegatoDic & "' inesistente.", True)

                        bChk = True

                    End If
                End If

                strAllegatoTel = CLN__STD.NTSCStr(dr.Item("di_rictel"))

                If strAllegatoTel <> "" Then
                    If Not System.IO.File.Exists(strAllegatoTel) Then

                        Me.oCleGedi.LogWrite("DICHIARAZIONE D'INTENTO  ANNO: " & _
                                             CLN__STD.NTSCStr(dr("di_anno")) & "  NUMERO: " & _
                                             CLN__STD.NTSCStr(dr("di_numero")) & "  ALLEGATO: '" & strAllegatoTel & "' inesistente.", True)

                        bChk = True

                    End If
                End If

                ' The declaration file gets a row for every selected declaration, even when
                ' di_filedic is empty, and without a duplicate check.
                tbAllegati.Rows.Add(New Object() {UCase(strAllegatoDic), "Conto", CLN__STD.NTSCStr(numConto)})

                tbAllegati.AcceptChanges()

                If strAllegatoTel <> "" Then

                    ' The receipt file is added only if the same FILE, Conto and account triple is
                    ' not already there. For example, two declarations of account 1001 that share
                    ' receipt C:\R.PDF produce a single receipt row.
                    If tbAllegati.Select("FILE = " & CLN__STD.CStrSQL(UCase(strAllegatoTel)) & " AND KEY = 'Conto' AND VALUE = " & CLN__STD.CStrSQL(numConto)).Length = 0 Then
                        tbAllegati.Rows.Add(New Object() {UCase(strAllegatoTel), "Conto", CLN__STD.NTSCStr(numConto)})

                        tbAllegati.AcceptChanges()
                    End If

                End If

                ' Copies the row into TTDICHINT. A False result ends the handler, and the Finally
                ' block still closes the log.
                If Not Me.oCleGedi.RiempiTTDichint(dr) Then
                    Exit Sub
                End If

            Next

            Me.oCleGedi.LogStop()

            If bChk Then
                Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 128972761644899299, "ATTENZIONE" & vbCrLf & _
                                             "Allegati inesistenti su alcune dichiarazioni di intento." & vbCrLf & _
                                             "Impossibile procedere."))
                ' Opens the log in Notepad so the user can see which declarations point to missing
                ' files.
                NTSProcessStart("notepad", Me.oCleGedi.LogFileName)
                Exit Sub
            End If


            ' The filter limits the report to this instance id and to the account placeholder
            ' |conto|. strSQLIni returns one row per distinct di_conto, aliased conto, with a
            ' fixed agente of 0.
            strWhere = "{ttdichint.instid} = " & Me.oCleGedi.lInstidTTDichint

            strWhere = strWhere & " AND {ttdichint.di_conto} = |conto|"

            strSQLIni = " SELECT di_conto as conto, 0 as agente" & _
                        " FROM ttdichint" & _
                        " WHERE instid = " & Me.oCleGedi.lInstidTTDichint & _
                        " GROUP BY di_conto" & _
                        " ORDER BY di_conto"

            oCallParams = New CLE__CLDP
            oCallParams.Ditta = DittaCorrente
            oCallParams.strPar1 = "BSDIGEDI"
            ' The filter and the SQL travel together in ctlPar4, joined by the Chr(167) character.
            oCallParams.ctlPar4 = strWhere & Chr(167) & _
                                  strSQLIni
            oCallParams.strParam = Me.oApp.Tr(Me, 129121856052734375, "Stampa dichiarazioni d'intento")

            oCallParams.dPar1 = 1 'NUMERI NON FORMATTATI

            ' The form itself and an empty, column-less tbPdfPar are handed over as parameters.
            oCallParams.ctlPar1 = Me
            oCallParams.ctlPar2 = tbPdfPar
            oCallParams.ctlPar3 = tbAllegati
            oCallParams.bPar5 = False 'Qui non faccio anteprima
            oCallParams.bPar4 = False 'No Anteprima di default

            ' Opens the PDF generation form through the menu, with oCallParams carrying the
            ' filter, SQL, attachments and preview flags.
            oMenu.RunChild("SytaVan", "FRMPDGENP", "", DittaCorrente, "", "BNPDGENP", oCallParams, "", True, True)

        Catch ex As Exception
            GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        Finally
            ' The log is stopped on every way out, also when filling TTDICHINT fails.
            Me.oCleGedi.LogStop()
        End Try

    End Sub
#End Region

#Region " Tool bar "
    ''' <summary>
    ''' Opens the file in the focused grid cell. This happens only when the grid has focus and the
    ''' focused column is di_filedic or di_rictel; other columns do nothing. The path is started
    ''' directly, so the shell's file association decides which program opens it.
    ''' </summary>
    Public Overridable Sub tlbFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbFile.ItemClick

        Try
            If Not Salva() Then
                Exit Sub
            End If

            ' With no current row there is nothing to open.
            If Me.grvDich.NTSGetCurrentDataRow Is Nothing Then Exit Sub

            If Me.grDich.Focused Then
                If Me.grvDich.FocusedColumn.Name.ToLower = "di_filedic" Then
                    If System.IO.File.Exists(NTSCStr(Me.grvDich.NTSGetCurrentDataRow.Item("di_filedic"))) Then
                        Try
                            ' The inner Try turns a launch failure into a "no associated
                            ' application" message instead of the generic error handler.
                            NTSProcessStart(NTSCStr(Me.grvDich.NTSGetCurrentDataRow.Item("di_filedic")), "")
                        Catch ex As Exception
                            Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 129972661744895577, "Al file non è associata nessuna applicazione in grado di aprirlo."))
                        End Try
                    Else
                        Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 129972661744895576, "File non trovato."))
                    End If

                ElseIf Me.grvDich.FocusedColumn.Name.ToLower = "di_rictel" Then
                    If System.IO.File.Exists(NTSCStr(Me.grvDich.NTSGetCurrentDataRow.Item("di_rictel"))) Then
                        Try
                            NTSProcessStart(NTSCStr(Me.grvDich.NTSGetCurrentDataRow.Item("di_rictel")), "")
                        Catch ex As Exception
                            Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 129972661744895575, "Al file non è associata nessuna applicazione in grado di aprirlo."))
                        End Try
                    Else
                        Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 129972661744895574, "File non trovato."))
                    End If
                End If
            End If

        Catch ex As Exception
            GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        ' Sends a simulated F1 keypress, so help opens the same way as from the keyboard.
        Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        Me.Close()
    End Sub

#End Region

#Region " Grid "
    ''' <summary>
    ''' Rejects committing the grid row when Salva fails, so the row stays in editing.
    ''' </summary>
    Public Overridable Sub grvDich_NTSBeforeRowUpdate(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles grvDich.NTSBeforeRowUpdate
        Try
            If Not Salva() Then
                e.Allow = False
            End If
        Catch ex As Exception
            GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' For an existing row, the key fields are disabled. Then, depending on di_tipodich,
    ''' GctlSetVisEnab is called with False for fields that type does not use. Type "1": impmaxplaf,
    ''' desope and chiusa. Type "2": impmaxplaf, datascad, datarevoca and revocata. Type "3":
    ''' datascad, datarevoca and revocata. Any other value only gets the disabling.
    ''' </summary>
    Public Overridable Sub grvDich_NTSFocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvDich.NTSFocusedRowChanged
        Try
            If grvDich.NTSGetCurrentDataRow Is Nothing Then Exit Sub

            ' Newly added rows keep their controls as they are, so a new declaration can still be
            ' filled in.
            If grvDich.NTSGetCurrentDataRow.RowState = DataRowState.Added Then Exit Sub

            di_numero.Enabled = False
            di_dataemis.Enabled = False
            di_datainval.Enabled = False
            di_datascad.Enabled = False
            di_datarevoca.Enabled = False
            di_revocata.Enabled = False
            di_conto.Enabled = False
            di_tipodich.Enabled = False
            di_desope.Enabled = False
            di_chiusa.Enabled = False
            di_impmaxplaf.Enabled = False

            Dim strTipo As String

            strTipo = NTSCStr(grvDich.GetFocusedRowCellValue(Me.di_tipodich))

            If strTipo = "1" Then
                GctlSetVisEnab(Me.di_impmaxplaf, False)
                GctlSetVisEnab(Me.di_desope, False)
                GctlSetVisEnab(Me.di_chiusa, False)
            ElseIf strTipo = "2" Then
                GctlSetVisEnab(Me.di_impmaxplaf, False)
                GctlSetVisEnab(Me.di_datascad, False)
                GctlSetVisEnab(Me.di_datarevoca, False)
                GctlSetVisEnab(Me.di_revocata, False)
            ElseIf strTipo = "3" Then
                GctlSetVisEnab(Me.di_datascad, False)
                GctlSetVisEnab(Me.di_datarevoca, False)
                GctlSetVisEnab(Me.di_revocata, False)
            End If

        Catch ex As Exception
            GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try

    End Sub
#End Region

#Region " Interfaccia Verso gestione dichiarazioni previsionali "
    ''' <summary>
    ''' Opens the form on a filter chosen in FRMDISEDI. When oCallParams is given, strParam is split
    ''' on ";": the first two parts go to Esegui (the second as an integer) and the third is the
    ''' di_numero to focus. For example, "A;7;15" focuses declaration 15. Returns True only when
    ''' every step succeeds; a cancelled dialog, a folder failure or a load failure leave it False.
    ''' </summary>
    Public Overridable Function Apri(Optional ByVal oCallParams As CLE__CLDP = Nothing) As Boolean
        Dim oCallParamsSed As New CLE__CLDP
        Dim SediForm As FRMDISEDI = Nothing
        Dim strSplit() As String
        Dim nConta As Integer = 0

        Try
            SediForm = Me.NTSNewFormModal("FRMDISEDI")

            If Not IsNothing(oCallParams) Then
                SediForm.Init(oMenu, oCallParamsSed, Me.DittaCorrente, Nothing)
                SediForm.InitEntity(Me.oCleGedi)
                SediForm.FRMDISEDI_Load(Me, Nothing)
                strSplit = Split(oCallParams.strParam, ";")
                SediForm.Esegui(strSplit(0), CLN__STD.NTSCInt(strSplit(1)))
            Else
                SediForm.Init(oMenu, oCallParamsSed, Me.DittaCorrente, Nothing)
                SediForm.InitEntity(Me.oCleGedi)
                SediForm.ShowDialog()
            End If

            ' A cancelled filter dialog leaves without a message and without loading anything.
            If SediForm.bSediAnnullato = True Then GoTo uscita_senza_msg

            ' OfficeDir\DIC must exist before its year subfolder can be created. If either
            ' CreateDirectory call fails, the user is told to create the folder by hand and
            ' opening stops. For example, year 2024 gives OfficeDir\DIC\2024.
            Me.oCleGedi.strPathDic = oApp.OfficeDir & "\DIC"

            If Not System.IO.Directory.Exists(Me.oCleGedi.strPathDic) Then
                Try
                    System.IO.Directory.CreateDirectory(Me.oCleGedi.strPathDic)
                Catch
                    Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 130244057963216472, "ATTENZIONE" & vbCrLf & _
                    "Impossibile creare automaticamente la cartella: '" & oApp.OfficeDir & "\DIC\" & NTSCStr(Me.oCleGedi.nSediAnno) & "', " & vbCrLf & _
                    "contenente la documentazione relativa alle dichiarazioni di intento per l'anno " & Me.oCleGedi.nSediAnno & "." & vbCrLf & _
                     "Procedere a crearla manualmente." & vbCrLf & _
                     "Impossibile procedere."))
                    GoTo uscita_senza_msg
                End Try
            End If

            ' strPathDic is left pointing at the year folder, where this year's declaration
            ' documents are kept.
            Me.oCleGedi.strPathDic = oApp.OfficeDir & "\DIC\" & CLN__STD.NTSCStr(Me.oCleGedi.nSediAnno)

            If Not System.IO.Directory.Exists(Me.oCleGedi.strPathDic) Then
                Try
                    System.IO.Directory.CreateDirectory(Me.oCleGedi.strPathDic)
                Catch
                    Me.oApp.MsgBoxErr(Me.oApp.Tr(Me, 130244057963216471, "ATTENZIONE" & vbCrLf & _
                   "Impossibile creare automaticamente la cartella: '" & oApp.OfficeDir & "\DIC\" & NTSCStr(Me.oCleGedi.nSediAnno) & "', " & vbCrLf & _
                   "contenente la documentazione relativa alle dichiarazioni di intento per l'anno " & Me.oCleGedi.nSediAnno & "." & vbCrLf & _
                    "Procedere a crearla manualmente." & vbCrLf & _
                    "Impossibile procedere."))
                    GoTo uscita_senza_msg
                End Try
            End If

            ' GctlTipoDoc is "C" for the customer side and "F" otherwise. It is set before
            ' GctlSetRoules is applied.
            GctlTipoDoc = NTSCStr(IIf(Me.oCleGedi.bSediCliente, "C", "F"))


            GctlSetRoules()

            Me.opCliente.Checked = Me.oCleGedi.bSediCliente
            Me.opFornitore.Checked = Me.oCleGedi.bSediFornitore

            Me.edAnno.Text = CLN__STD.NTSCStr(Me.oCleGedi.nSediAnno)
            Me.cbStato.SelectedValue = Me.oCleGedi.strSediStatoinvio
            Me.edIdinvio.Text = CLN__STD.NTSCStr(Me.oCleGedi.nSediIdinvio)

            ' The integration filter values "N", "S" and "T" select the matching option button;
            ' any other value leaves the buttons as they were.
            Select Case Me.oCleGedi.strSediIntegr
                Case "N"
                    Me.opNoint.Checked = True
                Case "S"
                    Me.opInt.Checked = True
                Case "T"
                    Me.opTutte.Checked = True
            End Select

            ' The telematic frame is shown only when the customer option is not checked.
            If Me.opCliente.Checked Then
                Me.fmTelematico.Visible = False
            Else
                Me.fmTelematico.Visible = True
            End If


            Me.dcDich = New BindingSource

            ' If loading fails, the form is closed and Apri returns False.
            If Not Me.oCleGedi.Apri(dsDich) Then
                Me.Close()
                GoTo uscita_senza_msg
            End If

            Me.dcDich.DataSource = Me.dsDich.Tables("DICHINT")

            ' Accepting changes makes the freshly loaded rows start as Unchanged.
            Me.dsDich.AcceptChanges()


            ' Customer rows show the customer's own number and date columns. Supplier rows instead
            ' show the telematic status, id, protocol, integration and goods columns.
            If Me.opCliente.Checked Then

                GctlSetVisEnab(Me.di_clinum, True)
                GctlSetVisEnab(Me.di_clidata, True)

                Me.di_statustel.Visible = False
                Me.di_idtel.Visible = False
                Me.di_prottel.Visible = False
                Me.di_integr.Visible = False
                Me.di_desmerce.Visible = False

            Else

                Me.di_clinum.Visible = False
                Me.di_clidata.Visible = False

                GctlSetVisEnab(Me.di_statustel, True)
                GctlSetVisEnab(Me.di_idtel, True)
                GctlSetVisEnab(Me.di_prottel, True)
                GctlSetVisEnab(Me.di_integr, True)
                GctlSetVisEnab(Me.di_desmerce, True)

            End If

            Me.grDich.DataSource = Me.dcDich

            SetStato(1)

            If Not IsNothing(oCallParams) Then

                ' Looks for the row whose di_numero, compared as text, equals the third parameter.
                ' If none matches, the binding position stays where it was.
                For nConta = 0 To Me.dcDich.List.Count - 1
                    If CType(Me.dcDich(nConta), DataRowView).Item("di_numero").ToString = strSplit(2) Then
                        Me.dcDich.Position = nConta
                        Exit For
                    End If
                Next

            End If

            Me.grDich.Focus()

            Apri = True

            GoTo uscita_senza_msg

        Catch ex As Exception
            GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        Finally

            ' The Finally block runs on every exit from the Try, including the GoTo jumps, so the
            ' filter dialog is always disposed.
            If Not SediForm Is Nothing Then
                SediForm.Dispose()
            End If
            SediForm = Nothing
        End Try

uscita_senza_msg:

    End Function

    ''' <summary>
    ''' Runs the generation dialog, then reloads DICHINT. Each reloaded row takes the xx_seleziona
    ''' flag of the old row with the same di_numero; rows with no match default to 'S'. Focus moves
    ''' to the last row. Returns False when the dialog is cancelled or the reload fails.
    ''' </summary>
    Public Overridable Function Genera() As Boolean
        Dim oCallParamsDichInt As New CLE__CLDP

        Dim GeneForm As FRMDIGENE = Nothing
        Dim drDichOld() As DataRow
        Dim drDichNew As DataRow
        Dim nConta As Integer
        Dim nDichOld As Integer = 0


        Try

            GeneForm = Me.NTSNewFormModal("FRMDIGENE")

            GeneForm.Init(oMenu, oCallParamsDichInt, Me.DittaCorrente, Nothing)

            GeneForm.InitEntity(Me.oCleGedi)

            GeneForm.ShowDialog()

            If GeneForm.bGeneAnnullato = True Then
                Genera = False
                GoTo uscita_senza_msg
            End If

            ' Keeps the old rows so their selection flags can be matched after the reload.
            drDichOld = Me.dsDich.Tables("DICHINT").Select("", "")

            If Not Me.oCleGedi.Apri(Me.dsDich) Then
                Me.Close()
                Genera = False
                GoTo uscita_senza_msg
            End If

            ' Both bindings are cleared before rebinding, so the grid and the binding source pick
            ' up the reloaded table.
            grDich.DataSource = Nothing
            dcDich.DataSource = Nothing

            Me.dcDich.DataSource = Me.dsDich.Tables("DICHINT")

            Me.dsDich.AcceptChanges()

            ' For example, if declaration 12 was unselected before generation, it stays 'N', while
            ' a newly generated declaration 13 starts as 'S'.
            For Each drDichNew In Me.dsDich.Tables("DICHINT").Rows
                drDichNew.Item("xx_seleziona") = "S"

                For nConta = 0 To drDichOld.Length - 1
                    If NTSCInt(drDichNew.Item("di_numero")) = NTSCInt(drDichOld(nConta).Item("di_numero")) Then
                        drDichNew.Item("xx_seleziona") = drDichOld(nConta).Item("xx_seleziona")
                        Exit For
                    End If
                Next

                ' Accepting each row means the flag change does not leave it marked as Modified.
                drDichNew.AcceptChanges()

            Next


            Me.grDich.DataSource = Me.dcDich
            Me.grDich.Focus()

            ' The last row of the table gets the focus.
            Me.dcDich.Position = Me.dsDich.Tables("DICHINT").Rows.Count - 1

            Genera = True

            GoTo uscita_senza_msg

        Catch ex As Exception
            GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        Finally

            If Not GeneForm Is Nothing Then
                GeneForm.Dispose()
            End If
            GeneForm = Nothing

        End Try

uscita_senza_msg:

    End Function

#End Region


End Class
