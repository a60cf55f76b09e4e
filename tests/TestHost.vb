' Test helpers: an app that answers the message boxes, the database fixture, and the module opened as Host.exe opens it.
Imports System.IO

Public Class TestApp
  Inherits CLE__APP
  ''' <summary>
  ''' Every message text, in the order it was shown.
  ''' </summary>
  Public Messages As New List(Of String)
  ''' <summary>
  ''' Answers for yes/no questions, taken in order; Yes once the queue is empty.
  ''' </summary>
  Public Answers As New Queue(Of DialogResult)
  ''' <summary>
  ''' Texts returned by InputBoxNew in order; an empty string once the queue is used up.
  ''' </summary>
  Public Inputs As New Queue(Of String)

  Public Overrides Function MsgBoxErr(ByVal strMsg As String) As DialogResult
    Messages.Add(strMsg)
    Return DialogResult.OK
  End Function

  Public Overrides Function MsgBoxInfo(ByVal strMsg As String) As DialogResult
    Messages.Add(strMsg)
    Return DialogResult.OK
  End Function

  Public Overrides Function MsgBoxInfoYesNo_DefYes(ByVal strMsg As String) As DialogResult
    Messages.Add(strMsg)
    Return If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
  End Function

  Public Overrides Function MsgBoxInfoYesNo_DefNo(ByVal strMsg As String) As DialogResult
    ' Shares the Yes default and the answer queue with the default-yes box, so a test that needs
    ' No must queue it.
    Return MsgBoxInfoYesNo_DefYes(strMsg)
  End Function

  Public Overrides Function InputBoxNew(ByVal strPrompt As String, Optional ByVal strDefault As String = "", Optional ByVal bPassword As Boolean = False) As String
    Messages.Add(strPrompt)
    Return If(Inputs.Count > 0, Inputs.Dequeue(), "")
  End Function

  ''' <summary>
  ''' True when any recorded message contains the text.
  ''' </summary>
  Public Function Said(ByVal strPart As String) As Boolean
    Return Messages.Any(Function(m) m.Contains(strPart))
  End Function
End Class

Public Module TestHost
  ''' <summary>
  ''' The declaration year used by every helper and test.
  ''' </summary>
  Public Const Anno As Integer = 2026

  Public Function Db() As CLE__COMM
    ' Returns a new object on each call, built from the SYTAVAN_DB environment variable.
    Return New CLE__COMM(Environment.GetEnvironmentVariable("SYTAVAN_DB"))
  End Function

  ''' <summary>Empties the tables and puts back the company, its VAT year and two customers and two suppliers.</summary>
  Public Sub ResetDb()
    Dim oDb As CLE__COMM = Db()
    ' One statement empties every table the tests touch, settings included, so no stored choice
    ' carries over between tests.
    oDb.Execute("TRUNCATE dichint, ttdichint, anagra, tabanaz, tabciva, tablsel, lselrig, anniva, prinot, testmag, settings")
    ' @p2 fills both the VAT number and the fiscal code.
    oDb.Execute("INSERT INTO tabanaz (codditt, tb_azrags1, tb_azpiva, tb_azcodf, tb_aztelef, tb_azemail) VALUES (@p0, @p1, @p2, @p2, @p3, @p4)",
                "PROVA", "PROVA SRL", "12345678903", "0212345678", "prova@example.com")
    ' Plafond S for the test year. Tests delete or change this row to make generation stop.
    oDb.Execute("INSERT INTO anniva (codditt, ai_anno, ai_gesplaf) VALUES (@p0, @p1, 'S')", "PROVA", Anno)
    oDb.Execute("INSERT INTO tabciva (tb_codciva, tb_desciva) VALUES (8, 'Non imponibile art. 8 c.1 lett. c')")
    ' The two customers and two suppliers share two VAT numbers, one of them the company's.
    AddAnagra(1001, "C", "CLIENTE UNO SPA", "00743110157")
    AddAnagra(1002, "C", "CLIENTE DUE SRL", "12345678903")
    AddAnagra(2001, "F", "FORNITORE UNO SRL", "00743110157")
    AddAnagra(2002, "F", "FORNITORE DUE SPA", "12345678903")
  End Sub

  Public Sub AddAnagra(ByVal nConto As Integer, ByVal strTipo As String, ByVal strDescr As String, ByVal strPariva As String)
    ' @p3 doubles as the fiscal code, so Nothing leaves both columns null.
    Db().Execute("INSERT INTO anagra (codditt, an_conto, an_tipo, an_descr1, an_pariva, an_codfis) VALUES ('PROVA', @p0, @p1, @p2, @p3, @p3)",
                 nConto, strTipo, strDescr, strPariva)
  End Sub

  ''' <summary>A stored declaration of the company.</summary>
  Public Sub AddDich(ByVal strTipo As String, ByVal nNumero As Integer, ByVal nConto As Integer, Optional ByVal strTipodich As String = "1",
                     Optional ByVal strStatus As String = "N")
    ' Issue date and validity start share @p5, 10 January of the year; expiry is 31 December and
    ' the plafond amount is 1000.
    Db().Execute("INSERT INTO dichint (codditt, di_tipo, di_anno, di_numero, di_conto, di_tipodich, di_dataemis, di_datainval, di_datascad, " &
                 "di_impmaxplaf, di_statustel) VALUES ('PROVA', @p0, @p1, @p2, @p3, @p4, @p5, @p5, @p6, 1000, @p7)",
                 strTipo, Anno, nNumero, nConto, strTipodich, New Date(Anno, 1, 10), New Date(Anno, 12, 31), strStatus)
  End Sub

  Public Function Scalar(ByVal strSQL As String, ByVal ParamArray aParams() As Object) As Object
    Dim dt As DataTable = Db().GetTable(strSQL, aParams)
    ' Nothing when the query returns no rows; otherwise the first column of the first row.
    Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
  End Function

  ''' <summary>A column of the stored supplier declaration of the year with that number.</summary>
  Public Function Stored(ByVal strCol As String, ByVal nNumero As Integer) As Object
    ' Only the column name is concatenated into the SQL; year and number go in as parameters.
    Return Scalar("SELECT " & strCol & " FROM dichint WHERE di_tipo = 'F' AND di_anno = @p0 AND di_numero = @p1", Anno, nNumero)
  End Function

  ''' <summary>FRMDIGEDI created by name, Init and shown, as Host.exe does.</summary>
  Public Function OpenMain(ByVal oApp As TestApp, Optional ByVal oParam As CLE__CLDP = Nothing) As FRMDIGEDI
    ' CreateMenu and OpenModule build the form the way the host does. The cast fails if a
    ' different form comes back.
    Dim frm As FRMDIGEDI = CType(HostMain.OpenModule(HostMain.CreateMenu(oApp), oParam), FRMDIGEDI)
    frm.Show()
    ' Lets Load and the first paint run before the test clicks anything.
    Application.DoEvents()
    Return frm
  End Function

  ''' <summary>Runs the action on the next modal dialog of type T once it shows.</summary>
  Public Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
    ' Polls every 50 ms, because the modal dialog blocks the caller until it closes.
    Dim tm As New Timer With {.Interval = 50}
    AddHandler tm.Tick, Sub()
                          Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                          If frm Is Nothing Then Return
                          tm.Stop()
                          ' Stopped and disposed before the action runs, so it fires only once
                          ' even if the action opens more dialogs.
                          tm.Dispose()
                          action(frm)
                        End Sub
    tm.Start()
  End Sub

  ''' <summary>Apri with the FRMDISEDI dialog answered: customers (C) or suppliers (F) of the test year.</summary>
  Public Sub Apri(ByVal frm As FRMDIGEDI, ByVal strTipo As String)
    ' Registered before the click, since tlbApri blocks while FRMDISEDI is open.
    OnDialog(Of FRMDISEDI)(Sub(d)
                             If strTipo = "C" Then d.opCliente.Checked = True Else d.opFornitore.Checked = True
                             d.edAnno.Text = Anno.ToString()
                             d.cmdOk.PerformClick()
                           End Sub)
    frm.tlbApri.PerformClick()
    Application.DoEvents()
  End Sub
End Module
