' Stand-in for the host ERP's standard library: safe conversions, SQL/report quoting, error handling, entity creation.
Imports System.IO
Imports System.Reflection

Public Class CLN__STD
  ''' <summary>Length of a document series (testmag.tm_serie).</summary>
  Public Const SerieMaxLen As Integer = 10

  Public Shared Function NTSCStr(ByVal oValue As Object) As String
    If oValue Is Nothing OrElse IsDBNull(oValue) Then Return ""
    Return CStr(oValue)
  End Function

  Public Shared Function NTSCInt(ByVal oValue As Object) As Integer
    If oValue Is Nothing OrElse IsDBNull(oValue) OrElse Not IsNumeric(oValue) Then Return 0
    Return CInt(oValue)
  End Function

  Public Shared Function NTSCDec(ByVal oValue As Object) As Decimal
    If oValue Is Nothing OrElse IsDBNull(oValue) OrElse Not IsNumeric(oValue) Then Return 0D
    Return CDec(oValue)
  End Function

  ''' <summary>The date, or Nothing (Date.MinValue) when there is none.</summary>
  Public Shared Function NTSCDate(ByVal oValue As Object) As Date
    If oValue Is Nothing OrElse IsDBNull(oValue) OrElse Not IsDate(oValue) Then Return Nothing
    Return CDate(oValue)
  End Function

  ''' <summary>A text as a quoted SQL (and DataTable filter) literal.</summary>
  Public Shared Function CStrSQL(ByVal oValue As Object) As String
    Return "'" & NTSCStr(oValue).Replace("'", "''") & "'"
  End Function

  ''' <summary>A text as a report-formula literal (quoted as in SQL).</summary>
  Public Shared Function ConvStrRpt(ByVal oValue As Object) As String
    Return CStrSQL(oValue)
  End Function

  ''' <summary>A date text in the form dd/MM/yyyy ("" when it is no date).</summary>
  Public Shared Function IntSetDate(ByVal strDate As String) As String
    Dim d As Date = NTSCDate(strDate)
    Return If(d = Nothing, "", d.ToString("dd/MM/yyyy"))
  End Function

  ''' <summary>Writes the error to the error log and shows it (through the form's CLE__APP); returns the text.</summary>
  Public Shared Function GestError(ByVal ex As Exception, ByVal oForm As Object, Optional ByVal strExtra As String = "", _
                                   Optional ByVal strInfoError As String = "", Optional ByVal strErrorLogFile As String = "", _
                                   Optional ByVal bShow As Boolean = True) As String
    Dim strForm As String = If(TryCast(oForm, Control)?.Name, "")
    Dim strMsg As String = ex.Message & If(strExtra <> "", vbCrLf & strExtra, "")
    If strErrorLogFile <> "" Then
      File.AppendAllText(strErrorLogFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strForm & " " & strInfoError & vbCrLf & _
                         strMsg & vbCrLf & ex.ToString & vbCrLf & vbCrLf)
    End If
    If bShow Then
      Dim oApp As CLE__APP = TryCast(oForm, FRM__CHIL)?.oApp
      If oApp IsNot Nothing Then oApp.MsgBoxErr(strMsg) Else MessageBox.Show(strMsg, strForm, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End If
    Return strMsg
  End Function

  ''' <summary>Creates the entity named strClass ("BEDIGEDI" gives SytaVan.CLEDIGEDI) from the module's assembly.</summary>
  Public Shared Function NTSIstanziaDll(ByVal strServerDir As String, ByVal strNetDir As String, ByVal strDll As String, _
                                        ByVal strClass As String, ByRef oObject As Object, ByRef strError As String, _
                                        Optional ByVal bRemoting As Boolean = False, Optional ByVal strServer As String = "", _
                                        Optional ByVal strPort As String = "") As Boolean
    Try
      Dim t As Type = Assembly.Load("SytaVan").GetType("SytaVan.CL" & strClass.Substring(1), True)
      oObject = Activator.CreateInstance(t)
      Return True
    Catch ex As Exception
      strError = ex.Message
      Return False
    End Try
  End Function

  ''' <summary>Opens a file (or starts a program) with its arguments; the call goes to the host log too. Off Windows
  ''' there is no notepad: its file is opened with the system's program; what cannot be started is written to the host log.</summary>
  Public Shared Sub NTSProcessStart(ByVal strFile As String, ByVal strArgs As String)
    CLE__APP.HostLog("NTSProcessStart " & strFile & " " & strArgs)
    Dim bWindows As Boolean = Environment.OSVersion.Platform = PlatformID.Win32NT
    If Not bWindows AndAlso strFile.ToLower = "notepad" Then strFile = strArgs : strArgs = ""
    Try
      Process.Start(New ProcessStartInfo(strFile, strArgs) With {.UseShellExecute = True})
    Catch ex As System.ComponentModel.Win32Exception When Not bWindows
      CLE__APP.HostLog("NTSProcessStart not started: " & ex.Message)
    End Try
  End Sub
End Class
