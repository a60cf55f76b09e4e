' Assegna ricevuta, Stampa PDF, Stampa/Anteprima (FRMDISTAM) and Imposta stampa, from FRMDIGEDI as Host.exe opens it.
Imports System.IO
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Public Class ReceiptPrintTests
  Implements IDisposable
  ''' <summary>
  ''' The protocol typed into FRMDIASRI. Each assigned declaration stores it followed by six digits,
  ''' for example Prot &amp; "000002".
  ''' </summary>
  Private Const Prot As String = "26010112345678901"
  Private ReadOnly oApp As New TestApp
  Private frm As FRMDIGEDI
  ''' <summary>
  ''' A fresh temporary folder for each test, which Dispose deletes together with everything the
  ''' test wrote there.
  ''' </summary>
  Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "t6_" & Guid.NewGuid().ToString("N"))
  ''' <summary>
  ''' The host log's length when the module was opened. HostLog reads only what comes after it.
  ''' </summary>
  Private lLog As Long

  Public Sub New()
    ResetDb()
    Directory.CreateDirectory(strDir)
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close() : frm.Dispose()
    Directory.Delete(strDir, True)
  End Sub

  ' A PDF with one page per width given (the width tells the pages apart).
  Private Function Pdf(ByVal strNome As String, ByVal ParamArray aWidth() As Integer) As String
    Dim strFile As String = Path.Combine(strDir, strNome)
    Using doc As New PdfDocument
      For Each w As Integer In aWidth
        doc.AddPage().Width = PdfSharp.Drawing.XUnit.FromPoint(w)
      Next
      doc.Save(strFile)
    End Using
    Return strFile
  End Function

  Private Function Pagine(ByVal strFile As String) As Integer()
    Using doc As PdfDocument = PdfReader.Open(strFile.Replace("\"c, "/"c), PdfDocumentOpenMode.Import)
      ' CInt rounds each width in points, so the widths compare as the whole numbers given to Pdf.
      Return doc.Pages.Cast(Of PdfPage).Select(Function(p) CInt(p.Width.Point)).ToArray()
    End Using
  End Function

  ' A supplier declaration sent with its protocol, its PDF (or the file given) and receipt.
  Private Sub AddInviata(ByVal nNumero As Integer, ByVal nConto As Integer, ByVal strStatus As String, Optional ByVal strLast6 As String = "000001",
                         Optional ByVal strFiledic As String = Nothing, Optional ByVal strRictel As String = "")
    ' Type "2" with the status given. di_idtel becomes 1, and the protocol is a 17-digit prefix
    ' followed by strLast6.
    AddDich("F", nNumero, nConto, "2", strStatus)
    ' The two-argument If calls Pdf only when strFiledic is Nothing, so a given path, even a
    ' missing one, creates no file.
    Db().Execute("UPDATE dichint SET di_idtel = 1, di_prottel = @p0, di_filedic = @p1, di_rictel = @p2 WHERE di_tipo = 'F' AND di_numero = @p3",
                 "26010100000000000" & strLast6, If(strFiledic, Pdf("dic" & nNumero & ".pdf", 595)), strRictel, nNumero)
  End Sub

  ' Opens the customers or suppliers and ticks the rows given.
  Private Sub ApriSel(ByVal strTipo As String, ByVal ParamArray aRighe() As Integer)
    Apre()
    Apri(frm, strTipo)
    For Each i As Integer In aRighe
      ' Ticks the grid's xx_seleziona only. Nothing is stored, and the module acts on what is
      ' ticked.
      frm.grvDich.SetRowCellValue(i, "xx_seleziona", "S")
    Next
  End Sub

  Private Sub Apre()
    frm = OpenMain(oApp)
    ' Taken just after OpenMain, and 0 when the log does not exist yet, so HostLog covers
    ' everything since the module was opened.
    lLog = If(File.Exists(CLE__APP.HostLogFile), New FileInfo(CLE__APP.HostLogFile).Length, 0)
  End Sub

  ' What the host log got since the module was opened.
  Private Function HostLog() As String
    If Not File.Exists(CLE__APP.HostLogFile) Then Return ""
    ' FileShare.ReadWrite lets the log be read while another handle may still have it open for
    ' writing. The seek skips what was logged before the module opened.
    Using fs As New FileStream(CLE__APP.HostLogFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), sr As New StreamReader(fs)
      fs.Seek(lLog, SeekOrigin.Begin)
      Return sr.ReadToEnd()
    End Using
  End Function

  Private Function BnLog() As String
    ' The module writes its list of missing files here. The tests match its lines exactly.
    Return File.ReadAllText(Path.Combine(oApp.ErrorLogDir, "BNDIGEDI.LOG"))
  End Function

  Private Sub Ricevuta(ByVal strFile As String, ByVal bRinumera As Boolean, ByVal bSpezza As Boolean, Optional ByVal strProt As String = Prot)
    ' Registered before the click, because FRMDIASRI is shown modally inside tlbAssegnaricevuta.
    ' The handler fills protocol, file, renumbering and splitting, then confirms.
    OnDialog(Of FRMDIASRI)(Sub(d)
                             d.edProtocollo.Text = strProt
                             d.edFileric.Text = strFile
                             d.ckRinumera.Checked = bRinumera
                             d.ckSpezza.Checked = bSpezza
                             d.cmdOk.PerformClick()
                           End Sub)
    frm.tlbAssegnaricevuta.PerformClick()
  End Sub

  ' FRMDISTAM answered: the prints ticked (1 to 5), print date, first page number and expiry after revocation.
  Private Sub Stampa(ByVal tlb As DevExpress.XtraBars.BarButtonItem, ByVal aStampe() As Integer, Optional ByVal strData As String = "20/06/2026",
                     Optional ByVal strRevoca As String = "30/06/2026")
    OnDialog(Of FRMDISTAM)(Sub(d)
                             ' Print n ticks ck(n - 1). For example, {1, 2, 3} ticks ckStampa_1 to
                             ' ckStampa_3.
                             Dim ck() As NTSCheckBox = {d.ckStampa_1, d.ckStampa_2, d.ckStampa_3, d.ckStampa_4, d.ckStampa_5}
                             For Each n As Integer In aStampe
                               ck(n - 1).Checked = True
                             Next
                             d.edDatsta.Text = strData
                             ' The first page number is always 5, which the print tests expect as
                             ' NUMERO_PARTENZA=5.
                             d.edNumpag.Text = "5"
                             d.edDatarevoca.Text = strRevoca
                             d.cmdProcedi.PerformClick()
                           End Sub)
    tlb.PerformClick()
  End Sub

  <Fact>
  Public Sub AssegnaRicevutaSplitsTheReceiptPage()
    Dim strRic As String = Pdf("ricevuta.pdf", 300, 400, 500)
    AddInviata(1, 2001, "I", "000002")
    AddInviata(2, 2002, "I", "000001")
    ApriSel("F", 0, 1)
    ' Splitting gives each selected declaration the receipt page numbered by its protocol's last
    ' six digits. "000002" takes page 2 (width 400), "000001" takes page 1 (width 300), and page 3
    ' is unused.
    Ricevuta(strRic, False, True)
    Assert.True(oApp.Said("eseguita con successo"), String.Join("|", oApp.Messages))
    For Each c In {New With {.n = 1, .last = "000002", .w = 400}, New With {.n = 2, .last = "000001", .w = 300}}
      Assert.Equal("R", Stored("di_statustel", c.n))
      Assert.Equal(Prot & c.last, Stored("di_prottel", c.n))
      Dim strFile As String = CStr(Stored("di_rictel", c.n))
      ' Each split page goes to its own file, whose name contains the declaration's number.
      Assert.Contains("Ricevuta_PROVA_2026_" & c.n, strFile)
      Assert.Equal({c.w}, Pagine(strFile))
    Next
  End Sub

  <Fact>
  Public Sub ProtocolKeepsLastSixDigitsOrIsRenumberedInSelectionOrder()
    Dim strRic As String = Pdf("ricevuta.pdf", 300)
    AddInviata(1, 2001, "I", "000007")
    AddInviata(2, 2002, "I", "000005")
    AddInviata(3, 2001, "I", "000009")
    ApriSel("F", 0, 2)
    ' Without renumbering, each selected row keeps its own last six digits after Prot, and the
    ' whole receipt file is stored unsplit.
    Ricevuta(strRic, False, False)
    Assert.Equal({Prot & "000007", strRic, "R"}, {Stored("di_prottel", 1), Stored("di_rictel", 1), Stored("di_statustel", 1)})
    Assert.Equal(Prot & "000009", Stored("di_prottel", 3))
    Assert.False(oApp.Said("rinumerare"))
    ' Renumbering replaces the suffix in selection order, 000001 and then 000002, after the new
    ' protocol, and tells the user it did so.
    Ricevuta(strRic, True, False, "99999999999999999")
    Assert.True(oApp.Said("rinumerare"))
    Assert.Equal("99999999999999999000001", Stored("di_prottel", 1))
    Assert.Equal("99999999999999999000002", Stored("di_prottel", 3))
    ' Declaration 2 was never ticked, so its protocol and status "I" stay as they were.
    Assert.Equal({"26010100000000000000005", "I"}, {Stored("di_prottel", 2), Stored("di_statustel", 2)})
  End Sub

  <Fact>
  Public Sub ReceiptRefusedWhileASelectedDeclarationIsNotGenerated()
    AddInviata(1, 2001, "I")
    AddInviata(2, 2002, "N")
    ApriSel("F", 0, 1)
    Dim bShown As Boolean = False
    OnDialog(Of FRMDIASRI)(Sub(d)
                             bShown = True
                             d.cmdAnnulla.PerformClick()
                           End Sub)
    frm.tlbAssegnaricevuta.PerformClick()
    ' One selected declaration in status "N" refuses the whole assignment before FRMDIASRI opens,
    ' and no status changes.
    Assert.True(oApp.Said("'non generato'"))
    Assert.False(bShown)
    Assert.Equal({"I", "N"}, {Stored("di_statustel", 1), Stored("di_statustel", 2)})
    frm.grvDich.SetRowCellValue(1, "xx_seleziona", "N")
    frm.tlbAssegnaricevuta.PerformClick()
    ' Once that row is unticked, the dialog is shown.
    Assert.True(bShown)
  End Sub

  <Fact>
  Public Sub ReceiptDialogWantsTheProtocolAndAnExistingFile()
    AddInviata(1, 2001, "I")
    ApriSel("F", 0)
    Dim strDopoOk As String = Nothing, strDopoFile As String = Nothing
    OnDialog(Of FRMDIASRI)(Sub(d)
                             d.cmdOk.PerformClick()
                             ' OK with no protocol shows a message and leaves the dialog open.
                             strDopoOk = If(d.Visible, "aperto", "chiuso")
                             d.edFileric.Focus()
                             d.edFileric.Text = Path.Combine(strDir, "manca.pdf")
                             d.edProtocollo.Focus()
                             ' Leaving the file field with a missing path shows "File non
                             ' trovato." and empties the field.
                             strDopoFile = d.edFileric.Text
                             d.cmdAnnulla.PerformClick()
                           End Sub)
    frm.tlbAssegnaricevuta.PerformClick()
    Assert.True(oApp.Said("Protocollo invio telematico obbligatorio."))
    Assert.Equal("aperto", strDopoOk)
    Assert.True(oApp.Said("File non trovato."))
    Assert.Equal("", strDopoFile)
    Assert.Equal("I", Stored("di_statustel", 1))
  End Sub

  <Fact>
  Public Sub F5InTheFileFieldPicksTheReceipt()
    Dim strRic As String = Pdf("ricevuta.pdf", 300)
    AddInviata(1, 2001, "I")
    ApriSel("F", 0)
    Dim strScelto As String = Nothing
    OnDialog(Of FRMDIASRI)(Sub(d)
                             ' The F5 below opens a modal file dialog inside this handler. This
                             ' timer, still ticking in that modal loop, finds the dialog (a
                             ' visible form that is not FRM__CHIL), types the path into its
                             ' editable combo and presses Open.
                             Dim tm As New Timer With {.Interval = 100}
                             AddHandler tm.Tick, Sub()
                                                   Dim fd As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not TypeOf f Is FRM__CHIL)
                                                   If fd Is Nothing Then Return
                                                   tm.Stop()
                                                   Dim aCtl As List(Of Control) = Figli(fd)
                                                   aCtl.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strRic
                                                   aCtl.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                                                 End Sub
                             tm.Start()
                             d.edFileric.Focus()
                             ' &H100 is WM_KEYDOWN. ProcessKeyMessage feeds F5 to edFileric as if
                             ' the key were pressed in it.
                             Dim m As New Message With {.HWnd = d.edFileric.Handle, .Msg = &H100, .WParam = New IntPtr(Keys.F5)}
                             GetType(Control).GetMethod("ProcessKeyMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.edFileric, {m})
                             ' Only disposed after the modal dialog has closed, so it stops any
                             ' further ticks.
                             tm.Dispose()
                             strScelto = d.edFileric.Text
                             d.cmdAnnulla.PerformClick()
                           End Sub)
    frm.tlbAssegnaricevuta.PerformClick()
    Assert.Equal(strRic, strScelto)
  End Sub

  Private Function Figli(ByVal c As Control) As List(Of Control)
    Dim l As New List(Of Control)
    ' Depth-first, so each control's descendants follow it in the list.
    For Each f As Control In c.Controls
      l.Add(f)
      l.AddRange(Figli(f))
    Next
    Return l
  End Function

  <Fact>
  Public Sub ReceiptNotAPdfOrUnreadableIsNotSplit()
    Dim strTxt As String = Path.Combine(strDir, "ricevuta.txt")
    File.WriteAllText(strTxt, "ricevuta")
    Dim strBad As String = Path.Combine(strDir, "protetta.pdf")
    Using doc As New PdfDocument
      doc.AddPage()
      ' A user password makes the PDF unreadable without it, which the module cannot split.
      doc.SecuritySettings.UserPassword = "x"
      doc.Save(strBad)
    End Using
    AddInviata(1, 2001, "I")
    AddInviata(2, 2002, "I")
    ApriSel("F", 0, 1)
    ' A file that is not a PDF is assigned whole to every selected row, with the "non è un PDF"
    ' warning and not the incompatibility one.
    Ricevuta(strTxt, False, True)
    Assert.True(oApp.Said("non è un PDF, per cui non sarà spezzato"), String.Join("|", oApp.Messages))
    Assert.False(oApp.Said("non compatibile"))
    Assert.Equal({strTxt, strTxt}, {Stored("di_rictel", 1), Stored("di_rictel", 2)})
    oApp.Messages.Clear()
    Ricevuta(strBad, False, True)
    ' The protected PDF is also assigned whole, with its own warning, and the assignment still
    ' reports success.
    Assert.True(oApp.Said("non compatibile con l'operazione di spezzettamento"), String.Join("|", oApp.Messages))
    Assert.Equal({strBad, strBad}, {Stored("di_rictel", 1), Stored("di_rictel", 2)})
    Assert.True(oApp.Said("eseguita con successo"))
  End Sub

  <Fact>
  Public Sub StampaPdfFillsTTDichintAndCallsFRMPDGENP()
    Dim strRic As String = Pdf("ricevuta.pdf", 300)
    AddInviata(1, 2001, "R", strRictel:=strRic)
    AddInviata(2, 2002, "R", strRictel:=strRic)
    ApriSel("F", 0, 1)
    frm.tlbStampaPDF.PerformClick()
    ' The instance id under which the module wrote its ttdichint rows. Counting them proves one
    ' row per selected supplier.
    Dim nInst As Integer = frm.oCleGedi.lInstidTTDichint
    Assert.Equal(2L, Scalar("SELECT count(*) FROM ttdichint WHERE instid = @p0 AND an_descr1 LIKE 'FORNITORE%'", nInst))
    Dim strLog As String = HostLog()
    Assert.Contains("RunChild SytaVan|FRMPDGENP|", strLog)
    Assert.Contains("strParam=Stampa dichiarazioni d'intento strPar1=BSDIGEDI", strLog)
    ' The child form receives the rows of this instance as a DataTable. Each one is filtered by
    ' account through the |conto| placeholder, with the account list coming from the query after
    ' the separator.
    Assert.Contains("ctlPar3=DataTable ctlPar4={ttdichint.instid} = " & nInst & " AND {ttdichint.di_conto} = |conto|" & Chr(167) &
                    " SELECT di_conto as conto, 0 as agente FROM ttdichint WHERE instid = " & nInst, strLog)
    Assert.Empty(oApp.Messages.Where(Function(m) m.Contains("ATTENZIONE")))
  End Sub

  <Fact>
  Public Sub StampaPdfOnlyStatusRAndStopsOnAMissingFile()
    AddInviata(1, 2001, "R")
    AddInviata(2, 2002, "I")
    AddInviata(3, 2002, "R", strRictel:=Path.Combine(strDir, "manca.pdf"))
    ApriSel("F", 0, 1)
    frm.tlbStampaPDF.PerformClick()
    ' A selected declaration not in status "R" stops Stampa PDF with this message.
    Assert.True(oApp.Said("non si trovano nello status di invio telematico: 'assegnato ricevuta'"))
    frm.grvDich.SetRowCellValue(1, "xx_seleziona", "N")
    frm.grvDich.SetRowCellValue(2, "xx_seleziona", "S")
    oApp.Messages.Clear()
    frm.tlbStampaPDF.PerformClick()
    Assert.Contains("NUMERO: 3  ALLEGATO: '" & Path.Combine(strDir, "manca.pdf") & "' inesistente.", BnLog())
    ' Skip(1) ignores the first message. The rest must be exactly this warning, and the missing
    ' attachment is listed in BNDIGEDI.LOG.
    Assert.Equal({"ATTENZIONE" & vbCrLf & "Allegati inesistenti su alcune dichiarazioni di intento." & vbCrLf & "Impossibile procedere."}, oApp.Messages.Skip(1))
    Dim strLog As String = HostLog()
    Assert.Contains("NTSProcessStart notepad " & Path.Combine(oApp.ErrorLogDir, "BNDIGEDI.LOG"), strLog)
    ' The log is opened in notepad, and the PDF child is never run.
    Assert.DoesNotContain("RunChild", strLog)
  End Sub

  <Fact>
  Public Sub AnteprimaAndStampaRunTheChosenPrints()
    AddInviata(1, 2001, "R")
    AddInviata(2, 2002, "R", strFiledic:=Path.Combine(strDir, "manca.pdf"))
    ApriSel("F", 0, 1)
    ' Anteprima runs prints 1, 2 and 3. Every report call goes to the video, destin=0.
    Stampa(frm.tlbVideo, {1, 2, 3})
    Dim nInst As Integer = frm.oCleGedi.lInstidTTDichint
    Assert.Equal(2L, Scalar("SELECT count(*) FROM ttdichint WHERE instid = @p0", nInst))
    Assert.Contains("NUMERO: 2  PDF: '" & Path.Combine(strDir, "manca.pdf") & "' inesistente.", BnLog())
    ' Declaration 2's PDF is missing. It is listed in BNDIGEDI.LOG with one message, while
    ' declaration 1's PDF is still opened through the host.
    Assert.True(oApp.Said("PDF inesistenti su alcune dichiarazioni di intento."))
    Dim strLog As String = HostLog()
    Assert.Contains("NTSProcessStart " & Path.Combine(strDir, "dic1.pdf"), strLog)
    Assert.Contains("NTSProcessStart notepad " & Path.Combine(oApp.ErrorLogDir, "BNDIGEDI.LOG"), strLog)
    For Each s In {"|BSDIGEDI|Reports2|BSDIGED2.RPT|Stampa distinta raccomandate|destin=0", "|BSDIGEDI|Reports3|BSDIGED3.RPT|Stampa registro dichiarazioni emesse|destin=0",
                   " {ttdichint.instid} = " & nInst, " ANNO='2026'", " DATA_STAMPA='20/06/2026'", " NUMERO_PARTENZA=5", " TIPO_CF='F'", "ReportPEVai "}
      Assert.Contains(s, strLog)
    Next
    ' Apart from the missing-PDF warning, the prints add no message.
    Assert.Single(oApp.Messages)
    Stampa(frm.tlbStampante, {2})
    ' The same print through tlbStampante goes to the printer, destin=1.
    Assert.Contains("|BSDIGED2.RPT|Stampa distinta raccomandate|destin=1", HostLog())
  End Sub

  <Fact>
  Public Sub CustomersPrintTheRegisterOfReceivedDeclarations()
    AddDich("C", 1, 1001)
    ApriSel("C", 0)
    Dim aEnabled() As Boolean = Nothing, strTesto As String = Nothing
    OnDialog(Of FRMDISTAM)(Sub(d)
                             aEnabled = {d.ckStampa_1.Enabled, d.ckStampa_2.Enabled, d.ckStampa_3.Enabled, d.ckStampa_4.Enabled, d.ckStampa_5.Enabled}
                             strTesto = d.ckStampa_3.Text
                             d.ckStampa_3.Checked = True
                             d.cmdProcedi.PerformClick()
                           End Sub)
    frm.tlbStampante.PerformClick()
    ' For customers only print 3 is enabled, and its label changes to the register of received
    ' declarations.
    Assert.Equal({False, False, True, False, False}, aEnabled)
    Assert.Equal("Stampa registro dichiarazioni ricevute", strTesto)
    Assert.Contains(" TIPO_CF='C'", HostLog())
  End Sub

  <Fact>
  Public Sub StampaWantsASelectionAndAPrintTicked()
    AddInviata(1, 2001, "R")
    ApriSel("F")
    Dim bShown As Boolean = False, bAperto As Boolean = False
    OnDialog(Of FRMDISTAM)(Sub(d)
                             bShown = True
                             d.cmdProcedi.PerformClick()
                             bAperto = d.Visible
                             d.cmdAnnulla.PerformClick()
                           End Sub)
    frm.tlbStampante.PerformClick()
    ' With nothing ticked the module says so and never shows FRMDISTAM.
    Assert.Equal({"Nessuna dichiarazione selezionata."}, oApp.Messages)
    Assert.False(bShown)
    frm.grvDich.SetRowCellValue(0, "xx_seleziona", "S")
    frm.tlbStampante.PerformClick()
    ' Procedi with no print ticked leaves the dialog open and adds "Nessuna stampa selezionata.".
    ' No report is initialised.
    Assert.True(bAperto)
    Assert.Equal({"Nessuna dichiarazione selezionata.", "Nessuna stampa selezionata."}, oApp.Messages)
    Assert.DoesNotContain("ReportPEInit", HostLog())
  End Sub

  <Fact>
  Public Sub RevocationUpdatesTheRowsAndKeepsTheSelection()
    AddInviata(1, 2001, "R")
    AddInviata(2, 2002, "R")
    AddInviata(3, 2001, "R")
    ApriSel("F", 0, 2)
    ' Print 4 revokes each selected declaration. di_revocata becomes "S", di_datarevoca the print
    ' date and di_datascad the expiry typed in the dialog.
    Stampa(frm.tlbStampante, {4})
    For Each n In {1, 3}
      Assert.Equal({"S", New Date(2026, 6, 20), New Date(2026, 6, 30)}, {Stored("di_revocata", n), Stored("di_datarevoca", n), Stored("di_datascad", n)})
    Next
    ' Declaration 2 was not ticked and keeps its date of 31/12.
    Assert.Equal({"N", New Date(2026, 12, 31)}, {Stored("di_revocata", 2), Stored("di_datascad", 2)})
    ' After the revocation the grid shows the new values and keeps the ticks as they were.
    Assert.Equal({"S", "N", "S"}, Enumerable.Range(0, 3).Select(Function(i) frm.grvDich.GetRowCellValue(i, "xx_seleziona")))
    Assert.Equal("S", frm.grvDich.GetRowCellValue(0, "di_revocata"))
    ' The letters print only the revoked rows of this instance, and they go to the printer.
    Assert.Contains("{ttdichint.instid} = " & frm.oCleGedi.lInstidTTDichint & " AND {ttdichint.di_revocata} = 'S'", HostLog())
    Assert.Contains("|BSDIGED4.RPT|Stampa lettere di revoca|destin=1", HostLog())
  End Sub

  <Fact>
  Public Sub ImpostaStampaOpensTheHostsPrintSetup()
    Apre()
    frm.tlbImposta.PerformClick()
    ' Imposta stampa hands the form's name to the host's print setup.
    Assert.Contains("ReportImposta FRMDIGEDI", HostLog())
  End Sub
End Class
