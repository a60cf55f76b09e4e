' A modal options dialog for print runs. Load seeds the fields with today's date and page 1. It
' then enables or disables the options depending on oCleGedi.bSediCliente. Procedi copies the
' chosen options into public fields, clears bStamAnnullato and closes. The caller reads
' bStamAnnullato and those fields after the form closes. Init must run before the form is shown,
' and InitEntity must run before Load, because Load reads oCleGedi.
Imports SytaVan.CLN__STD

Public Class FRMDISTAM

    Public oCleGedi As CLEDIGEDI

    Public oCallParams As CLE__CLDP

    Public Overridable Sub InitControls()

        InitControlsBeginEndInit(Me, False)
        Try

            edDatsta.NTSSetParam(oMenu, oApp.Tr(Me, 130130971822166159, "Data di stampa"), False)
            ckStampa_1.NTSSetParam(oMenu, oApp.Tr(Me, 130130990049470313, "Stampa PDF dichiarazioni d'intento"), "S", "N")
            ckStampa_2.NTSSetParam(oMenu, oApp.Tr(Me, 130130971820291147, "Stampa distinta raccomandate"), "S", "N")
            ckStampa_3.NTSSetParam(oMenu, oApp.Tr(Me, 130130971820134896, "Stampa registro dichiarazioni emesse"), "S", "N")
            ckStampa_4.NTSSetParam(oMenu, oApp.Tr(Me, 130130971820134897, "Aggiorna e stampa lettere di revoca"), "S", "N")
            ckStampa_5.NTSSetParam(oMenu, oApp.Tr(Me, 130130971820134898, "Ristampa lettere di revoca"), "S", "N")
            edNumpag.NTSSetParam(oMenu, oApp.Tr(Me, 130130971819822394, "N° di partenza per numerazione pagine"), "0", 9, 1, 999999999)
            edDatarevoca.NTSSetParam(oMenu, oApp.Tr(Me, 130130971822166160, "Data di scadenza dopo revoca"), False)

            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Keeps the entity reference and routes its RemoteEvent to GestisciEventiEntity. Load
    ''' dereferences oCleGedi, so this must be called before the form is shown.
    ''' </summary>
    Public Overridable Sub InitEntity(ByRef cleGedi As CLEDIGEDI)
        Me.oCleGedi = cleGedi
        AddHandler oCleGedi.RemoteEvent, New NTSEventHandler(AddressOf GestisciEventiEntity)
    End Sub

    ''' <summary>
    ''' True unless cmdProcedi_Click completes. The caller should ignore the fields below when it is
    ''' set.
    ''' </summary>
    Public bStamAnnullato As Boolean

    ''' <summary>
    ''' These fields are written only by cmdProcedi_Click from the controls. After a cancel they
    ''' keep their default values.
    ''' </summary>
    Public dtDataStampa As Date
    Public bStampa1 As Boolean
    Public bStampa2 As Boolean
    Public bStampa3 As Boolean
    Public bStampa4 As Boolean
    Public bStampa5 As Boolean
    Public nNumPartenza As Integer
    Public dtDataRevoca As Date

    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        ' An empty Ditta falls back to the application's current company.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""
        InitializeComponent()
        ' Taken after InitializeComponent, so the form cannot be resized smaller than its designed
        ' size.
        MinimumSize = Me.Size
        Init = True
    End Function

    Public Overridable Sub FRMDISTAM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            InitControls()
            ' Starts as cancelled, so closing the window any way other than Procedi leaves the
            ' flag true.
            bStamAnnullato = True
            edDatsta.Text = Now.ToShortDateString()
            edNumpag.Text = "1"
            edDatarevoca.Text = Now.ToShortDateString()
            ' In this mode options 1, 2, 4 and 5 and the revocation date are disabled, and option
            ' 3 is relabelled as the register of received declarations. Otherwise the same
            ' controls go through GctlSetVisEnab with False.
            If oCleGedi.bSediCliente Then
                ckStampa_1.Enabled = False
                ckStampa_2.Enabled = False
                ckStampa_3.Text = "Stampa registro dichiarazioni ricevute"
                ckStampa_4.Enabled = False
                edDatarevoca.Enabled = False
                ckStampa_5.Enabled = False
            Else
                GctlSetVisEnab(ckStampa_1, False)
                GctlSetVisEnab(ckStampa_2, False)
                ckStampa_3.Text = "Stampa registro dichiarazioni emesse"
                GctlSetVisEnab(ckStampa_4, False)
                GctlSetVisEnab(edDatarevoca, False)
                GctlSetVisEnab(ckStampa_5, False)
            End If

            GctlSetRoules()

            GctlApplicaDefaultValue(False)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub cmdProcedi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click
        Try

            ValidaLastControl()

            ' With nothing checked, the message is shown and the form stays open with
            ' bStamAnnullato still true.
            If Not ckStampa_1.Checked And Not ckStampa_2.Checked And Not ckStampa_3.Checked _
               And Not ckStampa_4.Checked And Not ckStampa_5.Checked Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 129972761644892598, "Nessuna stampa selezionata."))
                Return
            End If

            ' Text is converted with NTSCDate and NTSCInt. For example, the default edNumpag text
            ' "1" gives nNumPartenza = 1.
            dtDataStampa = NTSCDate(edDatsta.Text)
            bStampa1 = ckStampa_1.Checked
            bStampa2 = ckStampa_2.Checked
            bStampa3 = ckStampa_3.Checked
            bStampa4 = ckStampa_4.Checked
            bStampa5 = ckStampa_5.Checked
            nNumPartenza = NTSCInt(edNumpag.Text)
            dtDataRevoca = NTSCDate(edDatarevoca.Text)

            ' This is the only place the flag is cleared, and it happens just before closing.
            bStamAnnullato = False
            Me.Close()

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        bStamAnnullato = True
        Me.Close()
    End Sub
End Class
