' Sets up and drives a child window that shows declarations of intent in a grid (grvDich, bound
' through dcDich/dsDich) and lets the user open, edit, save, delete, restore, generate, print and
' mass-select them. Init must run first: it binds the form to the menu, application and company
' and builds the business entity oCleGedi, which the rest of the form relies on. The Load handler
' then configures the controls, sets state 0, reserves a TTDICHINT instance id, and opens straight
' away when call parameters were given. State 1 is the state in which dcDich and dsDich exist;
' closing, restoring, generating, printing and selection all call Salva first and stop if it
' returns False. The instance id reserved on Load is released on FormClosed.
Option Strict Off
Option Explicit On

Partial Public Class FRMDIGEDI
    Inherits FRM__CHIL

#Region " Controlli "

#End Region

#Region " Dichiarazione variabili "

#End Region

#Region " Init "
    ''' <summary>
    ''' Returns False only when the entity class cannot be created, after showing the error;
    ''' otherwise it returns the entity's own Init result, so a caller must check it before showing
    ''' the form.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        ' An empty Ditta means no company was passed, so the application's current company is
        ' used.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""
        InitializeComponent()
        ' Locking the minimum to the size just built by InitializeComponent lets the window grow
        ' but never shrink below its designed layout.
        Me.MinimumSize = Me.Size

        Dim sError As String = ""
        Dim oDllClass As Object = Nothing
        ' Loads the entity by assembly and class name at run time, so oDllClass is late-bound,
        ' which Option Strict Off permits; sError receives the failure text shown below.
        If Not CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNDIGEDI", "BEDIGEDI", oDllClass, sError, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128739135475199250, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & sError & "|"))
            Return False
        End If
        oCleGedi = oDllClass
        ' bRemoting, strRemoteServer and strRemotePort all go to the entity's Init, so the entity
        ' learns whether and where BNDIGEDI runs remotely.
        bRemoting = Menu.Remoting("BNDIGEDI", strRemoteServer, strRemotePort)
        ' The handler is attached before the entity's Init, so any RemoteEvent raised during that
        ' call already reaches GestisciEventiEntity.
        AddHandler oCleGedi.RemoteEvent, AddressOf GestisciEventiEntity
        Return oCleGedi.Init(oApp, oScript, oMenu.oCleComm, "DICHINT", bRemoting, strRemoteServer, strRemotePort)
    End Function
#End Region

#Region " InitControls "
    ''' <summary>
    ''' All setup is wrapped between the begin-init and end-init calls; the end call sits after the
    ''' Try, so it runs even when setup throws and GestError has reported the exception.
    ''' </summary>
    Overridable Sub InitControls()
        InitControlsBeginEndInit(Me, False)

        Dim oTable As New DataTable()
        Dim oTableTipoSoggetto As New DataTable()
        Dim oTableTipoDich As New DataTable()
        Dim oTableStatusTel As New DataTable()

        Try
            ' A missing or unreadable glyph skips the remaining glyph assignments in this block,
            ' but tooltips, lookup tables and field setup still go ahead.
            Try
                Me.tlbApri.GlyphPath = Me.oApp.ChildImageDir & "\open.gif"
                Me.tlbRipristina.GlyphPath = Me.oApp.ChildImageDir & "\restore.gif"
                Me.tlbGenera.GlyphPath = Me.oApp.ChildImageDir & "\modifica_prop.gif"
                Me.tlbRecordSalva.GlyphPath = Me.oApp.ChildImageDir & "\recagg.gif"
                Me.tlbRecordRipristina.GlyphPath = Me.oApp.ChildImageDir & "\recrestore.gif"
                Me.tlbRecordCancella.GlyphPath = Me.oApp.ChildImageDir & "\recdelete.gif"
                Me.tlbFile.GlyphPath = Me.oApp.ChildImageDir & "\ordini_1.gif"
                Me.tlbMovimenti.GlyphPath = Me.oApp.ChildImageDir & "\ordini_2.gif"
                Me.tlbGenerafile.GlyphPath = Me.oApp.ChildImageDir & "\elabora.gif"
                Me.tlbAssegnaricevuta.GlyphPath = Me.oApp.ChildImageDir & "\emailreceive.gif"
                Me.tlbStampaPDF.GlyphPath = Me.oApp.ChildImageDir & "\pdf.gif"
                Me.tlbStampante.GlyphPath = Me.oApp.ChildImageDir & "\print.gif"
                Me.tlbVideo.GlyphPath = Me.oApp.ChildImageDir & "\prnscreen.gif"
                Me.tlbStrumenti.GlyphPath = Me.oApp.ChildImageDir & "\options.gif"
                Me.tlbGuida.GlyphPath = Me.oApp.ChildImageDir & "\help.gif"
                Me.tlbEsci.GlyphPath = Me.oApp.ChildImageDir & "\exit.gif"
            Catch ex_img As Exception
            End Try
            Me.tlbMain.NTSSetToolTip()

            '//Stato
            oTable.Columns.Add("cod", GetType(String))
            oTable.Columns.Add("val", GetType(String))
            ' The cbStato filter offers the three send states plus T, which stands for every state
            ' at once.
            oTable.Rows.Add(New Object() {"N", "non generato"})
            oTable.Rows.Add(New Object() {"I", "generato"})
            oTable.Rows.Add(New Object() {"R", "assegnato ricevuta"})
            oTable.Rows.Add(New Object() {"T", "tutti"})
            oTable.AcceptChanges()
            cbStato.DataSource = oTable
            cbStato.ValueMember = "cod"
            cbStato.DisplayMember = "val"

            ' Subject type codes are C and F, the same pair chosen in the filter through opCliente
            ' and opFornitore.
            oTableTipoSoggetto.Columns.Add("cod", GetType(String))
            oTableTipoSoggetto.Columns.Add("val", GetType(String))
            oTableTipoSoggetto.Rows.Add(New Object() {"C", "Cliente"})
            oTableTipoSoggetto.Rows.Add(New Object() {"F", "Fornitore"})
            oTableTipoSoggetto.AcceptChanges()

            oTableTipoDich.Columns.Add("cod", GetType(String))
            oTableTipoDich.Columns.Add("val", GetType(String))
            oTableTipoDich.Rows.Add(New Object() {"1", "operaz. singola"})
            oTableTipoDich.Rows.Add(New Object() {"2", "fino ad importo"})
            oTableTipoDich.Rows.Add(New Object() {"3", "periodica"})
            oTableTipoDich.AcceptChanges()

            oTableStatusTel.Columns.Add("cod", GetType(String))
            oTableStatusTel.Columns.Add("val", GetType(String))
            oTableStatusTel.Rows.Add(New Object() {"N", "non generato"})
            oTableStatusTel.Rows.Add(New Object() {"I", "generato"})
            oTableStatusTel.Rows.Add(New Object() {"R", "assegnato ricevuta"})
            oTableStatusTel.AcceptChanges()

            '//Mi Setto il parametro della griglia
            grvDich.NTSSetParam(oMenu, "GESTIONE DICHIARAZIONI D'INTENTO")

            '_________________ Campi ______________
            xx_seleziona.NTSSetParamCHK(oMenu, oApp.Tr(Me, 128618128548281250, "Seleziona"), "S", "N")
            codditt.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128739135473166987, "Cod. Ditta"), 12, False)
            di_tipo.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128739135474416988, "Tipo soggetto"), oTableTipoSoggetto, "val", "cod")

            ' The year allows four digits from 1900 to 2099; edAnno in the filter uses the same
            ' bounds.
            di_anno.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128739135474104489, "Anno dichiarazione"), "0", 4, 1900, 2099)
            ' The declaration number is limited to nine digits, 0 to 999999999, the same range as
            ' di_idtel and edIdinvio.
            di_numero.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128739135474104490, "Numero dichiarazione"), "0", 9, 0, 999999999)
            di_dataemis.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135473948291, "Data emissione lettera"), False)

            di_datainval.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135473948233, "Data inizio validità"), False)
            di_datascad.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135473948292, "Data scadenza lettera"), False)
            di_revocata.NTSSetParamCHK(oMenu, oApp.Tr(Me, 128739135474729493, "Revocata"), "S", "N")
            di_datarevoca.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135473948294, "Data revoca"), True)

            di_conto.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 129972109535287295, "Codice soggetto"), 3)
            xx_conto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129972109535287296, "Ragione sociale soggetto"), 50)
            di_tipodich.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128739135474416996, "Tipo dichiarazione"), oTableTipoDich, "val", "cod")
            di_desope.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128739135473791997, "Descrizione operazione"), 0, True)

            di_chiusa.NTSSetParamCHK(oMenu, oApp.Tr(Me, 128739135474729793, "Chiusa"), "S", "N")
            ' The maximum amount is shown with thousands separators and two decimals and capped at
            ' 999999999999.
            di_impmaxplaf.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128371099106946000, "Importo massimo"), "#,##0.00", 12, 0, 999999999999D)
            di_clinum.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128739135474885799, "Numero dichiarazione del cliente"), 16, True)
            di_clidata.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135474260800, "Data dichiarazione del cliente"), True)
            di_integr.NTSSetParamCHK(oMenu, oApp.Tr(Me, 128739135474729494, "Integrativa"), "S", "N")

            di_statustel.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128739135474416997, "Status telematico"), oTableStatusTel, "val", "cod")
            di_idtel.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128739135474104491, "Id. invio interno"), "0", 9, 0, 999999999)
            di_prottel.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128739135473166988, "Protocollo invio telematico"), 23, True)
            di_filedic.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128739135473166989, "File dichiarazione"), 255, True)
            di_rictel.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128739135473166917, "File ricevuta telematico"), 255, True)
            di_desmerce.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128739135473166990, "Descrizione merce"), 100, True)
            xx_tpsogiva.NTSSetParamCHK(oMenu, oApp.Tr(Me, 128739135474729491, "Dogana"), "S", "N")
            xx_pariva.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129972119535287296, "Partita IVA"), 11)

            '//Setto il parametro dei controlli
            di_filedic.NTSForzaVisZoom = True
            ' Both file-path fields force the zoom button to show, so the user can pick a file
            ' rather than typing the path.
            di_rictel.NTSForzaVisZoom = True
            ' The three integration options (opNoint, opInt, opTutte) and the two subject options
            ' are set up the same way, each with "S" as the value it carries.
            opCliente.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096112, "Cliente"), "S")
            opFornitore.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096134, "Fornitore"), "S")
            edAnno.NTSSetParam(oMenu, oApp.Tr(Me, 129975394578580261, "Anno dichiarazione"), "0", 4, 1900, 2099)
            cbStato.NTSSetParam(oApp.Tr(Me, 129972108659648150, "Stato invio"))
            edIdinvio.NTSSetParam(oMenu, oApp.Tr(Me, 129975394578580292, "Id. invio"), "0", 9, 0, 999999999)
            opNoint.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096133, "non integrativa"), "S")
            opInt.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096135, "integrativa"), "S")
            opTutte.NTSSetParam(oMenu, oApp.Tr(Me, 129979026448096136, "tutte"), "S")

            '//Altre cose
            grvDich.NTSAllowInsert = False

            '_________________ Codice estensibile ______________
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            ' Any exception from the steps above is routed to the common handler, which logs it to
            ' the application's error file.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub
#End Region

#Region " Load "
    ''' <summary>
    ''' The order matters: controls are configured and state 0 is set before the entity receives its
    ''' instance id and settings, and only then is Apri called with the call parameters.
    ''' </summary>
    Overridable Sub FRMDIGEDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.InitControls()
            SetStato(0)

            ' Reserves an instance id for the TTDICHINT table and stores it on the entity;
            ' FormClosed hands this same value back to ResetTblInstId.
            Me.oCleGedi.lInstidTTDichint = Me.oMenu.GetTblInstId("TTDICHINT", False)

            Me.oCleGedi.LeggiRegistro()

            ' Restores the last used exercise code from the BSDIGEDI settings, with "0" as the
            ' default when none is stored.
            oCleGedi.strCodese = Me.oMenu.GetSettingBus("BSDIGEDI", "RECENT", ".", "CodEse", "0", " ", "0")

            Me.GctlSetRoules()

            ' When the form is opened by another program with parameters, it opens the data at
            ' once; the Apri toolbar button passes Nothing instead.
            If Not IsNothing(oCallParams) Then
                Apri(oCallParams)
            End If

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " KeyDown "
    Overridable Sub FRMDIGEDI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Only a bare F5 opens the zoom; with Ctrl, Alt or Shift held the key is left
            ' unhandled.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then
                Me.RecordZoom()
                e.Handled = True
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " FormClosing "
    ''' <summary>
    ''' In state 1 a failed Salva cancels the close, so the window stays open with its unsaved
    ''' edits.
    ''' </summary>
    Overridable Sub FRMDIGEDI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If nStato = 1 Then
            If Not Salva() Then
                e.Cancel = True
            End If
        End If
    End Sub
#End Region

#Region " FormClosed "
    ''' <summary>
    ''' The binding and dataset are disposed only in state 1, where they exist; the TTDICHINT
    ''' instance id is released in any state.
    ''' </summary>
    Overridable Sub FRMDIGEDI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            If nStato = 1 Then
                Me.dcDich.Dispose()
                Me.dsDich.Dispose()
            End If
            oMenu.ResetTblInstId("TTDICHINT", False, oCleGedi.lInstidTTDichint)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " File: Apri "
    ''' <summary>
    ''' Passing Nothing tells Apri that no call parameters apply, unlike the call made from Load.
    ''' </summary>
    Overridable Sub tlbApri_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbApri.ItemClick
        Try
            Me.Apri(Nothing)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " File: Ripristina "
    Overridable Sub tlbRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        Try
            ' Pending edits are saved before the grid is cleared back to state 0; a failed save keeps
            ' the grid open with its edits.
            If Not Me.Salva() Then Exit Sub
            Me.SetStato(0)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " File: Salva "
    ''' <summary>
    ''' The result of Salva is ignored here, because nothing follows the save in this handler.
    ''' </summary>
    Overridable Sub tlbRecordSalva_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordSalva.ItemClick
        Try
            Me.Salva()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " File: Cancella "
    ''' <summary>
    ''' Deletion needs a current row and a Yes to the prompt. The entity then checks whether the
    ''' declaration is referenced before the row is removed from the grid and the change is saved.
    ''' </summary>
    Overridable Sub tlbRecordCancella_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordCancella.ItemClick
        Dim nErr As Integer = 0
        Try
            If grvDich.NTSGetCurrentDataRow() Is Nothing Then
                Exit Sub
            End If
            If oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 129972761644892899, "Cancellare la dichiarazione di intenti?")) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            'controllo se la dichiarazione non è movimentata
            If oCleGedi.TestPreCancella(CLN__STD.NTSCStr(CType(Me.dcDich.Item(dcDich.Position), DataRowView).Item("di_tipo")), CLN__STD.NTSCInt(CType(Me.dcDich.Item(dcDich.Position), DataRowView).Item("di_anno")), CLN__STD.NTSCInt(CType(Me.dcDich.Item(dcDich.Position), DataRowView).Item("di_numero"))) Then
                ' If the grid refuses the delete, the handler stops before calling the entity's
                ' Salva, so nothing is saved.
                If grvDich.NTSDeleteRigaCorrente(dcDich, False, Nothing) = False Then
                    Exit Sub
                End If
                ' Passing True saves at once so that the removed row is written out.
                oCleGedi.Salva(True, nErr)
            Else
                oApp.MsgBoxInfo(oApp.Tr(Me, 129972761644892601, "Impossibile cancellare la dichiarazione selezionata, in quando movimentata." & vbCrLf & "Per procedere alla sua cancellazione, prima occorre rimuovere i suoi riferimenti."))
            End If

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " File: Ripristina Record "
    ''' <summary>
    ''' The grid's before-step may stop the restore; otherwise the entity reloads the row at the
    ''' current position under the active filter, and the grid then refreshes it.
    ''' </summary>
    Overridable Sub tlbRecordRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordRipristina.ItemClick
        Try
            If Not grvDich.NTSRipristinaRigaCorrenteBefore(dcDich, True) Then
                Exit Sub
            End If
            oCleGedi.Ripristina(dcDich.Position, dcDich.Filter)
            grvDich.NTSRipristinaRigaCorrenteAfter()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " Strumenti: Genera "
    ''' <summary>
    ''' Generation always works on saved data: if the save fails, Genera is not called.
    ''' </summary>
    Overridable Sub tlbGenera_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenera.ItemClick
        Try
            If Not Salva() Then Exit Sub
            Genera()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " Imposta Stampa "
    ''' <summary>
    ''' Print setup only changes report settings, so unlike the printing buttons it does not save
    ''' first.
    ''' </summary>
    Overridable Sub tlbImposta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbImposta.ItemClick
        Try
            oMenu.ReportImposta(Me)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " Strumenti: Stampa "
    ''' <summary>
    ''' Saves first, then prints with argument 1; the video button below uses the same path with
    ''' argument 0.
    ''' </summary>
    Overridable Sub tlbStampante_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampante.ItemClick
        Try
            If Not Salva() Then Exit Sub
            Stampa(1)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " Strumenti: Video "
    Overridable Sub tlbVideo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbVideo.ItemClick
        Try
            If Not Salva() Then Exit Sub
            Stampa(0)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " SelDes Tutto "
    ''' <summary>
    ''' Each of the three selection buttons saves first and then calls SelDesRighe with S, N or I;
    ''' the Finally restores the cursor even when the save fails or an error is raised.
    ''' </summary>
    Overridable Sub tlbSelezionaTutto_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSelezionaTutto.ItemClick
        Try
            If Not Salva() Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            SelDesRighe("S")
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Overridable Sub tlbDeselezionaTutto_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbDeselezionaTutto.ItemClick
        Try
            If Not Salva() Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            SelDesRighe("N")
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Overridable Sub tlbInverti_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbInverti.ItemClick
        Try
            If Not Salva() Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            SelDesRighe("I")
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
