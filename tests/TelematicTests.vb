' "Genera file telematico" through FRMDIGEDI as Host.exe opens it, and the checks that generation rests on.
Imports System.IO

Public Class TelematicTests
  Implements IDisposable
  ''' <summary>
  ''' Records every message box and input prompt the module raises, so the tests can assert on the
  ''' text instead of waiting on real dialogs.
  ''' </summary>
  Private ReadOnly oApp As New TestApp
  ''' <summary>
  ''' Set by Open and closed only in Dispose, so a test that calls Open twice must close the earlier
  ''' form itself, as the receipt-status test does.
  ''' </summary>
  Private frm As FRMDIGEDI
  ''' <summary>
  ''' Kept as a field so that Dispose can release the last polling timer even when a test fails
  ''' before Genera stops it.
  ''' </summary>
  Private tmDialog As Timer
  ''' <summary>
  ''' The SMTP sink process, started only by StartSink; Dispose kills it if it is still running and
  ''' waits for it to exit, so its port and folder are free before the next test.
  ''' </summary>
  Private prSink As Process

  Public Sub New()
    ' xUnit builds a new instance for each test, so every test starts from the same fixed data.
    ResetDb()
    ' A customs office: no VAT number, an_tpsogiva D.
    AddAnagra(2003, "F", "DOGANA DI MILANO", Nothing)
    ' Set after the insert because AddAnagra takes no such column; with a Nothing VAT number this
    ' supplier must still pass the supplier checks, as the missing-data test expects.
    Db().Execute("UPDATE anagra SET an_tpsogiva = 'D' WHERE an_conto = 2003")
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    If tmDialog IsNot Nothing Then tmDialog.Dispose()
    ' Both calls belong to the single-line If, so neither runs on a form that is already disposed.
    If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close() : frm.Dispose()
    If prSink IsNot Nothing Then
      ' Kill runs only while the process is alive, and WaitForExit then blocks until it is gone in
      ' both cases.
      If Not prSink.HasExited Then prSink.Kill()
      prSink.WaitForExit()
      prSink.Dispose()
    End If
  End Sub

  ' FRMDIGEDI opened on the suppliers; the year's folder emptied.
  Private Function Open() As String
    frm = OpenMain(oApp)
    Apri(frm, "F")
    ' The generated files go into DIC\<year> under the office folder. Emptying it first lets the
    ' tests assert exact file names, or an empty folder.
    Dim strDir As String = Path.Combine(oApp.OfficeDir, "DIC", Anno.ToString())
    For Each f As String In Directory.GetFileSystemEntries(strDir)
      ' Subfolders are removed recursively and files one by one.
      If Directory.Exists(f) Then Directory.Delete(f, True) Else File.Delete(f)
    Next
    Return strDir
  End Function

  ' Clicks "Genera file telematico"; FRMDIGETE, if it shows, gets fill, then Ok when bOk, then Annulla
  ' when still open. True when FRMDIGETE showed.
  Private Function Genera(ByVal fill As Action(Of FRMDIGETE), Optional ByVal bOk As Boolean = True) As Boolean
    ' Captured by the timer lambda. It stays False when generation stops before the dialog
    ' appears, which is how the failing-check tests tell the two cases apart.
    Dim bShown As Boolean = False
    ' Started before the click, because the click blocks while FRMDIGETE is open; each Tick runs
    ' inside that dialog's message loop and drives it.
    tmDialog = New Timer With {.Interval = 50}
    AddHandler tmDialog.Tick, Sub()
                                Dim d As FRMDIGETE = Application.OpenForms.OfType(Of FRMDIGETE)().FirstOrDefault(Function(f) f.Visible)
                                If d Is Nothing Then Return
                                ' Stopped first so that a later tick cannot re-enter while fill or
                                ' the Ok click is still running.
                                tmDialog.Stop()
                                bShown = True
                                Try
                                  fill(d)
                                  ' With bOk False, the caller's fill does its own Ok clicks, as
                                  ' the Gete test does through Prova.
                                  If bOk Then d.cmdOk.PerformClick()
                                Finally
                                  ' Placed in Finally so that a failing assertion inside fill
                                  ' still gets the dialog closed and the blocked click returns.
                                  If d.bGeteAnnullato Then d.cmdAnnulla.PerformClick()
                                End Try
                              End Sub
    tmDialog.Start()
    frm.tlbGenerafile.PerformClick()
    ' Lets pending messages run after the click returns, before the timer is stopped for good.
    Application.DoEvents()
    tmDialog.Stop()
    Return bShown
  End Function

  Private Function FreePort() As Integer
    ' Port 0 lets the system pick an unused loopback port. The listener is stopped at once so the
    ' sink can bind that port.
    Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    l.Start()
    FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
    l.Stop()
  End Function

  ' The SMTP sink on a free port, saving into its own folder; the module's options point at it.
  Private Function StartSink() As String
    Dim nPort As Integer = FreePort()
    ' Named after the port and deleted first, so only mail from this run is there when the test
    ' calls Single on its files.
    Dim strDir As String = Path.Combine(Path.GetTempPath(), "sytavan_sink_" & nPort)
    If Directory.Exists(strDir) Then Directory.Delete(strDir, True)
    Dim strExe As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(TelematicTests).Assembly.Location),
                                                         "..", "..", "..", "..", "stubs", "SmtpSink", "bin", "Debug", "net48", "SmtpSink.exe"))
    prSink = Process.Start(New ProcessStartInfo("mono", """" & strExe & """ " & nPort & " """ & strDir & """") With
                           {.UseShellExecute = False, .RedirectStandardOutput = True})
    ' ReadLine blocks until the sink prints its first line, so the module never connects before
    ' the sink is listening; that line must name the chosen port.
    Assert.StartsWith("SmtpSink: 127.0.0.1:" & nPort, prSink.StandardOutput.ReadLine())
    ' Three rows in section OPZIONI of program BSDIGEDI: server, port and sender. The sender comes
    ' back as the envelope sender checked in the mail.
    For Each kv In {({"SmtpServer", "127.0.0.1"}), ({"SmtpPort", nPort.ToString()}), ({"SmtpMittente", "dichiarazioni@prova.it"})}
      Db().Execute("INSERT INTO settings (codditt, programma, sezione, sottosez, chiave, valore) VALUES ('PROVA', 'BSDIGEDI', 'OPZIONI', '.', @p0, @p1)", kv(0), kv(1))
    Next
    Return strDir
  End Function

  ' The records of the .dic file, read as written: one byte a character, CR LF after each.
  Private Shared Function Records(ByVal strFile As String) As String()
    ' Code page 1252 maps each byte to one character, so string lengths equal byte counts in the
    ' record checks.
    Dim s As String = Text.Encoding.GetEncoding(1252).GetString(File.ReadAllBytes(strFile))
    ' The final CR LF is stripped before splitting; otherwise Split would add an empty last
    ' element.
    Assert.EndsWith(vbCrLf, s)
    Return s.Substring(0, s.Length - 2).Split({vbCrLf}, StringSplitOptions.None)
  End Function

  <Fact>
  Public Sub GeneraFileTelematico_WritesFilePdfsZipMailAndStoresTheRows()
    AddDich("F", 1, 2001)
    ' "3" is the declaration type passed to AddDich; supplier 2003 is the customs office set up in
    ' the constructor.
    AddDich("F", 2, 2003, "3")
    ' Started before Open so that the mail options are already in settings when the module reads
    ' them.
    Dim strSink As String = StartSink()
    Dim strDir As String = Open()
    ' Selects both declarations, which the success message below refers to as the selected ones.
    frm.tlbSelezionaTutto.PerformClick()
    Assert.True(Genera(Sub(d)
                         d.ckB49.Checked = True
                         d.ckZipFile.Checked = True
                         d.ckInviaEmail.Checked = True
                         d.edEmail1.Text = "studio@example.com"
                         d.edEmail2.Text = "copia@example.com"
                       End Sub))
    Assert.DoesNotContain(oApp.Messages, Function(m) m.Contains("ATTENZIONE"))
    Assert.Contains("SELEZIONATE, eseguita con successo.", oApp.Messages.Last())

    ' The file: A, one B per declaration (national, then customs office), Z with their count.
    Dim aRec() As String = Records(Path.Combine(strDir, "PROVA_1.dic"))
    ' The header, the two B records and the Z record.
    Assert.Equal(4, aRec.Length)
    ' Every record has the same fixed length and the same last character.
    Assert.All(aRec, Sub(r) Assert.Equal(1898, r.Length))
    Assert.All(aRec, Sub(r) Assert.EndsWith("A", r))
    Assert.StartsWith("A" & Space(14) & "IVI15" & "01" & "12345678903     ", aRec(0))
    For Each r In {aRec(1), aRec(2)}
      Assert.StartsWith("B12345678903     ", r)
      Assert.Equal("PROVA SRL", Mid(r, 158, 60).TrimEnd())       ' declarant
      Assert.Equal("12345678903", Mid(r, 218, 11))
      Assert.Equal("1100000", Mid(r, 824, 7))                     ' plafond S, annual VAT return filed
    Next
    Assert.Equal("102026", Mid(aRec(1), 516, 6))                  ' national recipient
    ' Mid is 1-based, so these numbers are record positions, not Substring offsets.
    Assert.Equal("1               2026000743110157     00743110157", Mid(aRec(1), 670, 48))
    Assert.Equal("FORNITORE UNO SRL", Mid(aRec(1), 762, 60).TrimEnd())
    Assert.Equal("012026", Mid(aRec(2), 516, 6))                  ' customs office, period 10/01-31/12
    Assert.Equal(StrDup(32, "0") & "10012026" & "31122026", Mid(aRec(2), 522, 48))
    ' The customs office record carries zeros where the national one has the recipient's VAT
    ' number.
    Assert.Equal("2               20261" & Space(16) & StrDup(11, "0") & Space(105), Mid(aRec(2), 670, 153))
    ' The count field reads 2, the number of B records.
    Assert.Equal("Z" & Space(14) & "000000002" & Space(9), aRec(3).Substring(0, 33))

    ' One PDF per declaration, the zip of the file and the PDFs.
    Dim aPdf() As String = {"Dichiarazione_PROVA_2026_1_1_2001.pdf", "Dichiarazione_PROVA_2026_2_1_2003.pdf"}
    For Each f In aPdf
      Using doc As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(Path.Combine(strDir, f), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
        Assert.Equal(1, doc.PageCount)
      End Using
    Next
    ' The zip is read as ASCII only to find the signature and the entry names, which the zip
    ' headers store as plain bytes.
    Dim strZip As String = Text.Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(strDir, "PROVA_1.zip")))
    Assert.StartsWith("PK", strZip)
    Assert.All(aPdf.Concat({"PROVA_1.dic"}), Sub(f) Assert.Contains(f, strZip))

    ' The e-mail in the sink: to the main address, copy to the second, the zip attached.
    Dim strMail As String = File.ReadAllText(Directory.GetFiles(strSink).Single())
    Assert.Contains("X-Envelope-From: <dichiarazioni@prova.it>", strMail)
    Assert.Contains("To: studio@example.com", strMail)
    Assert.Contains("Cc: copia@example.com", strMail)
    Assert.Contains("Subject: INVIO TELEMATICO DICHIARAZIONI DI INTENTO - PROVA SRL", strMail)
    Assert.Contains("filename=PROVA_1.zip", strMail)

    ' The choices kept for the next time.
    Assert.Equal("studio@example.com", Scalar("SELECT valore FROM settings WHERE sezione = 'RECENT' AND chiave = 'EMail1'"))

    ' The rows: status I, send id, PDF path, protocol, no receipt; stored.
    Dim dt As DataTable = Db().GetTable("SELECT di_statustel, di_idtel, di_filedic, di_prottel, di_rictel FROM dichint ORDER BY di_numero")
    For i As Integer = 0 To 1
      ' Both rows get send id 1. The protocol is 22 zeros followed by the declaration number (23
      ' characters, ending in 1 for the first row), and the receipt column stays null.
      Assert.Equal({"I", 1, frm.oCleGedi.strPathDic & "\" & aPdf(i), StrDup(22, "0") & (i + 1), DBNull.Value}, dt.Rows(i).ItemArray)
    Next
  End Sub

  ' Nothing written: no file in the folder, every row still N.
  Private Sub NothingWritten(ByVal strDir As String)
    ' Open emptied the folder, so any entry here came from generation.
    Assert.Empty(Directory.GetFileSystemEntries(strDir))
    ' When nothing was written, the rows keep status N and send id 0.
    Assert.Equal(0L, Scalar("SELECT count(*) FROM dichint WHERE di_statustel <> 'N' OR di_idtel <> 0"))
  End Sub

  <Fact>
  Public Sub NationalSupplierWithoutVatNumberOrNameIsLoggedAndStopsIt()
    ' National supplier 2001 loses its VAT number, so it must be logged.
    Db().Execute("UPDATE anagra SET an_pariva = NULL WHERE an_conto = 2001")
    AddAnagra(2004, "F", "ROSSI MARIO", "12345678903")
    ' an_persfg F marks 2004 as a natural person. AddAnagra sets no surname or name for it, hence
    ' its two log entries.
    Db().Execute("UPDATE anagra SET an_persfg = 'F' WHERE an_conto = 2004")
    For Each nConto In {2001, 2002, 2003, 2004}
      ' Declarations 1 to 4 follow accounts 2001 to 2004.
      AddDich("F", nConto - 2000, nConto)
    Next
    Dim strDir As String = Open()
    ' Deleted so that the notepad line checked below can only come from this run.
    File.Delete(CLE__APP.HostLogFile)
    frm.tlbSelezionaTutto.PerformClick()
    ' False: the checks stop generation before FRMDIGETE shows, so the fill never runs.
    Assert.False(Genera(Sub(d) d.ckB49.Checked = True))
    ' The national supplier without VAT number and the natural person without surname and name; not
    ' the complete supplier nor the customs office without VAT number.
    Dim strLog As String = Path.Combine(oApp.ErrorLogDir, "BNDIGEDI.LOG")
    ' The first two lines of the log are skipped. The rest lists only the faulty suppliers; 2002
    ' and 2003 do not appear.
    Assert.Equal({"ERRORE: FORNITORE: 2001 - 'FORNITORE UNO SRL', manca la PARTITA IVA.",
                  "ERRORE: FORNITORE: 2004 - 'ROSSI MARIO', manca il COGNOME.",
                  "ERRORE: FORNITORE: 2004 - 'ROSSI MARIO', manca il NOME."}, File.ReadAllLines(strLog).Skip(2))
    ' One error message; the log opened with notepad (not on this system: only the host log has it).
    Assert.Equal(2, oApp.Messages.Count)
    Assert.Contains("Dati mancanti su alcuni fornitori.", oApp.Messages(1))
    Assert.Contains("NTSProcessStart notepad " & strLog, File.ReadAllText(CLE__APP.HostLogFile))
    NothingWritten(strDir)
  End Sub

  <Fact>
  Public Sub RileggiAnagraficaReachesTheCheckLog()
    Db().Execute("UPDATE anagra SET an_pariva = NULL WHERE an_conto = 2001")
    AddDich("F", 1, 2001)
    Open()
    ' Changed after Open, so the grid still holds the old name until the supplier data is reread.
    Db().Execute("UPDATE anagra SET an_descr1 = 'NUOVO NOME SRL' WHERE an_conto = 2001")
    ' Rereads the supplier data, so the log line must carry the new name.
    frm.tlbAnagrafica.PerformClick()
    frm.tlbSelezionaTutto.PerformClick()
    Assert.False(Genera(Sub(d) d.ckB49.Checked = True))
    Assert.Equal("ERRORE: FORNITORE: 2001 - 'NUOVO NOME SRL', manca la PARTITA IVA.", File.ReadAllLines(Path.Combine(oApp.ErrorLogDir, "BNDIGEDI.LOG")).Last())
  End Sub

  <Fact>
  Public Sub ReceiptStatusOrNoPlafondStopsItBeforeTheDialog()
    AddDich("F", 1, 2001, "1", "I")
    AddDich("F", 2, 2002)
    Dim strDir As String = Open()
    frm.tlbSelezionaTutto.PerformClick()
    ' No annual VAT row for the year, then plafond type N.
    Db().Execute("DELETE FROM anniva")
    Assert.False(Genera(Sub(d) d.ckB49.Checked = True))
    Db().Execute("INSERT INTO anniva (codditt, ai_anno, ai_gesplaf) VALUES ('PROVA', @p0, 'N')", Anno)
    Assert.False(Genera(Sub(d) d.ckB49.Checked = True))
    Assert.Equal(2, oApp.Messages.Where(Function(m) m.Contains("'Anno IVA' oppure 'Tipo Plafond' non impostato.")).Count())
    ' A selected declaration with its receipt (status R), plafond set.
    Db().Execute("UPDATE anniva SET ai_gesplaf = 'S'")
    Db().Execute("UPDATE dichint SET di_statustel = 'R' WHERE di_numero = 2")
    ' Closed before Open replaces frm, since Dispose handles only the last form. Reopening also
    ' loads the changed status.
    frm.Close()
    Open()
    frm.tlbSelezionaTutto.PerformClick()
    Assert.False(Genera(Sub(d) d.ckB49.Checked = True))
    Assert.Contains("'assegnato ricevuta'", oApp.Messages.Last())
    Assert.Empty(Directory.GetFileSystemEntries(strDir))
    ' None of the three stopped attempts assigned a send id.
    Assert.Equal(0L, Scalar("SELECT count(*) FROM dichint WHERE di_idtel <> 0"))
  End Sub

  <Fact>
  Public Sub GeteChecksWhatTheFileNeedsAndAnnullaWritesNothing()
    ' Makes the company a natural person, so the dialog shows its surname and name and requires a
    ' birth date.
    Db().Execute("UPDATE tabanaz SET tb_azpersfg = 'F', tb_azcognome = 'Rossi', tb_aznome = 'Maria', tb_sesso = 'F', tb_locnasc = 'MILANO', tb_pronasc = 'MI'")
    ' Six RECENT rows that the dialog restores as its last choices. They are also the whole
    ' settings table, which is checked at the end.
    For Each kv In {({"ckSelTab", "1"}), ({"edB41", "RSSMRA70A01F205V"}), ({"cbB42", "01"}), ({"ckB49", "1"}), ({"InviaEMail", "-1"}), ({"EMail1", "studio@example.com"})}
      Db().Execute("INSERT INTO settings (codditt, programma, sezione, sottosez, chiave, valore) VALUES ('PROVA', 'BSDIGEDI', 'RECENT', '.', @p0, @p1)", kv(0), kv(1))
    Next
    AddDich("F", 1, 2001)
    Dim strDir As String = Open()
    frm.tlbSelezionaTutto.PerformClick()
    Dim lstOut As New List(Of String)
    ' Joins, as one comma-separated line, the Checked and Enabled flags of the controls whose
    ' state depends on other boxes.
    Dim Stato = Sub(d As FRMDIGETE) lstOut.Add(String.Join(",", d.ckSelTab.Checked, d.edB41.Enabled, d.ckB49.Checked, d.ckB50.Checked, d.ckB50.Enabled, d.ckB54.Enabled, d.edEmail1.Enabled))
    ' Ok with the state set by each step: the tab shown and the message (Ok leaves the dialog open).
    Dim Prova = Sub(d As FRMDIGETE, passo As Action)
                  passo()
                  ' Cleared so the entry shows only what this Ok raised.
                  oApp.Messages.Clear()
                  d.cmdOk.PerformClick()
                  lstOut.Add(d.tsDati.SelectedTabPageIndex & " " & String.Join("|", oApp.Messages).Replace(vbCrLf, " "))
                End Sub
    ' bOk is False because the steps click Ok themselves; the Finally in Genera then closes the
    ' dialog with Annulla.
    Assert.True(Genera(Sub(d)
                         ' The company (a natural person) and the last choices restored.
                         lstOut.Add(String.Join(",", d.edB32.Text, d.edB33.Text, d.opB34_1.Checked, d.edB38.Enabled, d.edB35.Text, d.edB27.Text, d.edB41.Text,
                                                d.cbB42.SelectedValue, d.edEmail1.Text, d.edPath.Text = frm.oCleGedi.strPathDic))
                         Stato(d)
                         ' Ok is clicked from tab 2, yet it reports tab 0 for the missing birth
                         ' date.
                         Prova(d, Sub() d.tsDati.SelectedTabPageIndex = 2)
                         Prova(d, Sub()
                                    d.edB35.Text = "01/02/1970"
                                    ' The dialog rejects this VAT number. The next step uses the
                                    ' company's own number, which passes.
                                    d.edB27.Text = "12345678900"
                                  End Sub)
                         Prova(d, Sub()
                                    d.edB27.Text = "12345678903"
                                    ' Emptying edB41 moves the error to tab 1.
                                    d.edB41.Text = ""
                                  End Sub)
                         Prova(d, Sub()
                                    ' With these boxes off, Stato shows edB41 and edEmail1
                                    ' disabled and ckB50 enabled, and Ok then asks for the quadro
                                    ' A choice on tab 2.
                                    d.ckSelTab.Checked = False
                                    d.ckB49.Checked = False
                                    d.ckInviaEmail.Checked = False
                                    Stato(d)
                                  End Sub)
                         Prova(d, Sub()
                                    d.ckB50.Checked = True
                                    ' Checking B49 after B50 leaves B50 unchecked and disabled, as
                                    ' the following Stato entry shows. With edB52 still empty, Ok
                                    ' reports it as required.
                                    d.ckB49.Checked = True
                                    Stato(d)
                                    d.opA4_1.Checked = True
                                    d.edB56.Text = "15/01/2026"
                                  End Sub)
                         ' Differs from the valid code only in its last character and is reported
                         ' as not correct.
                         Prova(d, Sub() d.edB52.Text = "RSSMRA70A01F205A")
                         Prova(d, Sub()
                                    d.edB52.Text = "RSSMRA70A01F205V"
                                    d.ckInviaEmail.Checked = True
                                    ' An address with no domain part is rejected.
                                    d.edEmail1.Text = "studio"
                                  End Sub)
                         d.edEmail1.Text = "studio@example.com"
                         ' With the address fixed, CheckSelection returns True, yet nothing is
                         ' written because the dialog ends with Annulla.
                         lstOut.Add(d.CheckSelection().ToString())
                       End Sub, False))
    Assert.Equal({"Rossi,Maria,True,False,,12345678903,RSSMRA70A01F205V,01,studio@example.com,True",
                  "True,True,True,False,False,True,True",
                  "0 ATTENZIONE 'Data di nascita', indicato nel tab 'DATI DEL CONTRIBUENTE': campo obbligatorio.",
                  "0 ATTENZIONE 'Partita Iva', indicato nel tab 'DATI DEL CONTRIBUENTE': valore NON corretto.",
                  "1 ATTENZIONE 'Codice Fiscale', indicato nel tab 'DATI DEL SOGGETTO TENUTO ALLA COMUNICAZIONE': campo obbligatorio.",
                  "False,False,False,False,True,True,False",
                  "2 ATTENZIONE 'QUADRO A', indicato nel tab 'IMPEGNO ALLA TRASMISSIONE TELEMATICA': indicare la dichiarazione IVA presentata o le operazioni che formano il plafond.",
                  "False,False,True,False,False,True,False",
                  "2 ATTENZIONE 'Codice Fiscale dell'intermediario', indicato nel tab 'IMPEGNO ALLA TRASMISSIONE TELEMATICA': campo obbligatorio.",
                  "2 ATTENZIONE 'Codice Fiscale dell'intermediario', indicato nel tab 'IMPEGNO ALLA TRASMISSIONE TELEMATICA': valore NON corretto.",
                  "2 ATTENZIONE 'Indirizzo principale', indicato nel tab 'IMPEGNO ALLA TRASMISSIONE TELEMATICA': valore NON corretto.",
                  "True"}, lstOut)
    ' Annulla: no file, no row changed, no setting saved.
    NothingWritten(strDir)
    ' Still only the six seeded rows.
    Assert.Equal(6L, Scalar("SELECT count(*) FROM settings"))
    Assert.Equal("studio@example.com", Scalar("SELECT valore FROM settings WHERE chiave = 'EMail1'"))
  End Sub
End Class
