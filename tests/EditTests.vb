' Work on stored declarations from FRMDIGEDI as Host.exe opens it: call parameters, edit and save, Ripristina,
' Cancella, Chiudi, selection, Cancella tutto, File, F5, focused row and Esci.
Public Class EditTests
  Implements IDisposable
  ''' <summary>
  ''' The TestApp behind every test. Its Messages list collects what the form tells the user, and
  ''' its Answers queue supplies replies to the form's questions. When the queue is empty the form
  ''' goes ahead, as the second Ctrl+F8 in RipristinaDropsTheRowsEditsAfterYes shows.
  ''' </summary>
  Private ReadOnly oApp As New TestApp
  ''' <summary>
  ''' Set by each test through OpenMain. It can already be disposed when a test ends, for example
  ''' after Esci.
  ''' </summary>
  Private frm As FRMDIGEDI

  Public Sub New()
    ' xUnit builds a new instance for every Fact, so each test starts from a reset database.
    ResetDb()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    ' In a single-line If, the colon-joined Close and Dispose both run only when the condition
    ' holds. This skips a form that Esci or a failed Apri has already disposed.
    If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close() : frm.Dispose()
  End Sub

  ''' <summary>The file picker answered by the test: the file chosen, or Cancel when there is none.</summary>
  Private Class Picker
    Inherits NTSOpenFileDialog
    ''' <summary>
    ''' An empty Choice makes ShowDialog answer Cancel without touching FileName, so the cell is
    ''' left as it was.
    ''' </summary>
    Public Choice As String = ""
    ''' <summary>
    ''' Counts every time the dialog is shown, so a test can prove that F5 on another column opened
    ''' no picker.
    ''' </summary>
    Public Shown As Integer
    Public Overrides Function ShowDialog() As DialogResult
      Shown += 1
      If Choice = "" Then Return DialogResult.Cancel
      FileName = Choice
      Return DialogResult.OK
    End Function
  End Class

  ''' <summary>Supplier declarations 1..n of the test year, opened with Apri.</summary>
  Private Sub OpenSuppliers(ByVal n As Integer)
    For i As Integer = 1 To n
      ' Alternates the account and cycles the declaration type. For example, i=1 gives 2001 with
      ' type "1", i=2 gives 2002 with "2", i=3 gives 2001 with "3", and i=4 gives 2002 with "1"
      ' again.
      AddDich("F", i, If(i Mod 2 = 1, 2001, 2002), CStr((i - 1) Mod 3 + 1))
    Next
    frm = OpenMain(oApp)
    Apri(frm, "F")
  End Sub

  Private Function Grid() As DataGridView
    ' Edits go through the DataGridView hosted inside grDich, so they take the same WinForms path
    ' a user's typing takes.
    Return frm.grDich.Controls.OfType(Of DataGridView)().First()
  End Function

  ''' <summary>Types the text into the cell as a user does (the cell is left, the row is not); False when the cell refuses the edit.</summary>
  Private Function Typing(ByVal nRow As Integer, ByVal col As NTSGridColumn, ByVal strText As String) As Boolean
    frm.grvDich.FocusedRowHandle = nRow
    frm.grvDich.FocusedColumn = col
    ' Lets the focus change settle before BeginEdit, so a column the focused row locks is already
    ' read-only when the edit is tried.
    Application.DoEvents()
    If Not Grid().BeginEdit(True) Then Return False
    Grid().EditingControl.Text = strText
    ' EndEdit commits the text into the cell without moving the row. The row stays changed until
    ' it is saved, reverted or left.
    Grid().EndEdit()
    Application.DoEvents()
    Return True
  End Function

  ''' <summary>A key pressed on the form (the toolbar's shortcuts and the form's own keys).</summary>
  Private Sub Press(ByVal k As Keys)
    ' OnKeyDown is protected on Control, so it is invoked through reflection on the form itself.
    ' This reaches the form's key handling without the form needing focus.
    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {New KeyEventArgs(k)})
    Application.DoEvents()
  End Sub

  Private Function Numbers() As String
    ' Reads the database, not the grid, ordered by number. For example, after declaration 2 of
    ' three is deleted it returns "1,3".
    Return String.Join(",", Db().GetTable("SELECT di_numero FROM dichint ORDER BY di_numero").Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
  End Function

  Private Function Cell(ByVal nRow As Integer, ByVal strCol As String) As String
    ' Reads the value the grid holds, which can differ from the stored value until the row is
    ' saved. Stored reads the stored value.
    Return CLN__STD.NTSCStr(frm.grvDich.GetRowCellValue(nRow, strCol))
  End Function

  <Fact>
  Public Sub ApriAnnullaLeavesStateZero()
    AddDich("F", 1, 2001)
    frm = OpenMain(oApp)
    ' Annulla on FRMDISEDI must leave the form exactly as it opened: state 0, grid hidden and Apri
    ' still enabled.
    OnDialog(Of FRMDISEDI)(Sub(d) d.cmdAnnulla.PerformClick())
    frm.tlbApri.PerformClick()
    Application.DoEvents()
    Assert.Equal(0, frm.nStato)
    Assert.False(frm.grDich.Visible)
    Assert.True(frm.tlbApri.Enabled)
    Assert.Equal(0, frm.grvDich.RowCount)
  End Sub

  <Fact>
  Public Sub CallParametersOpenOnTheDeclarationWithoutTheDialog()
    AddDich("C", 1, 1001)
    AddDich("C", 2, 1002)
    AddDich("C", 3, 1001)
    AddDich("F", 2, 2001)
    Dim bShown As Boolean
    ' The timer ticks on the UI thread while OpenMain runs and cancels any visible FRMDISEDI.
    ' bShown therefore records whether the dialog appeared at all.
    Using tm As New Timer With {.Interval = 50}
      AddHandler tm.Tick, Sub()
                            For Each d As FRMDISEDI In Application.OpenForms.OfType(Of FRMDISEDI)().Where(Function(f) f.Visible).ToList()
                              bShown = True
                              d.cmdAnnulla.PerformClick()
                            Next
                          End Sub
      tm.Start()
      ' With the parameter "C;<year>;2" the form opens the customers of that year directly. It
      ' loads all three "C" declarations and focuses number 2, whose account name appears in
      ' xx_conto.
      frm = OpenMain(oApp, New CLE__CLDP With {.strParam = "C;" & Anno & ";2"})
    End Using
    Assert.False(bShown)
    Assert.Equal(1, frm.nStato)
    Assert.True(frm.opCliente.Checked)
    Assert.Equal(3, frm.grvDich.RowCount)
    Assert.Equal(2, CInt(frm.grvDich.NTSGetCurrentDataRow()("di_numero")))
    Assert.Equal("CLIENTE DUE SRL", frm.grvDich.NTSGetCurrentDataRow()("xx_conto"))
  End Sub

  <Fact>
  Public Sub SalvaAndLeavingTheRowStoreTheTypedCells()
    OpenSuppliers(2)
    Assert.True(Typing(0, frm.di_desmerce, "CARBURANTE"))
    ' Ctrl+F9 saves the focused row. Moving to another row, as at the next FocusedRowHandle
    ' change, saves the row just left.
    Press(Keys.Control Or Keys.F9)
    Assert.Equal("CARBURANTE", Stored("di_desmerce", 1))
    Assert.True(Typing(1, frm.di_prottel, "PROT-2"))
    frm.grvDich.FocusedRowHandle = 0
    Application.DoEvents()
    Assert.Equal("PROT-2", Stored("di_prottel", 2))
    Assert.False(frm.oCleGedi.RecordIsChanged())
    Assert.Empty(oApp.Messages)
  End Sub

  <Fact>
  Public Sub FailedSaveKeepsTheRowChangedAndSaysWhy()
    OpenSuppliers(2)
    Dim oComm As CLE__COMM = frm.oCleGedi.oCleComm
    ' Points the form's connection at a database that does not exist, so every save fails with a
    ' message naming it. The original connection is kept in oComm and restored at the end of the
    ' test.
    frm.oCleGedi.oCleComm = New CLE__COMM(New Npgsql.NpgsqlConnectionStringBuilder(oComm.ConnectionString) With {.Database = "assente_t3"}.ToString())
    ' Leaving the edited row saves it: refused, the row stays focused and changed, and the reason is shown.
    Typing(0, frm.di_desmerce, "CARBURANTE")
    frm.grvDich.FocusedRowHandle = 1
    Application.DoEvents()
    Assert.True(oApp.Said("assente_t3"))
    ' The refused save keeps focus on row 0 and leaves its DataRow Modified, so the typed text is
    ' not lost.
    Assert.Equal(0, frm.grvDich.FocusedRowHandle)
    Assert.Equal(DataRowState.Modified, frm.grvDich.GetDataRow(0).RowState)
    ' Salva, Chiudi and closing the form: refused too, the list and the form stay open.
    oApp.Messages.Clear()
    frm.tlbRecordSalva.PerformClick()
    Assert.True(oApp.Said("assente_t3"))
    ' F8 (Chiudi) must save first, so the refusal keeps the list open in state 1. Esci is refused
    ' the same way, and the form stays undisposed.
    Press(Keys.F8)
    Assert.Equal(1, frm.nStato)
    frm.tlbEsci.PerformClick()
    Assert.False(frm.IsDisposed)
    Assert.Equal("", Stored("di_desmerce", 1))
    frm.oCleGedi.oCleComm = oComm
    ' Once the working connection is restored, the edit that was kept in the row is what Salva
    ' writes.
    frm.tlbRecordSalva.PerformClick()
    Assert.Equal("CARBURANTE", Stored("di_desmerce", 1))
  End Sub

  <Fact>
  Public Sub RipristinaDropsTheRowsEditsAfterYes()
    OpenSuppliers(2)
    Typing(0, frm.di_desmerce, "CARBURANTE")
    ' Only one answer is queued. The first Ctrl+F8 is answered No and keeps the text; the second
    ' finds the queue empty, drops the edit and leaves nothing to save.
    oApp.Answers.Enqueue(DialogResult.No)
    Press(Keys.Control Or Keys.F8)
    Assert.Equal("CARBURANTE", Cell(0, "di_desmerce"))
    Press(Keys.Control Or Keys.F8)
    Assert.Equal("", Cell(0, "di_desmerce"))
    Assert.False(frm.oCleGedi.RecordIsChanged())
    frm.tlbRecordSalva.PerformClick()
    Assert.Equal("", Stored("di_desmerce", 1))
  End Sub

  <Fact>
  Public Sub CancellaDeletesTheCurrentDeclarationAtOnce()
    OpenSuppliers(3)
    frm.grvDich.FocusedRowHandle = 1
    ' Deletes the focused declaration, number 2, with no question asked. The grid loses the row
    ' and no pending change remains.
    frm.tlbRecordCancella.PerformClick()
    Assert.Equal("1,3", Numbers())
    Assert.Equal(2, frm.grvDich.RowCount)
    Assert.False(frm.oCleGedi.RecordIsChanged())
  End Sub

  <Fact>
  Public Sub CancellaKeepsADeclarationALedgerRowOrADocumentRefersTo()
    OpenSuppliers(3)
    ' This ledger row refers to declaration 1 through pn_dictipo, pn_dicanno and pn_dicnum. The
    ' testmag row below refers to declaration 2 through the tm_dic fields.
    Db().Execute("INSERT INTO prinot (codditt, pn_numreg, pn_riga, pn_datreg, pn_conto, pn_dictipo, pn_dicanno, pn_dicnum) VALUES ('PROVA', 1, 1, @p0, 2001, 'F', @p1, 1)", New Date(Anno, 2, 1), Anno)
    Db().Execute("INSERT INTO testmag (codditt, tm_tipork, tm_anno, tm_numdoc, tm_datdoc, tm_conto, tm_dictipo, tm_dicanno, tm_dicnum) VALUES ('PROVA', 'A', @p1, 1, @p0, 2002, 'F', @p1, 2)", New Date(Anno, 2, 1), Anno)
    For nRow As Integer = 0 To 1
      frm.grvDich.FocusedRowHandle = nRow
      frm.tlbRecordCancella.PerformClick()
    Next
    ' Both referenced declarations are refused, each with its own "movimentata" message, and
    ' nothing is deleted.
    Assert.Equal(2, oApp.Messages.Where(Function(m) m.Contains("movimentata")).Count())
    ' No to the question: nothing deleted.
    oApp.Answers.Enqueue(DialogResult.No)
    ' Declaration 3 has no references, so a question is asked. The queued No keeps all three rows.
    frm.grvDich.FocusedRowHandle = 2
    frm.tlbRecordCancella.PerformClick()
    Assert.Equal("1,2,3", Numbers())
    Assert.Equal(3, frm.grvDich.RowCount)
  End Sub

  <Fact>
  Public Sub ChiudiSavesAndReturnsToStateZero()
    OpenSuppliers(1)
    Typing(0, frm.di_desmerce, "CARBURANTE")
    ' F8 (Chiudi) saves the pending edit and returns the form to state 0 with the grid hidden.
    Press(Keys.F8)
    Assert.Equal("CARBURANTE", Stored("di_desmerce", 1))
    Assert.Equal(0, frm.nStato)
    Assert.False(frm.grDich.Visible)
    Assert.True(frm.tlbApri.Enabled)
  End Sub

  <Fact>
  Public Sub SelectionMenuSetsClearsAndInvertsEveryRow()
    OpenSuppliers(3)
    frm.tlbSelezionaTutto.PerformClick()
    Assert.Equal("SSS", String.Concat(Enumerable.Range(0, 3).Select(Function(i) Cell(i, "xx_seleziona"))))
    frm.tlbDeselezionaTutto.PerformClick()
    Assert.Equal("NNN", String.Concat(Enumerable.Range(0, 3).Select(Function(i) Cell(i, "xx_seleziona"))))
    ' Ticks only row 1. Inverting then flips all three rows, so "NSN" becomes "SNS".
    frm.grvDich.SetRowCellValue(1, "xx_seleziona", "S")
    frm.tlbInverti.PerformClick()
    Assert.Equal("SNS", String.Concat(Enumerable.Range(0, 3).Select(Function(i) Cell(i, "xx_seleziona"))))
    ' Ticking and unticking never leave the record marked as changed.
    Assert.False(frm.oCleGedi.RecordIsChanged())
  End Sub

  <Fact>
  Public Sub CancellaTuttoDeletesTheSelectedThatNothingRefersTo()
    OpenSuppliers(3)
    Db().Execute("INSERT INTO prinot (codditt, pn_numreg, pn_riga, pn_datreg, pn_conto, pn_dictipo, pn_dicanno, pn_dicnum) VALUES ('PROVA', 1, 1, @p0, 2001, 'F', @p1, 1)", New Date(Anno, 2, 1), Anno)
    frm.tlbSelezionaTutto.PerformClick()
    ' Row 2 (declaration 3) is unticked, so Cancella tutto sees declarations 1 and 2. It refuses
    ' 1, which the ledger refers to, with one message and deletes 2, leaving "1,3".
    frm.grvDich.SetRowCellValue(2, "xx_seleziona", "N")
    frm.tlbCancellaTutto.PerformClick()
    Assert.Equal("1,3", Numbers())
    Assert.Single(oApp.Messages.Where(Function(m) m.Contains("numero: 1, in quando movimentata")))
    Assert.Equal(2, frm.grvDich.RowCount)
  End Sub

  <Fact>
  Public Sub CancellaTuttoWithNoneSelectedSaysSo()
    OpenSuppliers(2)
    frm.tlbCancellaTutto.PerformClick()
    Assert.True(oApp.Said("Nessuna dichiarazione selezionata."))
    Assert.Equal("1,2", Numbers())
  End Sub

  <Fact>
  Public Sub FileOpensTheFocusedCellsFileOrSaysItIsMissing()
    Dim strFile As String = IO.Path.Combine(oApp.OfficeDir, "dic1.pdf")
    AddDich("F", 1, 2001)
    AddDich("F", 2, 2002)
    ' Without a WHERE this sets both rows. di_filedic names a file written just below, and
    ' di_rictel names a path that never exists.
    Db().Execute("UPDATE dichint SET di_filedic = @p0, di_rictel = @p1", strFile, strFile & ".manca")
    IO.File.WriteAllText(strFile, "%PDF")
    frm = OpenMain(oApp)
    Apri(frm, "F")
    ' The log is captured before the click, so the next assertion searches only what the click
    ' appended.
    Dim strLog As String = If(IO.File.Exists(CLE__APP.HostLogFile), IO.File.ReadAllText(CLE__APP.HostLogFile), "")
    frm.grvDich.FocusedColumn = frm.di_filedic
    frm.tlbFile.PerformClick()
    ' The existing file is handed to the host through NTSProcessStart, and no missing-file message
    ' appears.
    Assert.Contains("NTSProcessStart " & strFile, IO.File.ReadAllText(CLE__APP.HostLogFile).Substring(strLog.Length))
    Assert.False(oApp.Said("File non trovato."))
    frm.grvDich.FocusedRowHandle = 1
    frm.grvDich.FocusedColumn = frm.di_rictel
    frm.tlbFile.PerformClick()
    Assert.True(oApp.Said("File non trovato."))
    ' A missing file is reported to the user and never passed to the host.
    Assert.DoesNotContain(".manca", IO.File.ReadAllText(CLE__APP.HostLogFile))
  End Sub

  <Fact>
  Public Sub F5PicksTheFileIntoTheCellAndCancelWritesNothing()
    OpenSuppliers(2)
    Dim oPicker As New Picker With {.Choice = IO.Path.Combine(oApp.OfficeDir, "dic1.pdf")}
    ' Replaces the form's file dialog with Picker, so F5 gets its answer without any dialog
    ' appearing.
    frm.OpenFileDialog1 = oPicker
    frm.grvDich.FocusedColumn = frm.di_filedic
    Press(Keys.F5)
    Assert.Equal(oPicker.Choice, Cell(0, "di_filedic"))
    oPicker.Choice = ""
    frm.grvDich.FocusedRowHandle = 1
    frm.grvDich.FocusedColumn = frm.di_rictel
    Press(Keys.F5)
    ' Cancel writes nothing, so row 1 stays Unchanged and no save is pending for it.
    Assert.Equal("", Cell(1, "di_rictel"))
    Assert.Equal(DataRowState.Unchanged, frm.grvDich.GetDataRow(1).RowState)
    ' Another column: the standard zoom, no picker.
    frm.grvDich.FocusedColumn = frm.di_desmerce
    Press(Keys.F5)
    ' Two shows, so the third F5 on di_desmerce opened no picker.
    Assert.Equal(2, oPicker.Shown)
    frm.tlbRecordSalva.PerformClick()
    Assert.Equal(IO.Path.Combine(oApp.OfficeDir, "dic1.pdf"), Stored("di_filedic", 1))
    ' Only the picked path was stored. Row 2's di_rictel stays DBNull.
    Assert.True(IsDBNull(Stored("di_rictel", 2)))
  End Sub

  <Fact>
  Public Sub FocusedStoredRowLocksItsKeysAndOpensItsTypesColumns()
    OpenSuppliers(3)
    ' Declaration 1 is of type 1 (single operation), 3 of type 3 (periodic).
    Assert.False(Typing(0, frm.di_numero, "9"))
    Assert.False(Typing(0, frm.di_conto, "2002"))
    Assert.True(Typing(0, frm.di_desope, "FORNITURA"))
    Assert.False(Typing(0, frm.di_datascad, "30/06/2026"))
    Assert.False(Typing(2, frm.di_desope, "FORNITURA"))
    Assert.True(Typing(2, frm.di_datascad, "30/06/2026"))
  End Sub

  <Fact>
  Public Sub EsciSavesAndClosesTheForm()
    OpenSuppliers(1)
    Typing(0, frm.di_desmerce, "CARBURANTE")
    ' Esci saves the pending edit before closing and disposes the form.
    frm.tlbEsci.PerformClick()
    Application.DoEvents()
    Assert.True(frm.IsDisposed)
    Assert.Equal("CARBURANTE", Stored("di_desmerce", 1))
  End Sub
End Class
