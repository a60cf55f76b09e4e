' The module's business entity: the state its dialogs share and the data access of the declarations.
Imports Npgsql

Partial Public Class CLEDIGEDI
  Inherits CLE__BASN

  ' Open filters (FRMDISEDI).
  Public bSediCliente As Boolean
  Public bSediFornitore As Boolean
  Public nSediAnno As Integer
  Public nSediIdinvio As Integer
  ''' <summary>
  ''' "T" here and in strSediIntegr means no filter in Apri; nSediIdinvio = 0 does the same for the
  ''' send id.
  ''' </summary>
  Public strSediStatoinvio As String = "T"
  Public strSediIntegr As String = "T"

  ' Parameters of the telematic file (FRMDIGETE).
  Public strDatiB2 As String = "", strDatiB20 As String = "", strDatiB27 As String = "", strDatiB29 As String = ""
  Public strDatiB31 As String = "", strDatiB32 As String = "", strDatiB33 As String = "", strDatiB35 As String = ""
  Public strDatiB36 As String = "", strDatiB37 As String = "", strDatiB38 As String = "", strDatiB41 As String = ""
  Public strDatiB42 As String = "", strDatiB45 As String = "", strDatiB46 As String = "", strDatiB48 As String = ""
  Public strDatiB49 As String = "", strDatiB50 As String = "", strDatiB52 As String = "", strDatiB56 As String = ""
  Public strDatiEmail1 As String = "", strDatiEmail2 As String = ""
  ''' <summary>
  ''' ScriviPdf reads nDatiB34 = -1 as a company and 0 as male, prints the intermediary section when
  ''' nDatiA4 = 1, and lists an operation for each of nDatiB50 to nDatiB54 equal to 1.
  ''' </summary>
  Public nDatiA4, nDatiB34, nDatiB47, nDatiB49, nDatiB50, nDatiB51, nDatiB52, nDatiB53, nDatiB54, nDatiB59, nDatiFirmaB47 As Integer
  Public bDatiSelTab, bDatiZipFile, bDatiInviaEmail, bDatiStampaModello As Boolean

  ' Receipt (FRMDIASRI).
  Public strAsriProtocollo As String = "", strAsriFileric As String = ""
  Public bAsriRinumera, bAsriSpezza As Boolean

  ' Declaration shown in the movements (FRMDIMODI).
  Public strModiTipo As String = "", strModiTipodich As String = ""
  Public nModiAnno, nModiNumero As Integer

  ''' <summary>
  ''' strPathDic is the folder of the declaration and receipt PDFs; strGeneOrdine "0" sorts
  ''' GeneraDichint's selection list by name before account.
  ''' </summary>
  Public strPathDic As String = "", strCodese As String = "0", strGeneOrdine As String = "-1"
  Public strTipoPlafond As String = "", strDittaCorrente As String = ""
  ''' <summary>
  ''' GeneraPdf fills strNamePathFilePDF for InviaEmail, and strOut holds the last result of
  ''' ConvCaratteriSpeciali.
  ''' </summary>
  Public strNamePathFilePDF As String = "", strOut As String = ""
  Public lInstidTTDichint As Integer
  ''' <summary>
  ''' Set by Apri; Salva, RecordIsChanged, Ripristina and AggiornaDatiRevoca all work on its DICHINT
  ''' table, so Apri must run first.
  ''' </summary>
  Public dsShared As DataSet

  ' Options read by LeggiRegistro.
  Public bCollega_MG_DI As Boolean
  ''' <summary>
  ''' These defaults apply until LeggiRegistro replaces them with the stored options.
  ''' </summary>
  Public strSmtpServer As String = "localhost", nSmtpPort As Integer = 25, strSmtpMittente As String = ""

  ' Registry data the forms read beside each declaration (a = anagra of d.di_conto).
  Private Const XX_ANAGRA As String = "'N' AS xx_seleziona, a.an_descr1 AS xx_conto, " & _
    "a.an_pariva AS xx_pariva, COALESCE(NULLIF(trim(a.an_codfis), ''), a.an_pariva) AS xx_codfis, " & _
    "CASE WHEN a.an_tpsogiva = 'D' THEN 'S' ELSE 'N' END AS xx_tpsogiva, a.an_persfg AS xx_persfg, " & _
    "a.an_cognome AS xx_cognome, a.an_nome AS xx_nome, a.an_sesso AS xx_sesso, d.di_filedic AS xx_filedic"
  ''' <summary>
  ''' The LEFT JOIN keeps declarations whose account has no registry row, with their xx_ registry
  ''' columns NULL.
  ''' </summary>
  Private Const FROM_DI As String = " FROM dichint d LEFT JOIN anagra a ON a.codditt = d.codditt AND a.an_conto = d.di_conto "
  ' One declaration: @p0 company, @p1 type, @p2 year, @p3 number.
  Private Const KEY_DI As String = "d.codditt = @p0 AND d.di_tipo = @p1 AND d.di_anno = @p2 AND d.di_numero = @p3"
  ''' <summary>
  ''' xx_imponib is the absolute value of the taxable amount, while the declaration's used amount in
  ''' ApriModi sums pn_imponib with its sign.
  ''' </summary>
  Private Const PN_SEL As String = "SELECT p.*, c.an_descr1 AS xx_desriga, abs(p.pn_imponib) AS xx_imponib, i.tb_desciva AS xx_desciva " & _
    "FROM prinot p LEFT JOIN anagra c ON c.codditt = p.codditt AND c.an_conto = p.pn_conto " & _
    "LEFT JOIN tabciva i ON i.tb_codciva = p.pn_codiva "
  ''' <summary>
  ''' It uses the same four parameters in the same order as KEY_DI, so one parameter array serves
  ''' queries that combine both.
  ''' </summary>
  Private Const PN_REF As String = "p.codditt = @p0 AND p.pn_dictipo = @p1 AND p.pn_dicanno = @p2 AND p.pn_dicnum = @p3"

  Public Overrides Function Init(ByRef App As CLE__APP, ByRef Script As Object, ByRef CleComm As Object, _
                                 ByVal strTabella As String, ByVal bRemote As Boolean, _
                                 ByVal strServer As String, ByVal strPort As String) As Boolean
    If Not MyBase.Init(App, Script, CleComm, strTabella, bRemote, strServer, strPort) Then Return False
    ' Every query of the class filters on strDittaCorrente, so it is read from the application as
    ' soon as the base initialisation succeeds.
    strDittaCorrente = oApp.Ditta
    Return True
  End Function

  ''' <summary>Module options from the host settings (as CLE__MENU.GetSettingBus("BSDIGEDI", "OPZIONI", ".", key) reads them).</summary>
  Public Sub LeggiRegistro()
    ' Val gives 0 for missing or non-numeric text, so only a non-zero number turns the warehouse
    ' link on.
    bCollega_MG_DI = Val(Opzione("Collega_MG_DI", "0")) <> 0
    strSmtpServer = Opzione("SmtpServer", "localhost")
    ' A non-numeric port reads as 0, and InviaEmail then uses 25.
    nSmtpPort = CInt(Val(Opzione("SmtpPort", "25")))
    strSmtpMittente = Opzione("SmtpMittente", "")
  End Sub

  Private Function Opzione(ByVal strChiave As String, ByVal strDefault As String) As String
    ' Program, section and key are compared in lower case, so the stored case does not matter; the
    ' sub-section must be exactly ".".
    Dim dt As DataTable = oCleComm.GetTable("SELECT valore FROM settings WHERE codditt = @p0 AND lower(programma) = 'bsdigedi' " & _
                                            "AND lower(sezione) = 'opzioni' AND sottosez = '.' AND lower(chiave) = @p1", strDittaCorrente, strChiave.ToLower)
    ' Without a stored row the default is returned; with several rows the first one wins.
    Return If(dt.Rows.Count = 0, strDefault, CStr(dt.Rows(0)(0)))
  End Function

  Private Function TipoSogg() As String
    ' Any state other than bSediCliente, bSediFornitore included, gives "F".
    Return If(bSediCliente, "C", "F")
  End Function

  ' Reports the failure to the forms; always False.
  Private Function Errore(ByVal ex As Exception) As Boolean
    ThrowRemoteEvent(New NTSEventArgs("ERROR", ex.Message))
    Return False
  End Function

  Private Shared Function Cmd(ByVal tr As NpgsqlTransaction, ByVal strSQL As String, ByVal ParamArray aParams() As Object) As NpgsqlCommand
    ' Queries here name their parameters @p0 upward in the same order as aParams; the command is
    ' attached to tr so it runs inside that open transaction.
    Dim c As NpgsqlCommand = CLE__COMM.NewCommand(tr.Connection, strSQL, aParams)
    c.Transaction = tr
    Return c
  End Function

  ' Runs job in one transaction: committed when it ends, rolled back and reported when it throws.
  Private Function InTransazione(ByVal job As Action(Of NpgsqlTransaction)) As Boolean
    Try
      ' Commit is reached only when job returns; when it throws, the transaction is disposed
      ' uncommitted and the connection is closed either way.
      Using conn As NpgsqlConnection = oCleComm.OpenConnection(), tr As NpgsqlTransaction = conn.BeginTransaction()
        job(tr)
        tr.Commit()
      End Using
      Return True
    Catch ex As Exception
      Return Errore(ex)
    End Try
  End Function

  ''' <summary>Loads the declarations that match the open filters into a new DataSet (table DICHINT), also dsShared.</summary>
  Public Function Apri(ByRef ds As DataSet) As Boolean
    Try
      ' Each filter can be switched off: @p3 or @p5 = "T", or @p4 = 0, matches every row, so the
      ' defaults load all declarations of the year and subject type, ordered by number.
      Dim dt As DataTable = oCleComm.GetTable("SELECT d.*, " & XX_ANAGRA & FROM_DI & _
        "WHERE d.codditt = @p0 AND d.di_tipo = @p1 AND d.di_anno = @p2 AND (@p3 = 'T' OR d.di_statustel = @p3) " & _
        "AND (@p4 = 0 OR d.di_idtel = @p4) AND (@p5 = 'T' OR d.di_integr = @p5) ORDER BY d.di_numero", _
        strDittaCorrente, TipoSogg(), nSediAnno, strSediStatoinvio, nSediIdinvio, strSediIntegr)
      dt.TableName = "DICHINT"
      ' The query fills loaded rows with 'N'; the default gives rows the forms add later the same
      ' starting value.
      dt.Columns("xx_seleziona").DefaultValue = "N"
      ' The subject's name, read as xx_descr1 too, follows what Rileggi anagrafica refreshes in xx_conto.
      dt.Columns.Add("xx_descr1", GetType(String), "xx_conto")
      ' A new DataSet is built on every call and shared through dsShared, which drops any pending
      ' edit of the previous one.
      ds = New DataSet
      ds.Tables.Add(dt)
      dsShared = ds
      Return True
    Catch ex As Exception
      Return Errore(ex)
    End Try
  End Function

  ''' <summary>Stores the added, changed and deleted rows of dsShared's DICHINT (not the xx_ columns) in one
  ''' transaction, then accepts them. nErr: rows written.</summary>
  Public Function Salva(ByVal bDelete As Boolean, ByRef nErr As Integer) As Boolean
    nErr = 0
    If dsShared Is Nothing Then Return True
    Dim dt As DataTable = dsShared.Tables("DICHINT")
    ' Only the table's own columns are written; every column whose name starts with "xx_" comes
    ' from the registry join or is computed.
    Dim aCols() As String = (From c As DataColumn In dt.Columns Where Not c.ColumnName.StartsWith("xx_") Select c.ColumnName).ToArray()
    Dim aKey() As String = {"codditt", "di_tipo", "di_anno", "di_numero"}
    Dim nRighe As Integer = 0
    If Not InTransazione(Sub(tr)
                           For Each r As DataRow In dt.Rows
                             ' Only added, changed and deleted rows produce a statement.
                             If r.RowState = DataRowState.Unchanged Then Continue For
                             Dim aVal As New List(Of Object)
                             ' A deleted row's current values cannot be read, so it only gets the
                             ' key values below.
                             If r.RowState <> DataRowState.Deleted Then aVal.AddRange(aCols.Select(Function(c) r(c)))
                             Dim n As Integer = aVal.Count
                             ' The WHERE clause uses the key's original values, so a row whose key
                             ' was edited still finds its stored record.
                             If r.RowState <> DataRowState.Added Then aVal.AddRange(aKey.Select(Function(c) r(c, DataRowVersion.Original)))
                             ' Key parameters follow the column values: with 20 columns, an update
                             ' sets @p0 to @p19 and matches on @p20 to @p23, while a delete has n
                             ' = 0 and matches on @p0 to @p3.
                             Dim strWhere As String = String.Format(" WHERE codditt = @p{0} AND di_tipo = @p{1} AND di_anno = @p{2} AND di_numero = @p{3}", n, n + 1, n + 2, n + 3)
                             Dim strSQL As String
                             Select Case r.RowState
                               Case DataRowState.Added
                                 strSQL = "INSERT INTO dichint (" & String.Join(", ", aCols) & ") VALUES (" & _
                                          String.Join(", ", Enumerable.Range(0, n).Select(Function(i) "@p" & i)) & ")"
                               Case DataRowState.Modified
                                 strSQL = "UPDATE dichint SET " & String.Join(", ", Enumerable.Range(0, n).Select(Function(i) aCols(i) & " = @p" & i)) & strWhere
                               Case Else
                                 strSQL = "DELETE FROM dichint" & strWhere
                             End Select
                             ' The count of written rows sums what each statement reports, and a
                             ' failing statement rolls back every row of the batch.
                             nRighe += Cmd(tr, strSQL, aVal.ToArray()).ExecuteNonQuery()
                           Next
                         End Sub) Then Return False
    ' nErr and AcceptChanges are only reached after a commit; on failure the rows keep their
    ' pending state, so they can be saved again.
    nErr = nRighe
    dt.AcceptChanges()
    Return True
  End Function

  Public Function RecordIsChanged() As Boolean
    Return dsShared IsNot Nothing AndAlso dsShared.Tables("DICHINT").GetChanges() IsNot Nothing
  End Function

  ''' <summary>Drops the pending changes of the row at nPos of the view filtered by strFilter.</summary>
  Public Function Ripristina(ByVal nPos As Integer, ByVal strFilter As String) As Boolean
    Dim dt As DataTable = dsShared.Tables("DICHINT")
    ' The view uses the table's current sort and shows current rows only, so nPos must count rows
    ' as the form displays them.
    Dim dv As New DataView(dt, strFilter, dt.DefaultView.Sort, DataViewRowState.CurrentRows)
    If nPos < 0 OrElse nPos >= dv.Count Then Return False
    dv(nPos).Row.RejectChanges()
    Return True
  End Function

  ''' <summary>True when no ledger row and no warehouse document refers to the declaration.</summary>
  Public Function TestPreCancella(ByVal strTipo As String, ByVal nAnno As Integer, ByVal nNumero As Integer) As Boolean
    Try
      ' The ledger and warehouse counts are added, so a reference in either table makes the result
      ' False.
      Return CLng(oCleComm.GetTable("SELECT (SELECT count(*) FROM prinot WHERE codditt = @p0 AND pn_dictipo = @p1 AND pn_dicanno = @p2 AND pn_dicnum = @p3)" & _
        " + (SELECT count(*) FROM testmag WHERE codditt = @p0 AND tm_dictipo = @p1 AND tm_dicanno = @p2 AND tm_dicnum = @p3)", _
        strDittaCorrente, strTipo, nAnno, nNumero).Rows(0)(0)) = 0
    Catch ex As Exception
      ' A failed query also gives False, so the delete is refused when the check cannot run.
      Return Errore(ex)
    End Try
  End Function

  ''' <summary>The registry row (anagra) of an account; False when missing.</summary>
  Public Function LeggiAnagra(ByVal nConto As Integer, ByRef dt As DataTable) As Boolean
    Try
      ' dt is returned even when it is empty; only the return value tells whether the account
      ' exists.
      dt = oCleComm.GetTable("SELECT * FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDittaCorrente, nConto)
      Return dt.Rows.Count > 0
    Catch ex As Exception
      Return Errore(ex)
    End Try
  End Function

  ' True and the first column of the first row when the query returns a row.
  Private Function Descrizione(ByRef strDescr As String, ByVal strSQL As String, ByVal ParamArray aParams() As Object) As Boolean
    Dim dt As DataTable = oCleComm.GetTable(strSQL, aParams)
    ' With no row strDescr is set to an empty string, so an earlier description is not left in it.
    strDescr = If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
    Return dt.Rows.Count > 0
  End Function

  Public Function edConto_Validated(ByVal nConto As Integer, ByRef strDescr As String) As Boolean
    ' The account must also have the subject type of the open filter, customer or supplier.
    Return Descrizione(strDescr, "SELECT an_descr1 FROM anagra WHERE codditt = @p0 AND an_conto = @p1 AND an_tipo = @p2", strDittaCorrente, nConto, TipoSogg())
  End Function

  Public Function edCodlsel_Validated(ByVal nCodlsel As Integer, ByRef strDescr As String) As Boolean
    Return Descrizione(strDescr, "SELECT tb_deslsel FROM tablsel WHERE codditt = @p0 AND tb_codlsel = @p1", strDittaCorrente, nCodlsel)
  End Function

  Public Function edCodese_Validated(ByVal nCodese As Integer, ByRef strDescr As String) As Boolean
    ' The VAT code is looked up by its code alone, without the company.
    Return Descrizione(strDescr, "SELECT tb_desciva FROM tabciva WHERE tb_codciva = @p0", nCodese)
  End Function

  ' No date (empty text) gives NULL.
  Private Shared Function DataOpz(ByVal strData As String) As Object
    Dim d As Date = CLN__STD.NTSCDate(strData)
    ' A missing date is compared to Nothing, the default Date, and written as NULL.
    Return If(d = Nothing, DBNull.Value, CObj(d))
  End Function

  ' Writes the subject's current declaration data (bDich) and its VAT exemption code (bEsenzione).
  Private Function AggiornaAnagra(ByVal tr As NpgsqlTransaction, ByVal nConto As Integer, ByVal bDich As Boolean, ByVal strNum As String, _
                                  ByVal oData As Object, ByVal oScad As Object, ByVal dImporto As Decimal, _
                                  ByVal bEsenzione As Boolean, ByVal nCodese As Integer) As Integer
    ' All seven parameters are always passed, and only the parts picked here use them; with bDich
    ' False and bEsenzione True the statement is "UPDATE anagra SET an_codese = @p6 WHERE ...".
    Dim aSet As New List(Of String)
    If bDich Then aSet.Add("an_dicnum = @p2, an_dicdata = @p3, an_dicscad = @p4, an_dicimp = @p5")
    If bEsenzione Then aSet.Add("an_codese = @p6")
    ' With neither part requested nothing is run and 0 rows are reported.
    If aSet.Count = 0 Then Return 0
    Return Cmd(tr, "UPDATE anagra SET " & String.Join(", ", aSet) & " WHERE codditt = @p0 AND an_conto = @p1", _
               strDittaCorrente, nConto, strNum, oData, oScad, dImporto, nCodese).ExecuteNonQuery()
  End Function

  ''' <summary>One new declaration per subject (the selection list's accounts or the single account), numbered on
  ''' from the year's last; subjects with a periodic declaration in the year are skipped (bPeriodica).</summary>
  Public Function GeneraDichint(ByVal bListasel As Boolean, ByVal nCodlsel As Integer, ByVal bSingolo As Boolean, ByVal nConto As Integer, _
                                ByVal strTipodich As String, ByVal dtEmis As Date, ByVal dtInval As Date, ByVal dtScad As Date, _
                                ByVal strDesope As String, ByVal dImporto As Decimal, ByVal strClinum As String, ByVal strClidata As String, _
                                ByRef bPeriodica As Boolean, ByVal bDichcorrente As Boolean, ByVal bEsenzione As Boolean, _
                                ByVal nCodese As Integer, ByVal strDesmerce As String) As Boolean
    Dim strTipo As String = TipoSogg()
    Dim aConti As New List(Of Integer)
    Dim bSaltati As Boolean = False
    Try
      If bListasel Then
        ' The accounts are read before the transaction and limited to the open filter's subject
        ' type; with strGeneOrdine "0" they are sorted by name, otherwise by account.
        For Each r As DataRow In oCleComm.GetTable("SELECT a.an_conto FROM lselrig l JOIN anagra a ON a.codditt = l.codditt AND a.an_conto = l.lr_conto " & _
                                                   "WHERE l.codditt = @p0 AND l.lr_codlsel = @p1 AND a.an_tipo = @p2 ORDER BY " & _
                                                   If(strGeneOrdine = "0", "a.an_descr1, ", "") & "a.an_conto", strDittaCorrente, nCodlsel, strTipo).Rows
          aConti.Add(CInt(r(0)))
        Next
      Else
        aConti.Add(nConto)
      End If
    Catch ex As Exception
      Return Errore(ex)
    End Try
    Dim oClidata As Object = DataOpz(strClidata)
    Dim ok As Boolean = InTransazione(Sub(tr)
      ' Numbering starts from the year's highest number for the type, read inside the same
      ' transaction as the inserts.
      Dim nNumero As Integer = CInt(Cmd(tr, "SELECT COALESCE(MAX(di_numero), 0) FROM dichint WHERE codditt = @p0 AND di_tipo = @p1 AND di_anno = @p2", _
                                        strDittaCorrente, strTipo, nSediAnno).ExecuteScalar())
      For Each nCto As Integer In aConti
        ' Any declaration of type "3" for the account in the year makes it skip, and the skipped
        ' account consumes no number.
        If CLng(Cmd(tr, "SELECT count(*) FROM dichint WHERE codditt = @p0 AND di_tipo = @p1 AND di_anno = @p2 AND di_conto = @p3 AND di_tipodich = '3'", _
                    strDittaCorrente, strTipo, nSediAnno, nCto).ExecuteScalar()) > 0 Then
          bSaltati = True
          Continue For
        End If
        ' With 41 as the last number and three accounts of which the second is skipped, the first
        ' and third get 42 and 43.
        nNumero += 1
        Cmd(tr, "INSERT INTO dichint (codditt, di_tipo, di_anno, di_numero, di_conto, di_tipodich, di_dataemis, di_datainval, di_datascad, " & _
                "di_desope, di_impmaxplaf, di_clinum, di_clidata, di_desmerce) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)", _
            strDittaCorrente, strTipo, nSediAnno, nNumero, nCto, strTipodich, dtEmis, dtInval, dtScad, _
            strDesope, dImporto, strClinum, oClidata, strDesmerce).ExecuteNonQuery()
        ' Customers store the customer's own number and date; suppliers store the new
        ' declaration's number and emission date.
        AggiornaAnagra(tr, nCto, bDichcorrente, If(strTipo = "C", strClinum, CStr(nNumero)), If(strTipo = "C", oClidata, dtEmis), _
                       dtScad, dImporto, bEsenzione, nCodese)
      Next
    End Sub)
    ' bPeriodica is only ever set to True here, so the caller has to clear it first; it is set
    ' even when the transaction failed.
    If bSaltati Then bPeriodica = True
    Return ok
  End Function

  ''' <summary>Writes the declaration's data as the subject's current declaration (bDichcorrente) and, when asked,
  ''' its VAT exemption code. Number and date: the customer's for C, the declaration's own for F. nErr: rows written.</summary>
  Public Function AggiornaDati(ByVal strTipo As String, ByVal nAnno As Integer, ByVal nNumero As Integer, ByRef nErr As Integer, _
                               ByVal strClinum As String, ByVal strClidata As String, ByVal dtScad As Date, ByVal dtEmis As Date, _
                               ByVal bEsenzione As Boolean, ByVal nCodese As Integer, ByVal nConto As Integer, _
                               ByVal bDichcorrente As Boolean, ByVal dImporto As Decimal) As Boolean
    Dim n As Integer = 0
    ' n is assigned inside the transaction, and nErr receives it after the transaction ends.
    Dim ok As Boolean = InTransazione(Sub(tr) n = AggiornaAnagra(tr, nConto, bDichcorrente, If(strTipo = "C", strClinum, CStr(nNumero)), _
                                                                If(strTipo = "C", DataOpz(strClidata), dtEmis), dtScad, dImporto, bEsenzione, nCodese))
    nErr = n
    Return ok
  End Function

  ''' <summary>Clears the current declaration data (and, when asked, the VAT exemption code) of the declaration's subject.</summary>
  Public Function AzzeraDati(ByVal strTipo As String, ByVal nAnno As Integer, ByVal nNumero As Integer, ByRef nErr As Integer, _
                             ByVal bEsenzione As Boolean) As Boolean
    Dim n As Integer = 0
    Dim ok As Boolean = InTransazione(Sub(tr)
      ' The subject is read from the stored declaration; with no such declaration nothing is
      ' updated, nErr is 0 and the result is still True.
      Dim oConto As Object = Cmd(tr, "SELECT d.di_conto FROM dichint d WHERE " & KEY_DI, strDittaCorrente, strTipo, nAnno, nNumero).ExecuteScalar()
      ' bDich is forced True, so number, dates and amount are cleared to empty, NULL and 0; the
      ' exemption code is set to 0 only when bEsenzione is set.
      If oConto IsNot Nothing Then n = AggiornaAnagra(tr, CInt(oConto), True, "", DBNull.Value, DBNull.Value, 0D, bEsenzione, 0)
    End Sub)
    nErr = n
    Return ok
  End Function

  ''' <summary>Marks the rows revoked on dtDataStampa, with dtDataRevoca as their new expiry, and stores them.</summary>
  Public Function AggiornaDatiRevoca(ByVal dtDataStampa As Date, ByVal dtDataRevoca As Date, ByVal aRows() As DataRow) As Boolean
    For Each r As DataRow In aRows
      r("di_revocata") = "S"
      r("di_datarevoca") = dtDataStampa
      r("di_datascad") = dtDataRevoca
    Next
    ' Salva writes every pending row of the shared table, not only aRows.
    If Salva(False, Nothing) Then Return True
    For Each r As DataRow In aRows
      ' RejectChanges puts each row back to its last accepted values, which also drops any edit it
      ' held before this call.
      r.RejectChanges()
    Next
    Return False
  End Function

  ''' <summary>The declaration strModiTipo/nModiAnno/nModiNumero with its used and residual amounts (DICHINT), the
  ''' subject's VAT ledger rows in its period (PRINOT), the ledger rows (PRINOT2) and, when bCollega_MG_DI, the
  ''' warehouse documents (TESTMAG) that refer to it.</summary>
  Public Function ApriModi(ByRef ds As DataSet) As Boolean
    ' Every query below uses these four values as @p0 to @p3, and both KEY_DI and PN_REF expect
    ' them in this order.
    Dim aKey() As Object = {strDittaCorrente, strModiTipo, nModiAnno, nModiNumero}
    Dim dsNew As New DataSet
    Dim Carica = Sub(strTabella As String, strSQL As String)
                   Dim dt As DataTable = oCleComm.GetTable(strSQL, aKey)
                   dt.TableName = strTabella
                   dsNew.Tables.Add(dt)
                 End Sub
    Try
      ' xx_impeva sums the taxable amounts of the ledger rows that refer to the declaration (0
      ' when none), and xx_impres is what is left of the maximum; a maximum of 10000 with 3500
      ' used leaves 6500.
      Carica("DICHINT", "SELECT d.*, a.an_descr1 AS xx_conto, u.imp AS xx_impeva, d.di_impmaxplaf - u.imp AS xx_impres" & FROM_DI & _
             "CROSS JOIN (SELECT COALESCE(SUM(p.pn_imponib), 0) AS imp FROM prinot p WHERE " & PN_REF & ") u WHERE " & KEY_DI)
      ' These are the subject's ledger rows dated inside the declaration's validity period with a
      ' non-zero VAT code, whether or not they refer to it.
      Carica("PRINOT", PN_SEL & "JOIN dichint d ON d.codditt = p.codditt AND d.di_conto = p.pn_conto " & _
             "AND p.pn_datreg BETWEEN d.di_datainval AND d.di_datascad WHERE " & KEY_DI & " AND p.pn_codiva <> 0 ORDER BY p.pn_datreg, p.pn_numreg, p.pn_riga")
      Carica("PRINOT2", PN_SEL & "WHERE " & PN_REF & " ORDER BY p.pn_datreg, p.pn_numreg, p.pn_riga")
      If bCollega_MG_DI Then
        Carica("TESTMAG", "SELECT t.*, t.tm_tipork AS xx_tipork FROM testmag t WHERE t.codditt = @p0 AND t.tm_dictipo = @p1 " & _
               "AND t.tm_dicanno = @p2 AND t.tm_dicnum = @p3 ORDER BY t.tm_datdoc, t.tm_numdoc")
      End If
      ' ds is replaced only after every table has loaded; on failure the caller keeps its earlier
      ' DataSet.
      ds = dsNew
      Return True
    Catch ex As Exception
      Return Errore(ex)
    End Try
  End Function

  ''' <summary>The company's annual VAT row (anniva, ai_gesplaf) for nSediAnno.</summary>
  Public Function GetPlafond(ByRef dt As DataTable) As Boolean
    Try
      ' A missing row is not a failure: True is returned with an empty table.
      dt = oCleComm.GetTable("SELECT * FROM anniva WHERE codditt = @p0 AND ai_anno = @p1", strDittaCorrente, nSediAnno)
      Return True
    Catch ex As Exception
      Return Errore(ex)
    End Try
  End Function

  ''' <summary>The next internal send id of the company.</summary>
  Public Function GetIdtel(ByRef nIdtel As Integer) As Boolean
    Try
      ' The id is the company's highest send id over all types and years plus one, or 1 when there
      ' is none; it is only read, so repeated calls return the same value until a declaration
      ' stores it.
      nIdtel = CInt(oCleComm.GetTable("SELECT COALESCE(MAX(di_idtel), 0) + 1 FROM dichint WHERE codditt = @p0", strDittaCorrente).Rows(0)(0))
      Return True
    Catch ex As Exception
      Return Errore(ex)
    End Try
  End Function

  ''' <summary>Copies the stored declaration of the row, with its subject's registry data, into TTDICHINT under lInstidTTDichint.</summary>
  Public Function RiempiTTDichint(ByVal r As DataRow) As Boolean
    Try
      ' The row supplies only its key, so the stored values are copied and not the row's pending
      ' edits; ttdichint's columns must follow this order: instance id, the dichint columns, then
      ' the seven registry columns.
      oCleComm.Execute("INSERT INTO ttdichint SELECT @p4, d.*, a.an_descr1, a.an_pariva, a.an_codfis, a.an_indir, a.an_cap, a.an_citta, a.an_prov" & _
                       FROM_DI & "WHERE " & KEY_DI, r("codditt"), r("di_tipo"), r("di_anno"), r("di_numero"), lInstidTTDichint)
      Return True
    Catch ex As Exception
      Return Errore(ex)
    End Try
  End Function
End Class
