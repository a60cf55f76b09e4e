' The host's start (stand-in for the ERP menu opening the module): settings from the environment, see README.
Imports System.IO
Imports System.Reflection

Public Module HostMain
  ''' <summary>The app (the one given, filled, or a new one) and the menu with its database, from the settings.</summary>
  Public Function CreateMenu(Optional ByVal oApp As CLE__APP = Nothing) As CLE__MENU
    Dim strDb As String = Environment.GetEnvironmentVariable("SYTAVAN_DB")
    If String.IsNullOrEmpty(strDb) Then Throw New InvalidOperationException("SYTAVAN_DB (connection string) is not set.")
    Dim strHome As String = Environment.GetEnvironmentVariable("SYTAVAN_HOME")
    If String.IsNullOrEmpty(strHome) Then strHome = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "sytavan")
    If oApp Is Nothing Then oApp = New CLE__APP
    Dim strDitta As String = Environment.GetEnvironmentVariable("SYTAVAN_DITTA")
    oApp.Ditta = If(String.IsNullOrEmpty(strDitta), "PROVA", strDitta)
    oApp.OfficeDir = Path.Combine(strHome, "office")
    oApp.ChildImageDir = Path.Combine(strHome, "images")
    oApp.ErrorLogDir = Path.Combine(strHome, "log")
    For Each strDir As String In {oApp.OfficeDir, oApp.ChildImageDir, oApp.ErrorLogDir}
      Directory.CreateDirectory(strDir)
    Next
    oApp.ErrorLogFile = Path.Combine(oApp.ErrorLogDir, "errori.log")
    CLE__APP.HostLogFile = Path.Combine(oApp.ErrorLogDir, "host.log")
    oApp.ServerDir = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
    oApp.NetDir = oApp.ServerDir
    ' The host runs in Italian: dates dd/MM/yyyy, decimal comma.
    Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("it-IT")
    Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
    Return New CLE__MENU With {.App = oApp, .oCleComm = New CLE__COMM(strDb)}
  End Function

  ''' <summary>Creates the module's main form by name and calls its Init, as the ERP menu does; Nothing when Init fails.</summary>
  Public Function OpenModule(ByVal oMenu As CLE__MENU, Optional ByVal oParam As CLE__CLDP = Nothing) As Form
    Dim frm As Object = Activator.CreateInstance(Assembly.Load("SytaVan").GetType("SytaVan.FRMDIGEDI", True))
    If Not CBool(frm.Init(oMenu, oParam, oMenu.App.Ditta)) Then
      frm.Dispose()
      Return Nothing
    End If
    Return CType(frm, Form)
  End Function

  ''' <summary>The first argument, when given, is the call parameter handed to the module (e.g. "F;2026;3").</summary>
  Public Sub Main(ByVal args() As String)
    Application.EnableVisualStyles()
    Application.SetCompatibleTextRenderingDefault(False)
    Try
      Dim frm As Form = OpenModule(CreateMenu(), If(args.Length = 0, Nothing, New CLE__CLDP With {.strParam = args(0)}))
      If frm IsNot Nothing Then Application.Run(frm)
    Catch ex As Exception
      MessageBox.Show(ex.Message, "SytaVan", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
End Module
