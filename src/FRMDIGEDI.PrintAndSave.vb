' Prints the declarations of intent selected in the grid, saves or discards the current grid row,
' sets which controls are shown and enabled for each form state, changes the selection flag in
' bulk, and writes a fixed-width export file. Stampa reads the rows flagged xx_seleziona = 'S',
' shows a print-options dialog, can update revocation data and reload the grid, then fills a
' temporary table keyed by an instance id that every report filters on. The file members share
' lw1, strRiga and nNumeroRighePerFile. ApriFile must run before InserisciRecordA or
' ScriviRigaInFile, and ChiudiFile flushes and closes the writer.
Imports System.Math
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class FRMDIGEDI : Inherits FRM__CHIL

#Region " Gestione Toolbar e Menu "

    ''' <summary>
    ''' Returns True only once every output chosen in the dialog has been launched. It returns False
    ''' when nothing is selected, the dialog is cancelled, the revocation update or reload fails, a
    ''' temp-table fill fails, a report cannot start, or an error occurs. nDestin 0 opens the PDFs
    ''' for viewing; any other value sends them to the shell print verb, and nDestin is also passed
    ''' to every report.
    ''' </summary>
    Public Overridable Function Stampa(ByVal nDestin As Integer) As Boolean
        Dim strWhere As String
        Dim cldp As New CLE__CLDP
        Dim oFrmStam As FRMDISTAM = Nothing
        Dim nIndex As Integer
        Dim vQ As Object
        Dim nPos As Integer
        Dim drAtt() As DataRow

        Try

            ' Checked before the dialog is created, so an empty selection never opens it.
            drAtt = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
            If drAtt.Length = 0 Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 129973761644892699, "Nessuna dichiarazione selezionata."))
                Return False
            End If

            oFrmStam = DirectCast(NTSNewFormModal("FRMDISTAM"), FRMDISTAM)
            oFrmStam.Init(oMenu, cldp, DittaCorrente, Nothing)
            oFrmStam.InitEntity(oCleGedi)
            oFrmStam.ShowDialog()
            ' Exit Try skips to Finally, and the function ends without a Return, so a cancel
            ' yields False.
            If oFrmStam.bStamAnnullato Then Exit Try

            nPos = dcDich.Position
            drAtt = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
            If oFrmStam.bStampa4 Then
                If Not oCleGedi.AggiornaDatiRevoca(oFrmStam.dtDataStampa, oFrmStam.dtDataRevoca, drAtt) Then Return False
                ' Keeps the rows as they were before Apri reloads dsDich, so their selection flags
                ' can be copied back by di_numero after the reload.
                drAtt = dsDich.Tables("DICHINT").Select("", "")

                If Not oCleGedi.Apri(dsDich) Then
                    Me.Close()
                    Return False
                End If

                ' Both data sources are cleared before dcDich is bound to the reloaded table, so
                ' the grid rebinds to it.
                Me.grDich.DataSource = Nothing
                dcDich.DataSource = Nothing

                dcDich.DataSource = dsDich.Tables("DICHINT")
                dsDich.AcceptChanges()

                ' Each reloaded row starts selected and then takes the flag of the saved row with
                ' the same di_numero; rows with no match stay selected. For example, saved rows 5
                ' = S and 7 = N, reloaded rows 5, 7 and 9, give 5 = S, 7 = N and 9 = S.
                For Each drTmp As DataRow In dsDich.Tables("DICHINT").Rows
                    drTmp("xx_seleziona") = "S"
                    For nIndex = 0 To drAtt.Length - 1
                        If CLN__STD.NTSCInt(drTmp("di_numero")) = CLN__STD.NTSCInt(drAtt(nIndex).Item("di_numero")) Then
                            drTmp("xx_seleziona") = drAtt(nIndex).Item("xx_seleziona")
                            Exit For
                        End If
                    Next
                    ' Accepting each row keeps these flag edits from counting as pending changes.
                    drTmp.AcceptChanges()
                Next

                Me.grDich.DataSource = dcDich
                Me.grDich.Focus()
                dcDich.Position = nPos
            End If

            ' Temp rows for this instance id are cleared before refilling, so the reports filtered
            ' on instid see only this run's declarations.
            oMenu.ResetTblInstId("TTDICHINT", False, oCleGedi.lInstidTTDichint)

            drAtt = oCleGedi.dsShared.Tables("DICHINT").Select("xx_seleziona = 'S'")
            For Each drTmp As DataRow In drAtt
                If Not oCleGedi.RiempiTTDichint(drTmp) Then Return False
            Next

            ' For instance id 42 this builds {ttdichint.instid} = 42, the base selection formula
            ' shared by every report below.
            strWhere = "{ttdichint.instid} = " & oCleGedi.lInstidTTDichint
            If oFrmStam.bStampa1 Then
                Dim bFilesMancanti As Boolean
                ' A missing PDF is only logged. The remaining files are still opened or printed,
                ' and the log is shown in Notepad afterwards.
                oCleGedi.LogStart("BNDIGEDI.LOG", "Controllo esistenza PDF")
                bFilesMancanti = False
                For Each drTmp As DataRow In drAtt
                    If Not System.IO.File.Exists(CLN__STD.NTSCStr(drTmp("di_filedic"))) Then
                        oCleGedi.LogWrite("DICHIARAZIONE D'INTENTO  ANNO: " & CLN__STD.NTSCStr(drTmp("di_anno")) & _
                                          "  NUMERO: " & CLN__STD.NTSCStr(drTmp("di_numero")) & "  PDF: '" & CLN__STD.NTSCStr(drTmp("di_filedic")) & "' inesistente.", True)
                        bFilesMancanti = True
                    Else
                        If nDestin = 0 Then
                            NTSProcessStart(CLN__STD.NTSCStr(drTmp("di_filedic")), "")
                        Else
                            ' The Print verb has the shell print the file with its associated
                            ' program. The process is disposed straight after starting, with no
                            ' wait for it to finish.
                            Dim pr As New Process
                            pr.StartInfo.FileName = CLN__STD.NTSCStr(drTmp("di_filedic"))
                            pr.StartInfo.Verb = "Print"
                            pr.Start()
                            pr.Dispose()
                            pr = Nothing
                        End If
                    End If
                Next
                oCleGedi.LogStop()
                If bFilesMancanti Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 129972761644899299, "ATTENZIONE" & vbCrLf & "PDF inesistenti su alcune dichiarazioni di intento." & vbCrLf & "Impossibile stamparli."))
                    NTSProcessStart("notepad", oCleGedi.LogFileName)
                End If
            End If

            If oFrmStam.bStampa2 Then
                ' ReportPEInit returns a two-dimensional array with one column per report job. Row
                ' 0 holds the job number, and row 2 holds the selection template that
                ' CrpeResolveFormula combines with strWhere.
                vQ = oMenu.ReportPEInit(oApp.Ditta, Me, "BSDIGEDI", "Reports2", " ", 0, nDestin, "BSDIGED2.RPT", False, "Stampa distinta raccomandate", False)
                If vQ Is Nothing Then Return False
                For nIndex = LBound(vQ, 2) To UBound(vQ, 2)
                    oMenu.PESetSelectionFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), CrpeResolveFormula(Me, vQ(2, nIndex), strWhere))
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "ANNO", "'" & oCleGedi.nSediAnno & "'")
                    ' The date is turned into text with the current culture's format and wrapped
                    ' in quotes as a string formula.
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "DATA_STAMPA", "'" & oFrmStam.dtDataStampa & "'")

                    oMenu.ReportPEVai(CLN__STD.NTSCInt(vQ(0, nIndex)))
                Next nIndex
            End If

            If oFrmStam.bStampa3 Then
                vQ = oMenu.ReportPEInit(oApp.Ditta, Me, "BSDIGEDI", "Reports3", " ", 0, nDestin, "BSDIGED3.RPT", False, "Stampa registro dichiarazioni emesse", False)
                If vQ Is Nothing Then Return False
                For nIndex = LBound(vQ, 2) To UBound(vQ, 2)
                    oMenu.PESetSelectionFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), CrpeResolveFormula(Me, vQ(2, nIndex), strWhere))
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "ANNO", "'" & oCleGedi.nSediAnno & "'")
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "DATA_STAMPA", "'" & oFrmStam.dtDataStampa & "'")
                    ' NUMERO_PARTENZA is passed without quotes, as a number. TIPO_CF is 'F' for
                    ' suppliers and 'C' otherwise.
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "NUMERO_PARTENZA", CLN__STD.NTSCStr(oFrmStam.nNumPartenza))
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "TIPO_CF", "'" & CLN__STD.NTSCStr(IIf(oCleGedi.bSediFornitore, "F", "C")) & "'")
                    oMenu.ReportPEVai(CLN__STD.NTSCInt(vQ(0, nIndex)))
                Next nIndex
            End If

            ' Revocation letters print for either option, and strWhere is narrowed to revoked
            ' rows. This is safe because no later report reads strWhere.
            If oFrmStam.bStampa4 Or oFrmStam.bStampa5 Then
                strWhere = strWhere & " AND {ttdichint.di_revocata} = " & CLN__STD.ConvStrRpt("S")
                vQ = oMenu.ReportPEInit(oApp.Ditta, Me, "BSDIGEDI", "Reports4", " ", 0, nDestin, "BSDIGED4.RPT", False, "Stampa lettere di revoca", False)
                If vQ Is Nothing Then Return False
                For nIndex = LBound(vQ, 2) To UBound(vQ, 2)
                    oMenu.PESetSelectionFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), CrpeResolveFormula(Me, vQ(2, nIndex), strWhere))
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "ANNO", "'" & oCleGedi.nSediAnno & "'")
                    oMenu.PESetFormula(CLN__STD.NTSCInt(vQ(0, nIndex)), "DATA_STAMPA", "'" & oFrmStam.dtDataStampa & "'")
                    oMenu.ReportPEVai(CLN__STD.NTSCInt(vQ(0, nIndex)))
                Next nIndex
            End If

            Return True

        Catch ex As Exception
            ' The error is reported rather than rethrown, and the function then returns False.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        Finally
            ' Runs on every path, including the early Returns, so the dialog is always disposed
            ' and the log always stopped.
            If Not oFrmStam Is Nothing Then oFrmStam.Dispose()
            oFrmStam = Nothing
            oCleGedi.LogStop()
        End Try

    End Function

    ''' <summary>
    ''' Returns True when the row was saved, discarded, or needed no action, and False when the user
    ''' cancels or the checks or the save fail.
    ''' </summary>
    Public Overridable Function Salva() As Boolean

        Try

            ' Called first so a value still being typed reaches the row before
            ' NTSSalvaRigaCorrente checks for changes.
            ValidaLastControl()
            Select Case grvDich.NTSSalvaRigaCorrente(dcDich, oCleGedi.RecordIsChanged, False)
                Case Windows.Forms.DialogResult.Yes
                    If Not GctlControllaOutNotEqual() Then Return False
                    If Not oCleGedi.Salva(False, Nothing) Then Return False
                Case Windows.Forms.DialogResult.No
                    ' The choice No discards edits by restoring the data at the current position
                    ' and filter, and still returns True.
                    oCleGedi.Ripristina(dcDich.Position, dcDich.Filter)
                Case Windows.Forms.DialogResult.Cancel
                    Return False
                ' Abort and any other answer fall through to Return True with nothing saved.
                Case Windows.Forms.DialogResult.Abort
                Case Else
                    Exit Select
            End Select
            Return True

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' nStato is stored before the controls are updated. State 0 hides the filters and grid and
    ''' disables every button except tlbApri. Any other state shows the filters and grid, disables
    ''' tlbApri, and passes the remaining buttons to GctlSetVisEnab.
    ''' </summary>
    Public Overridable Sub SetStato(ByVal nSetStato As Integer)
        Try

            nStato = nSetStato
            If nSetStato = 0 Then
                fmFiltri.Visible = False
                grDich.Visible = False
                GctlSetVisEnab(tlbApri, False)
                tlbRipristina.Enabled = False
                tlbGenera.Enabled = False
                tlbRecordSalva.Enabled = False
                tlbRecordRipristina.Enabled = False
                tlbRecordCancella.Enabled = False
                tlbFile.Enabled = False
                tlbMovimenti.Enabled = False
                tlbGenerafile.Enabled = False
                tlbAssegnaricevuta.Enabled = False
                tlbStampaPDF.Enabled = False
                tlbStampante.Enabled = False
                tlbVideo.Enabled = False
                tlbSelezionaTutto.Enabled = False
                tlbDeselezionaTutto.Enabled = False
                tlbInverti.Enabled = False
                tlbAnagrafica.Enabled = False
                tlbCancellaTutto.Enabled = False
                tlbAzzeradati.Enabled = False
                tlbAggiornadati.Enabled = False
            Else
                GctlSetVisEnab(fmFiltri, True)
                GctlSetVisEnab(grDich, True)
                tlbApri.Enabled = False
                GctlSetVisEnab(tlbRipristina, False)
                GctlSetVisEnab(tlbGenera, False)
                GctlSetVisEnab(tlbRecordSalva, False)
                GctlSetVisEnab(tlbRecordRipristina, False)
                GctlSetVisEnab(tlbRecordCancella, False)
                GctlSetVisEnab(tlbMovimenti, False)
                GctlSetVisEnab(tlbFile, False)
                ' When opCliente is checked, the file, receipt and PDF buttons are not touched
                ' here and keep their previous state.
                If opCliente.Checked Then
                Else
                    GctlSetVisEnab(tlbGenerafile, False)
                    GctlSetVisEnab(tlbAssegnaricevuta, False)
                    GctlSetVisEnab(tlbStampaPDF, False)
                End If
                GctlSetVisEnab(tlbStampante, False)
                GctlSetVisEnab(tlbVideo, False)
                GctlSetVisEnab(tlbSelezionaTutto, False)
                GctlSetVisEnab(tlbDeselezionaTutto, False)
                GctlSetVisEnab(tlbInverti, False)
                GctlSetVisEnab(tlbAnagrafica, False)
                GctlSetVisEnab(tlbCancellaTutto, False)
                GctlSetVisEnab(tlbAzzeradati, False)
                GctlSetVisEnab(tlbAggiornadati, False)

            End If

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Sub


    ''' <summary>
    ''' The value "S" or "N" is written as given to every row. The value "I" inverts each row: S
    ''' becomes N, and any other value, blank included, becomes S. Rows are reached through grid
    ''' view indices, so only the rows the view currently shows are changed.
    ''' </summary>
    Public Overridable Sub SelDesRighe(ByVal strOperazione As String)
        Dim nIndex As Integer

        Try

            For nIndex = 0 To Me.grvDich.RowCount - 1
                Me.grvDich.SetRowCellValue(nIndex, "xx_seleziona", CLN__STD.NTSCStr(IIf(strOperazione <> "I", strOperazione, CLN__STD.NTSCStr(IIf(CLN__STD.NTSCStr(Me.grvDich.GetRowCellValue(nIndex, "xx_seleziona")) = "S", "N", "S")))))
                ' Accepting the changes after each row keeps selection flags from showing up as
                ' unsaved edits.
                dsDich.Tables("DICHINT").AcceptChanges()
            Next

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Sub

#End Region


#Region " Altri metodi "

    ''' <summary>
    ''' Takes the next id from GetIdtel, then builds the .dic name from the company code with spaces
    ''' and path, wildcard and quote characters replaced by underscores. For example, company "ab
    ''' c/1" with id 17 gives "AB_C_1_17.dic", and strNomFileZip becomes "AB_C_1_17.zip".
    ''' </summary>
    Public Overridable Function DeterminaNomeFile(ByRef nIdtel As Integer, ByRef strNomFile As String) As Boolean
        Try

            If Not oCleGedi.GetIdtel(nIdtel) Then Return False
            strNomFile = DittaCorrente.ToUpper
            strNomFile = Replace(strNomFile, " ", "_")
            strNomFile = Replace(strNomFile, "\", "_")
            strNomFile = Replace(strNomFile, "/", "_")
            strNomFile = Replace(strNomFile, "?", "_")
            strNomFile = Replace(strNomFile, "*", "_")
            strNomFile = Replace(strNomFile, "%", "_")
            strNomFile = Replace(strNomFile, """", "_")
            strNomFile = Replace(strNomFile, "'", "_")
            strNomFile = strNomFile & "_" & CLN__STD.NTSCStr(nIdtel)
            strNomFile = strNomFile & ".dic"
            ' Removes the four characters ".dic" added just above and appends ".zip".
            strNomFileZip = Strings.Left(strNomFile, Len(strNomFile) - 4) & ".zip"
            Return True

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Function


    ''' <summary>
    ''' Must be called before any record is written, because every writer method uses lw1.
    ''' </summary>
    Public Overridable Sub ApriFile(ByVal strPath As String)
        Try

            ' False overwrites an existing file. ANSI code page 1252 without byte-order mark, CR LF on
            ' every system. If opening fails the error is only reported, and lw1 keeps its previous value.
            lw1 = New StreamWriter(strPath, False, System.Text.Encoding.GetEncoding(1252)) With {.NewLine = vbCrLf}

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Flush comes before Close so buffered lines reach the file. Any error is reported, not
    ''' rethrown.
    ''' </summary>
    Public Overridable Sub ChiudiFile()
        Try

            lw1.Flush()
            lw1.Close()

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Sub

    Public Overridable Sub ScriviRigaInFile()
        Try

            ' The counter is increased before the write, so it also counts a line whose write
            ' fails.
            nNumeroRighePerFile = nNumeroRighePerFile + 1
            lw1.WriteLine(strRiga)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Builds one A record of 1898 characters with "A" at both ends: 1 + 14 + 5 + 2 + 16 + 483 + 4
    ''' + 4 + 100 + 1068 + 200 + 1.
    ''' </summary>
    Public Overridable Sub InserisciRecordA()
        Try
            strRiga = "A"
            strRiga = strRiga & "".PadLeft(14)
            strRiga = strRiga & "IVI15"
            ' nDatiA4 equal to 0 gives "01", and any other value gives "10".
            strRiga = strRiga & IIf(oCleGedi.nDatiA4 = 0, "01", "10").ToString
            ' The 16-character field uses strDatiB52 only when nDatiA4 is exactly 1, so a value
            ' such as 2 writes "10" together with strDatiB2. Padding with 16 spaces and taking
            ' Left 16 fills short values with spaces and cuts longer ones to exactly 16.
            If oCleGedi.nDatiA4 = 1 Then
                strRiga = strRiga & Strings.Left(oCleGedi.strDatiB52 & "".PadLeft(16), 16)
            Else
                strRiga = strRiga & Strings.Left(oCleGedi.strDatiB2 & "".PadLeft(16), 16)
            End If
            strRiga = strRiga & "".PadLeft(483)
            strRiga = strRiga & "".PadLeft(4, "0"c)
            strRiga = strRiga & "".PadLeft(4, "0"c)
            strRiga = strRiga & "".PadLeft(100)
            strRiga = strRiga & "".PadLeft(1068)
            strRiga = strRiga & "".PadLeft(200)
            strRiga = strRiga & "A"
            ScriviRigaInFile()

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Try
        End Try
    End Sub

#End Region

End Class
