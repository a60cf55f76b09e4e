' Shows a dialog that gathers filters for a generation run and copies them into the shared
' CLEDIGEDI entity when the user confirms. The filters are party type (client or supplier), year,
' integrative flag, send id and send status. Init stores the menu and parameters and builds the
' controls. Load then fills the status list and sets defaults, and InitEntity must supply oCleGedi
' before cmdOk_Click runs. The caller reads bSediAnnullato after the form closes to tell confirm
' from cancel. Esegui drives the same OK path from code.
Imports SytaVan.CLN__STD

Public Class FRMDISEDI
    Inherits FRM__CHIL

    Public oCleGedi As CLEDIGEDI
    Public oCallParams As CLE__CLDP
    Public bSediAnnullato As Boolean

    Public Overridable Sub InitControls()
        Dim dttStato As System.Data.DataTable = New System.Data.DataTable

        ' The Try/Catch below swallows errors, so the closing InitControlsBeginEndInit call always
        ' runs.
        InitControlsBeginEndInit(Me, False)
        Try
            dttStato.Columns.Add("cod", GetType(System.String))
            dttStato.Columns.Add("val", GetType(System.String))
            dttStato.Rows.Add(New Object() {"N", "non generato"})
            dttStato.Rows.Add(New Object() {"I", "generato"})
            dttStato.Rows.Add(New Object() {"R", "assegnato ricevuta"})
            dttStato.Rows.Add(New Object() {"T", "tutti"})
            dttStato.AcceptChanges()
            cbStato.DataSource = dttStato
            cbStato.ValueMember = "cod"
            cbStato.DisplayMember = "val"

            opCliente.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096133, "Cliente"), "S")
            opFornitore.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096132, "Fornitore"), "S")
            edAnno.NTSSetParam(oMenu, oApp.Tr(Me, 129975394578580291, "Anno"), "0", 4, 1900, 2099)
            cbStato.NTSSetParam(oApp.Tr(Me, 129972108659648150, "Stato invio"))
            edIdinvio.NTSSetParam(oMenu, oApp.Tr(Me, 129975394578580292, "Id. invio"), "0", 9, 0, 999999999)
            opNoint.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096134, "non integrativa"), "S")
            opInt.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096135, "integrativa"), "S")
            opTutte.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096136, "tutte"), "S")

            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        InitControlsBeginEndInit(Me, True)
    End Sub

    Public Overridable Sub InitEntity(ByRef cleGedi As CLEDIGEDI)
        oCleGedi = cleGedi

        ' Every call adds another subscription, so calling this twice runs GestisciEventiEntity
        ' twice per event.
        AddHandler oCleGedi.RemoteEvent, AddressOf GestisciEventiEntity
    End Sub

    Public Overloads Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, _
                                   Optional ByVal Ditta As String = "", _
                                   Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        oMenu = Menu : oApp = oMenu.App
        oCallParams = Param

        ' An empty Ditta falls back to the application's current company.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        GctlTipoDoc = ""

        InitializeComponent()
        ' Stops the user from shrinking the form below its designed size.
        MinimumSize = Size

        Return True
    End Function

    Public Overridable Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        Try
            ValidaLastControl()

            oCleGedi.bSediCliente = opCliente.Checked
            oCleGedi.bSediFornitore = opFornitore.Checked
            oCleGedi.nSediAnno = NTSCInt(edAnno.Text)
            ' Maps the option group to a code: "tutte" gives T, "non integrativa" gives N, and
            ' "integrativa" falls to S.
            oCleGedi.strSediIntegr = NTSCStr(IIf(opTutte.Checked, "T", IIf(opNoint.Checked, "N", "S")))
            oCleGedi.nSediIdinvio = NTSCInt(edIdinvio.Text)
            oCleGedi.strSediStatoinvio = NTSCStr(cbStato.SelectedValue)

            ' Cleared only here, after every value has been copied, so a failure above leaves the
            ' run marked as cancelled.
            bSediAnnullato = False 'ok

            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        bSediAnnullato = True
        Me.Close()
    End Sub

    Public Overridable Sub FRMDISEDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitControls()

            ' Defaults to cancelled, so closing the window any way other than OK reads as a cancel
            ' to the caller.
            bSediAnnullato = True '--> in caso di chiusura della maschera

            edAnno.Text = NTSCStr(Now.Year)
            cbStato.SelectedValue = "T"
            edIdinvio.Text = "0"
            opTutte.Checked = True
            ' Runs the handler by hand, because setting defaults may not raise CheckedChanged, and
            ' the telematic frame's state must match the party option from the start.
            opFornitore_CheckedChanged(sender, e)

            GctlSetRoules()
            GctlApplicaDefaultValue(False)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' For example, Esegui("C", 2024) checks Cliente, sets the year to 2024 and confirms. Any other
    ''' strTipo leaves the party option as it was.
    ''' </summary>
    Public Overridable Sub Esegui(ByVal strTipo As String, ByVal nAnno As Integer)

        Try
            Select Case strTipo
                Case "C"
                    opCliente.Checked = True
                Case "F"
                    opFornitore.Checked = True
            End Select

            edAnno.Text = nAnno.ToString()

            ' Passing Nothing for e is harmless, because cmdOk_Click reads neither argument.
            cmdOk_Click(Me, Nothing)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub opFornitore_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opFornitore.CheckedChanged
        If opFornitore.Checked Then
            GctlSetVisEnab(fmTelematico, False)
        Else
            ' Leaving supplier mode resets the telematic filters to "all" and id 0, so stale
            ' values are not sent.
            cbStato.SelectedValue = "T"
            edIdinvio.Text = "0"
            opTutte.Checked = True
        End If
    End Sub

    Public Overridable Sub opCliente_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opCliente.CheckedChanged
        If opCliente.Checked Then
            cbStato.SelectedValue = "T"
            edIdinvio.Text = "0"
            opTutte.Checked = True
            ' In client mode the filters are reset and the telematic frame is locked, so client
            ' runs always use status T, id 0 and all integrative types.
            fmTelematico.Enabled = False
        Else
        End If
    End Sub

End Class
