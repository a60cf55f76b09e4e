' Builds the fixed-width text records of a telematic declaration file and handles the form's
' follow-up actions. InserisciRecordB turns one declaration row and the settings held in oCleGedi
' into a single B line. InserisciRecordZ writes a Z line carrying the count in nCountRecordB. Both
' assemble text in the shared strRiga and pass it to ScriviRigaInFile. InviaEMail mails the
' produced file or its zip, RecordZoom lets the user pick a file path into two grid columns, and
' every method reports exceptions through GestError instead of rethrowing.
Imports SytaVan.CLN__STD
Partial Public Class FRMDIGEDI
    Inherits FRM__CHIL

    ''' <summary>
    ''' Builds one B record by appending fields in a fixed order, so each field's position depends
    ''' on all earlier widths; changing a width or adding a field shifts everything after it. Text
    ''' fields use Left(value &amp; spaces, n), which pads on the right and cuts longer values to n
    ''' characters. Numeric fields use Right(zeros &amp; value, n), which adds leading zeros and
    ''' keeps only the last n characters.
    ''' </summary>
    Public Overridable Sub InserisciRecordB(ByVal dtrRow As DataRow)
        Try
            strRiga = "B"
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB2 & StrDup(16, " "), 16)
            strRiga += StrDup(7, "0")
            strRiga += "1"
            strRiga += StrDup(3, " ")
            strRiga += StrDup(25, " ")
            strRiga += StrDup(20, " ")
            strRiga += "01234567890"
            strRiga += StrDup(5, " ")
            ' A di_integr of N writes flag 0 and zero-filled protocol fields. Any other value
            ' writes flag 1 and splits di_prottel into its first 17 characters and characters 18
            ' to 23, each padded with spaces, so a 20-character protocol gives 17 characters, then
            ' 3 characters and three spaces.
            If NTSCStr(dtrRow.Item("di_integr")) = "N" Then
                strRiga += "0"
                strRiga += StrDup(17, "0")
                strRiga += StrDup(6, "0")
            Else
                strRiga += "1"
                strRiga += Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Left(NTSCStr(dtrRow.Item("di_prottel")), 17) & StrDup(17, " "), 17)
                strRiga += Microsoft.VisualBasic.Left(Mid(NTSCStr(dtrRow.Item("di_prottel")), 18, 6) & StrDup(6, " "), 6)
            End If
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB32 & StrDup(24, " "), 24)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB33 & StrDup(20, " "), 20)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB38 & StrDup(60, " "), 60)
            ' For example a strDatiB27 of 123 becomes 00000000123, while a value longer than 11
            ' characters loses its leading characters.
            strRiga += Microsoft.VisualBasic.Right(StrDup(11, "0") & NTSCStr(oCleGedi.strDatiB27), 11)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB36 & StrDup(40, " "), 40)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB37 & StrDup(2, " "), 2)
            If oCleGedi.strDatiB35.Trim <> "" Then
                ' Dates are written as DDMMYYYY, with a leading zero on a single-digit day or
                ' month, so day 5 and month 3 give 0503 followed by the four-digit year; a blank
                ' date gives eight zeros instead.
                strRiga += Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(oCleGedi.strDatiB35).Day), 2) & Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(oCleGedi.strDatiB35).Month), 2) & NTSCStr(NTSCDate(oCleGedi.strDatiB35).Year)
            Else
                strRiga += StrDup(8, "0")
            End If
            ' An nDatiB34 of -1 leaves this one-character field blank, 0 writes M and any other
            ' value writes F.
            If oCleGedi.nDatiB34 = -1 Then
                strRiga += StrDup(1, " ")
            Else
                strRiga += IIf(oCleGedi.nDatiB34 = 0, "M", "F").ToString
            End If
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB41 & StrDup(16, " "), 16)
            strRiga += Microsoft.VisualBasic.Right(StrDup(11, "0") & NTSCStr(oCleGedi.strDatiB20), 11)
            strRiga += oCleGedi.strDatiB42
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB45 & StrDup(24, " "), 24)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB46 & StrDup(20, " "), 20)
            ' This M or F comes from nDatiB47 only when bDatiSelTab is set; otherwise the field
            ' stays blank.
            If oCleGedi.bDatiSelTab Then
                strRiga += IIf(oCleGedi.nDatiB47 = 0, "M", "F").ToString
            Else
                strRiga += StrDup(1, " ")
            End If
            If oCleGedi.strDatiB48.Trim <> "" Then
                strRiga += Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(oCleGedi.strDatiB48).Day), 2) & Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(oCleGedi.strDatiB48).Month), 2) & NTSCStr(NTSCDate(oCleGedi.strDatiB48).Year)
            Else
                strRiga += StrDup(8, "0")
            End If
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB49 & StrDup(40, " "), 40)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB50 & StrDup(2, " "), 2)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB29 & StrDup(12, " "), 12)
            strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB31 & StrDup(100, " "), 100)
            ' An xx_tpsogiva of S writes 01 and anything else writes 10; the same flag decides
            ' further down whether the counterparty identity block is blanked.
            If NTSCStr(dtrRow.Item("xx_tpsogiva")) = "S" Then
                strRiga += "01"
            Else
                strRiga += "10"
            End If
            strRiga += NTSCStr(dtrRow.Item("di_anno"))
            ' di_tipodich chooses which of four slots carry data: 1 puts the rounded di_impmaxplaf
            ' in the first 16-character slot, 2 puts it in the second, and 3 writes the
            ' di_datainval and di_datascad dates, with the unused slots zero-filled.
            Select Case NTSCStr(dtrRow.Item("di_tipodich"))
                Case "1"
                    strRiga += Microsoft.VisualBasic.Right(StrDup(16, "0") & NTSCStr(Math.Round(NTSCDec(dtrRow.Item("di_impmaxplaf")), 2)), 16)
                    strRiga += StrDup(16, "0")
                    strRiga += StrDup(8, "0")
                    strRiga += StrDup(8, "0")
                Case "2"
                    strRiga += StrDup(16, "0")
                    strRiga += Microsoft.VisualBasic.Right(StrDup(16, "0") & NTSCStr(Math.Round(NTSCDec(dtrRow.Item("di_impmaxplaf")), 2)), 16)
                    strRiga += StrDup(8, "0")
                    strRiga += StrDup(8, "0")
                Case "3"
                    strRiga += StrDup(16, "0")
                    strRiga += StrDup(16, "0")
                    strRiga += Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(dtrRow.Item("di_datainval")).Day), 2) & Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(dtrRow.Item("di_datainval")).Month), 2) & NTSCStr(NTSCDate(dtrRow.Item("di_datainval")).Year)
                    strRiga += Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(dtrRow.Item("di_datascad")).Day), 2) & Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(dtrRow.Item("di_datascad")).Month), 2) & NTSCStr(NTSCDate(dtrRow.Item("di_datascad")).Year)
            End Select
            strRiga += Microsoft.VisualBasic.Left(UCase(NTSCStr(dtrRow.Item("di_desmerce"))) & StrDup(100, " "), 100)
            strRiga += Microsoft.VisualBasic.Left(NTSCStr(dtrRow.Item("di_numero")) & StrDup(16, " "), 16)
            strRiga += NTSCStr(dtrRow.Item("di_anno"))
            ' With S the identity block is a 1 followed by blanks and zeros of the same widths as
            ' the filled version, so later fields stay aligned.
            If NTSCStr(dtrRow.Item("xx_tpsogiva")) = "S" Then
                strRiga += "1"
                strRiga += StrDup(16, " ")
                strRiga += StrDup(11, "0")
                strRiga += StrDup(24, " ")
                strRiga += StrDup(20, " ")
                strRiga += StrDup(60, " ")
                strRiga += StrDup(1, " ")
            Else
                strRiga += "0"
                strRiga += Microsoft.VisualBasic.Left(UCase(NTSCStr(dtrRow.Item("xx_codfis"))) & StrDup(16, " "), 16)
                strRiga += Microsoft.VisualBasic.Right(StrDup(11, "0") & NTSCStr(dtrRow.Item("xx_pariva")), 11)
                ' For an xx_persfg of F, surname and name fill 24 and 20 characters, the
                ' 60-character name is blank and the sex follows. Otherwise xx_descr1, with
                ' leading spaces removed, fills the 60 characters and the sex is blank. Names go
                ' through ConvCaratteriSpeciali before upper-casing.
                If NTSCStr(dtrRow.Item("xx_persfg")) = "F" Then
                    strRiga += Microsoft.VisualBasic.Left(UCase(oCleGedi.ConvCaratteriSpeciali(NTSCStr(dtrRow.Item("xx_cognome")))) & StrDup(24, " "), 24)
                    strRiga += Microsoft.VisualBasic.Left(UCase(oCleGedi.ConvCaratteriSpeciali(NTSCStr(dtrRow.Item("xx_nome")))) & StrDup(20, " "), 20)
                    strRiga += StrDup(60, " ")
                    strRiga += UCase(NTSCStr(dtrRow.Item("xx_sesso")))
                Else
                    strRiga += StrDup(24, " ")
                    strRiga += StrDup(20, " ")
                    strRiga += Microsoft.VisualBasic.Left(UCase(oCleGedi.ConvCaratteriSpeciali(LTrim(NTSCStr(dtrRow.Item("xx_descr1"))))) & StrDup(60, " "), 60)
                    strRiga += StrDup(1, " ")
                End If
            End If
            ' nDatiFirmaB47 is written as it is when bDatiSelTab is set; otherwise 0 is written.
            If oCleGedi.bDatiSelTab Then
                strRiga += NTSCStr(oCleGedi.nDatiFirmaB47)
            Else
                strRiga += "0"
            End If
            Select Case oCleGedi.strTipoPlafond
                Case "S"
                    strRiga += "1"
                Case "M"
                    strRiga += "2"
            End Select
            strRiga += NTSCStr(oCleGedi.nDatiB49)
            strRiga += NTSCStr(oCleGedi.nDatiB50)
            strRiga += NTSCStr(oCleGedi.nDatiB51)
            strRiga += NTSCStr(oCleGedi.nDatiB52)
            strRiga += NTSCStr(oCleGedi.nDatiB53)
            strRiga += NTSCStr(oCleGedi.nDatiB54)
            strRiga += StrDup(30, " ")
            strRiga += StrDup(30, " ")


            ' When nDatiA4 is zero this block is 16 blanks, eight zeros and a 0 flag; otherwise it
            ' holds strDatiB52, the strDatiB56 date as DDMMYYYY and nDatiB59.
            If oCleGedi.nDatiA4 = 0 Then
                strRiga += StrDup(16, " ")
                strRiga += StrDup(8, "0")
                strRiga += "0"
            Else
                strRiga += Microsoft.VisualBasic.Left(oCleGedi.strDatiB52 & StrDup(16, " "), 16)
                strRiga += Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(oCleGedi.strDatiB56).Day), 2) & Microsoft.VisualBasic.Right("0" & NTSCStr(NTSCDate(oCleGedi.strDatiB56).Month), 2) & NTSCStr(NTSCDate(oCleGedi.strDatiB56).Year)
                strRiga += oCleGedi.nDatiB59.ToString()
            End If

            ' Trailing filler of spaces up to the closing marker.
            strRiga += StrDup(3, " ")
            strRiga += StrDup(925, " ")
            strRiga += StrDup(20, " ")
            strRiga += StrDup(7, " ")
            strRiga += StrDup(3, " ")
            strRiga += StrDup(5, " ")
            strRiga += StrDup(1, " ")
            strRiga += StrDup(1, " ")
            strRiga += StrDup(1, " ")
            strRiga += StrDup(1, " ")
            strRiga += StrDup(1, " ")
            strRiga += StrDup(1, " ")
            strRiga += StrDup(13, " ")
            'Campo FINE2 di valore A (alfanum) valori transitorio, definitivo
            strRiga += "A"
            ' ScriviRigaInFile receives the finished line through strRiga.
            ScriviRigaInFile()
        Catch ex As Exception
            ' Any exception skips writing the line and is only reported.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' The Z record is the letter Z, 14 spaces, the B record count, 9 plus 1864 spaces and the A
    ''' marker: 1898 characters in total. A count of 42 is written as 000000042, and a count of more
    ''' than nine digits keeps only its last nine.
    ''' </summary>
    Public Overridable Sub InserisciRecordZ()
        Try
            strRiga = "Z"
            strRiga += StrDup(14, " ")
            strRiga += Microsoft.VisualBasic.Right(StrDup(9, "0") & NTSCStr(nCountRecordB), 9)
            strRiga += StrDup(9, " ")
            strRiga += StrDup(1864, " ")
            strRiga += "A"
            ScriviRigaInFile()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing unless bDatiInviaEmail is set.
    ''' </summary>
    Public Overridable Sub InviaEMail()
        Dim strOggetto As String = ""
        Dim strBody As String = ""
        Dim strerr As String = ""

        Dim dt As New DataTable
        Try
            If oCleGedi.bDatiInviaEmail = False Then
                Exit Sub
            End If
            'Se spedisco zip file (se true)
            If oCleGedi.bDatiZipFile = False Then
                ' strNomFile is overwritten with the full path under strPathDic, so after this
                ' call it no longer holds the bare file name.
                strNomFile = oCleGedi.strPathDic & "\" & strNomFile
            Else
                strNomFile = oCleGedi.strPathDic & "\" & strNomFileZip
            End If

            strOggetto = "INVIO TELEMATICO DICHIARAZIONI DI INTENTO - "
            ' Company data comes from TABANAZ for DittaCorrente; if the lookup fails the body
            ' stays empty and the subject ends with the dash.
            If oMenu.ValCodiceDb(DittaCorrente, DittaCorrente, "TABANAZ", "S", "", dt, "", "", "") = True Then
                strBody = "RAGIONE SOCIALE DITTA: '" + NTSCStr(dt.Rows(0).Item("tb_azrags1")).Trim + "'" & vbCrLf & _
                          "PARTITA IVA: " & NTSCStr(dt.Rows(0).Item("tb_azpiva"))
                strOggetto = strOggetto + NTSCStr(dt.Rows(0).Item("tb_azrags1")).Trim
            End If
            dt.Clear()
            dt.Dispose()
            ' strerr, passed to InviaEmail, is shown in the warning when sending returns False.
            If oCleGedi.InviaEmail(strOggetto, strBody, strNomFile, strerr) = False Then
                oApp.MsgBoxErr(oApp.Tr(Me, 129356949020959003, "ATTENZIONE" & vbCrLf & strerr))
            End If
        Catch ex As Exception
            strerr = CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            dt.Clear()
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Acts only while grDich has focus, and the branch is chosen by the name of the focused
    ''' column.
    ''' </summary>
    Public Overridable Sub RecordZoom()
        Try
            If grDich.Focused Then
                'SETTINGS GENERALI
                If grvDich.FocusedColumn.Name.ToLower = "di_rictel" Then
                    OpenFileDialog1.CheckFileExists = True
                    OpenFileDialog1.ShowReadOnly = False
                    OpenFileDialog1.ShowHelp = False
                    OpenFileDialog1.DefaultExt = "*.*"
                    OpenFileDialog1.Title = "Selezione file ricevuta telematico"
                    OpenFileDialog1.Filter = "Documenti PDF (*.pdf)|*.pdf|Tutti i files (*.*)|*.*"
                    OpenFileDialog1.InitialDirectory = oCleGedi.strPathDic
                    OpenFileDialog1.FileName = ""
                    OpenFileDialog1.oMenu = oMenu

                    OpenFileDialog1.ShowDialog()
                    ' FileName is cleared before the dialog opens, so an empty name afterwards
                    ' means nothing was chosen and the cell keeps its value.
                    If OpenFileDialog1.FileName.Trim = "" Then Exit Sub
                    grvDich.SetFocusedValue(OpenFileDialog1.FileName)
                ElseIf grvDich.FocusedColumn.Name.ToLower = "di_filedic" Then
                    OpenFileDialog1.CheckFileExists = True
                    OpenFileDialog1.ShowReadOnly = False
                    OpenFileDialog1.ShowHelp = False
                    OpenFileDialog1.DefaultExt = "*.*"
                    OpenFileDialog1.Title = "Selezione file dichiarazione d'intento"
                    OpenFileDialog1.Filter = "Documenti PDF (*.pdf)|*.pdf|Tutti i files (*.*)|*.*"
                    OpenFileDialog1.InitialDirectory = oCleGedi.strPathDic
                    OpenFileDialog1.FileName = ""
                    OpenFileDialog1.oMenu = oMenu

                    OpenFileDialog1.ShowDialog()
                    If OpenFileDialog1.FileName.Trim = "" Then Exit Sub
                    grvDich.SetFocusedValue(OpenFileDialog1.FileName)
                Else
                    ' Any other column falls back to the standard zoom.
                    NTSCallStandardZoom()
                End If

            End If

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
