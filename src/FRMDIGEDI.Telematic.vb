' Handles two toolbar actions on the intent declarations: generating the telematic file and
' assigning its receipt data. Both save the form, ask for confirmation, take the rows of the
' shared DICHINT table whose xx_seleziona is 'S', and then open a modal parameter form whose
' choices are read back from oCleGedi. Generation checks the rows and company data, writes A, B
' and Z records, builds PDFs, an optional zip and mail, then marks each row 'I'. Receipt
' assignment needs rows already generated and marks them 'R' with a new protocol and receipt path.
' Each row is saved on its own, so a failure affects only that row.
Imports System
Imports System.IO
Imports System.Net.Mail
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__APP
Imports SytaVan.CLE__CNF
Imports SytaVan.CLE__MENU
Imports SytaVan.CLE__BASN
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLS__STD
Imports SytaVan.CLS__CNF
Imports SytaVan.CLE__ZIP
Imports SytaVan.CLE__EVNT

Partial Public Class FRMDIGEDI
  Inherits FRM__CHIL

#Region " Generazione file telematico "

  ''' <summary>
  ''' Order matters: rows are validated before the parameter form opens, and the file is written
  ''' before any row status changes. A failure while writing therefore leaves every row untouched.
  ''' </summary>
  Public Overridable Sub tlbGenerafile_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenerafile.ItemClick
    Dim dtbPlafond As New DataTable
    Dim cldp As New CLE__CLDP
    Dim nErrorVett As Integer = 0
    Dim frm As FRMDIGETE = Nothing
    Dim nIdTel As Integer = 0
    Dim dtbFileTel As New DataTable
    Dim nRiga As Integer
    Dim bErroriBloccanti As Boolean = False
    Try
      ' Pending edits are saved first so the selection below reflects stored data. If saving
      ' fails, the action stops.
      If Not Salva() Then Exit Sub
      If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644893999, "Generare il file telematico, per le dichiarazioni di intento selezionate?")) = Windows.Forms.DialogResult.No Then Exit Sub
      ' This same array drives every later loop, so its order sets both the order of the B records
      ' and the protocol numbers assigned below.
      Dim adrrDichintesel() As DataRow = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
      If adrrDichintesel.Length = 0 Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 129972861644896598, "Nessuna dichiarazione selezionata."))
        Exit Sub
      End If
      For Each drDichint As DataRow In adrrDichintesel
        ' A single row whose receipt is already assigned blocks the whole run before anything is
        ' written.
        If NTSCStr(drDichint("di_statustel")) = "R" Then
          oApp.MsgBoxErr(oApp.Tr(Me, 129972761654899599, "ATTENZIONE" & vbCrLf & "Esistono dichiarazioni selezionate, che si trovano nello status di invio telematico: 'assegnato ricevuta'." & vbCrLf & "Impossibile procedere."))
          Exit Sub
        End If
      Next drDichint
      ' The first plafond row decides the type and is kept on oCleGedi. No row at all and a value
      ' of 'N' both stop with the same message.
      oCleGedi.GetPlafond(dtbPlafond)
      If dtbPlafond.Rows.Count > 0 Then
        oCleGedi.strTipoPlafond = NTSCStr(dtbPlafond.Rows(0)("ai_gesplaf"))
        If oCleGedi.strTipoPlafond = "N" Then
          oApp.MsgBoxErr(oApp.Tr(Me, 129972761644899200, "ATTENZIONE" & vbCrLf & "'Anno IVA' oppure 'Tipo Plafond' non impostato." & vbCrLf & "Impossibile procedere."))
          Exit Sub
        End If
      Else
        oApp.MsgBoxErr(oApp.Tr(Me, 129972761644899199, "ATTENZIONE" & vbCrLf & "'Anno IVA' oppure 'Tipo Plafond' non impostato." & vbCrLf & "Impossibile procedere."))
        Exit Sub
      End If

      'Controllo la congruità dei dati degli intenti trovati selezionati
      '-----------------------------------------------------------------
      oCleGedi.LogStart("BNDIGEDI.LOG", "Controllo coerenza dati per generazione telematico dichiarazioni d'intento")
      ' Checks every row and logs each missing field instead of stopping at the first, so the user
      ' sees all problems in one log. Only rows with xx_tpsogiva 'N' are checked. Surname and name
      ' are checked only when xx_persfg is 'F'.
      bErroriBloccanti = False
      For Each drDichint As DataRow In adrrDichintesel
        If NTSCStr(drDichint("xx_tpsogiva")) = "N" Then 'Solo soggetti nazionali
          ' Only a DBNull VAT number counts as missing; an empty string passes this check.
          If drDichint("xx_pariva").Equals(DBNull.Value) Then
            oCleGedi.LogWrite("FORNITORE: " & NTSCStr(drDichint("di_conto")) & " - '" & _
                                     NTSCStr(drDichint("xx_descr1")) & "', manca la PARTITA IVA.", True)
            bErroriBloccanti = True
          End If
          If NTSCStr(drDichint("xx_persfg")) = "F" Then
            If NTSCStr(drDichint("xx_cognome")).Trim() = "" Then
              oCleGedi.LogWrite("FORNITORE: " & NTSCStr(drDichint("di_conto")) & " - '" & _
                                     NTSCStr(drDichint("xx_descr1")) & "', manca il COGNOME.", True)
              bErroriBloccanti = True
            End If
            If NTSCStr(drDichint("xx_nome")).Trim() = "" Then
              oCleGedi.LogWrite("FORNITORE: " & NTSCStr(drDichint("di_conto")) & " - '" & _
                                     NTSCStr(drDichint("xx_descr1")) & "', manca il NOME.", True)
              bErroriBloccanti = True
            End If
          End If
        End If
      Next drDichint
      ' The log is closed before it is opened in Notepad.
      oCleGedi.LogStop()
      If bErroriBloccanti Then
        oApp.MsgBoxErr(oApp.Tr(Me, 129972761644899599, "ATTENZIONE" & vbCrLf & "Dati mancanti su alcuni fornitori." & vbCrLf & "Impossibile procedere."))
        NTSProcessStart("notepad", oCleGedi.LogFileName)
        Exit Sub
      End If

      '--- parametri generazione
      frm = NTSNewFormModal("FRMDIGETE")
      frm.Init(oMenu, cldp, Me.DittaCorrente, Nothing)
      frm.InitEntity(oCleGedi)
      frm.ShowDialog()
      ' Cancelling leaves here with nothing written; Finally still disposes the form.
      If frm.bGeteAnnullato Then Exit Sub
      Me.Cursor = Cursors.WaitCursor

      '--- Determinazione nome file
      strNomFile = ""
      ' The file name and the line counter are reset before DeterminaNomeFile fills nIdTel and
      ' strNomFile by reference. If it fails, no file is opened.
      nNumeroRighePerFile = 0
      If Not DeterminaNomeFile(nIdTel, strNomFile) Then Exit Sub

      '--- Apertura file
      ApriFile(oCleGedi.strPathDic & "\" & strNomFile)

      '--- generazione record di tipo  "A"
      InserisciRecordA()

      '--- Generazione record di tipo  "B"
      nCountRecordB = 0
      ' One B record is written per selected row, and nCountRecordB holds their count by the time
      ' InserisciRecordZ runs.
      For Each drDichint As DataRow In adrrDichintesel
        InserisciRecordB(drDichint)
        nCountRecordB = nCountRecordB + 1
      Next drDichint

      '--- generazione record di tipo  "Z"
      InserisciRecordZ()

      '--- chiusura file
      ChiudiFile()

      ' dtbFileTel lists the files to open and zip, starting with the telematic file. The zip loop
      ' copies every row present after GeneraPdf, and the last row is the one opened when
      ' bDatiStampaModello is set.
      If dtbFileTel.Columns.Count = 0 Then
        dtbFileTel.Columns.Add("NomeFile", GetType(String))
      End If
      dtbFileTel.Clear()
      dtbFileTel.AcceptChanges()
      dtbFileTel.Rows.Add()
      dtbFileTel.Rows(dtbFileTel.Rows.Count - 1)("NomeFile") = oCleGedi.strPathDic & "\" & strNomFile
      dtbFileTel.AcceptChanges()
      'Generazione PDF
      oCleGedi.GeneraPdf(dtbFileTel, nIdTel, adrrDichintesel)
      If oCleGedi.bDatiStampaModello Then oCleGedi.AvviaFile(NTSCStr(dtbFileTel.Rows(dtbFileTel.Rows.Count - 1)("nomefile")))

      If oCleGedi.bDatiZipFile Then
        ' The temporary folder is removed recursively before and after zipping, so the archive
        ' holds only this run's files. The archive is written to strPathDic under strNomFileZip.
        If System.IO.Directory.Exists(oCleGedi.strPathDic & "\ZIP_TEMPORANEA") Then
          System.IO.Directory.Delete(oCleGedi.strPathDic & "\ZIP_TEMPORANEA", True)
        End If
        System.IO.Directory.CreateDirectory(oCleGedi.strPathDic & "\ZIP_TEMPORANEA")
        For nRiga = 0 To dtbFileTel.Rows.Count - 1
          oCleGedi.strOut = Path.GetFileName(NTSCStr(dtbFileTel.Rows(nRiga)("NomeFile")))
          FileCopy(NTSCStr(dtbFileTel.Rows(nRiga)("NomeFile")), oCleGedi.strPathDic & "\ZIP_TEMPORANEA\" & oCleGedi.strOut)
        Next
        Dim objZIP As New CLE__ZIP
        objZIP.Zip(oCleGedi.strPathDic & "\" & strNomFileZip, oCleGedi.strPathDic & "\ZIP_TEMPORANEA")
        If System.IO.Directory.Exists(oCleGedi.strPathDic & "\ZIP_TEMPORANEA") Then
          System.IO.Directory.Delete(oCleGedi.strPathDic & "\ZIP_TEMPORANEA", True)
        End If
        objZIP = Nothing
      End If

      ' With zipping on, strNamePathFilePDF is cleared before InviaEMail runs.
      If Not oCleGedi.bDatiZipFile Then
      Else
        oCleGedi.strNamePathFilePDF = ""
      End If
      'Invio E-Mail in base all'impostazione
      InviaEMail()

      Me.Cursor = Cursors.Default
      ' bRecOK stays True only if every save succeeds, and bRecKO stays True only if none does;
      ' together they pick one of three final messages. Example: with three rows where only the
      ' second fails, both end False and the partial message is shown.
      Dim bRecOK As Boolean = True
      Dim bRecKO As Boolean = True
      Dim nProtocolloTel As Integer = 1
      For Each drDichint As DataRow In adrrDichintesel
        ' Both file fields get the same path. Example: company "abc", year Y, number 7, nIdTel 12
        ' and account 100 give strPathDic\Dichiarazione_ABC_Y_7_12_100.pdf.
        drDichint("di_statustel") = "I"
        drDichint("di_idtel") = nIdTel
        drDichint("xx_filedic") = oCleGedi.strPathDic & "\Dichiarazione_" & _
                                  oCleGedi.strDittaCorrente.ToUpper & "_" & _
                                  NTSCStr(drDichint("di_anno")) & "_" & _
                                  NTSCStr(drDichint("di_numero")) & "_" & _
                                  nIdTel.ToString & "_" & _
                                  NTSCStr(drDichint("di_conto")) & ".pdf"
        drDichint("di_filedic") = oCleGedi.strPathDic & "\Dichiarazione_" & _
                                  oCleGedi.strDittaCorrente.ToUpper & "_" & _
                                  NTSCStr(drDichint("di_anno")) & "_" & _
                                  NTSCStr(drDichint("di_numero")) & "_" & _
                                  nIdTel.ToString & "_" & _
                                  NTSCStr(drDichint("di_conto")) & ".pdf"

        '--- Protocollo di invio dichiarazione telematica univoco su tutto il file 
        drDichint("di_prottel") = Strings.Right("".PadLeft(23, "0"c) & NTSCStr(nProtocolloTel), 23)
        ' The protocol set just above is the row's 1-based position, padded to 23 characters;
        ' counter 3 gives 22 zeros followed by 3. The receipt is cleared because a newly generated
        ' file has none yet.
        drDichint("di_rictel") = DBNull.Value

        ' The save runs once per row. On failure, RejectChanges restores that row's earlier
        ' values. The protocol counter still advances, so a failed row uses up its number.
        If Not oCleGedi.Salva(False, nErrorVett) Then
          drDichint.RejectChanges()
          oApp.MsgBoxErr(oApp.Tr(Me, 129972761644896599, "ATTENZIONE" & vbCrLf & "Dichiarazione n° " & NTSCInt(drDichint("di_numero")) & "," & vbCrLf & _
                            "non è stato possibile aggiornare" & vbCrLf & _
                            "lo STATUS DI INVIO TELEMATICO al valore: 'generato'," & vbCrLf & _
                            "l'ID. INVIO INTERNO al valore: " & nIdTel & "," & vbCrLf & _
                            "il FILE RICEVUTA TELEMATICO al valore: " & oCleGedi.strPathDic & "\Dichiarazione_" & _
                                                                        oCleGedi.strDittaCorrente.ToUpper & "_" & _
                                                                        NTSCStr(drDichint("di_anno")) & "_" & _
                                                                        NTSCStr(drDichint("di_numero")) & "_" & _
                                                                        nIdTel.ToString & "_" & _
                                                                        NTSCStr(drDichint("di_conto")) & ".pdf;" & vbCrLf & _
                            "l'eventuale azzeramento" & vbCrLf & _
                            "del PROTOCOLLO INVIO TELEMATICO" & vbCrLf & _
                            "e del FILE RICEVUTA TELEMATICO." & vbCrLf & _
                            "Procedere manualmente."))
          bRecOK = False
        Else
          bRecKO = False
        End If
        nProtocolloTel = nProtocolloTel + 1
      Next drDichint

      If bRecKO Then
        oApp.MsgBoxErr(oApp.Tr(Me, 129972761744897578, "Operazione di GENERAZIONE DEL FILE TELEMATICO eseguita con successo." & vbCrLf & vbCrLf & _
                          "Operazione di AGGIORNAMENTO DI STATO, SULLE DICHIARAZIONI SELEZIONATE, non eseguita."))
      ElseIf bRecOK Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 129972761744898578, "Operazione di GENERAZIONE DEL FILE TELEMATICO eseguita con successo." & vbCrLf & vbCrLf & _
                           "Operazione di AGGIORNAMENTO DI STATO, SULLE DICHIARAZIONI SELEZIONATE, eseguita con successo."))
      Else
        oApp.MsgBoxErr(oApp.Tr(Me, 129972761744899578, "Operazione di GENERAZIONE DEL FILE TELEMATICO eseguita con successo." & vbCrLf & vbCrLf & _
                          "Operazione di AGGIORNAMENTO DI STATO, SULLE DICHIARAZIONI SELEZIONATE, eseguita solo parzialmente."))
      End If

    Catch ex As Exception
      ' Any unexpected exception is reported here. Finally restores the cursor and disposes the
      ' form, even after an early Exit Sub.
      CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      Me.Cursor = Cursors.Default
      If Not frm Is Nothing Then frm.Dispose()
      frm = Nothing
    End Try

  End Sub
#End Region

#Region " Assegnazione Ricevuta telematico "

  ''' <summary>
  ''' Works only on rows already generated. Protocol, receipt file, split and renumber choices are
  ''' read from oCleGedi after the receipt form closes.
  ''' </summary>
  Public Overridable Sub tlbAssegnaricevuta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbAssegnaricevuta.ItemClick
    Dim cldp As New CLE__CLDP
    Dim nErrorVett As Integer = 0
    Dim frm As FRMDIASRI = Nothing
    Dim nProtOld As Integer = 0
    Dim sNamePathFileSplit As String = ""
    Dim bSplit As Boolean = False
    Try
      If Not Salva() Then Exit Sub
      If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644894919, "Assegnare/modificare i dati della ricevuta, per le dichiarazioni di intento selezionate?")) = Windows.Forms.DialogResult.No Then Exit Sub
      Dim adrrDichintesel() As DataRow = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
      If adrrDichintesel.Length = 0 Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 129972861654896598, "Nessuna dichiarazione selezionata."))
        Exit Sub
      End If
      For Each drDichint As DataRow In adrrDichintesel
        ' One row still in status 'N' (never generated) blocks the whole update.
        If NTSCStr(drDichint("di_statustel")) = "N" Then
          oApp.MsgBoxErr(oApp.Tr(Me, 129972761644897599, "ATTENZIONE" & vbCrLf & "Esistono dichiarazioni selezionate, che si trovano nello status di invio telematico: 'non generato'." & vbCrLf & "Impossibile procedere."))
          Exit Sub
        End If
      Next drDichint
      frm = NTSNewFormModal("FRMDIASRI")
      frm.Init(oMenu, cldp, Me.DittaCorrente, Nothing)
      frm.InitEntity(oCleGedi)
      frm.ShowDialog()
      If frm.bAsriAnnullato Then Exit Sub
      Me.Cursor = Cursors.WaitCursor
      Dim bRecOK As Boolean = True
      Dim bRecKO As Boolean = True

      ' Splitting is tried only for a file ending in ".pdf", compared without regard to case.
      ' Opening the file in Import mode checks that PdfSharp can read it; a reader exception falls
      ' back to the whole file.
      If oCleGedi.bAsriSpezza Then
        bSplit = True
        If Not LCase(Strings.Right(oCleGedi.strAsriFileric, 4)) = ".pdf" Then
          oApp.MsgBoxErr(oApp.Tr(Me, 129972961544897598, "ATTENZIONE" & vbCrLf & "Il file ricevuta telematico non è un PDF, per cui non sarà spezzato."))
          bSplit = False
        End If
        Dim srcDoc As PdfSharp.Pdf.PdfDocument
        If bSplit Then
        Try
          srcDoc = PdfSharp.Pdf.IO.PdfReader.Open(oCleGedi.strAsriFileric, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Catch ex As PdfSharp.Pdf.IO.PdfReaderException
          oApp.MsgBoxErr(oApp.Tr(Me, 129972961544997598, "ATTENZIONE" & vbCrLf & "Il file ricevuta telematico è un PDF di versione non compatibile con l'operazione di spezzettamento, per tale motivo non sarà spezzato."))
          bSplit = False
        End Try
        End If
      End If

      For Each drDichint As DataRow In adrrDichintesel
        drDichint("di_statustel") = "R"
        ' With renumbering on, suffixes run from 1 in selection order, padded to 6 digits, so the
        ' second row gets strAsriProtocollo & "000002". Otherwise the last 6 characters of the
        ' existing protocol are kept; a generated "…0003" becomes strAsriProtocollo & "000003".
        If oCleGedi.bAsriRinumera Then
          nProtOld = nProtOld + 1
          drDichint("di_prottel") = oCleGedi.strAsriProtocollo & Strings.Right("000000" & NTSCStr(nProtOld), 6)
        Else
          drDichint("di_prottel") = oCleGedi.strAsriProtocollo & Strings.Right(NTSCStr(drDichint("di_prottel")), 6)
        End If
        ' With splitting off or unusable, every row gets the whole receipt file. Otherwise
        ' SpezzaPdf returns the row's own part by reference, and on failure the receipt is set to
        ' an empty string.
        If oCleGedi.bAsriSpezza Then
          If Not bSplit Then
            drDichint("di_rictel") = oCleGedi.strAsriFileric
          Else
            If Not oCleGedi.SpezzaPdf(drDichint, sNamePathFileSplit) Then
              drDichint("di_rictel") = ""
            Else
              drDichint("di_rictel") = sNamePathFileSplit
            End If
          End If
        Else
          drDichint("di_rictel") = oCleGedi.strAsriFileric
        End If

        ' Each row is saved on its own, as in generation, and a failed row is rolled back with
        ' RejectChanges.
        If Not oCleGedi.Salva(False, nErrorVett) Then
          drDichint.RejectChanges()
          oApp.MsgBoxErr(oApp.Tr(Me, 128972761644898599, "ATTENZIONE" & vbCrLf & "Dichiarazione n° " & NTSCInt(drDichint("di_numero")) & "," & vbCrLf & _
                            "non è stato possibile aggiornare" & vbCrLf & _
                            "lo STATUS DI INVIO TELEMATICO al valore: 'assegnato ricevuta'," & vbCrLf & _
                            "il PROTOCOLLO INVIO TELEMATICO al valore: " & oCleGedi.strAsriProtocollo & "," & vbCrLf & _
                            "il FILE RICEVUTA TELEMATICO al valore: " & oCleGedi.strAsriFileric & "." & vbCrLf & _
                            "Procedere manualmente."))
          bRecOK = False
        Else
          bRecKO = False
        End If
      Next drDichint
      Me.Cursor = Cursors.Default

      ' The same two flags choose among none, all and partial, as in generation.
      If bRecKO Then
        oApp.MsgBoxErr(oApp.Tr(Me, 129972761744893378, "Operazione di AGGIORNAMENTO DI STATO, SULLE DICHIARAZIONI SELEZIONATE, non eseguita."))
      ElseIf bRecOK Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 129972761734894578, "Operazione di AGGIORNAMENTO DI STATO, SULLE DICHIARAZIONI SELEZIONATE, eseguita con successo."))
      Else
        oApp.MsgBoxErr(oApp.Tr(Me, 129972661744895578, "Operazione di AGGIORNAMENTO DI STATO, SULLE DICHIARAZIONI SELEZIONATE, eseguita solo parzialmente."))
      End If

    Catch ex As Exception
      CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      ' The form is disposed and the cursor restored on every exit path.
      If Not frm Is Nothing Then frm.Dispose()
      frm = Nothing
      Me.Cursor = Cursors.Default
    End Try

  End Sub
#End Region

End Class
