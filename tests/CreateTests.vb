' Create declarations (F2), registry updates (Strumenti) and movements (FRMDIMODI), through FRMDIGEDI as Host.exe opens it.
Public Class CreateTests
  Implements IDisposable
  ''' <summary>
  ''' The tests give the user's replies ahead of the action that asks for them, through oApp.Answers
  ''' and oApp.Inputs, and check what was shown through oApp.Messages and oApp.Said.
  ''' </summary>
  Private ReadOnly oApp As New TestApp
  Private frm As FRMDIGEDI

  ''' <summary>
  ''' xUnit builds a new instance for each test, so every test starts from ResetDb plus selection
  ''' list 1 holding accounts 1001, 1002 and 2001.
  ''' </summary>
  Public Sub New()
    ResetDb()
    Db().Execute("INSERT INTO tablsel (codditt, tb_codlsel, tb_deslsel) VALUES ('PROVA', 1, 'LISTA CLIENTI')")
    Db().Execute("INSERT INTO lselrig (codditt, lr_codlsel, lr_conto) VALUES ('PROVA', 1, 1001), ('PROVA', 1, 1002), ('PROVA', 1, 2001)")
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    ' xUnit calls Dispose after each test; the IsDisposed check skips a main form that is already
    ' gone.
    If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close() : frm.Dispose()
  End Sub

  ' Raises a key on a control as the keyboard does (the form's KeyPreview and the bar shortcuts included).
  Private Shared Sub Premi(ByVal c As Control, ByVal k As Keys)
    Dim f As Form = c.FindForm()
    Dim e As New KeyEventArgs(k)
    ' OnKeyDown is protected, hence the reflection; a MethodInfo taken from Control still runs the
    ' override of the object it is invoked on, so the form's and the control's own KeyDown
    ' handling both run.
    Dim mi = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    ' As with a real key, the form sees it first only when KeyPreview is on (FRM__CHIL turns it
    ' on); when c is the form itself the key is raised once, not twice.
    If f IsNot Nothing AndAlso f IsNot c AndAlso f.KeyPreview Then mi.Invoke(f, {e})
    ' A form that sets Handled keeps the key from the control, as Windows Forms does.
    If Not e.Handled Then mi.Invoke(c, {e})
    ' Processes pending window messages so that what the key set going is done before the test
    ' reads the results.
    Application.DoEvents()
  End Sub

  Private Shared Sub SetDate(ByVal d As FRMDIGENE, ByVal strEmis As String, ByVal strInval As String)
    d.edDatdic.Text = strEmis
    d.edDatainval.Text = strInval
  End Sub

  ''' <summary>F2 on the main window with the FRMDIGENE dialog filled by fill, then Procedi.</summary>
  Private Sub Crea(ByVal fill As Action(Of FRMDIGENE))
    ' The handler is given before the key because the dialog is modal: F2 blocks until it closes,
    ' and the handler works on it while it is shown.
    OnDialog(Of FRMDIGENE)(Sub(d)
                             fill(d)
                             d.cmdProcedi.PerformClick()
                             ' When Procedi leaves the dialog open, as it does when a check fails,
                             ' Annulla closes it so that F2 returns and the test does not hang.
                             If d.Visible Then d.cmdAnnulla.PerformClick()
                           End Sub)
    Premi(frm.grDich, Keys.F2)
  End Sub

  <Fact>
  Public Sub CreaDaListaClienti()
    ' An earlier declaration numbered 5 makes the new ones 6 and 7, and it is the grid's first
    ' row, which the checks below expect unticked.
    AddDich("C", 5, 1001)
    frm = OpenMain(oApp)
    Apri(frm, "C")
    Crea(Sub(d)
           SetDate(d, "01/02/2026", "01/02/2026")
           d.edCodlsel.Text = "1"
           d.opDescrizione.Checked = True
           d.edNumcliente.Text = "DI-77"
           d.edDatcliente.Text = "15/01/2026"
           d.edCodese.Text = "8"
         End Sub)
    ' No message at all means that every check of the dialog passed and no account was dropped.
    Assert.Empty(oApp.Messages)
    Assert.Equal(3, frm.grvDich.RowCount)
    ' numbered on from 5, in description order: CLIENTE DUE (1002) then CLIENTE UNO (1001); the supplier of the list is left out
    Assert.Equal(1002, CInt(Scalar("SELECT di_conto FROM dichint WHERE di_numero = 6")))
    Assert.Equal(1001, CInt(Scalar("SELECT di_conto FROM dichint WHERE di_numero = 7")))
    Assert.Equal("DI-77", Scalar("SELECT di_clinum FROM dichint WHERE di_numero = 7"))
    Assert.Equal("3", Scalar("SELECT di_tipodich FROM dichint WHERE di_numero = 7"))
    Assert.Equal(New Date(Anno, 12, 31), Scalar("SELECT di_datascad FROM dichint WHERE di_numero = 7"))
    ' One value per grid row: the earlier declaration 5 stays N, the two just created are S, and
    ' the focus is on the last of them, handle 2.
    Assert.Equal({"N", "S", "S"}, Enumerable.Range(0, 3).Select(Function(i) CStr(frm.grvDich.GetRowCellValue(i, "xx_seleziona"))))
    Assert.Equal(2, frm.grvDich.FocusedRowHandle)
    Assert.Equal("DI-77", Scalar("SELECT an_dicnum FROM anagra WHERE an_conto = 1002"))
    Assert.Equal(8, Scalar("SELECT an_codese FROM anagra WHERE an_conto = 1001"))
    ' Choosing the description order is kept in settings, with opCodice saved as 0.
    Assert.Equal("0", Scalar("SELECT valore FROM settings WHERE chiave = 'opCodice'"))
  End Sub

  <Fact>
  Public Sub CreaSaltaISoggettiConPeriodica()
    ' Account 1001 already has declaration 1 of type 3, the type the list creates, so it is
    ' dropped with a message and only 1002 gets a new one, numbered 2; the two rows counted are
    ' declaration 1 and that one.
    AddDich("C", 1, 1001, "3")
    frm = OpenMain(oApp)
    Apri(frm, "C")
    Crea(Sub(d)
           SetDate(d, "01/02/2026", "01/02/2026")
           d.edCodlsel.Text = "1"
           d.edNumcliente.Text = "DI-78"
           d.edDatcliente.Text = "15/01/2026"
           d.edCodese.Text = "8"
         End Sub)
    Assert.True(oApp.Said("Tali soggetti sono stati scartati"))
    Assert.Equal(1002, CInt(Scalar("SELECT di_conto FROM dichint WHERE di_numero = 2")))
    Assert.Equal(2L, Scalar("SELECT count(*) FROM dichint"))
  End Sub

  <Fact>
  Public Sub CheckSelectionFermaProcedi()
    frm = OpenMain(oApp)
    Apri(frm, "C")
    oApp.Answers.Enqueue(DialogResult.No)
    Crea(Sub(d)
           SetDate(d, "01/02/2026", "01/02/2026")
           ' Each Procedi is meant to stop at one check, and the following lines fill in what it
           ' asked for: first the list code, as the list option is on, then the customer once
           ' opSingola is chosen.
           d.cmdProcedi.PerformClick()
           d.opSingola.Checked = True
           d.cmdProcedi.PerformClick()
           d.edConto.Text = "1001"
           d.edScaddic.Text = "31/12/2026"
           d.cmdProcedi.PerformClick()
           ' 31/12/2026 is refused as expiry, while 01/02/2026, the issue and start-of-validity
           ' date set at the start, is accepted.
           d.edScaddic.Text = "01/02/2026"
           d.cmdProcedi.PerformClick()
           d.edImporto.Text = "1000"
           d.cmdProcedi.PerformClick()
           d.edNumcliente.Text = "X1"
           d.cmdProcedi.PerformClick()
           d.edDatcliente.Text = "10/01/2026"
           d.edDatdic.Text = "01/03/2026"
           d.cmdProcedi.PerformClick()
           d.opPeriodica.Checked = True
           ' For the periodic option a start of validity of 01/01/2027 is refused, and then an
           ' issue date of 20/12/2025 with validity from 01/01/2026.
           SetDate(d, "01/01/2026", "01/01/2027")
           d.cmdProcedi.PerformClick()
           SetDate(d, "20/12/2025", "01/01/2026")
           d.cmdProcedi.PerformClick()
         End Sub)
    ' Eleven messages come from ten Procedi clicks, the last being Crea's own, so adding or
    ' dropping a step must keep this list in the same order.
    Dim aAttesi() As String = {"Cod. Lista selezionata obbligatorio.", "Cod. Cliente obbligatorio.", "La data di scadenza deve essere uguale",
                  "Importo obbligatorio.", "Numero dichiarazione cliente obbligatorio.", "Data dichiarazione cliente obbligatorio.",
                  "La data di emissione non può essere successiva", "La data di inizio validità non può essere successiva",
                  "La data di emissione non rientra", "La data di emissione non rientra", "Cod. Esenzione IVA obbligatorio."}
    Assert.Equal(aAttesi.Length, oApp.Messages.Count)
    For i As Integer = 0 To aAttesi.Length - 1
      Assert.Contains(aAttesi(i), oApp.Messages(i))
    Next
    ' None of the refused attempts may leave a declaration behind.
    Assert.Equal(0L, Scalar("SELECT count(*) FROM dichint"))
  End Sub

  ' Types a value into the editor and leaves it, as the user does.
  Private Shared Sub Scrivi(ByVal ed As Control, ByVal strText As String, ByVal edNext As Control)
    ' Focus first, so that the editor is entered as by the user before its text changes.
    ed.Focus()
    Application.DoEvents()
    ed.Text = strText
    ' Moving the focus to edNext runs the editor's validation on leaving, where the typed code is
    ' checked; DoEvents lets it finish before the test reads the result.
    edNext.Focus()
    Application.DoEvents()
  End Sub

  <Fact>
  Public Sub CodiciValidatiDallaEntity()
    Dim aRis As New List(Of String)
    frm = OpenMain(oApp)
    Apri(frm, "C")
    OnDialog(Of FRMDIGENE)(Sub(d)
                             ' A known list code keeps its value and shows its name; an unknown
                             ' one, 9, is expected to turn back to 0 with an empty label, and
                             ' account 2001 below is refused the same way while 1002 shows its
                             ' name.
                             Scrivi(d.edCodlsel, "1", d.edDatdic)
                             aRis.Add(d.edCodlsel.Text & "|" & d.lbXxCodlsel.Text)
                             Scrivi(d.edCodlsel, "9", d.edDatdic)
                             aRis.Add(d.edCodlsel.Text & "|" & d.lbXxCodlsel.Text)
                             d.opSingoloforn.Checked = True
                             Scrivi(d.edConto, "1002", d.edDatdic)
                             aRis.Add(d.edConto.Text & "|" & d.lbXxConto.Text)
                             Scrivi(d.edConto, "2001", d.edDatdic)
                             aRis.Add(d.edConto.Text & "|" & d.lbXxConto.Text)
                             Scrivi(d.edCodese, "8", d.edDatdic)
                             aRis.Add(d.edCodese.Text & "|" & d.lbXxCodese.Text)
                             ' An unknown exemption code, 99, is handled otherwise: the editor is
                             ' expected to keep the last valid code, 8, with its label.
                             Scrivi(d.edCodese, "99", d.edDatdic)
                             aRis.Add(d.edCodese.Text & "|" & d.lbXxCodese.Text)
                             d.cmdAnnulla.PerformClick()
                           End Sub)
    ' F2 opens the dialog modally, which is why the handler above is given first.
    Premi(frm.grDich, Keys.F2)
    Assert.Equal({"1|LISTA CLIENTI", "0|", "1002|CLIENTE DUE SRL", "0|", "8|Non imponibile art. 8 c.1 lett. c", "8|Non imponibile art. 8 c.1 lett. c"}, aRis)
  End Sub

  ' Answers the larger editor (BigBox, a plain FRM__CHIL) with the text, then leaves it with Esc.
  Private Shared Sub InBigBox(ByVal strText As String)
    ' A Windows Forms timer ticks on the UI thread while the modal editor's message loop runs, so
    ' it can reach the editor that Alt+F1 opens and blocks on.
    Dim tm As New Timer With {.Interval = 50}
    AddHandler tm.Tick, Sub()
                          ' Only a form of exactly type FRM__CHIL matches, so forms of types
                          ' derived from it are not taken for the editor.
                          Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType() Is GetType(FRM__CHIL) AndAlso x.Visible)
                          If f Is Nothing Then Return
                          ' Disposed at the first match, so that the answer is given once.
                          tm.Dispose()
                          ' The memo is looked for among the children of the form's direct
                          ' children; Single throws unless there is exactly one.
                          Dim ed As NTSMemoBox = f.Controls.Cast(Of Control).SelectMany(Function(p) p.Controls.Cast(Of Control)).OfType(Of NTSMemoBox).Single()
                          ed.Text = strText
                          ' Esc, as the editor tells the user; when Esc is not taken the text is dropped (and the editor closed, not to hang)
                          If Not CBool(GetType(Control).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ed, {Keys.Escape})) Then
                            ed.Text = ""
                            f.Close()
                          End If
                        End Sub
    tm.Start()
  End Sub

  <Fact>
  Public Sub CreaSingolaFornitoreConDescrizioneEstesa()
    frm = OpenMain(oApp)
    Apri(frm, "F")
    Crea(Sub(d)
           d.opSingola.Checked = True
           d.edDatdic.Text = "01/02/2026"
           ' Scrivi, not a plain Text set, so that leaving the field runs its validation; the
           ' expiry is never typed, yet di_datascad is expected as 03/02/2026, this start of
           ' validity.
           Scrivi(d.edDatainval, "03/02/2026", d.edDatdic)
           d.edConto.Text = "2002"
           d.edImporto.Text = "1500"
           d.edDesmerce.Text = "Acciaio"
           d.ckEsenzione.Checked = False
           InBigBox("Fornitura di acciaio" & vbCrLf & "in lastre")
           ' InBigBox is armed first, since Alt+F1 on the description opens the larger editor
           ' modally; the text with its line break is expected in di_desope.
           Premi(d.edDescr, Keys.Alt Or Keys.F1)
         End Sub)
    Assert.Empty(oApp.Messages)
    Dim r As DataRow = Db().GetTable("SELECT * FROM dichint").Rows(0)
    ' CStr gives the amount as 1500,00 with a decimal comma, so this holds only under a culture
    ' with a decimal comma, such as the it-IT one HostMain sets.
    Assert.Equal({"F", "1", "2002", "1", "Fornitura di acciaio" & vbCrLf & "in lastre", "1500,00", "Acciaio", "03/02/2026"},
                 {r("di_tipo"), r("di_numero"), r("di_conto"), r("di_tipodich"), r("di_desope"), r("di_impmaxplaf"), r("di_desmerce"), CDate(r("di_datascad")).ToString("dd/MM/yyyy")}.Select(Function(o) CStr(o)))
    ' the supplier's registry gets the declaration's own number and date; the exemption code is left alone
    Assert.Equal("1|01/02/2026|03/02/2026|1500|0", Anagra(2002))
  End Sub

  ' Two customer declarations (1 of 1001 with the customer's number and date, 2 of 1002), opened, the first ticked.
  Private Sub DueClientiPrimaSelezionata()
    AddDich("C", 1, 1001)
    AddDich("C", 2, 1002)
    Db().Execute("UPDATE dichint SET di_clinum = 'A-1', di_clidata = '2026-01-05' WHERE di_numero = 1")
    frm = OpenMain(oApp)
    Apri(frm, "C")
    ' Only the ticked row is acted on by the toolbar commands tested below, which is why 1002's
    ' registry is expected unchanged.
    frm.grvDich.SetRowCellValue(0, "xx_seleziona", "S")
  End Sub

  Private Shared Function Anagra(ByVal nConto As Integer) As String
    Dim a As DataRow = Db().GetTable("SELECT * FROM anagra WHERE an_conto = @p0", nConto).Rows(0)
    ' DBNull values give empty text (the dates through IsDBNull, an_dicnum through DBNull's own
    ' empty string), so an untouched account reads |||0|0.
    Return String.Join("|", a("an_dicnum"), If(IsDBNull(a("an_dicdata")), "", CDate(a("an_dicdata")).ToString("dd/MM/yyyy")),
                       If(IsDBNull(a("an_dicscad")), "", CDate(a("an_dicscad")).ToString("dd/MM/yyyy")), CInt(a("an_dicimp")), a("an_codese"))
  End Function

  <Fact>
  Public Sub AggiornaDatiInAnagrafica()
    DueClientiPrimaSelezionata()
    ' The input answers the prompt for the exemption code; 1001 then gets its declaration's
    ' customer number A-1 and date 05/01/2026, and the code is kept in settings as codese.
    oApp.Inputs.Enqueue("8")
    frm.tlbAggiornadati.PerformClick()
    Assert.True(oApp.Said("Operazione completata con successo."))
    Assert.Equal("A-1|05/01/2026|31/12/2026|1000|8", Anagra(1001))
    Assert.Equal("|||0|0", Anagra(1002))
    Assert.Equal("8", Scalar("SELECT valore FROM settings WHERE lower(chiave) = 'codese'"))
  End Sub

  <Fact>
  Public Sub AggiornaDatiChiedeDiNuovoIlCodiceEsenzione()
    DueClientiPrimaSelezionata()
    Db().Execute("UPDATE anagra SET an_codese = 5 WHERE an_conto = 1001")
    ' Three replies to the repeated prompt: otto is not a number, then 99, then an empty one,
    ' after which 1001's code is left at 5 and the setting at 0 while the other fields are still
    ' updated.
    For Each s As String In {"otto", "99", ""}
      oApp.Inputs.Enqueue(s)
    Next
    frm.tlbAggiornadati.PerformClick()
    Assert.Equal(3, oApp.Messages.Where(Function(m) m.Contains("Cod. Esenzione IVA")).Count)
    Assert.Equal(1, oApp.Messages.Where(Function(m) m = "Inserire un numero.").Count)
    Assert.Equal("A-1|05/01/2026|31/12/2026|1000|5", Anagra(1001))
    Assert.Equal("0", Scalar("SELECT valore FROM settings WHERE lower(chiave) = 'codese'"))
  End Sub

  <Fact>
  Public Sub AzzeraDatiInAnagrafica()
    DueClientiPrimaSelezionata()
    Db().Execute("UPDATE anagra SET an_dicnum = 'X', an_dicdata = '2026-01-01', an_dicscad = '2026-12-31', an_dicimp = 10, an_codese = 8")
    ' Yes lets the first click clear 1001's declaration data and No keeps its exemption code 8;
    ' 1002, not ticked, keeps all its values.
    oApp.Answers.Enqueue(DialogResult.Yes)
    oApp.Answers.Enqueue(DialogResult.No)
    frm.tlbAzzeradati.PerformClick()
    Assert.Equal("|||0|8", Anagra(1001))
    Assert.Equal("X|01/01/2026|31/12/2026|10|8", Anagra(1002))
    ' The second click runs with no answers queued and is expected to clear the code too.
    frm.tlbAzzeradati.PerformClick()
    Assert.Equal("|||0|0", Anagra(1001))
    Assert.True(oApp.Said("Operazione completata con successo."))
  End Sub

  <Fact>
  Public Sub RileggiAnagrafica()
    AddDich("C", 1, 1001)
    AddDich("C", 2, 1002)
    frm = OpenMain(oApp)
    Apri(frm, "C")
    ' The registry changes after the grid was loaded; the button must show the new name, and
    ' although an_codfis is emptied the column is expected to read 12345678903, so it is not
    ' filled from an_codfis alone.
    Db().Execute("UPDATE anagra SET an_descr1 = 'NUOVA RAGIONE SRL', an_codfis = '' WHERE an_conto = 1002")
    frm.tlbAnagrafica.PerformClick()
    Assert.Equal("Operazione di rilettura delle anagrafiche, eseguita con successo.", oApp.Messages.Single())
    Assert.Equal("NUOVA RAGIONE SRL", frm.grvDich.GetRowCellValue(1, "xx_conto"))
    Assert.Equal("12345678903", frm.grvDich.GetRowCellValue(1, "xx_codfis"))
    ' Re-reading the registry must not count as an unsaved change of the declarations.
    Assert.False(frm.oCleGedi.RecordIsChanged())
  End Sub

  <Fact>
  Public Sub RileggiAnagraficaParzialeONonEseguita()
    AddDich("C", 1, 1001)
    ' Account 9999 has no registry, so the first re-read is partial; once 1001's registry is
    ' deleted too, no row can be re-read and the second click reports that it was not done.
    AddDich("C", 2, 9999)
    frm = OpenMain(oApp)
    Apri(frm, "C")
    frm.tlbAnagrafica.PerformClick()
    Db().Execute("DELETE FROM anagra WHERE an_conto = 1001")
    frm.tlbAnagrafica.PerformClick()
    Assert.Equal({"Operazione di rilettura delle anagrafiche, eseguita solo parzialmente.",
                  "Operazione di rilettura delle anagrafiche, non eseguita."}, oApp.Messages)
  End Sub

  ' Declaration F 1 of 2001 (of type strTipodich, 1000, 10/01-31/12) with ledger rows (42 refers to it, 43 and 45 do not,
  ' 44 has no VAT, 46 is out of the period) and two warehouse documents that refer to it; Movimenti opened on it.
  Private Sub Movimenti(ByVal strTipodich As String, ByVal bMag As Boolean, ByVal test As Action(Of FRMDIMODI))
    AddDich("F", 1, 2001, strTipodich)
    For Each r In {({42, "2026-03-10", 2001, 8, 300, "F"}), ({43, "2026-03-11", 2001, 8, 200, ""}), ({44, "2026-03-12", 2001, 0, 50, ""}),
                   ({45, "2026-03-13", 2002, 8, 70, ""}), ({46, "2025-12-01", 2001, 8, 90, ""})}
      Db().Execute("INSERT INTO prinot (codditt, pn_numreg, pn_riga, pn_datreg, pn_conto, pn_codiva, pn_imponib, pn_annpar, pn_alfpar, pn_numpar, " &
                   "pn_dictipo, pn_dicanno, pn_dicnum) VALUES ('PROVA', @p0, 1, @p1::timestamp, @p2, @p3, @p4, 2026, 'A', 7, @p5, 2026, 1)", r)
    Next
    Db().Execute("INSERT INTO testmag (codditt, tm_tipork, tm_anno, tm_serie, tm_numdoc, tm_datdoc, tm_conto, tm_totdoc, tm_dictipo, tm_dicanno, tm_dicnum) " &
                 "VALUES ('PROVA', 'A', 2026, ' ', 57, '2026-03-10', 2001, 366, 'F', 2026, 1), ('PROVA', 'D', 2026, 'B', 58, '2026-03-20', 2001, 10, 'F', 2026, 1)")
    ' The warehouse link is turned on through this setting only when bMag;
    ' MovimentiDellaDichiarazione then expects both documents in grvTest.
    If bMag Then Db().Execute("INSERT INTO settings (codditt, programma, sezione, sottosez, chiave, valore) VALUES ('PROVA', 'BSDIGEDI', 'OPZIONI', '.', 'Collega_MG_DI', '-1')")
    frm = OpenMain(oApp)
    Apri(frm, "F")
    ' The dialog opens modally from tlbMovimenti, so the test runs inside the handler and Esci
    ' closes it before the click returns.
    OnDialog(Of FRMDIMODI)(Sub(d)
                             test(d)
                             d.tlbEsci.PerformClick()
                           End Sub)
    frm.tlbMovimenti.PerformClick()
  End Sub

  Private Shared Function Log() As String()
    ' The log only grows, so a test counts its lines first and reads just the new ones; a missing
    ' file counts as empty.
    Return If(IO.File.Exists(CLE__APP.HostLogFile), IO.File.ReadAllLines(CLE__APP.HostLogFile), {})
  End Function

  <Fact>
  Public Sub MovimentiDellaDichiarazione()
    Dim aRis As New List(Of Object)
    Dim nLog As Integer = Log().Length
    Movimenti("2", True, Sub(d)
                     ' 300 is the taxable amount of row 42, the only one that refers to the
                     ' declaration, and 700 the rest of its 1000.
                     aRis.AddRange({d.grvDich.GetRowCellValue(0, "xx_impeva"), d.grvDich.GetRowCellValue(0, "xx_impres"), d.xx_impres.Visible})
                     aRis.Add(d.grvPrin.RowCount)
                     ' Focus picks the grid that the toolbar's Apri and Flusso act on; the five
                     ' RunChild lines expected below follow this order.
                     d.grPrin.Focus()
                     d.tlbApriMov.PerformClick()
                     d.tlbFlusso.PerformClick()
                     ' ckTutti widens the ledger list to 42 and 43, rows of 2001 with VAT in the
                     ' period; 44 without VAT, 45 of another account and 46 before the period stay
                     ' out.
                     d.ckTutti.Checked = True
                     aRis.Add(String.Join(",", Enumerable.Range(0, d.grvPrin.RowCount).Select(Function(i) d.grvPrin.GetRowCellValue(i, "pn_numreg"))))
                     aRis.Add(d.grvTest.RowCount)
                     ' Row 1 is document D 58 and row 0 document A 57, as the expected log shows.
                     d.grvTest.FocusedRowHandle = 1
                     d.grTest.Focus()
                     d.tlbApriMov.PerformClick()
                     d.tlbFlusso.PerformClick()
                     d.grvTest.FocusedRowHandle = 0
                     d.tlbApriMov.PerformClick()
                   End Sub)
    Assert.Empty(oApp.Messages)
    Assert.Equal(New Object() {300D, 700D, True, 1, "42,43", 2}, aRis.ToArray())
    ' Only the lines written during this test are compared, each without its first 20 characters.
    Assert.Equal({"RunChild BSCGPRIN|CLSCGPRIN|Gestione prima nota|PROVA||BNCGPRIN|APRI;10/03/2026;000042|True|True",
                  "RunChild BS__FLDO|CLS__FLDO|Navigazione Documentale|PROVA|||APRI; ;0000; ;000000000;000000000;10/03/2026;000000042;0001;2026;A;000000007;0000;5|True|True",
                  "RunChild BSVEFDIN|CLSVEFDIN|Fatturazione differita interattiva|PROVA|||APRI;D;2026;B;000000058;|True|True",
                  "RunChild BS__FLDO|CLS__FLDO|Navigazione Documentale|PROVA|||APRI;D;2026;B;000000058;000002001;20/03/2026;000000000;0000;0000; ;000000000;0000;1|True|True",
                  "RunChild BSVEBOLL|CLSVEBOLL|Gestione documenti|PROVA|||APRI;A;2026; ;000000057;|True|True"},
                 Log().Skip(nLog).Select(Function(l) l.Substring(20)))
  End Sub

  <Fact>
  Public Sub MovimentiPeriodicaSenzaMagazzino()
    Dim aRis As New List(Of Boolean)
    ' With type 3 and no warehouse link, the ceiling, evaded and residual columns and the pnGri2
    ' panel are expected hidden, while the ledger grid still holds one row.
    Movimenti("3", False, Sub(d) aRis.AddRange({d.di_impmaxplaf.Visible, d.xx_impeva.Visible, d.xx_impres.Visible, d.pnGri2.Visible, d.grvPrin.RowCount = 1}))
    Assert.Equal({False, False, False, False, True}, aRis)
  End Sub
End Class
