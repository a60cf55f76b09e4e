' Create declarations (F2), registry updates (Strumenti) and movements (FRMDIMODI), through FRMDIGEDI as Host.exe opens it.
Public Class CreateTests
  Implements IDisposable
  Private ReadOnly oApp As New TestApp
  Private frm As FRMDIGEDI

  Public Sub New()
    ResetDb()
    Db().Execute("INSERT INTO tablsel (codditt, tb_codlsel, tb_deslsel) VALUES ('PROVA', 1, 'LISTA CLIENTI')")
    Db().Execute("INSERT INTO lselrig (codditt, lr_codlsel, lr_conto) VALUES ('PROVA', 1, 1001), ('PROVA', 1, 1002), ('PROVA', 1, 2001)")
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close() : frm.Dispose()
  End Sub

  ' Raises a key on a control as the keyboard does (the form's KeyPreview and the bar shortcuts included).
  Private Shared Sub Premi(ByVal c As Control, ByVal k As Keys)
    Dim f As Form = c.FindForm()
    Dim e As New KeyEventArgs(k)
    Dim mi = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    If f IsNot Nothing AndAlso f IsNot c AndAlso f.KeyPreview Then mi.Invoke(f, {e})
    If Not e.Handled Then mi.Invoke(c, {e})
    Application.DoEvents()
  End Sub

  Private Shared Sub SetDate(ByVal d As FRMDIGENE, ByVal strEmis As String, ByVal strInval As String)
    d.edDatdic.Text = strEmis
    d.edDatainval.Text = strInval
  End Sub

  ''' <summary>F2 on the main window with the FRMDIGENE dialog filled by fill, then Procedi.</summary>
  Private Sub Crea(ByVal fill As Action(Of FRMDIGENE))
    OnDialog(Of FRMDIGENE)(Sub(d)
                             fill(d)
                             d.cmdProcedi.PerformClick()
                             If d.Visible Then d.cmdAnnulla.PerformClick()
                           End Sub)
    Premi(frm.grDich, Keys.F2)
  End Sub

  <Fact>
  Public Sub CreaDaListaClienti()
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
    Assert.Empty(oApp.Messages)
    Assert.Equal(3, frm.grvDich.RowCount)
    ' numbered on from 5, in description order: CLIENTE DUE (1002) then CLIENTE UNO (1001); the supplier of the list is left out
    Assert.Equal(1002, CInt(Scalar("SELECT di_conto FROM dichint WHERE di_numero = 6")))
    Assert.Equal(1001, CInt(Scalar("SELECT di_conto FROM dichint WHERE di_numero = 7")))
    Assert.Equal("DI-77", Scalar("SELECT di_clinum FROM dichint WHERE di_numero = 7"))
    Assert.Equal("3", Scalar("SELECT di_tipodich FROM dichint WHERE di_numero = 7"))
    Assert.Equal(New Date(Anno, 12, 31), Scalar("SELECT di_datascad FROM dichint WHERE di_numero = 7"))
    Assert.Equal({"N", "S", "S"}, Enumerable.Range(0, 3).Select(Function(i) CStr(frm.grvDich.GetRowCellValue(i, "xx_seleziona"))))
    Assert.Equal(2, frm.grvDich.FocusedRowHandle)
    Assert.Equal("DI-77", Scalar("SELECT an_dicnum FROM anagra WHERE an_conto = 1002"))
    Assert.Equal(8, Scalar("SELECT an_codese FROM anagra WHERE an_conto = 1001"))
    Assert.Equal("0", Scalar("SELECT valore FROM settings WHERE chiave = 'opCodice'"))
  End Sub

  <Fact>
  Public Sub CreaSaltaISoggettiConPeriodica()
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
           d.cmdProcedi.PerformClick()
           d.opSingola.Checked = True
           d.cmdProcedi.PerformClick()
           d.edConto.Text = "1001"
           d.edScaddic.Text = "31/12/2026"
           d.cmdProcedi.PerformClick()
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
           SetDate(d, "01/01/2026", "01/01/2027")
           d.cmdProcedi.PerformClick()
           SetDate(d, "20/12/2025", "01/01/2026")
           d.cmdProcedi.PerformClick()
         End Sub)
    Dim aAttesi() As String = {"Cod. Lista selezionata obbligatorio.", "Cod. Cliente obbligatorio.", "La data di scadenza deve essere uguale",
                  "Importo obbligatorio.", "Numero dichiarazione cliente obbligatorio.", "Data dichiarazione cliente obbligatorio.",
                  "La data di emissione non può essere successiva", "La data di inizio validità non può essere successiva",
                  "La data di emissione non rientra", "La data di emissione non rientra", "Cod. Esenzione IVA obbligatorio."}
    Assert.Equal(aAttesi.Length, oApp.Messages.Count)
    For i As Integer = 0 To aAttesi.Length - 1
      Assert.Contains(aAttesi(i), oApp.Messages(i))
    Next
    Assert.Equal(0L, Scalar("SELECT count(*) FROM dichint"))
  End Sub

  ' Types a value into the editor and leaves it, as the user does.
  Private Shared Sub Scrivi(ByVal ed As Control, ByVal strText As String, ByVal edNext As Control)
    ed.Focus()
    Application.DoEvents()
    ed.Text = strText
    edNext.Focus()
    Application.DoEvents()
  End Sub

  <Fact>
  Public Sub CodiciValidatiDallaEntity()
    Dim aRis As New List(Of String)
    frm = OpenMain(oApp)
    Apri(frm, "C")
    OnDialog(Of FRMDIGENE)(Sub(d)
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
                             Scrivi(d.edCodese, "99", d.edDatdic)
                             aRis.Add(d.edCodese.Text & "|" & d.lbXxCodese.Text)
                             d.cmdAnnulla.PerformClick()
                           End Sub)
    Premi(frm.grDich, Keys.F2)
    Assert.Equal({"1|LISTA CLIENTI", "0|", "1002|CLIENTE DUE SRL", "0|", "8|Non imponibile art. 8 c.1 lett. c", "8|Non imponibile art. 8 c.1 lett. c"}, aRis)
  End Sub

  ' Answers the larger editor (BigBox, a plain FRM__CHIL) with the text, then closes it.
  Private Shared Sub InBigBox(ByVal strText As String)
    Dim tm As New Timer With {.Interval = 50}
    AddHandler tm.Tick, Sub()
                          Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType() Is GetType(FRM__CHIL) AndAlso x.Visible)
                          If f Is Nothing Then Return
                          tm.Dispose()
                          Dim stack As New Stack(Of Control)({f})
                          While stack.Count > 0
                            Dim c As Control = stack.Pop()
                            If TypeOf c Is NTSMemoBox Then c.Text = strText
                            For Each ch As Control In c.Controls
                              stack.Push(ch)
                            Next
                          End While
                          f.Close()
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
           Scrivi(d.edDatainval, "03/02/2026", d.edDatdic)
           d.edConto.Text = "2002"
           d.edImporto.Text = "1500"
           d.edDesmerce.Text = "Acciaio"
           d.ckEsenzione.Checked = False
           InBigBox("Fornitura di acciaio" & vbCrLf & "in lastre")
           Premi(d.edDescr, Keys.Alt Or Keys.F1)
         End Sub)
    Assert.Empty(oApp.Messages)
    Dim r As DataRow = Db().GetTable("SELECT * FROM dichint").Rows(0)
    Assert.Equal({"F", "1", "2002", "1", "Fornitura di acciaio" & vbCrLf & "in lastre", "1500,00", "Acciaio", "03/02/2026"},
                 {r("di_tipo"), r("di_numero"), r("di_conto"), r("di_tipodich"), r("di_desope"), r("di_impmaxplaf"), r("di_desmerce"), CDate(r("di_datascad")).ToString("dd/MM/yyyy")}.Select(Function(o) CStr(o)))
    ' the supplier's registry gets the declaration's own number and date; the exemption code is left alone
    Dim a As DataRow = Db().GetTable("SELECT * FROM anagra WHERE an_conto = 2002").Rows(0)
    Assert.Equal({"1", "01/02/2026", "03/02/2026", "1500,00", "0"},
                 {a("an_dicnum"), CDate(a("an_dicdata")).ToString("dd/MM/yyyy"), CDate(a("an_dicscad")).ToString("dd/MM/yyyy"), a("an_dicimp"), a("an_codese")}.Select(Function(o) CStr(o)))
  End Sub
End Class
