' Shows the selected declaration of intent, its accounting movements and, when the entity's
' bCollega_MG_DI flag is set, its warehouse documents in three read-only grids, and opens the
' entry or document under the grid cursor in another child window. Init stores the menu,
' application and company and builds the designer controls. InitEntity must then supply the
' CLEDIGEDI entity, because the Load handler calls its ApriModi to fill dsDich and reads its
' flags. Load binds the DICHINT, PRINOT or PRINOT2, and TESTMAG tables through three
' BindingSources. The toolbar handlers turn the current grid row into semicolon-separated
' parameters for oMenu.RunChild, and ckTutti switches the accounting grid between PRINOT and
' PRINOT2.
Partial Public Class FRMDIMODI
    Inherits FRM__CHIL

    Public oCallParams As CLE__CLDP
    Public oCleGedi As CLEDIGEDI
    ''' <summary>
    ''' Filled by oCleGedi.ApriModi during Load and read by name: DICHINT, PRINOT, PRINOT2 and, when
    ''' linked to warehouse data, TESTMAG.
    ''' </summary>
    Public dsDich As DataSet
    ''' <summary>
    ''' One source per grid: dcDich feeds grDich, dcPrin feeds grPrin (replaced on every ckTutti
    ''' toggle), dcTest feeds grTest.
    ''' </summary>
    Public dcDich As New BindingSource
    Public dcPrin As New BindingSource
    Public dcTest As New BindingSource

#Region "Metodi"

#Region "Init"
    ''' <summary>
    ''' Always returns True; InitEntity has to be called afterwards, before the form loads.
    ''' </summary>
    Public Overloads Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param

        ' An empty Ditta falls back to the application's current company.
        If Ditta <> "" Then
            Me.DittaCorrente = Ditta
        Else
            Me.DittaCorrente = oApp.Ditta
        End If

        Me.GctlTipoDoc = ""

        Me.InitializeComponent()

        Me.MinimumSize = Me.Size
        Return True

    End Function
#End Region

#Region "InitEntity"
    Public Overridable Sub InitEntity(ByRef cleGedi As CLEDIGEDI)

        Me.oCleGedi = cleGedi

        ' Events raised by the entity are routed to GestisciEventiEntity for the lifetime of this
        ' form.
        AddHandler oCleGedi.RemoteEvent, AddressOf Me.GestisciEventiEntity

    End Sub
#End Region

#Region "InitControls"
    Public Overridable Sub InitControls()

        ' Brackets all control setup between begin-init and end-init; the closing call at the end
        ' runs even if setup throws, because the outer Catch swallows the error first.
        InitControlsBeginEndInit(Me, False)

        Dim dttTipoSog As New DataTable
        Dim dttTipoDich As New DataTable
        Try

            ' A missing image only leaves that toolbar button without a glyph; it does not stop
            ' the rest of the setup.
            Try

                tlbApriMov.GlyphPath = oApp.ChildImageDir & "\open.gif"
                tlbFlusso.GlyphPath = oApp.ChildImageDir & "\naviga.gif"
                tlbGuida.GlyphPath = oApp.ChildImageDir & "\help.gif"
                tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"

            Catch ex As Exception
            End Try

            Me.tlbMain.NTSSetToolTip()

            ' In-memory lookup tables with code (cod) and label (val) columns; the combos store
            ' the code and display the label.
            dttTipoSog.Columns.Add("cod", GetType(String))
            dttTipoSog.Columns.Add("val", GetType(String))
            dttTipoSog.Rows.Add(New Object() {"C", "Cliente"})
            dttTipoSog.Rows.Add(New Object() {"F", "Fornitore"})
            dttTipoSog.AcceptChanges()

            dttTipoDich.Columns.Add("cod", GetType(String))
            dttTipoDich.Columns.Add("val", GetType(String))
            dttTipoDich.Rows.Add(New Object() {"1", "operaz. singola"})
            dttTipoDich.Rows.Add(New Object() {"2", "fino ad importo"})
            dttTipoDich.Rows.Add(New Object() {"3", "periodica"})
            dttTipoDich.AcceptChanges()

            grvDich.NTSSetParam(oMenu, "DICHIARAZIONE D'INTENTO SELEZIONATA")
            di_tipo.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128739135474416988, "Tipo soggetto"), dttTipoSog, "val", "cod")
            di_conto.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 129972109535287295, "Codice soggetto"), 3)
            xx_conto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129972109535287296, "Ragione sociale soggetto"), 50)
            ' Year is limited to 1900..2099 and number to 0..999999999; the 4 and 9 are the digit
            ' lengths.
            di_anno.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128739135474104489, "Anno dichiarazione"), "0", 4, 1900, 2099)
            di_numero.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128739135474104490, "Numero dichiarazione"), "0", 9, 0, 999999999)
            di_dataemis.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135473948291, "Data emissione lettera"), False)
            di_datainval.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135473948233, "Data inizio validità"), False)
            di_datascad.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128739135473948292, "Data scadenza lettera"), False)
            di_tipodich.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128739135474416996, "Tipo dichiarazione"), dttTipoDich, "val", "cod")
            ' Only the maximum amount rejects negatives; used and residual amounts use the
            ' application's amount format and accept either sign.
            di_impmaxplaf.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128371099106946000, "Importo massimo"), "#,##0.00", 12, 0, 999999999999D)
            xx_impeva.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128371099106946001, "Importo utilizzato"), oApp.FormatImporti, 12, -999999999999D, 999999999999D)
            xx_impres.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128371099106946002, "Importo residuo"), oApp.FormatImporti, 12, -999999999999D, 999999999999D)

            ' All three grids are set up the same way, with no delete, insert or update, and
            ' disabled, so they only display data.
            grvDich.NTSAllowDelete = False
            grvDich.NTSAllowInsert = False
            grvDich.NTSAllowUpdate = False
            grvDich.Enabled = False

            grvPrin.NTSSetParam(oMenu, "MOVIMENTI CONTABILI")

            ' The checkbox stores "S" when checked and "N" when not.
            ckTutti.NTSSetParam(oMenu, oApp.Tr(Me, 130130990049470313, "Mostra tutti i movimenti IVA"), "S", "N")
            pn_datreg.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128230022938776420, "Data registrazione"), False)
            pn_numreg.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128230022938932593, "Numero registrazione"), "0", 9, 0, 999999999)
            pn_riga.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128230022938932594, "Riga registrazione"), "0", 9, 0, 999999999)
            pn_descauc.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128230022947678281, "Descrizione causale"), 30)
            pn_descr.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128230022945179513, "Descrizione supplementare"), 255)
            xx_desriga.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128230022946585070, "Descrizione riga"), 30)
            pn_imponib.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128230022944554821, "Imponibile (con segno)"), oApp.FormatImporti, 20)
            xx_imponib.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128230022944554882, "Imponibile"), oApp.FormatImporti, 20)
            pn_codiva.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128230022948771492, "Cod. IVA"), 110)
            xx_desciva.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128230022950177049, "Descr. IVA"), 30, True)

            grvPrin.NTSAllowDelete = False
            grvPrin.NTSAllowInsert = False
            grvPrin.NTSAllowUpdate = False
            grvPrin.Enabled = False

            grvTest.NTSSetParam(oMenu, "MOVIMENTI MAGAZZINO")

            tm_datdoc.NTSSetParamDATA(oMenu, oApp.Tr(Me, 129055176673094514, "Data documento"), False)
            xx_tipork.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129055176628714119, "Tipo documento"), 255)
            tm_anno.NTSSetParamNUM(oMenu, oApp.Tr(Me, 129055176609336762, "Anno documento"), "0", 4, 1900, 2099)
            tm_serie.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129055176628714118, "Serie documento"), CLN__STD.SerieMaxLen, False)
            tm_numdoc.NTSSetParamNUM(oMenu, oApp.Tr(Me, 129055176648091474, "Numero documento"), "0", 9, 0, 999999999)
            tm_totdoc.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128230022944554822, "Totale documento"), oApp.FormatImporti, 13, -9999999999D, 99999999999D)

            grvTest.NTSAllowDelete = False
            grvTest.NTSAllowInsert = False
            grvTest.NTSAllowUpdate = False
            grvTest.Enabled = False

            ' Lets an external script adjust the controls after the standard setup and before
            ' end-init.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception

            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        InitControlsBeginEndInit(Me, True)

    End Sub
#End Region

#Region "InitControlsBindings"
    ''' <summary>
    ''' Order matters: controls are configured first, then rules and defaults are applied, and only
    ''' then does the entity load the data bound below.
    ''' </summary>
    Public Overridable Sub FRMDIMODI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        Try

            Me.InitControls()

            Me.GctlSetRoules()
            Me.GctlApplicaDefaultValue(False)

            ' If the entity cannot open the data the form closes immediately, and nothing is
            ' bound.
            If Not oCleGedi.ApriModi(dsDich) Then
                Me.Close()
                Exit Sub
            End If
            dcDich.DataSource = dsDich.Tables("DICHINT")

            ' The initial checkbox state picks the table the same way ckTutti_CheckedChanged does:
            ' checked means PRINOT, unchecked means PRINOT2.
            If ckTutti.Checked = True Then
                dcPrin.DataSource = dsDich.Tables("PRINOT")

            Else
                dcPrin.DataSource = dsDich.Tables("PRINOT2")

            End If

            If oCleGedi.bCollega_MG_DI Then
                dcTest.DataSource = dsDich.Tables("TESTMAG")
            End If

            ' Marks every loaded row unchanged, so the bound grids start with no pending edits.
            dsDich.AcceptChanges()

            ' Code "3" is the "periodica" entry of the declaration-type combo. For that type the
            ' three amount fields are hidden; otherwise GctlSetVisEnab shows them, subject to the
            ' form's rules.
            If oCleGedi.strModiTipodich <> "3" Then

                Me.GctlSetVisEnab(di_impmaxplaf, True)
                Me.GctlSetVisEnab(xx_impeva, True)
                Me.GctlSetVisEnab(xx_impres, True)
            Else
                di_impmaxplaf.Visible = False
                xx_impeva.Visible = False
                xx_impres.Visible = False
            End If

            Me.grDich.DataSource = dcDich
            Me.grPrin.DataSource = dcPrin

            ' Without warehouse linkage the splitter and the second grid panel are hidden, and
            ' grTest is never bound.
            If oCleGedi.bCollega_MG_DI Then

                Me.GctlSetVisEnab(spCenter, True)

                Me.GctlSetVisEnab(pnGri2, True)

                Me.grTest.DataSource = dcTest
            Else

                spCenter.Visible = False

                pnGri2.Visible = False
            End If

        Catch ex As Exception


            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub
#End Region

#End Region

#Region "Eventi"
    ''' <summary>
    ''' Acts only when grPrin or grTest has focus and a current row exists; otherwise nothing is
    ''' opened.
    ''' </summary>
    Public Overridable Sub tlbApriMov_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbApriMov.ItemClick

        Dim strModeParams As String = ""

        Try

            If grPrin.Focused Then

                If grvPrin.NTSGetCurrentDataRow Is Nothing Then
                    Exit Sub
                End If

                Me.Cursor = Cursors.WaitCursor
                ' Example: registration number 42 gives "APRI;" plus the short date of pn_datreg
                ' plus ";000042".
                strModeParams = "APRI;" & CLN__STD.NTSCDate(grvPrin.NTSGetCurrentDataRow("pn_datreg")).ToShortDateString & ";" & CLN__STD.NTSCInt(grvPrin.NTSGetCurrentDataRow("pn_numreg")).ToString("000000")

                oMenu.RunChild("BSCGPRIN", "CLSCGPRIN", oApp.Tr(Me, 128784102048828000, "Gestione prima nota"), Me.DittaCorrente, "", "BNCGPRIN", Nothing, strModeParams, True, True)

            ElseIf grTest.Focused Then

                If grvTest.NTSGetCurrentDataRow Is Nothing Then
                    Exit Sub
                End If

                Dim strTipork As String = CLN__STD.NTSCStr(grvTest.NTSGetCurrentDataRow("tm_tipork"))
                Select Case strTipork
                    ' Rows with these document types open in BSVEFDIN, and every other type opens
                    ' in BSVEBOLL; both receive the same parameter layout.
                    Case "K", "P", "D", "(", "£"
                        Me.Cursor = Cursors.WaitCursor
                        ' Year and number are left-padded and cut to their last 4 and 9 digits.
                        ' Year 5 becomes "0005" and number 123 becomes "000000123"; the series is
                        ' passed as is. The string ends with a trailing ";".
                        strModeParams = "APRI;" & CLN__STD.NTSCStr(grvTest.NTSGetCurrentDataRow("tm_tipork")) & ";" & Microsoft.VisualBasic.Right("0000" & CLN__STD.NTSCStr(CLN__STD.NTSCInt(grvTest.NTSGetCurrentDataRow("tm_anno"))), 4) & ";" & CLN__STD.NTSCStr(grvTest.NTSGetCurrentDataRow("tm_serie")) & ";" & Microsoft.VisualBasic.Right("000000000" & CLN__STD.NTSCStr(CLN__STD.NTSCInt(grvTest.NTSGetCurrentDataRow("tm_numdoc"))), 9) & ";"
                        oMenu.RunChild("BSVEFDIN", "CLSVEFDIN", oApp.Tr(Me, 128784083632838001, "Fatturazione differita interattiva"), Me.DittaCorrente, "", "", Nothing, strModeParams, True, True)

                    Case Else
                        Me.Cursor = Cursors.WaitCursor
                        strModeParams = "APRI;" & CLN__STD.NTSCStr(grvTest.NTSGetCurrentDataRow("tm_tipork")) & ";" & Microsoft.VisualBasic.Right("0000" & CLN__STD.NTSCStr(CLN__STD.NTSCInt(grvTest.NTSGetCurrentDataRow("tm_anno"))), 4) & ";" & CLN__STD.NTSCStr(grvTest.NTSGetCurrentDataRow("tm_serie")) & ";" & Microsoft.VisualBasic.Right("000000000" & CLN__STD.NTSCStr(CLN__STD.NTSCInt(grvTest.NTSGetCurrentDataRow("tm_numdoc"))), 9) & ";"
                        oMenu.RunChild("BSVEBOLL", "CLSVEBOLL", oApp.Tr(Me, 128784102048828002, "Gestione documenti"), Me.DittaCorrente, "", "", Nothing, strModeParams, True, True)
                End Select

            End If


        Catch ex As Exception

            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' Runs on every path, including the early Exit Sub inside the Try, so the wait cursor
            ' is always cleared.
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    Public Overridable Sub tlbFlusso_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbFlusso.ItemClick

        Dim strModeParams As String = ""

        Try

            If grPrin.Focused Then

                If grvPrin.NTSGetCurrentDataRow Is Nothing Then
                    Exit Sub
                End If

                Me.Cursor = Cursors.WaitCursor
                ' The fourth positional field after the date and number is fixed at 1, sent as
                ' "0001".
                Dim nIva As Integer = 1
                ' The leading fields are fixed placeholders. Then come the registration date
                ' padded on the left to 10 characters, pn_numreg padded to 9 digits, nIva, and
                ' pn_annpar (4 digits), pn_alfpar (raw) and pn_numpar (9 digits); the string ends
                ' with ";0000;5".
                strModeParams = "APRI; ;0000; ;000000000;000000000;" & _
                   CLN__STD.NTSCDate(grvPrin.NTSGetCurrentDataRow("pn_datreg")).ToShortDateString.PadLeft(10) & ";" & _
                    CLN__STD.NTSCInt(grvPrin.NTSGetCurrentDataRow("pn_numreg")).ToString.PadLeft(9, "0") & ";" & _
                       nIva.ToString.PadLeft(4, "0") & ";" & _
                       CLN__STD.NTSCInt(grvPrin.NTSGetCurrentDataRow("pn_annpar")).ToString.PadLeft(4, "0") & ";" & _
                       CLN__STD.NTSCStr(grvPrin.NTSGetCurrentDataRow("pn_alfpar")) & ";" & _
                       CLN__STD.NTSCInt(grvPrin.NTSGetCurrentDataRow("pn_numpar")).ToString.PadLeft(9, "0") & _
                       ";0000;5"

                oMenu.RunChild("BS__FLDO", "CLS__FLDO", oApp.Tr(Me, 129191807574542966, "Navigazione Documentale"), Me.DittaCorrente, "", "", Nothing, strModeParams, True, True)

            ElseIf Me.grTest.Focused Then

                If grvTest.NTSGetCurrentDataRow Is Nothing Then
                    Exit Sub
                End If

                Me.Cursor = Cursors.WaitCursor
                ' Unlike tlbApriMov, year and series are sent unpadded through ToString. Number
                ' and account are zero-padded to 9 digits, the date is formatted dd/MM/yyyy and
                ' padded to 10, and the fixed trailing fields end with "1".
                strModeParams = _
                "APRI;" & _
                grvTest.NTSGetCurrentDataRow("tm_tipork").ToString & ";" & _
                grvTest.NTSGetCurrentDataRow("tm_anno").ToString & ";" & _
                grvTest.NTSGetCurrentDataRow("tm_serie").ToString & ";" & _
                Microsoft.VisualBasic.Right(CLN__STD.NTSCInt(grvTest.NTSGetCurrentDataRow("tm_numdoc")).ToString.PadLeft(9, "0"), 9) & ";" & _
                Microsoft.VisualBasic.Right(CLN__STD.NTSCInt(grvTest.NTSGetCurrentDataRow("tm_conto")).ToString.PadLeft(9, "0"), 9) & ";" & _
                Microsoft.VisualBasic.Right("          " & CLN__STD.NTSCDate(grvTest.NTSGetCurrentDataRow("tm_datdoc")).ToString("dd/MM/yyyy"), 10) & _
                ";000000000;0000;0000; ;000000000;0000;1"

                oMenu.RunChild("BS__FLDO", "CLS__FLDO", oApp.Tr(Me, 129191807574542967, "Navigazione Documentale"), Me.DittaCorrente, "", "", Nothing, strModeParams, True, True)

            End If


        Catch ex As Exception

            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        ' Sends F1 to the focused control, so help opens through whatever F1 handling is active
        ' there.
        Windows.Forms.SendKeys.Send("{F1}")
    End Sub
    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds a new BindingSource instead of changing the DataSource of the current one, then
    ''' rebinds grPrin to it; unchecked shows PRINOT2 and checked shows PRINOT.
    ''' </summary>
    Public Overridable Sub ckTutti_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckTutti.CheckedChanged

        dcPrin = New BindingSource

        If Not Me.ckTutti.Checked Then
            dcPrin.DataSource = dsDich.Tables("PRINOT2")
        Else
            dcPrin.DataSource = dsDich.Tables("PRINOT")
        End If

        ' Clears any pending row states in dsDich before rebinding, matching the state left by
        ' Load.
        dsDich.AcceptChanges()
        grPrin.DataSource = dcPrin

    End Sub
#End Region

End Class
