' Stand-in for the host ERP's application object: company, folders, texts, message boxes, tax-code checks.
Imports System.IO

Public Class CLE__APP
  Public Ditta As String = ""
  Public OfficeDir As String = ""
  Public ChildImageDir As String = ""
  Public ServerDir As String = ""
  Public NetDir As String = ""
  Public ErrorLogDir As String = ""
  Public ErrorLogFile As String = ""
  Public InfoError As String = ""
  Public FormatImporti As String = "#,##0.00"
  ''' <summary>The host log: calls to the ERP parts not rebuilt here (other programs, reports, processes).</summary>
  Public Shared HostLogFile As String = ""

  Public Shared Sub HostLog(ByVal strText As String)
    If HostLogFile = "" Then Return
    File.AppendAllText(HostLogFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strText & Environment.NewLine)
  End Sub

  ''' <summary>Translation: the texts stay Italian.</summary>
  Public Function Tr(ByVal oForm As Object, ByVal lId As Long, ByVal strText As String) As String
    Return strText
  End Function

  Public Overridable Function MsgBoxErr(ByVal strMsg As String) As DialogResult
    Return MessageBox.Show(strMsg, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
  End Function

  Public Overridable Function MsgBoxInfo(ByVal strMsg As String) As DialogResult
    Return MessageBox.Show(strMsg, "Informazione", MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Function

  Public Overridable Function MsgBoxInfoYesNo_DefYes(ByVal strMsg As String) As DialogResult
    Return MessageBox.Show(strMsg, "Domanda", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
  End Function

  Public Overridable Function MsgBoxInfoYesNo_DefNo(ByVal strMsg As String) As DialogResult
    Return MessageBox.Show(strMsg, "Domanda", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
  End Function

  ''' <summary>Asks for a text; Cancel gives "".</summary>
  Public Overridable Function InputBoxNew(ByVal strPrompt As String, Optional ByVal strDefault As String = "", Optional ByVal bPassword As Boolean = False) As String
    Using frm As New Form, lb As New Label, ed As New TextBox, cmdOk As New Button, cmdAnnulla As New Button
      frm.Text = "Input" : frm.FormBorderStyle = FormBorderStyle.FixedDialog : frm.StartPosition = FormStartPosition.CenterScreen
      frm.MinimizeBox = False : frm.MaximizeBox = False : frm.ClientSize = New Size(420, 150)
      lb.Text = strPrompt : lb.SetBounds(10, 10, 400, 70)
      ed.Text = strDefault : ed.SetBounds(10, 85, 400, 20) : ed.UseSystemPasswordChar = bPassword
      cmdOk.Text = "OK" : cmdOk.DialogResult = DialogResult.OK : cmdOk.SetBounds(250, 115, 75, 24)
      cmdAnnulla.Text = "Annulla" : cmdAnnulla.DialogResult = DialogResult.Cancel : cmdAnnulla.SetBounds(335, 115, 75, 24)
      frm.Controls.AddRange(New Control() {lb, ed, cmdOk, cmdAnnulla})
      frm.AcceptButton = cmdOk : frm.CancelButton = cmdAnnulla
      Return If(frm.ShowDialog() = DialogResult.OK, ed.Text, "")
    End Using
  End Function

  ''' <summary>nTipo 2: partita IVA; 3: codice fiscale (16 characters) or partita IVA.</summary>
  Public Function CheckCfpi(ByVal nTipo As Integer, ByVal strValue As String) As Boolean
    Dim s As String = strValue.Trim.ToUpper
    If nTipo = 3 AndAlso s.Length = 16 Then Return CheckCodiceFiscale(s)
    If nTipo = 2 OrElse nTipo = 3 Then Return CheckPartitaIva(s)
    Return False
  End Function

  ' 11 digits; the last is the check digit of the first ten (digits in even places doubled, less 9 above 9).
  Private Shared Function CheckPartitaIva(ByVal s As String) As Boolean
    If s.Length <> 11 OrElse Not s.All(AddressOf IsDigit) Then Return False
    Dim nSum As Integer = 0
    For i As Integer = 0 To 9
      Dim n As Integer = AscW(s(i)) - 48
      If i Mod 2 = 1 Then n = If(n * 2 > 9, n * 2 - 9, n * 2)
      nSum += n
    Next
    Return (10 - nSum Mod 10) Mod 10 = AscW(s(10)) - 48
  End Function

  ' 16 letters/digits; the last is the check letter: sum of the values of the first 15 (own table for
  ' odd places, the letter's or digit's order for even ones) modulo 26.
  Private Shared Function CheckCodiceFiscale(ByVal s As String) As Boolean
    Dim aDispari() As Integer = {1, 0, 5, 7, 9, 13, 15, 17, 19, 21, 2, 4, 18, 20, 11, 3, 6, 8, 12, 14, 16, 10, 22, 25, 24, 23}
    Dim nSum As Integer = 0
    For i As Integer = 0 To 15
      Dim c As Char = s(i)
      If Not (c >= "A"c AndAlso c <= "Z"c) AndAlso Not IsDigit(c) Then Return False
      If i = 15 Then Exit For
      Dim n As Integer = If(IsDigit(c), AscW(c) - 48, AscW(c) - 65)
      nSum += If(i Mod 2 = 0, aDispari(n), n)
    Next
    Return ChrW(65 + nSum Mod 26) = s(15)
  End Function

  Private Shared Function IsDigit(ByVal c As Char) As Boolean
    Return c >= "0"c AndAlso c <= "9"c
  End Function
End Class
