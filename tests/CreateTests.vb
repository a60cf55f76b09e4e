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
End Class
