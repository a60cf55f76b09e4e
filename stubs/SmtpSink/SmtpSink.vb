' Stand-in for the SMTP server: a local sink that saves each message it receives as a .eml file.
' Usage: mono SmtpSink.exe [port (2525)] [folder (.)]; listens on 127.0.0.1 until killed.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Module SmtpSink
  Private nMsg As Integer = 0

  Public Sub Main(ByVal args() As String)
    Dim nPort As Integer = If(args.Length > 0, CInt(args(0)), 2525)
    Dim strDir As String = If(args.Length > 1, args(1), ".")
    Directory.CreateDirectory(strDir)
    Dim lst As New TcpListener(IPAddress.Loopback, nPort)
    lst.Start()
    Console.WriteLine("SmtpSink: 127.0.0.1:" & nPort & " -> " & Path.GetFullPath(strDir))
    Do
      Using cli As TcpClient = lst.AcceptTcpClient()
        Try
          Sessione(cli.GetStream(), strDir)
        Catch ex As Exception
          Console.WriteLine("SmtpSink: " & ex.Message)
        End Try
      End Using
    Loop
  End Sub

  Private Sub Sessione(ByVal ns As NetworkStream, ByVal strDir As String)
    Dim rd As New StreamReader(ns, Encoding.UTF8)
    Dim wr As New StreamWriter(ns, New UTF8Encoding(False)) With {.NewLine = vbCrLf, .AutoFlush = True}
    Dim strFrom As String = ""
    Dim lstTo As New List(Of String)
    wr.WriteLine("220 localhost SmtpSink ready")
    Do
      Dim strLine As String = rd.ReadLine()
      If strLine Is Nothing Then Return
      Dim strCmd As String = If(strLine.Length >= 4, strLine.Substring(0, 4).ToUpper, strLine.ToUpper)
      Select Case strCmd
        Case "EHLO", "HELO" : wr.WriteLine("250 localhost")
        Case "MAIL" : strFrom = strLine.Substring(strLine.IndexOf(":"c) + 1).Trim : lstTo.Clear() : wr.WriteLine("250 OK")
        Case "RCPT" : lstTo.Add(strLine.Substring(strLine.IndexOf(":"c) + 1).Trim) : wr.WriteLine("250 OK")
        Case "RSET" : strFrom = "" : lstTo.Clear() : wr.WriteLine("250 OK")
        Case "NOOP" : wr.WriteLine("250 OK")
        Case "QUIT" : wr.WriteLine("221 Bye") : Return
        ' Unlike a server keeping RFC 5321, which answers 503 to DATA with no MAIL or RCPT before
        ' it, this sink accepts DATA at any point and saves whatever envelope it has, even an
        ' empty one.
        Case "DATA"
          wr.WriteLine("354 End data with <CR><LF>.<CR><LF>")
          Dim sb As New StringBuilder
          sb.Append("X-Stand-In: message received by SmtpSink, the local stand-in for the SMTP server" & vbCrLf)
          sb.Append("X-Envelope-From: " & strFrom & vbCrLf & "X-Envelope-To: " & String.Join(", ", lstTo) & vbCrLf)
          Do
            strLine = rd.ReadLine()
            If strLine Is Nothing OrElse strLine = "." Then Exit Do
            If strLine.StartsWith("..") Then strLine = strLine.Substring(1)
            sb.Append(strLine & vbCrLf)
          Loop
          nMsg += 1
          Dim strFile As String = Path.Combine(strDir, Date.Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & nMsg & ".eml")
          File.WriteAllText(strFile, sb.ToString)
          Console.WriteLine("SmtpSink: saved " & strFile)
          wr.WriteLine("250 OK queued")
        Case Else : wr.WriteLine("502 Command not implemented")
      End Select
    Loop
  End Sub
End Module
