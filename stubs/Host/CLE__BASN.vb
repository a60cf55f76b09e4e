' Stand-in for the host ERP's business-entity base: the remote event the forms listen to, the
' entity's Init and its log file. Not the ERP's own code: written from the module's callers.
Imports System.IO

''' <summary>
''' Init stores the application, database service, table and remote settings; ThrowRemoteEvent
''' passes an NTSEventArgs to RemoteEvent's listeners; LogStart opens a log under ErrorLogDir that
''' LogWrite appends to until LogStop closes it.
''' </summary>
Public Delegate Sub NTSEventHandler(ByVal sender As Object, ByRef e As NTSEventArgs)

Public Class NTSEventArgs
  Inherits EventArgs
  Public TipoEvento As String = ""
  Public Message As String = ""
  Public Sub New(ByVal strTipoEvento As String, ByVal strMessage As String)
    TipoEvento = strTipoEvento
    Message = strMessage
  End Sub
End Class

Public Class CLE__BASN
  Public Event RemoteEvent As NTSEventHandler
  Public oApp As CLE__APP
  Public oScript As Object
  Public oCleComm As CLE__COMM
  Public strNomeTabella As String = ""
  Public bRemoting As Boolean
  Public strRemoteServer As String = ""
  Public strRemotePort As String = ""
  Public LogFileName As String = ""
  Private oLog As StreamWriter = Nothing

  Public Overridable Function Init(ByRef App As CLE__APP, ByRef Script As Object, ByRef CleComm As Object, _
                                   ByVal strTabella As String, ByVal bRemote As Boolean, _
                                   ByVal strServer As String, ByVal strPort As String) As Boolean
    oApp = App
    oScript = Script
    oCleComm = CType(CleComm, CLE__COMM)
    strNomeTabella = strTabella
    bRemoting = bRemote
    strRemoteServer = strServer
    strRemotePort = strPort
    Return True
  End Function

  ''' <summary>Raises RemoteEvent: the form shows what the entity reports.</summary>
  Public Sub ThrowRemoteEvent(ByVal e As NTSEventArgs)
    RaiseEvent RemoteEvent(Me, e)
  End Sub

  Public Overridable Sub LogStart(ByVal strNomeFile As String, ByVal strTitolo As String)
    LogFileName = Path.Combine(oApp.ErrorLogDir, strNomeFile)
    oLog = New StreamWriter(LogFileName, False)
    oLog.WriteLine(strTitolo)
    oLog.WriteLine(New String("-"c, Math.Max(1, strTitolo.Length)))
  End Sub

  Public Overridable Sub LogWrite(ByVal strTesto As String, ByVal bErrore As Boolean)
    If oLog Is Nothing Then Return
    oLog.WriteLine(If(bErrore, "ERRORE: ", "") & strTesto)
  End Sub

  Public Overridable Sub LogStop()
    If oLog Is Nothing Then Return
    oLog.Close()
    oLog = Nothing
  End Sub
End Class
