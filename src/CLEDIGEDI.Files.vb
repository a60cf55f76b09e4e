' CLEDIGEDI, file side: special characters, PDF of the declarations, opening files, e-mail, receipt split.
Imports System.IO
Imports System.Net.Mail
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports SytaVan.CLN__STD

Partial Public Class CLEDIGEDI

  ''' <summary>
  ''' Set at the start of every GeneraPdf call and read by ScriviPdf, PdfSezione and PdfRiga, so
  ''' those helpers can only draw after GeneraPdf has created them.
  ''' </summary>
  Private fntPdf, fntPdfB As XFont

  ''' <summary>Same mapping as FRMDIGETE's: accented vowels (grave, acute) to plain ones; the result also in strOut.</summary>
  Public Overridable Function ConvCaratteriSpeciali(ByVal strIn As String) As String
    ' Each character of strDa maps to the character at the same index of strSenza, so both strings
    ' must keep the same length and order; for example "É" is at index 3 and becomes strSenza(3) =
    ' "E", so "perché" becomes "perche".
    Const strDa As String = "ÀÁÈÉÌÍÒÓÙÚàáèéìíòóùú"
    Const strSenza As String = "AAEEIIOOUUaaeeiioouu"
    Dim sb As New System.Text.StringBuilder
    ' A Nothing input is read as an empty string, so the result is "" and no exception is thrown.
    For Each c As Char In If(strIn, "")
      Dim i As Integer = strDa.IndexOf(c)
      ' IndexOf returns -1 for any character outside the table, and that character is copied
      ' unchanged.
      sb.Append(If(i >= 0, strSenza(i), c))
    Next
    ' strOut is overwritten on every call, so it only holds the result of the latest conversion.
    strOut = sb.ToString
    Return strOut
  End Function

  ''' <summary>
  ''' One PDF per declaration, named as FRMDIGEDI stores it in di_filedic; each path is added to
  ''' dtbFiles (column NomeFile) and listed, ";"-separated, in strNamePathFilePDF for the e-mail.
  ''' </summary>
  Public Overridable Function GeneraPdf(ByRef dtbFiles As DataTable, ByVal nIdtel As Integer, ByVal adrDichint() As DataRow) As Boolean
    ' The font resolver is global to PdfSharp and is only filled when none is set and the process
    ' runs on Unix, so later calls, and a resolver the host set first, keep what is already there.
    If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing AndAlso Environment.OSVersion.Platform = PlatformID.Unix Then
      PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
    End If
    fntPdf = New XFont("Arial", 9)
    fntPdfB = New XFont("Arial", 10, XFontStyleEx.Bold)
    Dim lstPdf As New List(Of String)
    For Each dr As DataRow In adrDichint
      ' For company "abc", year 2024, number 7, send id 3 and account 1001 the name is
      ' strPathDic\Dichiarazione_ABC_2024_7_3_1001.pdf, so the same inputs overwrite the earlier
      ' file.
      Dim strFile As String = strPathDic & "\Dichiarazione_" & strDittaCorrente.ToUpper & "_" & NTSCStr(dr("di_anno")) & "_" & _
                              NTSCStr(dr("di_numero")) & "_" & nIdtel.ToString & "_" & NTSCStr(dr("di_conto")) & ".pdf"
      Using doc As New PdfDocument
        doc.Info.Title = "Dichiarazione d'intento " & NTSCStr(dr("di_numero")) & "/" & NTSCStr(dr("di_anno"))
        Dim pag As PdfPage = doc.AddPage()
        pag.Size = PdfSharp.PageSize.A4
        ' The graphics object is disposed before doc.Save, so all drawing on the page is finished
        ' when the document is written.
        Using gfx As XGraphics = XGraphics.FromPdfPage(pag)
          ScriviPdf(gfx, dr, nIdtel)
        End Using
        ' Only the saved path goes through Percorso; the "\" form is what dtbFiles and
        ' strNamePathFilePDF receive.
        doc.Save(Percorso(strFile))
      End Using
      ' The one-element array fills the table's first column, so dtbFiles must have the file-name
      ' column first.
      dtbFiles.Rows.Add(New Object() {strFile})
      lstPdf.Add(strFile)
    Next
    ' The added rows become Unchanged, so they are not seen as pending edits afterwards.
    dtbFiles.AcceptChanges()
    ' With no rows in adrDichint this is an empty string, and InviaEmail then attaches no PDF.
    strNamePathFilePDF = String.Join(";", lstPdf)
    ' Every path returns True: a failure to write or draw is thrown to the caller instead of
    ' returning False.
    Return True
  End Function

  ''' <summary>
  ''' y is the top of the next line in points and is passed ByRef through PdfSezione and PdfRiga,
  ''' which each move it down; content spans x = 50 to 545 on the A4 page.
  ''' </summary>
  Private Sub ScriviPdf(ByVal gfx As XGraphics, ByVal dr As DataRow, ByVal nIdtel As Integer)
    Dim y As Double = 50
    gfx.DrawString("DICHIARAZIONE D'INTENTO", New XFont("Arial", 14, XFontStyleEx.Bold), XBrushes.Black, New XRect(50, y, 495, 20), XStringFormats.TopCenter)
    y += 20
    gfx.DrawString("di acquistare o importare beni e servizi senza applicazione dell'imposta sul valore aggiunto", fntPdf, XBrushes.Black, New XRect(50, y, 495, 12), XStringFormats.TopCenter)
    y += 22
    ' " - integrativa" is appended only when di_integr is exactly "S".
    PdfRiga(gfx, y, "Dichiarazione", "n. " & NTSCStr(dr("di_numero")) & " / " & NTSCStr(dr("di_anno")) & " del " & PdfData(dr("di_dataemis")) & _
            If(NTSCStr(dr("di_integr")) = "S", " - integrativa", ""))
    PdfRiga(gfx, y, "Invio telematico interno", nIdtel.ToString)

    PdfSezione(gfx, y, "DICHIARANTE")
    ' nDatiB34 = -1 prints a company name; any other value prints a person, with 0 as M and every
    ' other value as F.
    If nDatiB34 = -1 Then
      PdfRiga(gfx, y, "Denominazione", strDatiB38)
    Else
      PdfRiga(gfx, y, "Cognome e nome", strDatiB32 & " " & strDatiB33)
      PdfRiga(gfx, y, "Sesso", If(nDatiB34 = 0, "M", "F"))
      PdfRiga(gfx, y, "Nascita", strDatiB35 & " - " & strDatiB36 & " (" & strDatiB37 & ")")
    End If
    PdfRiga(gfx, y, "Codice fiscale", strDatiB2)
    PdfRiga(gfx, y, "Partita IVA", strDatiB27)
    PdfRiga(gfx, y, "Telefono", strDatiB29)
    PdfRiga(gfx, y, "Posta elettronica", strDatiB31)
    If bDatiSelTab Then
      PdfSezione(gfx, y, "SOGGETTO TENUTO ALLA COMUNICAZIONE")
      PdfRiga(gfx, y, "Codice fiscale", strDatiB41)
      PdfRiga(gfx, y, "Codice carica", strDatiB42)
      PdfRiga(gfx, y, "C.F. società dichiarante", strDatiB20)
      PdfRiga(gfx, y, "Cognome e nome", strDatiB45 & " " & strDatiB46)
      PdfRiga(gfx, y, "Nascita", strDatiB48 & " - " & strDatiB49 & " (" & strDatiB50 & ")")
    End If

    PdfSezione(gfx, y, "QUADRO A - PLAFOND")
    ' Only "M" gives the mobile plafond; any other value, empty included, prints the fixed one.
    PdfRiga(gfx, y, "Tipo plafond", If(strTipoPlafond = "M", "mobile (mensile)", "fisso (anno solare)"))
    PdfRiga(gfx, y, "Dichiarazione IVA presentata", If(nDatiB49 = 1, "SI", "NO"))
    ' Only flags equal to 1 are listed, so with none set the Operazioni line is printed with an
    ' empty value.
    Dim lstOp As New List(Of String)
    If nDatiB50 = 1 Then lstOp.Add("esportazioni")
    If nDatiB51 = 1 Then lstOp.Add("cessioni intracomunitarie")
    If nDatiB52 = 1 Then lstOp.Add("cessioni verso San Marino")
    If nDatiB53 = 1 Then lstOp.Add("operazioni assimilate")
    If nDatiB54 = 1 Then lstOp.Add("operazioni straordinarie")
    PdfRiga(gfx, y, "Operazioni", String.Join(", ", lstOp))

    PdfSezione(gfx, y, "DESTINATARIO")
    ' xx_tpsogiva is "S" when the registry marks the subject as customs (XX_ANAGRA), and then only
    ' the customs name is printed.
    If NTSCStr(dr("xx_tpsogiva")) = "S" Then
      PdfRiga(gfx, y, "Dogana", NTSCStr(dr("xx_descr1")))
    Else
      PdfRiga(gfx, y, "Codice", NTSCStr(dr("di_conto")))
      If NTSCStr(dr("xx_persfg")) = "F" Then
        PdfRiga(gfx, y, "Cognome e nome", NTSCStr(dr("xx_cognome")) & " " & NTSCStr(dr("xx_nome")))
      Else
        PdfRiga(gfx, y, "Denominazione", NTSCStr(dr("xx_descr1")))
      End If
      PdfRiga(gfx, y, "Codice fiscale", NTSCStr(dr("xx_codfis")))
      PdfRiga(gfx, y, "Partita IVA", NTSCStr(dr("xx_pariva")))
    End If

    PdfSezione(gfx, y, "DICHIARAZIONE")
    ' Only the codes "1", "2" and "3" print a line here; any other di_tipodich adds nothing.
    Select Case NTSCStr(dr("di_tipodich"))
      ' The amount format follows the current culture, with thousands grouping and two decimals.
      Case "1" : PdfRiga(gfx, y, "Operazione", "una sola operazione per un importo fino a euro " & Format(NTSCDec(dr("di_impmaxplaf")), "#,##0.00"))
      Case "2" : PdfRiga(gfx, y, "Operazioni", "fino a concorrenza di euro " & Format(NTSCDec(dr("di_impmaxplaf")), "#,##0.00"))
      Case "3" : PdfRiga(gfx, y, "Operazioni", "comprese nel periodo dal " & PdfData(dr("di_datainval")) & " al " & PdfData(dr("di_datascad")))
    End Select
    PdfRiga(gfx, y, "Beni e servizi", NTSCStr(dr("di_desmerce")))
    ' The operation description is printed only when it is not blank after trimming.
    If NTSCStr(dr("di_desope")).Trim <> "" Then PdfRiga(gfx, y, "Descrizione operazione", NTSCStr(dr("di_desope")))
    If nDatiA4 = 1 Then
      PdfSezione(gfx, y, "IMPEGNO ALLA TRASMISSIONE TELEMATICA")
      PdfRiga(gfx, y, "C.F. dell'intermediario", strDatiB52)
      PdfRiga(gfx, y, "Data dell'impegno", strDatiB56)
    End If
    ' The signature line is drawn 40 points below the last row, in the right part of the page from
    ' x = 245.
    y += 40
    gfx.DrawString("Firma del dichiarante  ______________________________", fntPdf, XBrushes.Black, New XRect(245, y, 300, 12), XStringFormats.TopLeft)
  End Sub

  Private Sub PdfSezione(ByVal gfx As XGraphics, ByRef y As Double, ByVal strTitolo As String)
    ' A section adds 10 points of space, a 14-point title, a rule at the title's bottom edge and
    ' then moves y 18 points below the title's top.
    y += 10
    gfx.DrawString(strTitolo, fntPdfB, XBrushes.Black, New XRect(50, y, 495, 14), XStringFormats.TopLeft)
    gfx.DrawLine(XPens.Black, 50, y + 14, 545, y + 14)
    y += 18
  End Sub

  Private Sub PdfRiga(ByVal gfx As XGraphics, ByRef y As Double, ByVal strEtichetta As String, ByVal strValore As String)
    strValore = If(strValore, "")
    ' The wrapped line count is estimated from the width of the text divided by 320; a value
    ' measuring 700 points gives Ceiling(2.19) = 3 lines, a 36-point box and a move of 38, and an
    ' empty value still takes one line.
    Dim nRighe As Integer = Math.Max(1, CInt(Math.Ceiling(gfx.MeasureString(strValore, fntPdf).Width / 320)))
    ' Labels use a 160-point column at x = 50, values a 330-point column from x = 215.
    gfx.DrawString(strEtichetta, fntPdf, XBrushes.Black, New XRect(50, y, 160, 12), XStringFormats.TopLeft)
    Dim tf As New XTextFormatter(gfx)
    tf.DrawString(strValore, fntPdf, XBrushes.Black, New XRect(215, y, 330, 12 * nRighe), XStringFormats.TopLeft)
    y += 12 * nRighe + 2
  End Sub

  Private Function PdfData(ByVal o As Object) As String
    ' A missing value or a database NULL prints as an empty string instead of failing in CDate.
    If o Is Nothing OrElse IsDBNull(o) Then Return ""
    ' Day and month always have two digits and the year four, whatever the culture.
    Return CDate(o).ToString("dd/MM/yyyy")
  End Function

  ' Paths are built with "\" as on Windows; elsewhere the local separator is used.
  Private Function Percorso(ByVal strFile As String) As String
    ' On Unix "dir\file.pdf" becomes "dir/file.pdf"; on Windows the text is unchanged.
    Return strFile.Replace("\"c, Path.DirectorySeparatorChar)
  End Function

  ''' <summary>Opens a file with its application; a failure is reported through RemoteEvent.</summary>
  Public Overridable Function AvviaFile(ByVal strFile As String) As Boolean
    Try
      ' UseShellExecute is needed so the operating system opens the file with its associated
      ' application instead of trying to run it as a program.
      Process.Start(New ProcessStartInfo(Percorso(strFile)) With {.UseShellExecute = True})
      Return True
    Catch ex As Exception
      ThrowRemoteEvent(New NTSEventArgs("", "Impossibile aprire il file '" & strFile & "': " & ex.Message))
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Sends the file and the PDFs in strNamePathFilePDF to strDatiEmail1 (copy to strDatiEmail2)
  ''' through strSmtpServer:nSmtpPort from strSmtpMittente; False and the reason in strErr on failure.
  ''' </summary>
  Public Overridable Function InviaEmail(ByVal strOggetto As String, ByVal strTesto As String, ByVal strFile As String, ByRef strErr As String) As Boolean
    strErr = ""
    Try
      ' Settings are checked before the message is built, so a missing server or sender gives its
      ' own message in strErr and no exception.
      If NTSCStr(strSmtpServer).Trim = "" OrElse NTSCStr(strSmtpMittente).Trim = "" Then
        strErr = "Server SMTP o mittente e-mail non impostati nelle opzioni."
        Return False
      End If
      If NTSCStr(strDatiEmail1).Trim = "" Then
        strErr = "Indirizzo e-mail principale non impostato."
        Return False
      End If
      Using msg As New MailMessage(strSmtpMittente.Trim, strDatiEmail1.Trim, strOggetto, strTesto)
        ' The copy address is added only when it differs from the main one after trimming and
        ' ignoring case, so nobody gets the message twice.
        If NTSCStr(strDatiEmail2).Trim <> "" AndAlso strDatiEmail2.Trim.ToLower <> strDatiEmail1.Trim.ToLower Then msg.CC.Add(strDatiEmail2.Trim)
        ' strFile and the PDF list are joined and split on ";", and blank entries are skipped;
        ' "a.zip;b.pdf;c.pdf" gives three attachments, and an empty strFile only gives a skipped
        ' leading entry.
        For Each strAllegato As String In (strFile & ";" & strNamePathFilePDF).Split(";"c)
          If strAllegato.Trim <> "" Then msg.Attachments.Add(New Attachment(Percorso(strAllegato.Trim)))
        Next
        ' A port of 0 or less, such as an unreadable SmtpPort option, falls back to 25.
        Using smtp As New SmtpClient(strSmtpServer.Trim, If(nSmtpPort > 0, nSmtpPort, 25))
          smtp.Send(msg)
        End Using
      End Using
      Return True
    Catch ex As Exception
      ' The inner exception's message is added in brackets when there is one, so strErr shows the
      ' lower-level cause as well.
      strErr = "Invio e-mail non riuscito: " & ex.Message & If(ex.InnerException Is Nothing, "", " (" & ex.InnerException.Message & ")")
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Writes the receipt page of the declaration (page = last six digits of di_prottel) from
  ''' strAsriFileric to strPathDic\Ricevuta_DITTA_anno_numero_idtel_conto.pdf and returns that path
  ''' in strFile; False (strFile empty) and the reason through RemoteEvent on failure.
  ''' </summary>
  Public Overridable Function SpezzaPdf(ByVal dr As DataRow, ByRef strFile As String) As Boolean
    strFile = ""
    Try
      ' Val reads the last six characters of the protocol as a number, so a protocol ending in
      ' "000012" gives page 12, and text that is not numeric gives 0, which the range check below
      ' rejects.
      Dim nPag As Integer = CInt(Val(Strings.Right(NTSCStr(dr("di_prottel")), 6)))
      ' Import mode is what PdfSharp requires for copying pages of this document into another one.
      Using docRic As PdfDocument = PdfReader.Open(Percorso(strAsriFileric), PdfDocumentOpenMode.Import)
        If nPag < 1 OrElse nPag > docRic.PageCount Then
          ThrowRemoteEvent(New NTSEventArgs("", "Dichiarazione n. " & NTSCStr(dr("di_numero")) & ": la pagina " & nPag & _
                                                " non esiste nel file ricevuta (" & docRic.PageCount & " pagine)."))
          Return False
        End If
        ' The send id comes from the row's di_idtel, while GeneraPdf takes it as a parameter.
        Dim strNome As String = strPathDic & "\Ricevuta_" & strDittaCorrente.ToUpper & "_" & NTSCStr(dr("di_anno")) & "_" & _
                                NTSCStr(dr("di_numero")) & "_" & NTSCStr(dr("di_idtel")) & "_" & NTSCStr(dr("di_conto")) & ".pdf"
        Using docPag As New PdfDocument
          ' Pages are indexed from zero, so page nPag is at nPag - 1.
          docPag.AddPage(docRic.Pages(nPag - 1))
          docPag.Save(Percorso(strNome))
        End Using
        ' strFile is set only after the save has worked, so it stays empty on every failure path.
        strFile = strNome
      End Using
      Return True
    Catch ex As Exception
      ThrowRemoteEvent(New NTSEventArgs("", "Dichiarazione n. " & NTSCStr(dr("di_numero")) & ": ricevuta non spezzata. " & ex.Message))
      Return False
    End Try
  End Function

End Class
