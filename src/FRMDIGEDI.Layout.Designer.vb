Partial Class FRMDIGEDI
   Inherits FRM__CHIL

   'Inizializzazione component form in designer
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMDIGEDI))
      Me.NtsBarManager1 = New SytaVan.NTSBarManager
      Me.tlbMain = New SytaVan.NTSBar
      Me.tlbApri = New SytaVan.NTSBarButtonItem
      Me.tlbRipristina = New SytaVan.NTSBarButtonItem
      Me.tlbGenera = New SytaVan.NTSBarButtonItem
      Me.tlbRecordSalva = New SytaVan.NTSBarButtonItem
      Me.tlbRecordRipristina = New SytaVan.NTSBarButtonItem
      Me.tlbRecordCancella = New SytaVan.NTSBarButtonItem
      Me.tlbFile = New SytaVan.NTSBarButtonItem
      Me.tlbMovimenti = New SytaVan.NTSBarButtonItem
      Me.tlbStrumenti = New SytaVan.NTSBarSubItem
      Me.tlbSelezionaTutto = New SytaVan.NTSBarMenuItem
      Me.tlbDeselezionaTutto = New SytaVan.NTSBarMenuItem
      Me.tlbInverti = New SytaVan.NTSBarMenuItem
      Me.tlbAggiornadati = New SytaVan.NTSBarMenuItem
      Me.tlbAzzeradati = New SytaVan.NTSBarMenuItem
      Me.tlbCancellaTutto = New SytaVan.NTSBarMenuItem
      Me.tlbAnagrafica = New SytaVan.NTSBarMenuItem
      Me.tlbImposta = New SytaVan.NTSBarMenuItem
      Me.tlbGenerafile = New SytaVan.NTSBarButtonItem
      Me.tlbAssegnaricevuta = New SytaVan.NTSBarButtonItem
      Me.tlbStampaPDF = New SytaVan.NTSBarButtonItem
      Me.tlbStampante = New SytaVan.NTSBarButtonItem
      Me.tlbVideo = New SytaVan.NTSBarButtonItem
      Me.tlbGuida = New SytaVan.NTSBarButtonItem
      Me.tlbEsci = New SytaVan.NTSBarButtonItem
      Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
      Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
      Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
      Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
      Me.grDich = New SytaVan.NTSGrid
      Me.grvDich = New SytaVan.NTSGridView
      Me.xx_seleziona = New SytaVan.NTSGridColumn
      Me.codditt = New SytaVan.NTSGridColumn
      Me.di_tipo = New SytaVan.NTSGridColumn
      Me.di_anno = New SytaVan.NTSGridColumn
      Me.di_numero = New SytaVan.NTSGridColumn
      Me.di_dataemis = New SytaVan.NTSGridColumn
      Me.di_datainval = New SytaVan.NTSGridColumn
      Me.di_datascad = New SytaVan.NTSGridColumn
      Me.di_revocata = New SytaVan.NTSGridColumn
      Me.di_datarevoca = New SytaVan.NTSGridColumn
      Me.di_conto = New SytaVan.NTSGridColumn
      Me.xx_conto = New SytaVan.NTSGridColumn
      Me.xx_pariva = New SytaVan.NTSGridColumn
      Me.xx_tpsogiva = New SytaVan.NTSGridColumn
      Me.di_tipodich = New SytaVan.NTSGridColumn
      Me.di_desmerce = New SytaVan.NTSGridColumn
      Me.di_desope = New SytaVan.NTSGridColumn
      Me.di_chiusa = New SytaVan.NTSGridColumn
      Me.di_impmaxplaf = New SytaVan.NTSGridColumn
      Me.di_clinum = New SytaVan.NTSGridColumn
      Me.di_clidata = New SytaVan.NTSGridColumn
      Me.di_integr = New SytaVan.NTSGridColumn
      Me.di_statustel = New SytaVan.NTSGridColumn
      Me.di_idtel = New SytaVan.NTSGridColumn
      Me.di_prottel = New SytaVan.NTSGridColumn
      Me.xx_filedic = New SytaVan.NTSGridColumn
      Me.di_filedic = New SytaVan.NTSGridColumn
      Me.di_rictel = New SytaVan.NTSGridColumn
      Me.fmTipo = New SytaVan.NTSGroupBox
      Me.opFornitore = New SytaVan.NTSRadioButton
      Me.opCliente = New SytaVan.NTSRadioButton
      Me.fmFiltri = New SytaVan.NTSGroupBox
      Me.fmTelematico = New SytaVan.NTSGroupBox
      Me.fmIntegr = New SytaVan.NTSGroupBox
      Me.opTutte = New SytaVan.NTSRadioButton
      Me.opInt = New SytaVan.NTSRadioButton
      Me.opNoint = New SytaVan.NTSRadioButton
      Me.lbDesidinvio = New SytaVan.NTSLabel
      Me.cbStato = New SytaVan.NTSComboBox
      Me.lbStatotel = New SytaVan.NTSLabel
      Me.edIdinvio = New SytaVan.NTSTextBoxNum
      Me.lbIdinvio = New SytaVan.NTSLabel
      Me.fmAnno = New SytaVan.NTSGroupBox
      Me.edAnno = New SytaVan.NTSTextBoxNum
      Me.pnGrid = New SytaVan.NTSPanel
      CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.grDich, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.grvDich, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.fmTipo, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.fmTipo.SuspendLayout()
      CType(Me.opFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.opCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.fmFiltri, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.fmFiltri.SuspendLayout()
      CType(Me.fmTelematico, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.fmTelematico.SuspendLayout()
      CType(Me.fmIntegr, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.fmIntegr.SuspendLayout()
      CType(Me.opTutte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.opInt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.opNoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cbStato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.edIdinvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.fmAnno, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.fmAnno.SuspendLayout()
      CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.pnGrid, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.pnGrid.SuspendLayout()
      Me.SuspendLayout()
      '
      'frmPopup
      '
      Me.frmPopup.Appearance.BackColor = System.Drawing.SystemColors.Info
      Me.frmPopup.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
      Me.frmPopup.Appearance.Options.UseBackColor = True
      Me.frmPopup.Appearance.Options.UseImage = True
      '
      'frmAuto
      '
      Me.frmAuto.Appearance.BackColor = System.Drawing.Color.Black
      Me.frmAuto.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
      Me.frmAuto.Appearance.Options.UseBackColor = True
      Me.frmAuto.Appearance.Options.UseImage = True
      '
      'NtsBarManager1
      '
      Me.NtsBarManager1.AllowCustomization = False
      Me.NtsBarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.tlbMain})
      Me.NtsBarManager1.DockControls.Add(Me.barDockControlTop)
      Me.NtsBarManager1.DockControls.Add(Me.barDockControlBottom)
      Me.NtsBarManager1.DockControls.Add(Me.barDockControlLeft)
      Me.NtsBarManager1.DockControls.Add(Me.barDockControlRight)
      Me.NtsBarManager1.Form = Me
      Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbApri, Me.tlbRecordSalva, Me.tlbRecordCancella, Me.tlbRipristina, Me.tlbGuida, Me.tlbEsci, Me.tlbStrumenti, Me.tlbCancellaTutto, Me.tlbRecordRipristina, Me.tlbSelezionaTutto, Me.tlbDeselezionaTutto, Me.tlbGenera, Me.tlbStampante, Me.tlbVideo, Me.tlbImposta, Me.tlbAzzeradati, Me.tlbMovimenti, Me.tlbAggiornadati, Me.tlbGenerafile, Me.tlbAssegnaricevuta, Me.tlbStampaPDF, Me.tlbInverti, Me.tlbAnagrafica, Me.tlbFile})
      Me.NtsBarManager1.MaxItemId = 41
      '
      'tlbMain
      '
      Me.tlbMain.BarName = "tlbMain"
      Me.tlbMain.DockCol = 0
      Me.tlbMain.DockRow = 0
      Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
      Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbApri), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGenera, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordSalva, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordCancella), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbFile, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbMovimenti), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStrumenti, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGenerafile, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbAssegnaricevuta), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampaPDF), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampante, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbVideo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGuida, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci)})
      Me.tlbMain.OptionsBar.AllowQuickCustomization = False
      Me.tlbMain.OptionsBar.DisableClose = True
      Me.tlbMain.OptionsBar.DrawDragBorder = False
      Me.tlbMain.OptionsBar.UseWholeRow = True
      Me.tlbMain.Text = "tlbMain"
      '
      'tlbApri
      '
      Me.tlbApri.Caption = "Apri"
      Me.tlbApri.Glyph = CType(resources.GetObject("tlbApri.Glyph"), System.Drawing.Image)
      Me.tlbApri.GlyphPath = ""
      Me.tlbApri.Id = 0
      Me.tlbApri.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F3)
      Me.tlbApri.Name = "tlbApri"
      Me.tlbApri.Visible = True
      '
      'tlbRipristina
      '
      Me.tlbRipristina.Caption = "Chiudi"
      Me.tlbRipristina.CloseSubMenuOnClick = False
      Me.tlbRipristina.Glyph = CType(resources.GetObject("tlbRipristina.Glyph"), System.Drawing.Image)
      Me.tlbRipristina.GlyphPath = ""
      Me.tlbRipristina.Id = 2
      Me.tlbRipristina.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F8)
      Me.tlbRipristina.Name = "tlbRipristina"
      Me.tlbRipristina.Visible = True
      '
      'tlbGenera
      '
      Me.tlbGenera.Caption = "Crea dichiarazioni"
      Me.tlbGenera.Glyph = CType(resources.GetObject("tlbGenera.Glyph"), System.Drawing.Image)
      Me.tlbGenera.GlyphPath = ""
      Me.tlbGenera.Id = 24
      Me.tlbGenera.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
      Me.tlbGenera.Name = "tlbGenera"
      Me.tlbGenera.Visible = True
      '
      'tlbRecordSalva
      '
      Me.tlbRecordSalva.Caption = "Salva"
      Me.tlbRecordSalva.Glyph = CType(resources.GetObject("tlbRecordSalva.Glyph"), System.Drawing.Image)
      Me.tlbRecordSalva.GlyphPath = ""
      Me.tlbRecordSalva.Id = 1
      Me.tlbRecordSalva.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys))
      Me.tlbRecordSalva.Name = "tlbRecordSalva"
      Me.tlbRecordSalva.Visible = True
      '
      'tlbRecordRipristina
      '
      Me.tlbRecordRipristina.Caption = "Ripristina"
      Me.tlbRecordRipristina.Glyph = CType(resources.GetObject("tlbRecordRipristina.Glyph"), System.Drawing.Image)
      Me.tlbRecordRipristina.GlyphPath = ""
      Me.tlbRecordRipristina.Id = 20
      Me.tlbRecordRipristina.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys))
      Me.tlbRecordRipristina.Name = "tlbRecordRipristina"
      Me.tlbRecordRipristina.Visible = True
      '
      'tlbRecordCancella
      '
      Me.tlbRecordCancella.Caption = "Cancella"
      Me.tlbRecordCancella.Glyph = CType(resources.GetObject("tlbRecordCancella.Glyph"), System.Drawing.Image)
      Me.tlbRecordCancella.GlyphPath = ""
      Me.tlbRecordCancella.Id = 3
      Me.tlbRecordCancella.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys))
      Me.tlbRecordCancella.Name = "tlbRecordCancella"
      Me.tlbRecordCancella.Visible = True
      '
      'tlbFile
      '
      Me.tlbFile.Caption = "Visualizza file associati"
      Me.tlbFile.Glyph = CType(resources.GetObject("tlbFile.Glyph"), System.Drawing.Image)
      Me.tlbFile.GlyphPath = ""
      Me.tlbFile.Id = 40
      Me.tlbFile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys))
      Me.tlbFile.Name = "tlbFile"
      Me.tlbFile.Visible = True
      '
      'tlbMovimenti
      '
      Me.tlbMovimenti.Caption = "Apri movimenti associati"
      Me.tlbMovimenti.Glyph = CType(resources.GetObject("tlbMovimenti.Glyph"), System.Drawing.Image)
      Me.tlbMovimenti.GlyphPath = ""
      Me.tlbMovimenti.Id = 31
      Me.tlbMovimenti.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys))
      Me.tlbMovimenti.Name = "tlbMovimenti"
      Me.tlbMovimenti.Visible = True
      '
      'tlbStrumenti
      '
      Me.tlbStrumenti.Caption = "Strumenti"
      Me.tlbStrumenti.Glyph = CType(resources.GetObject("tlbStrumenti.Glyph"), System.Drawing.Image)
      Me.tlbStrumenti.GlyphPath = ""
      Me.tlbStrumenti.Id = 15
      Me.tlbStrumenti.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
      Me.tlbStrumenti.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbSelezionaTutto), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbDeselezionaTutto), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbInverti), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbAggiornadati, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbAzzeradati), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbCancellaTutto, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbAnagrafica, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbImposta, True)})
      Me.tlbStrumenti.Name = "tlbStrumenti"
      Me.tlbStrumenti.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
      Me.tlbStrumenti.Visible = True
      '
      'tlbSelezionaTutto
      '
      Me.tlbSelezionaTutto.Caption = "Seleziona tutto..."
      Me.tlbSelezionaTutto.GlyphPath = ""
      Me.tlbSelezionaTutto.Id = 22
      Me.tlbSelezionaTutto.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
      Me.tlbSelezionaTutto.Name = "tlbSelezionaTutto"
      Me.tlbSelezionaTutto.NTSIsCheckBox = False
      Me.tlbSelezionaTutto.Visible = True
      '
      'tlbDeselezionaTutto
      '
      Me.tlbDeselezionaTutto.Caption = "Deseleziona tutto..."
      Me.tlbDeselezionaTutto.GlyphPath = ""
      Me.tlbDeselezionaTutto.Id = 23
      Me.tlbDeselezionaTutto.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
      Me.tlbDeselezionaTutto.Name = "tlbDeselezionaTutto"
      Me.tlbDeselezionaTutto.NTSIsCheckBox = False
      Me.tlbDeselezionaTutto.Visible = True
      '
      'tlbInverti
      '
      Me.tlbInverti.Caption = "Inverti selezione"
      Me.tlbInverti.GlyphPath = ""
      Me.tlbInverti.Id = 38
      Me.tlbInverti.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys))
      Me.tlbInverti.Name = "tlbInverti"
      Me.tlbInverti.NTSIsCheckBox = False
      Me.tlbInverti.Visible = True
      '
      'tlbAggiornadati
      '
      Me.tlbAggiornadati.Caption = "Aggiorna 'Dati sulla dichiarazione corrente' in anagrafica cli./forn., per le di" & _
          "chiarazioni selezionate"
      Me.tlbAggiornadati.GlyphPath = ""
      Me.tlbAggiornadati.Id = 32
      Me.tlbAggiornadati.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys))
      Me.tlbAggiornadati.Name = "tlbAggiornadati"
      Me.tlbAggiornadati.NTSIsCheckBox = False
      Me.tlbAggiornadati.Visible = True
      '
      'tlbAzzeradati
      '
      Me.tlbAzzeradati.Caption = "Azzera 'Dati sulla dichiarazione corrente' in anagrafica cli./forn., per le dich" & _
          "iarazioni selezionate"
      Me.tlbAzzeradati.GlyphPath = ""
      Me.tlbAzzeradati.Id = 30
      Me.tlbAzzeradati.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys))
      Me.tlbAzzeradati.Name = "tlbAzzeradati"
      Me.tlbAzzeradati.NTSIsCheckBox = False
      Me.tlbAzzeradati.Visible = True
      '
      'tlbCancellaTutto
      '
      Me.tlbCancellaTutto.Border = DevExpress.XtraEditors.Controls.BorderStyles.Simple
      Me.tlbCancellaTutto.Caption = "Cancella dichiarazioni selezionate"
      Me.tlbCancellaTutto.GlyphPath = ""
      Me.tlbCancellaTutto.Id = 17
      Me.tlbCancellaTutto.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F4)
      Me.tlbCancellaTutto.Name = "tlbCancellaTutto"
      Me.tlbCancellaTutto.NTSIsCheckBox = False
      Me.tlbCancellaTutto.Visible = True
      '
      'tlbAnagrafica
      '
      Me.tlbAnagrafica.Caption = "Rileggi anagrafiche cli./forn."
      Me.tlbAnagrafica.GlyphPath = ""
      Me.tlbAnagrafica.Id = 39
      Me.tlbAnagrafica.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys))
      Me.tlbAnagrafica.Name = "tlbAnagrafica"
      Me.tlbAnagrafica.NTSIsCheckBox = False
      Me.tlbAnagrafica.Visible = True
      '
      'tlbImposta
      '
      Me.tlbImposta.Caption = "Imposta stampante"
      Me.tlbImposta.GlyphPath = ""
      Me.tlbImposta.Id = 29
      Me.tlbImposta.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys))
      Me.tlbImposta.Name = "tlbImposta"
      Me.tlbImposta.NTSIsCheckBox = False
      Me.tlbImposta.Visible = True
      '
      'tlbGenerafile
      '
      Me.tlbGenerafile.Caption = "Genera file telematico"
      Me.tlbGenerafile.Glyph = CType(resources.GetObject("tlbGenerafile.Glyph"), System.Drawing.Image)
      Me.tlbGenerafile.GlyphPath = ""
      Me.tlbGenerafile.Id = 35
      Me.tlbGenerafile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F7)
      Me.tlbGenerafile.Name = "tlbGenerafile"
      Me.tlbGenerafile.Visible = True
      '
      'tlbAssegnaricevuta
      '
      Me.tlbAssegnaricevuta.Caption = "Assegna ricevuta"
      Me.tlbAssegnaricevuta.Glyph = CType(resources.GetObject("tlbAssegnaricevuta.Glyph"), System.Drawing.Image)
      Me.tlbAssegnaricevuta.GlyphPath = ""
      Me.tlbAssegnaricevuta.Id = 36
      Me.tlbAssegnaricevuta.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F10)
      Me.tlbAssegnaricevuta.Name = "tlbAssegnaricevuta"
      Me.tlbAssegnaricevuta.Visible = True
      '
      'tlbStampaPDF
      '
      Me.tlbStampaPDF.Caption = "Stampa su PDF"
      Me.tlbStampaPDF.Glyph = CType(resources.GetObject("tlbStampaPDF.Glyph"), System.Drawing.Image)
      Me.tlbStampaPDF.GlyphPath = ""
      Me.tlbStampaPDF.Id = 37
      Me.tlbStampaPDF.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F11)
      Me.tlbStampaPDF.Name = "tlbStampaPDF"
      Me.tlbStampaPDF.Visible = True
      '
      'tlbStampante
      '
      Me.tlbStampante.Caption = "Stampa su stampante"
      Me.tlbStampante.Glyph = CType(resources.GetObject("tlbStampante.Glyph"), System.Drawing.Image)
      Me.tlbStampante.GlyphPath = ""
      Me.tlbStampante.Id = 25
      Me.tlbStampante.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F6)
      Me.tlbStampante.Name = "tlbStampante"
      Me.tlbStampante.Visible = True
      '
      'tlbVideo
      '
      Me.tlbVideo.Caption = "Stampa a video"
      Me.tlbVideo.Glyph = CType(resources.GetObject("tlbVideo.Glyph"), System.Drawing.Image)
      Me.tlbVideo.GlyphPath = ""
      Me.tlbVideo.Id = 26
      Me.tlbVideo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F12)
      Me.tlbVideo.Name = "tlbVideo"
      Me.tlbVideo.Visible = True
      '
      'tlbGuida
      '
      Me.tlbGuida.Caption = "Guida"
      Me.tlbGuida.Glyph = CType(resources.GetObject("tlbGuida.Glyph"), System.Drawing.Image)
      Me.tlbGuida.GlyphPath = ""
      Me.tlbGuida.Id = 11
      Me.tlbGuida.Name = "tlbGuida"
      Me.tlbGuida.Visible = True
      '
      'tlbEsci
      '
      Me.tlbEsci.Caption = "Esci"
      Me.tlbEsci.Glyph = CType(resources.GetObject("tlbEsci.Glyph"), System.Drawing.Image)
      Me.tlbEsci.GlyphPath = ""
      Me.tlbEsci.Id = 12
      Me.tlbEsci.Name = "tlbEsci"
      Me.tlbEsci.Visible = True
      '
      'grDich
      '
      Me.grDich.Dock = System.Windows.Forms.DockStyle.Fill
      Me.grDich.EmbeddedNavigator.Name = ""
      Me.grDich.Location = New System.Drawing.Point(0, 0)
      Me.grDich.MainView = Me.grvDich
      Me.grDich.Name = "grDich"
      Me.grDich.Size = New System.Drawing.Size(667, 322)
      Me.grDich.TabIndex = 5
      Me.grDich.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDich})
      '
      'grvDich
      '
      Me.grvDich.ActiveFilterEnabled = False
      Me.grvDich.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.xx_seleziona, Me.codditt, Me.di_tipo, Me.di_anno, Me.di_numero, Me.di_dataemis, Me.di_datainval, Me.di_datascad, Me.di_revocata, Me.di_datarevoca, Me.di_conto, Me.xx_conto, Me.xx_pariva, Me.xx_tpsogiva, Me.di_tipodich, Me.di_desmerce, Me.di_desope, Me.di_chiusa, Me.di_impmaxplaf, Me.di_clinum, Me.di_clidata, Me.di_integr, Me.di_statustel, Me.di_idtel, Me.di_prottel, Me.xx_filedic, Me.di_filedic, Me.di_rictel})
      Me.grvDich.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
      Me.grvDich.Enabled = True
      Me.grvDich.GridControl = Me.grDich
      Me.grvDich.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
      Me.grvDich.MinRowHeight = 14
      Me.grvDich.Name = "grvDich"
      Me.grvDich.NTSAllowDelete = True
      Me.grvDich.NTSAllowInsert = True
      Me.grvDich.NTSAllowUpdate = True
      Me.grvDich.NTSMenuContext = Nothing
      Me.grvDich.OptionsCustomization.AllowRowSizing = True
      Me.grvDich.OptionsFilter.AllowFilterEditor = False
      Me.grvDich.OptionsNavigation.EnterMoveNextColumn = True
      Me.grvDich.OptionsNavigation.UseTabKey = False
      Me.grvDich.OptionsSelection.EnableAppearanceFocusedRow = False
      Me.grvDich.OptionsView.ColumnAutoWidth = False
      Me.grvDich.OptionsView.EnableAppearanceEvenRow = True
      Me.grvDich.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
      Me.grvDich.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
      Me.grvDich.OptionsView.ShowGroupPanel = False
      Me.grvDich.RowHeight = 16
      '
      'xx_seleziona
      '
      Me.xx_seleziona.AppearanceCell.Options.UseBackColor = True
      Me.xx_seleziona.AppearanceCell.Options.UseTextOptions = True
      Me.xx_seleziona.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.xx_seleziona.Caption = "Seleziona"
      Me.xx_seleziona.Enabled = True
      Me.xx_seleziona.FieldName = "xx_seleziona"
      Me.xx_seleziona.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.xx_seleziona.Name = "xx_seleziona"
      Me.xx_seleziona.NTSRepositoryComboBox = Nothing
      Me.xx_seleziona.NTSRepositoryItemCheck = Nothing
      Me.xx_seleziona.NTSRepositoryItemMemo = Nothing
      Me.xx_seleziona.NTSRepositoryItemText = Nothing
      Me.xx_seleziona.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.xx_seleziona.OptionsFilter.AllowFilter = False
      Me.xx_seleziona.Visible = True
      Me.xx_seleziona.VisibleIndex = 0
      Me.xx_seleziona.Width = 55
      '
      'codditt
      '
      Me.codditt.AppearanceCell.Options.UseBackColor = True
      Me.codditt.AppearanceCell.Options.UseTextOptions = True
      Me.codditt.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.codditt.Caption = "Cod. Ditta"
      Me.codditt.Enabled = False
      Me.codditt.FieldName = "codditt"
      Me.codditt.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.codditt.Name = "codditt"
      Me.codditt.NTSRepositoryComboBox = Nothing
      Me.codditt.NTSRepositoryItemCheck = Nothing
      Me.codditt.NTSRepositoryItemMemo = Nothing
      Me.codditt.NTSRepositoryItemText = Nothing
      Me.codditt.OptionsColumn.AllowEdit = False
      Me.codditt.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.codditt.OptionsColumn.ReadOnly = True
      Me.codditt.OptionsFilter.AllowFilter = False
      Me.codditt.Width = 70
      '
      'di_tipo
      '
      Me.di_tipo.AppearanceCell.Options.UseBackColor = True
      Me.di_tipo.AppearanceCell.Options.UseTextOptions = True
      Me.di_tipo.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_tipo.Caption = "Tipo Sogg."
      Me.di_tipo.Enabled = False
      Me.di_tipo.FieldName = "di_tipo"
      Me.di_tipo.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_tipo.Name = "di_tipo"
      Me.di_tipo.NTSRepositoryComboBox = Nothing
      Me.di_tipo.NTSRepositoryItemCheck = Nothing
      Me.di_tipo.NTSRepositoryItemMemo = Nothing
      Me.di_tipo.NTSRepositoryItemText = Nothing
      Me.di_tipo.OptionsColumn.AllowEdit = False
      Me.di_tipo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_tipo.OptionsColumn.ReadOnly = True
      Me.di_tipo.OptionsFilter.AllowFilter = False
      Me.di_tipo.Width = 70
      '
      'di_anno
      '
      Me.di_anno.AppearanceCell.Options.UseBackColor = True
      Me.di_anno.AppearanceCell.Options.UseTextOptions = True
      Me.di_anno.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_anno.Caption = "Anno Dich."
      Me.di_anno.Enabled = False
      Me.di_anno.FieldName = "di_anno"
      Me.di_anno.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_anno.Name = "di_anno"
      Me.di_anno.NTSRepositoryComboBox = Nothing
      Me.di_anno.NTSRepositoryItemCheck = Nothing
      Me.di_anno.NTSRepositoryItemMemo = Nothing
      Me.di_anno.NTSRepositoryItemText = Nothing
      Me.di_anno.OptionsColumn.AllowEdit = False
      Me.di_anno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_anno.OptionsColumn.ReadOnly = True
      Me.di_anno.OptionsFilter.AllowFilter = False
      Me.di_anno.Width = 70
      '
      'di_numero
      '
      Me.di_numero.AppearanceCell.Options.UseBackColor = True
      Me.di_numero.AppearanceCell.Options.UseTextOptions = True
      Me.di_numero.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_numero.Caption = "Num. Dich."
      Me.di_numero.Enabled = True
      Me.di_numero.FieldName = "di_numero"
      Me.di_numero.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_numero.Name = "di_numero"
      Me.di_numero.NTSRepositoryComboBox = Nothing
      Me.di_numero.NTSRepositoryItemCheck = Nothing
      Me.di_numero.NTSRepositoryItemMemo = Nothing
      Me.di_numero.NTSRepositoryItemText = Nothing
      Me.di_numero.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_numero.OptionsFilter.AllowFilter = False
      Me.di_numero.Visible = True
      Me.di_numero.VisibleIndex = 1
      Me.di_numero.Width = 70
      '
      'di_dataemis
      '
      Me.di_dataemis.AppearanceCell.Options.UseBackColor = True
      Me.di_dataemis.AppearanceCell.Options.UseTextOptions = True
      Me.di_dataemis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_dataemis.Caption = "Data emiss. lettera"
      Me.di_dataemis.Enabled = True
      Me.di_dataemis.FieldName = "di_dataemis"
      Me.di_dataemis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_dataemis.Name = "di_dataemis"
      Me.di_dataemis.NTSRepositoryComboBox = Nothing
      Me.di_dataemis.NTSRepositoryItemCheck = Nothing
      Me.di_dataemis.NTSRepositoryItemMemo = Nothing
      Me.di_dataemis.NTSRepositoryItemText = Nothing
      Me.di_dataemis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_dataemis.OptionsFilter.AllowFilter = False
      Me.di_dataemis.Visible = True
      Me.di_dataemis.VisibleIndex = 2
      Me.di_dataemis.Width = 70
      '
      'di_datainval
      '
      Me.di_datainval.AppearanceCell.Options.UseBackColor = True
      Me.di_datainval.AppearanceCell.Options.UseTextOptions = True
      Me.di_datainval.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_datainval.Caption = "Data inizio val."
      Me.di_datainval.Enabled = True
      Me.di_datainval.FieldName = "di_datainval"
      Me.di_datainval.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_datainval.Name = "di_datainval"
      Me.di_datainval.NTSRepositoryComboBox = Nothing
      Me.di_datainval.NTSRepositoryItemCheck = Nothing
      Me.di_datainval.NTSRepositoryItemMemo = Nothing
      Me.di_datainval.NTSRepositoryItemText = Nothing
      Me.di_datainval.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_datainval.OptionsFilter.AllowFilter = False
      Me.di_datainval.Visible = True
      Me.di_datainval.VisibleIndex = 3
      '
      'di_datascad
      '
      Me.di_datascad.AppearanceCell.Options.UseBackColor = True
      Me.di_datascad.AppearanceCell.Options.UseTextOptions = True
      Me.di_datascad.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_datascad.Caption = "Data scad. lettera"
      Me.di_datascad.Enabled = True
      Me.di_datascad.FieldName = "di_datascad"
      Me.di_datascad.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_datascad.Name = "di_datascad"
      Me.di_datascad.NTSRepositoryComboBox = Nothing
      Me.di_datascad.NTSRepositoryItemCheck = Nothing
      Me.di_datascad.NTSRepositoryItemMemo = Nothing
      Me.di_datascad.NTSRepositoryItemText = Nothing
      Me.di_datascad.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_datascad.OptionsFilter.AllowFilter = False
      Me.di_datascad.Visible = True
      Me.di_datascad.VisibleIndex = 4
      Me.di_datascad.Width = 70
      '
      'di_revocata
      '
      Me.di_revocata.AppearanceCell.Options.UseBackColor = True
      Me.di_revocata.AppearanceCell.Options.UseTextOptions = True
      Me.di_revocata.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_revocata.Caption = "Revocata"
      Me.di_revocata.Enabled = True
      Me.di_revocata.FieldName = "di_revocata"
      Me.di_revocata.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_revocata.Name = "di_revocata"
      Me.di_revocata.NTSRepositoryComboBox = Nothing
      Me.di_revocata.NTSRepositoryItemCheck = Nothing
      Me.di_revocata.NTSRepositoryItemMemo = Nothing
      Me.di_revocata.NTSRepositoryItemText = Nothing
      Me.di_revocata.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_revocata.OptionsFilter.AllowFilter = False
      Me.di_revocata.Visible = True
      Me.di_revocata.VisibleIndex = 5
      Me.di_revocata.Width = 70
      '
      'di_datarevoca
      '
      Me.di_datarevoca.AppearanceCell.Options.UseBackColor = True
      Me.di_datarevoca.AppearanceCell.Options.UseTextOptions = True
      Me.di_datarevoca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_datarevoca.Caption = "Data revoca"
      Me.di_datarevoca.Enabled = True
      Me.di_datarevoca.FieldName = "di_datarevoca"
      Me.di_datarevoca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_datarevoca.Name = "di_datarevoca"
      Me.di_datarevoca.NTSRepositoryComboBox = Nothing
      Me.di_datarevoca.NTSRepositoryItemCheck = Nothing
      Me.di_datarevoca.NTSRepositoryItemMemo = Nothing
      Me.di_datarevoca.NTSRepositoryItemText = Nothing
      Me.di_datarevoca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_datarevoca.OptionsFilter.AllowFilter = False
      Me.di_datarevoca.Visible = True
      Me.di_datarevoca.VisibleIndex = 6
      Me.di_datarevoca.Width = 70
      '
      'di_conto
      '
      Me.di_conto.AppearanceCell.Options.UseBackColor = True
      Me.di_conto.AppearanceCell.Options.UseTextOptions = True
      Me.di_conto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_conto.Caption = "Cod. Soggetto"
      Me.di_conto.Enabled = True
      Me.di_conto.FieldName = "di_conto"
      Me.di_conto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_conto.Name = "di_conto"
      Me.di_conto.NTSRepositoryComboBox = Nothing
      Me.di_conto.NTSRepositoryItemCheck = Nothing
      Me.di_conto.NTSRepositoryItemMemo = Nothing
      Me.di_conto.NTSRepositoryItemText = Nothing
      Me.di_conto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_conto.OptionsFilter.AllowFilter = False
      Me.di_conto.Visible = True
      Me.di_conto.VisibleIndex = 7
      Me.di_conto.Width = 70
      '
      'xx_conto
      '
      Me.xx_conto.AppearanceCell.Options.UseBackColor = True
      Me.xx_conto.AppearanceCell.Options.UseTextOptions = True
      Me.xx_conto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.xx_conto.Caption = "Rag. Soc. Soggetto"
      Me.xx_conto.Enabled = False
      Me.xx_conto.FieldName = "xx_conto"
      Me.xx_conto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.xx_conto.Name = "xx_conto"
      Me.xx_conto.NTSRepositoryComboBox = Nothing
      Me.xx_conto.NTSRepositoryItemCheck = Nothing
      Me.xx_conto.NTSRepositoryItemMemo = Nothing
      Me.xx_conto.NTSRepositoryItemText = Nothing
      Me.xx_conto.OptionsColumn.AllowEdit = False
      Me.xx_conto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.xx_conto.OptionsColumn.ReadOnly = True
      Me.xx_conto.OptionsFilter.AllowFilter = False
      Me.xx_conto.Visible = True
      Me.xx_conto.VisibleIndex = 8
      '
      'xx_pariva
      '
      Me.xx_pariva.AppearanceCell.Options.UseBackColor = True
      Me.xx_pariva.AppearanceCell.Options.UseTextOptions = True
      Me.xx_pariva.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.xx_pariva.Caption = "Partita IVA"
      Me.xx_pariva.Enabled = False
      Me.xx_pariva.FieldName = "xx_pariva"
      Me.xx_pariva.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.xx_pariva.Name = "xx_pariva"
      Me.xx_pariva.NTSRepositoryComboBox = Nothing
      Me.xx_pariva.NTSRepositoryItemCheck = Nothing
      Me.xx_pariva.NTSRepositoryItemMemo = Nothing
      Me.xx_pariva.NTSRepositoryItemText = Nothing
      Me.xx_pariva.OptionsColumn.AllowEdit = False
      Me.xx_pariva.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.xx_pariva.OptionsColumn.ReadOnly = True
      Me.xx_pariva.OptionsFilter.AllowFilter = False
      Me.xx_pariva.Visible = True
      Me.xx_pariva.VisibleIndex = 9
      '
      'xx_tpsogiva
      '
      Me.xx_tpsogiva.AppearanceCell.Options.UseBackColor = True
      Me.xx_tpsogiva.AppearanceCell.Options.UseTextOptions = True
      Me.xx_tpsogiva.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.xx_tpsogiva.Caption = "Dogana"
      Me.xx_tpsogiva.Enabled = False
      Me.xx_tpsogiva.FieldName = "xx_tpsogiva"
      Me.xx_tpsogiva.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.xx_tpsogiva.Name = "xx_tpsogiva"
      Me.xx_tpsogiva.NTSRepositoryComboBox = Nothing
      Me.xx_tpsogiva.NTSRepositoryItemCheck = Nothing
      Me.xx_tpsogiva.NTSRepositoryItemMemo = Nothing
      Me.xx_tpsogiva.NTSRepositoryItemText = Nothing
      Me.xx_tpsogiva.OptionsColumn.AllowEdit = False
      Me.xx_tpsogiva.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.xx_tpsogiva.OptionsColumn.ReadOnly = True
      Me.xx_tpsogiva.OptionsFilter.AllowFilter = False
      Me.xx_tpsogiva.Visible = True
      Me.xx_tpsogiva.VisibleIndex = 10
      '
      'di_tipodich
      '
      Me.di_tipodich.AppearanceCell.Options.UseBackColor = True
      Me.di_tipodich.AppearanceCell.Options.UseTextOptions = True
      Me.di_tipodich.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_tipodich.Caption = "Tipo Dich."
      Me.di_tipodich.Enabled = True
      Me.di_tipodich.FieldName = "di_tipodich"
      Me.di_tipodich.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_tipodich.Name = "di_tipodich"
      Me.di_tipodich.NTSRepositoryComboBox = Nothing
      Me.di_tipodich.NTSRepositoryItemCheck = Nothing
      Me.di_tipodich.NTSRepositoryItemMemo = Nothing
      Me.di_tipodich.NTSRepositoryItemText = Nothing
      Me.di_tipodich.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_tipodich.OptionsFilter.AllowFilter = False
      Me.di_tipodich.Visible = True
      Me.di_tipodich.VisibleIndex = 11
      Me.di_tipodich.Width = 70
      '
      'di_desmerce
      '
      Me.di_desmerce.AppearanceCell.Options.UseBackColor = True
      Me.di_desmerce.AppearanceCell.Options.UseTextOptions = True
      Me.di_desmerce.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_desmerce.Caption = "Descrizione merce"
      Me.di_desmerce.Enabled = True
      Me.di_desmerce.FieldName = "di_desmerce"
      Me.di_desmerce.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_desmerce.Name = "di_desmerce"
      Me.di_desmerce.NTSRepositoryComboBox = Nothing
      Me.di_desmerce.NTSRepositoryItemCheck = Nothing
      Me.di_desmerce.NTSRepositoryItemMemo = Nothing
      Me.di_desmerce.NTSRepositoryItemText = Nothing
      Me.di_desmerce.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_desmerce.OptionsFilter.AllowFilter = False
      Me.di_desmerce.Visible = True
      Me.di_desmerce.VisibleIndex = 12
      '
      'di_desope
      '
      Me.di_desope.AppearanceCell.Options.UseBackColor = True
      Me.di_desope.AppearanceCell.Options.UseTextOptions = True
      Me.di_desope.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_desope.Caption = "Descr. operazione"
      Me.di_desope.Enabled = True
      Me.di_desope.FieldName = "di_desope"
      Me.di_desope.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_desope.Name = "di_desope"
      Me.di_desope.NTSRepositoryComboBox = Nothing
      Me.di_desope.NTSRepositoryItemCheck = Nothing
      Me.di_desope.NTSRepositoryItemMemo = Nothing
      Me.di_desope.NTSRepositoryItemText = Nothing
      Me.di_desope.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_desope.OptionsFilter.AllowFilter = False
      Me.di_desope.Visible = True
      Me.di_desope.VisibleIndex = 13
      Me.di_desope.Width = 70
      '
      'di_chiusa
      '
      Me.di_chiusa.AppearanceCell.Options.UseBackColor = True
      Me.di_chiusa.AppearanceCell.Options.UseTextOptions = True
      Me.di_chiusa.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_chiusa.Caption = "Chiusa"
      Me.di_chiusa.Enabled = True
      Me.di_chiusa.FieldName = "di_chiusa"
      Me.di_chiusa.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_chiusa.Name = "di_chiusa"
      Me.di_chiusa.NTSRepositoryComboBox = Nothing
      Me.di_chiusa.NTSRepositoryItemCheck = Nothing
      Me.di_chiusa.NTSRepositoryItemMemo = Nothing
      Me.di_chiusa.NTSRepositoryItemText = Nothing
      Me.di_chiusa.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_chiusa.OptionsFilter.AllowFilter = False
      Me.di_chiusa.Visible = True
      Me.di_chiusa.VisibleIndex = 14
      '
      'di_impmaxplaf
      '
      Me.di_impmaxplaf.AppearanceCell.Options.UseBackColor = True
      Me.di_impmaxplaf.AppearanceCell.Options.UseTextOptions = True
      Me.di_impmaxplaf.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_impmaxplaf.Caption = "Importo massimo"
      Me.di_impmaxplaf.Enabled = True
      Me.di_impmaxplaf.FieldName = "di_impmaxplaf"
      Me.di_impmaxplaf.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_impmaxplaf.Name = "di_impmaxplaf"
      Me.di_impmaxplaf.NTSRepositoryComboBox = Nothing
      Me.di_impmaxplaf.NTSRepositoryItemCheck = Nothing
      Me.di_impmaxplaf.NTSRepositoryItemMemo = Nothing
      Me.di_impmaxplaf.NTSRepositoryItemText = Nothing
      Me.di_impmaxplaf.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_impmaxplaf.OptionsFilter.AllowFilter = False
      Me.di_impmaxplaf.Visible = True
      Me.di_impmaxplaf.VisibleIndex = 15
      '
      'di_clinum
      '
      Me.di_clinum.AppearanceCell.Options.UseBackColor = True
      Me.di_clinum.AppearanceCell.Options.UseTextOptions = True
      Me.di_clinum.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_clinum.Caption = "Num. Dich. Cliente"
      Me.di_clinum.Enabled = True
      Me.di_clinum.FieldName = "di_clinum"
      Me.di_clinum.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_clinum.Name = "di_clinum"
      Me.di_clinum.NTSRepositoryComboBox = Nothing
      Me.di_clinum.NTSRepositoryItemCheck = Nothing
      Me.di_clinum.NTSRepositoryItemMemo = Nothing
      Me.di_clinum.NTSRepositoryItemText = Nothing
      Me.di_clinum.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_clinum.OptionsFilter.AllowFilter = False
      Me.di_clinum.Visible = True
      Me.di_clinum.VisibleIndex = 16
      Me.di_clinum.Width = 70
      '
      'di_clidata
      '
      Me.di_clidata.AppearanceCell.Options.UseBackColor = True
      Me.di_clidata.AppearanceCell.Options.UseTextOptions = True
      Me.di_clidata.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_clidata.Caption = "Data Dich. Cliente"
      Me.di_clidata.Enabled = True
      Me.di_clidata.FieldName = "di_clidata"
      Me.di_clidata.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_clidata.Name = "di_clidata"
      Me.di_clidata.NTSRepositoryComboBox = Nothing
      Me.di_clidata.NTSRepositoryItemCheck = Nothing
      Me.di_clidata.NTSRepositoryItemMemo = Nothing
      Me.di_clidata.NTSRepositoryItemText = Nothing
      Me.di_clidata.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_clidata.OptionsFilter.AllowFilter = False
      Me.di_clidata.Visible = True
      Me.di_clidata.VisibleIndex = 17
      '
      'di_integr
      '
      Me.di_integr.AppearanceCell.Options.UseBackColor = True
      Me.di_integr.AppearanceCell.Options.UseTextOptions = True
      Me.di_integr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_integr.Caption = "Integr."
      Me.di_integr.Enabled = True
      Me.di_integr.FieldName = "di_integr"
      Me.di_integr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_integr.Name = "di_integr"
      Me.di_integr.NTSRepositoryComboBox = Nothing
      Me.di_integr.NTSRepositoryItemCheck = Nothing
      Me.di_integr.NTSRepositoryItemMemo = Nothing
      Me.di_integr.NTSRepositoryItemText = Nothing
      Me.di_integr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_integr.OptionsFilter.AllowFilter = False
      Me.di_integr.Visible = True
      Me.di_integr.VisibleIndex = 18
      '
      'di_statustel
      '
      Me.di_statustel.AppearanceCell.Options.UseBackColor = True
      Me.di_statustel.AppearanceCell.Options.UseTextOptions = True
      Me.di_statustel.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_statustel.Caption = "Status telematico"
      Me.di_statustel.Enabled = True
      Me.di_statustel.FieldName = "di_statustel"
      Me.di_statustel.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_statustel.Name = "di_statustel"
      Me.di_statustel.NTSRepositoryComboBox = Nothing
      Me.di_statustel.NTSRepositoryItemCheck = Nothing
      Me.di_statustel.NTSRepositoryItemMemo = Nothing
      Me.di_statustel.NTSRepositoryItemText = Nothing
      Me.di_statustel.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_statustel.OptionsFilter.AllowFilter = False
      Me.di_statustel.Visible = True
      Me.di_statustel.VisibleIndex = 19
      '
      'di_idtel
      '
      Me.di_idtel.AppearanceCell.Options.UseBackColor = True
      Me.di_idtel.AppearanceCell.Options.UseTextOptions = True
      Me.di_idtel.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_idtel.Caption = "Id. invio interno"
      Me.di_idtel.Enabled = False
      Me.di_idtel.FieldName = "di_idtel"
      Me.di_idtel.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_idtel.Name = "di_idtel"
      Me.di_idtel.NTSRepositoryComboBox = Nothing
      Me.di_idtel.NTSRepositoryItemCheck = Nothing
      Me.di_idtel.NTSRepositoryItemMemo = Nothing
      Me.di_idtel.NTSRepositoryItemText = Nothing
      Me.di_idtel.OptionsColumn.AllowEdit = False
      Me.di_idtel.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_idtel.OptionsColumn.ReadOnly = True
      Me.di_idtel.OptionsFilter.AllowFilter = False
      Me.di_idtel.Visible = True
      Me.di_idtel.VisibleIndex = 20
      '
      'di_prottel
      '
      Me.di_prottel.AppearanceCell.Options.UseBackColor = True
      Me.di_prottel.AppearanceCell.Options.UseTextOptions = True
      Me.di_prottel.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_prottel.Caption = "Prot. invio telematico"
      Me.di_prottel.Enabled = True
      Me.di_prottel.FieldName = "di_prottel"
      Me.di_prottel.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_prottel.Name = "di_prottel"
      Me.di_prottel.NTSRepositoryComboBox = Nothing
      Me.di_prottel.NTSRepositoryItemCheck = Nothing
      Me.di_prottel.NTSRepositoryItemMemo = Nothing
      Me.di_prottel.NTSRepositoryItemText = Nothing
      Me.di_prottel.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_prottel.OptionsFilter.AllowFilter = False
      Me.di_prottel.Visible = True
      Me.di_prottel.VisibleIndex = 21
      '
      'xx_filedic
      '
      Me.xx_filedic.AppearanceCell.Options.UseBackColor = True
      Me.xx_filedic.AppearanceCell.Options.UseTextOptions = True
      Me.xx_filedic.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.xx_filedic.Caption = "File"
      Me.xx_filedic.Enabled = False
      Me.xx_filedic.FieldName = "xx_filedic"
      Me.xx_filedic.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.xx_filedic.Name = "xx_filedic"
      Me.xx_filedic.NTSRepositoryComboBox = Nothing
      Me.xx_filedic.NTSRepositoryItemCheck = Nothing
      Me.xx_filedic.NTSRepositoryItemMemo = Nothing
      Me.xx_filedic.NTSRepositoryItemText = Nothing
      Me.xx_filedic.OptionsColumn.AllowEdit = False
      Me.xx_filedic.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.xx_filedic.OptionsColumn.ReadOnly = True
      Me.xx_filedic.OptionsFilter.AllowFilter = False
      '
      'di_filedic
      '
      Me.di_filedic.AppearanceCell.Options.UseBackColor = True
      Me.di_filedic.AppearanceCell.Options.UseTextOptions = True
      Me.di_filedic.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_filedic.Caption = "File dichiarazione"
      Me.di_filedic.Enabled = True
      Me.di_filedic.FieldName = "di_filedic"
      Me.di_filedic.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_filedic.Name = "di_filedic"
      Me.di_filedic.NTSRepositoryComboBox = Nothing
      Me.di_filedic.NTSRepositoryItemCheck = Nothing
      Me.di_filedic.NTSRepositoryItemMemo = Nothing
      Me.di_filedic.NTSRepositoryItemText = Nothing
      Me.di_filedic.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_filedic.OptionsFilter.AllowFilter = False
      Me.di_filedic.Visible = True
      Me.di_filedic.VisibleIndex = 22
      '
      'di_rictel
      '
      Me.di_rictel.AppearanceCell.Options.UseBackColor = True
      Me.di_rictel.AppearanceCell.Options.UseTextOptions = True
      Me.di_rictel.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
      Me.di_rictel.Caption = "File ricevuta telematico"
      Me.di_rictel.Enabled = True
      Me.di_rictel.FieldName = "di_rictel"
      Me.di_rictel.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
      Me.di_rictel.Name = "di_rictel"
      Me.di_rictel.NTSRepositoryComboBox = Nothing
      Me.di_rictel.NTSRepositoryItemCheck = Nothing
      Me.di_rictel.NTSRepositoryItemMemo = Nothing
      Me.di_rictel.NTSRepositoryItemText = Nothing
      Me.di_rictel.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
      Me.di_rictel.OptionsFilter.AllowFilter = False
      Me.di_rictel.Visible = True
      Me.di_rictel.VisibleIndex = 23
      '
      'fmTipo
      '
      Me.fmTipo.AllowDrop = True
      Me.fmTipo.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.fmTipo.Appearance.Options.UseBackColor = True
      Me.fmTipo.Controls.Add(Me.opFornitore)
      Me.fmTipo.Controls.Add(Me.opCliente)
      Me.fmTipo.Cursor = System.Windows.Forms.Cursors.No
      Me.fmTipo.Enabled = False
      Me.fmTipo.Location = New System.Drawing.Point(5, 34)
      Me.fmTipo.Name = "fmTipo"
      Me.fmTipo.Size = New System.Drawing.Size(153, 50)
      Me.fmTipo.TabIndex = 7
      Me.fmTipo.Text = "Tipo soggetto"
      '
      'opFornitore
      '
      Me.opFornitore.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.opFornitore.EditValue = CType(True, Object)
      Me.opFornitore.Enabled = False
      Me.opFornitore.Location = New System.Drawing.Point(82, 24)
      Me.opFornitore.Name = "opFornitore"
      Me.opFornitore.NTSCheckValue = "S"
      Me.opFornitore.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.opFornitore.Properties.Appearance.Options.UseBackColor = True
      Me.opFornitore.Properties.AutoHeight = False
      Me.opFornitore.Properties.Caption = "Fornitore"
      Me.opFornitore.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
      Me.opFornitore.Size = New System.Drawing.Size(69, 19)
      Me.opFornitore.TabIndex = 2
      '
      'opCliente
      '
      Me.opCliente.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.opCliente.Enabled = False
      Me.opCliente.Location = New System.Drawing.Point(5, 24)
      Me.opCliente.Name = "opCliente"
      Me.opCliente.NTSCheckValue = "S"
      Me.opCliente.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.opCliente.Properties.Appearance.Options.UseBackColor = True
      Me.opCliente.Properties.AutoHeight = False
      Me.opCliente.Properties.Caption = "Cliente"
      Me.opCliente.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
      Me.opCliente.Size = New System.Drawing.Size(71, 19)
      Me.opCliente.TabIndex = 0
      '
      'fmFiltri
      '
      Me.fmFiltri.AllowDrop = True
      Me.fmFiltri.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.fmFiltri.Appearance.Options.UseBackColor = True
      Me.fmFiltri.Controls.Add(Me.fmTelematico)
      Me.fmFiltri.Controls.Add(Me.fmAnno)
      Me.fmFiltri.Controls.Add(Me.fmTipo)
      Me.fmFiltri.Cursor = System.Windows.Forms.Cursors.Default
      Me.fmFiltri.Dock = System.Windows.Forms.DockStyle.Top
      Me.fmFiltri.Location = New System.Drawing.Point(0, 30)
      Me.fmFiltri.Name = "fmFiltri"
      Me.fmFiltri.Size = New System.Drawing.Size(667, 107)
      Me.fmFiltri.TabIndex = 14
      Me.fmFiltri.Text = "Riepilogo filtri utilizzati in apertura:"
      '
      'fmTelematico
      '
      Me.fmTelematico.AllowDrop = True
      Me.fmTelematico.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.fmTelematico.Appearance.Options.UseBackColor = True
      Me.fmTelematico.Controls.Add(Me.fmIntegr)
      Me.fmTelematico.Controls.Add(Me.lbDesidinvio)
      Me.fmTelematico.Controls.Add(Me.cbStato)
      Me.fmTelematico.Controls.Add(Me.lbStatotel)
      Me.fmTelematico.Controls.Add(Me.edIdinvio)
      Me.fmTelematico.Controls.Add(Me.lbIdinvio)
      Me.fmTelematico.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.fmTelematico.Enabled = False
      Me.fmTelematico.Location = New System.Drawing.Point(251, 23)
      Me.fmTelematico.Name = "fmTelematico"
      Me.fmTelematico.Size = New System.Drawing.Size(411, 77)
      Me.fmTelematico.TabIndex = 18
      Me.fmTelematico.Text = "Dati per telematico:"
      Me.fmTelematico.UseWaitCursor = True
      '
      'fmIntegr
      '
      Me.fmIntegr.AllowDrop = True
      Me.fmIntegr.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.fmIntegr.Appearance.Options.UseBackColor = True
      Me.fmIntegr.Controls.Add(Me.opTutte)
      Me.fmIntegr.Controls.Add(Me.opInt)
      Me.fmIntegr.Controls.Add(Me.opNoint)
      Me.fmIntegr.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.fmIntegr.Location = New System.Drawing.Point(10, 49)
      Me.fmIntegr.Name = "fmIntegr"
      Me.fmIntegr.ShowCaption = False
      Me.fmIntegr.Size = New System.Drawing.Size(391, 23)
      Me.fmIntegr.TabIndex = 519
      Me.fmIntegr.UseWaitCursor = True
      '
      'opTutte
      '
      Me.opTutte.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.opTutte.EditValue = CType(True, Object)
      Me.opTutte.Enabled = False
      Me.opTutte.Location = New System.Drawing.Point(206, 2)
      Me.opTutte.Name = "opTutte"
      Me.opTutte.NTSCheckValue = "S"
      Me.opTutte.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.opTutte.Properties.Appearance.Options.UseBackColor = True
      Me.opTutte.Properties.AutoHeight = False
      Me.opTutte.Properties.Caption = "entrambe"
      Me.opTutte.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
      Me.opTutte.Size = New System.Drawing.Size(93, 19)
      Me.opTutte.TabIndex = 3
      Me.opTutte.UseWaitCursor = True
      '
      'opInt
      '
      Me.opInt.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.opInt.Enabled = False
      Me.opInt.Location = New System.Drawing.Point(112, 2)
      Me.opInt.Name = "opInt"
      Me.opInt.NTSCheckValue = "S"
      Me.opInt.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.opInt.Properties.Appearance.Options.UseBackColor = True
      Me.opInt.Properties.AutoHeight = False
      Me.opInt.Properties.Caption = "integrativa"
      Me.opInt.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
      Me.opInt.Size = New System.Drawing.Size(93, 19)
      Me.opInt.TabIndex = 2
      Me.opInt.UseWaitCursor = True
      '
      'opNoint
      '
      Me.opNoint.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.opNoint.Enabled = False
      Me.opNoint.Location = New System.Drawing.Point(5, 2)
      Me.opNoint.Name = "opNoint"
      Me.opNoint.NTSCheckValue = "S"
      Me.opNoint.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.opNoint.Properties.Appearance.Options.UseBackColor = True
      Me.opNoint.Properties.AutoHeight = False
      Me.opNoint.Properties.Caption = "non integrativa"
      Me.opNoint.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
      Me.opNoint.Size = New System.Drawing.Size(96, 17)
      Me.opNoint.TabIndex = 0
      Me.opNoint.UseWaitCursor = True
      '
      'lbDesidinvio
      '
      Me.lbDesidinvio.AutoSize = True
      Me.lbDesidinvio.BackColor = System.Drawing.Color.Transparent
      Me.lbDesidinvio.Location = New System.Drawing.Point(352, 26)
      Me.lbDesidinvio.Name = "lbDesidinvio"
      Me.lbDesidinvio.NTSDbField = ""
      Me.lbDesidinvio.Size = New System.Drawing.Size(49, 13)
      Me.lbDesidinvio.TabIndex = 518
      Me.lbDesidinvio.Text = "(0=tutti)"
      Me.lbDesidinvio.Tooltip = ""
      Me.lbDesidinvio.UseMnemonic = False
      Me.lbDesidinvio.UseWaitCursor = True
      '
      'cbStato
      '
      Me.cbStato.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.cbStato.DataSource = Nothing
      Me.cbStato.DisplayMember = ""
      Me.cbStato.Enabled = False
      Me.cbStato.Location = New System.Drawing.Point(75, 23)
      Me.cbStato.Name = "cbStato"
      Me.cbStato.NTSDbField = ""
      Me.cbStato.Properties.AutoHeight = False
      Me.cbStato.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
      Me.cbStato.Properties.DropDownRows = 30
      Me.cbStato.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
      Me.cbStato.SelectedValue = ""
      Me.cbStato.Size = New System.Drawing.Size(132, 20)
      Me.cbStato.TabIndex = 517
      Me.cbStato.UseWaitCursor = True
      Me.cbStato.ValueMember = ""
      '
      'lbStatotel
      '
      Me.lbStatotel.AutoSize = True
      Me.lbStatotel.BackColor = System.Drawing.Color.Transparent
      Me.lbStatotel.Location = New System.Drawing.Point(7, 26)
      Me.lbStatotel.Name = "lbStatotel"
      Me.lbStatotel.NTSDbField = ""
      Me.lbStatotel.Size = New System.Drawing.Size(58, 13)
      Me.lbStatotel.TabIndex = 516
      Me.lbStatotel.Text = "Stato invio"
      Me.lbStatotel.Tooltip = ""
      Me.lbStatotel.UseMnemonic = False
      Me.lbStatotel.UseWaitCursor = True
      '
      'edIdinvio
      '
      Me.edIdinvio.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.edIdinvio.EditValue = "0"
      Me.edIdinvio.Enabled = False
      Me.edIdinvio.Location = New System.Drawing.Point(281, 23)
      Me.edIdinvio.Name = "edIdinvio"
      Me.edIdinvio.NTSDbField = ""
      Me.edIdinvio.NTSFormat = "0"
      Me.edIdinvio.NTSForzaVisZoom = False
      Me.edIdinvio.NTSOldValue = "0"
      Me.edIdinvio.Properties.Appearance.Options.UseTextOptions = True
      Me.edIdinvio.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
      Me.edIdinvio.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
      Me.edIdinvio.Properties.AppearanceDisabled.Options.UseForeColor = True
      Me.edIdinvio.Properties.AutoHeight = False
      Me.edIdinvio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
      Me.edIdinvio.Properties.MaxLength = 65536
      Me.edIdinvio.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.edIdinvio.Size = New System.Drawing.Size(65, 20)
      Me.edIdinvio.TabIndex = 16
      Me.edIdinvio.UseWaitCursor = True
      '
      'lbIdinvio
      '
      Me.lbIdinvio.AutoSize = True
      Me.lbIdinvio.BackColor = System.Drawing.Color.Transparent
      Me.lbIdinvio.Location = New System.Drawing.Point(226, 26)
      Me.lbIdinvio.Name = "lbIdinvio"
      Me.lbIdinvio.NTSDbField = ""
      Me.lbIdinvio.Size = New System.Drawing.Size(49, 13)
      Me.lbIdinvio.TabIndex = 15
      Me.lbIdinvio.Text = "Id. invio "
      Me.lbIdinvio.Tooltip = ""
      Me.lbIdinvio.UseMnemonic = False
      Me.lbIdinvio.UseWaitCursor = True
      '
      'fmAnno
      '
      Me.fmAnno.AllowDrop = True
      Me.fmAnno.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.fmAnno.Appearance.Options.UseBackColor = True
      Me.fmAnno.Controls.Add(Me.edAnno)
      Me.fmAnno.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.fmAnno.Enabled = False
      Me.fmAnno.Location = New System.Drawing.Point(164, 34)
      Me.fmAnno.Name = "fmAnno"
      Me.fmAnno.Size = New System.Drawing.Size(81, 50)
      Me.fmAnno.TabIndex = 14
      Me.fmAnno.Text = "Anno"
      Me.fmAnno.UseWaitCursor = True
      '
      'edAnno
      '
      Me.edAnno.Cursor = System.Windows.Forms.Cursors.WaitCursor
      Me.edAnno.EditValue = "1900"
      Me.edAnno.Enabled = False
      Me.edAnno.Location = New System.Drawing.Point(8, 23)
      Me.edAnno.Name = "edAnno"
      Me.edAnno.NTSDbField = ""
      Me.edAnno.NTSFormat = "0"
      Me.edAnno.NTSForzaVisZoom = False
      Me.edAnno.NTSOldValue = "1900"
      Me.edAnno.Properties.Appearance.Options.UseTextOptions = True
      Me.edAnno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
      Me.edAnno.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
      Me.edAnno.Properties.AppearanceDisabled.Options.UseForeColor = True
      Me.edAnno.Properties.AutoHeight = False
      Me.edAnno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
      Me.edAnno.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.edAnno.Size = New System.Drawing.Size(62, 20)
      Me.edAnno.TabIndex = 14
      Me.edAnno.UseWaitCursor = True
      '
      'pnGrid
      '
      Me.pnGrid.AllowDrop = True
      Me.pnGrid.Appearance.BackColor = System.Drawing.Color.Transparent
      Me.pnGrid.Appearance.Options.UseBackColor = True
      Me.pnGrid.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
      Me.pnGrid.Controls.Add(Me.grDich)
      Me.pnGrid.Cursor = System.Windows.Forms.Cursors.Default
      Me.pnGrid.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pnGrid.Location = New System.Drawing.Point(0, 137)
      Me.pnGrid.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
      Me.pnGrid.LookAndFeel.UseDefaultLookAndFeel = False
      Me.pnGrid.Name = "pnGrid"
      Me.pnGrid.NTSActiveTrasparency = True
      Me.pnGrid.Size = New System.Drawing.Size(667, 322)
      Me.pnGrid.TabIndex = 15
      Me.pnGrid.Text = "NtsPanel1"
      '
      'FRMDIGEDI
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.ClientSize = New System.Drawing.Size(667, 459)
      Me.Controls.Add(Me.pnGrid)
      Me.Controls.Add(Me.fmFiltri)
      Me.Controls.Add(Me.barDockControlLeft)
      Me.Controls.Add(Me.barDockControlRight)
      Me.Controls.Add(Me.barDockControlBottom)
      Me.Controls.Add(Me.barDockControlTop)
      Me.Cursor = System.Windows.Forms.Cursors.Default
      Me.Name = "FRMDIGEDI"
      Me.NTSLastControlFocussed = Me.grDich
      Me.Text = "GESTIONE DICHIARAZIONI D'INTENTO"
      CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.grDich, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.grvDich, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.fmTipo, System.ComponentModel.ISupportInitialize).EndInit()
      Me.fmTipo.ResumeLayout(False)
      Me.fmTipo.PerformLayout()
      CType(Me.opFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.opCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.fmFiltri, System.ComponentModel.ISupportInitialize).EndInit()
      Me.fmFiltri.ResumeLayout(False)
      CType(Me.fmTelematico, System.ComponentModel.ISupportInitialize).EndInit()
      Me.fmTelematico.ResumeLayout(False)
      Me.fmTelematico.PerformLayout()
      CType(Me.fmIntegr, System.ComponentModel.ISupportInitialize).EndInit()
      Me.fmIntegr.ResumeLayout(False)
      Me.fmIntegr.PerformLayout()
      CType(Me.opTutte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.opInt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.opNoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cbStato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.edIdinvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.fmAnno, System.ComponentModel.ISupportInitialize).EndInit()
      Me.fmAnno.ResumeLayout(False)
      CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.pnGrid, System.ComponentModel.ISupportInitialize).EndInit()
      Me.pnGrid.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub

End Class
