''' <summary>
''' Checks the state FRMDIGEDI opens in, what Apri loads through the FRMDISEDI dialog, and what
''' happens when the declarations cannot be read. Each test gets a fresh database from its
''' constructor and a form from OpenMain, and Dispose closes that form if it is still open. Each
''' dialog is answered by a handler registered with OnDialog before the click that shows it, because
''' the dialog runs modally inside that click.
''' </summary>
Public Class MainWindowTests
  Implements IDisposable
  Private ReadOnly oApp As New TestApp
  Private frm As FRMDIGEDI

  Public Sub New()
    ResetDb()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close() : frm.Dispose()
  End Sub

  <Fact>
  Public Sub OpensInStateZero()
    frm = OpenMain(oApp)
    Assert.Equal(0, frm.nStato)
    Assert.False(frm.grDich.Visible)
    Assert.False(frm.fmFiltri.Visible)
    Assert.True(frm.tlbApri.Enabled)
    ' In state 0 every listed toolbar button is disabled, and only Apri is enabled.
    For Each btn In {frm.tlbRipristina, frm.tlbGenera, frm.tlbRecordSalva, frm.tlbRecordCancella, frm.tlbMovimenti, frm.tlbGenerafile, frm.tlbStampante}
      Assert.False(btn.Enabled)
    Next
    Assert.Empty(oApp.Messages)
  End Sub

  <Fact>
  Public Sub ApriLoadsTheYearsSupplierDeclarations()
    AddDich("F", 1, 2001)
    AddDich("F", 2, 2002)
    AddDich("C", 1, 1001)
    frm = OpenMain(oApp)
    Dim nShown As Integer, strAnno As String = ""
    OnDialog(Of FRMDISEDI)(Sub(d)
                             ' The dialog shows the controls its fields hold, built once, with the current year.
                             nShown = Controls(d).Count(Function(c) c.Name = "edAnno")
                             strAnno = d.edAnno.Text
                             d.edAnno.Text = Anno.ToString()
                             d.cmdOk.PerformClick()
                           End Sub)
    frm.tlbApri.PerformClick()
    Assert.Equal(1, nShown)
    ' The dialog proposes the current calendar year, which the test replaces with Anno before OK.
    Assert.Equal(Now.Year.ToString(), strAnno)
    Assert.Equal(1, frm.nStato)
    Assert.Equal(2, frm.grvDich.RowCount)
    Assert.Equal("FORNITORE UNO SRL", frm.grvDich.GetRowCellValue(0, "xx_conto"))
    Assert.False(frm.tlbApri.Enabled)
    ' Apri creates the DIC\<year> folder under OfficeDir.
    Assert.True(IO.Directory.Exists(IO.Path.Combine(oApp.OfficeDir, "DIC", Anno.ToString())))
    ' Closed, then opened again while the declarations cannot be read: the form closes, says why and nothing more.
    frm.tlbRipristina.PerformClick()
    frm.oCleGedi.oCleComm = New CLE__COMM(New Npgsql.NpgsqlConnectionStringBuilder(frm.oCleGedi.oCleComm.ConnectionString) With {.Database = "assente_apri"}.ToString())
    OnDialog(Of FRMDISEDI)(Sub(d) d.cmdOk.PerformClick())
    ' With an unreadable database, Apri returns False and disposes the form. Its one message names
    ' the missing database.
    Assert.False(frm.Apri())
    Assert.True(frm.IsDisposed)
    Assert.Contains("assente_apri", Assert.Single(oApp.Messages))
  End Sub

  Private Shared Function Controls(ByVal c As Control) As IEnumerable(Of Control)
    ' Depth-first, each control followed by all of its descendants.
    Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controls(x)))
  End Function
End Class
