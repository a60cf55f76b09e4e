' Stand-in for the host ERP's menu object: settings store, table instance ids, company lookup, calls to other
' programs and the report engine (these two are not rebuilt: their calls go to the host log).
Imports System.Text.RegularExpressions

Public Class CLE__MENU
  Public App As CLE__APP
  Public oCleComm As CLE__COMM
  Private nReport As Integer = 0

  Public Function Remoting(ByVal strDll As String, ByRef strServer As String, ByRef strPort As String) As Boolean
    Return False
  End Function

  Private Const SettingWhere As String = "codditt = @p0 AND lower(programma) = lower(@p1) AND lower(sezione) = lower(@p2) AND lower(sottosez) = lower(@p3) AND lower(chiave) = lower(@p4)"

  ''' <summary>A setting of the company (names compare without case); strDefault when not stored.</summary>
  Public Function GetSettingBus(ByVal strProgramma As String, ByVal strSezione As String, ByVal strSottosez As String, _
                                ByVal strChiave As String, ByVal strDefault As String, ByVal strTipo As String, _
                                ByVal strDefault2 As String) As String
    Dim dt As DataTable = oCleComm.GetTable("SELECT valore FROM settings WHERE " & SettingWhere, App.Ditta, strProgramma, strSezione, strSottosez, strChiave)
    Return If(dt.Rows.Count = 0, strDefault, CStr(dt.Rows(0)(0)))
  End Function

  Public Function SaveSettingBus(ByVal strProgramma As String, ByVal strSezione As String, ByVal strSottosez As String, _
                                 ByVal strChiave As String, ByVal strValore As String, ByVal strTipo As String, _
                                 ByVal strOpz1 As String, ByVal strOpz2 As String, ByVal strOpz3 As String) As Boolean
    If oCleComm.Execute("UPDATE settings SET valore = @p5 WHERE " & SettingWhere, App.Ditta, strProgramma, strSezione, strSottosez, strChiave, If(strValore, "")) = 0 Then
      oCleComm.Execute("INSERT INTO settings (codditt, programma, sezione, sottosez, chiave, valore) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", _
                       App.Ditta, strProgramma, strSezione, strSottosez, strChiave, If(strValore, ""))
    End If
    Return True
  End Function

  ''' <summary>A new instance id for the rows of a work table.</summary>
  Public Function GetTblInstId(ByVal strTabella As String, ByVal bRemoto As Boolean) As Integer
    Return CInt(oCleComm.GetTable("SELECT nextval('hostinstid')").Rows(0)(0))
  End Function

  ''' <summary>Deletes the rows of instance lInstId from the work table.</summary>
  Public Function ResetTblInstId(ByVal strTabella As String, ByVal bRemoto As Boolean, ByVal lInstId As Integer) As Boolean
    If Not Regex.IsMatch(strTabella, "^\w+$") Then Throw New ArgumentException("Tabella non valida: " & strTabella)
    oCleComm.Execute("DELETE FROM " & strTabella.ToLower & " WHERE instid = @p0", lInstId)
    Return True
  End Function

  ''' <summary>Looks up a code; only the company (TABANAZ) is kept here. dt gets its row; True when found.</summary>
  Public Function ValCodiceDb(ByVal strCodice As String, ByVal strDitta As String, ByVal strTabella As String, ByVal strTipo As String, _
                              ByVal strDescr As String, ByRef dt As DataTable, ByVal strPar1 As String, ByVal strPar2 As String, _
                              ByVal strPar3 As String) As Boolean
    If strTabella.ToUpper <> "TABANAZ" Then Throw New NotSupportedException("ValCodiceDb: " & strTabella)
    dt = oCleComm.GetTable("SELECT * FROM tabanaz WHERE codditt = @p0", strCodice)
    Return dt.Rows.Count > 0
  End Function

  ''' <summary>Another ERP program: not rebuilt, the call is written to the host log.</summary>
  Public Function RunChild(ByVal strProgramma As String, ByVal strClasse As String, ByVal strTitolo As String, ByVal strDitta As String, _
                           ByVal strPar As String, ByVal strDll As String, ByVal oParam As CLE__CLDP, ByVal strModeParams As String, _
                           ByVal bModale As Boolean, ByVal bNuovaIstanza As Boolean) As Boolean
    Dim strLog As String = "RunChild " & String.Join("|", strProgramma, strClasse, strTitolo, strDitta, strPar, strDll, strModeParams, bModale, bNuovaIstanza)
    If oParam IsNot Nothing Then
      For Each f As Reflection.FieldInfo In GetType(CLE__CLDP).GetFields()
        Dim o As Object = f.GetValue(oParam)
        If o IsNot Nothing Then strLog &= " " & f.Name & "=" & If(TypeOf o Is String OrElse o.GetType.IsPrimitive, o.ToString, o.GetType.Name)
      Next
    End If
    CLE__APP.HostLog(strLog)
    Return True
  End Function

  ' The report engine: each report gets a handle; vQ(0, n) = handle, vQ(1, n) = report file, vQ(2, n) = its selection formula.
  Public Function ReportPEInit(ByVal strDitta As String, ByVal oForm As Object, ByVal strProgramma As String, ByVal strSezione As String, _
                               ByVal strSottosez As String, ByVal nPar As Integer, ByVal nDestin As Integer, ByVal strReport As String, _
                               ByVal bPar1 As Boolean, ByVal strTitolo As String, ByVal bPar2 As Boolean) As Object
    nReport += 1
    CLE__APP.HostLog("ReportPEInit " & nReport & " " & String.Join("|", strDitta, strProgramma, strSezione, strReport, strTitolo, "destin=" & nDestin))
    Dim vQ(2, 0) As Object
    vQ(0, 0) = nReport : vQ(1, 0) = strReport : vQ(2, 0) = ""
    Return vQ
  End Function

  Public Function PESetSelectionFormula(ByVal nHandle As Integer, ByVal strFormula As String) As Integer
    CLE__APP.HostLog("PESetSelectionFormula " & nHandle & " " & strFormula)
    Return 1
  End Function

  Public Function PESetFormula(ByVal nHandle As Integer, ByVal strNome As String, ByVal strFormula As String) As Integer
    CLE__APP.HostLog("PESetFormula " & nHandle & " " & strNome & "=" & strFormula)
    Return 1
  End Function

  Public Function ReportPEVai(ByVal nHandle As Integer) As Integer
    CLE__APP.HostLog("ReportPEVai " & nHandle)
    Return 1
  End Function

  Public Sub ReportImposta(ByVal oForm As Object)
    CLE__APP.HostLog("ReportImposta " & TryCast(oForm, Control)?.Name)
  End Sub
End Class
