Partial Class FRMDIMODI
    Inherits SytaVan.FRM__CHIL

#Region "Codice generato da Progettazione Windows Form"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public WithEvents NtsBarManager1 As SytaVan.NTSBarManager
    Public WithEvents tlbMain As SytaVan.NTSBar
    Public WithEvents tlbApriMov As SytaVan.NTSBarButtonItem
    Public WithEvents tlbFlusso As SytaVan.NTSBarButtonItem
    Public WithEvents tlbGuida As SytaVan.NTSBarButtonItem
    Public WithEvents tlbEsci As SytaVan.NTSBarButtonItem
    Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Public WithEvents pnTop As SytaVan.NTSPanel
    Public WithEvents pnFill As SytaVan.NTSPanel
    Public WithEvents pnGri1 As SytaVan.NTSPanel
    Public WithEvents pnGri2 As SytaVan.NTSPanel
    Public WithEvents spCenter As SytaVan.NTSSplitter
    Public WithEvents fmDich As SytaVan.NTSGroupBox
    Public WithEvents fmMaga As SytaVan.NTSGroupBox
    Public WithEvents fmCont As SytaVan.NTSGroupBox
    Public WithEvents grDich As SytaVan.NTSGrid
    Public WithEvents grvDich As SytaVan.NTSGridView
    Public WithEvents di_tipo As SytaVan.NTSGridColumn
    Public WithEvents di_anno As SytaVan.NTSGridColumn
    Public WithEvents di_numero As SytaVan.NTSGridColumn
    Public WithEvents di_dataemis As SytaVan.NTSGridColumn
    Public WithEvents di_datainval As SytaVan.NTSGridColumn
    Public WithEvents di_datascad As SytaVan.NTSGridColumn
    Public WithEvents di_conto As SytaVan.NTSGridColumn
    Public WithEvents xx_conto As SytaVan.NTSGridColumn
    Public WithEvents di_tipodich As SytaVan.NTSGridColumn
    Public WithEvents di_impmaxplaf As SytaVan.NTSGridColumn
    Public WithEvents xx_impeva As SytaVan.NTSGridColumn
    Public WithEvents xx_impres As SytaVan.NTSGridColumn
    Public WithEvents grPrin As SytaVan.NTSGrid
    Public WithEvents grvPrin As SytaVan.NTSGridView
    Public WithEvents ckTutti As SytaVan.NTSCheckBox
    Public WithEvents pn_datreg As SytaVan.NTSGridColumn
    Public WithEvents pn_numreg As SytaVan.NTSGridColumn
    Public WithEvents pn_riga As SytaVan.NTSGridColumn
    Public WithEvents pn_descauc As SytaVan.NTSGridColumn
    Public WithEvents pn_descr As SytaVan.NTSGridColumn
    Public WithEvents xx_desriga As SytaVan.NTSGridColumn
    Public WithEvents pn_codiva As SytaVan.NTSGridColumn
    Public WithEvents xx_desciva As SytaVan.NTSGridColumn
    Public WithEvents pn_imponib As SytaVan.NTSGridColumn
    Public WithEvents xx_imponib As SytaVan.NTSGridColumn
    Public WithEvents grTest As SytaVan.NTSGrid
    Public WithEvents grvTest As SytaVan.NTSGridView
    Public WithEvents xx_tipork As SytaVan.NTSGridColumn
    Public WithEvents tm_anno As SytaVan.NTSGridColumn
    Public WithEvents tm_serie As SytaVan.NTSGridColumn
    Public WithEvents tm_numdoc As SytaVan.NTSGridColumn
    Public WithEvents tm_datdoc As SytaVan.NTSGridColumn
    Public WithEvents tm_totdoc As SytaVan.NTSGridColumn

    Public Overridable Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMDIMODI))
        Me.NtsBarManager1 = New SytaVan.NTSBarManager
        Me.tlbMain = New SytaVan.NTSBar
        Me.tlbApriMov = New SytaVan.NTSBarButtonItem
        Me.tlbFlusso = New SytaVan.NTSBarButtonItem
        Me.tlbGuida = New SytaVan.NTSBarButtonItem
        Me.tlbEsci = New SytaVan.NTSBarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.pnTop = New SytaVan.NTSPanel
        Me.fmDich = New SytaVan.NTSGroupBox
        Me.grDich = New SytaVan.NTSGrid
        Me.grvDich = New SytaVan.NTSGridView
        Me.di_tipo = New SytaVan.NTSGridColumn
        Me.di_conto = New SytaVan.NTSGridColumn
        Me.xx_conto = New SytaVan.NTSGridColumn
        Me.di_anno = New SytaVan.NTSGridColumn
        Me.di_numero = New SytaVan.NTSGridColumn
        Me.di_tipodich = New SytaVan.NTSGridColumn
        Me.di_dataemis = New SytaVan.NTSGridColumn
        Me.di_datainval = New SytaVan.NTSGridColumn
        Me.di_datascad = New SytaVan.NTSGridColumn
        Me.di_impmaxplaf = New SytaVan.NTSGridColumn
        Me.xx_impeva = New SytaVan.NTSGridColumn
        Me.xx_impres = New SytaVan.NTSGridColumn
        Me.pnFill = New SytaVan.NTSPanel
        Me.pnGri1 = New SytaVan.NTSPanel
        Me.fmCont = New SytaVan.NTSGroupBox
        Me.ckTutti = New SytaVan.NTSCheckBox
        Me.grPrin = New SytaVan.NTSGrid
        Me.grvPrin = New SytaVan.NTSGridView
        Me.pn_imponib = New SytaVan.NTSGridColumn
        Me.pn_datreg = New SytaVan.NTSGridColumn
        Me.pn_numreg = New SytaVan.NTSGridColumn
        Me.pn_riga = New SytaVan.NTSGridColumn
        Me.pn_descauc = New SytaVan.NTSGridColumn
        Me.pn_descr = New SytaVan.NTSGridColumn
        Me.xx_desriga = New SytaVan.NTSGridColumn
        Me.pn_codiva = New SytaVan.NTSGridColumn
        Me.xx_desciva = New SytaVan.NTSGridColumn
        Me.spCenter = New SytaVan.NTSSplitter
        Me.pnGri2 = New SytaVan.NTSPanel
        Me.fmMaga = New SytaVan.NTSGroupBox
        Me.grTest = New SytaVan.NTSGrid
        Me.grvTest = New SytaVan.NTSGridView
        Me.tm_datdoc = New SytaVan.NTSGridColumn
        Me.xx_tipork = New SytaVan.NTSGridColumn
        Me.tm_anno = New SytaVan.NTSGridColumn
        Me.tm_serie = New SytaVan.NTSGridColumn
        Me.tm_numdoc = New SytaVan.NTSGridColumn
        Me.tm_totdoc = New SytaVan.NTSGridColumn
        Me.xx_imponib = New SytaVan.NTSGridColumn
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTop.SuspendLayout()
        CType(Me.fmDich, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmDich.SuspendLayout()
        CType(Me.grDich, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvDich, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnFill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFill.SuspendLayout()
        CType(Me.pnGri1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnGri1.SuspendLayout()
        CType(Me.fmCont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmCont.SuspendLayout()
        CType(Me.ckTutti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grPrin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvPrin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnGri2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnGri2.SuspendLayout()
        CType(Me.fmMaga, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmMaga.SuspendLayout()
        CType(Me.grTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvTest, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbGuida, Me.tlbEsci, Me.tlbApriMov, Me.tlbFlusso})
        Me.NtsBarManager1.MaxItemId = 10
        '
        'tlbMain
        '
        Me.tlbMain.BarName = "tlbMain"
        Me.tlbMain.DockCol = 0
        Me.tlbMain.DockRow = 0
        Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbApriMov, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbFlusso), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGuida, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci)})
        Me.tlbMain.OptionsBar.AllowQuickCustomization = False
        Me.tlbMain.OptionsBar.DisableClose = True
        Me.tlbMain.OptionsBar.DrawDragBorder = False
        Me.tlbMain.OptionsBar.UseWholeRow = True
        Me.tlbMain.Text = "tlbMain"
        '
        'tlbApriMov
        '
        Me.tlbApriMov.Caption = "Apri movimento"
        Me.tlbApriMov.Glyph = CType(resources.GetObject("tlbApriMov.Glyph"), System.Drawing.Image)
        Me.tlbApriMov.GlyphPath = ""
        Me.tlbApriMov.Id = 7
        Me.tlbApriMov.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys))
        Me.tlbApriMov.Name = "tlbApriMov"
        Me.tlbApriMov.Visible = True
        '
        'tlbFlusso
        '
        Me.tlbFlusso.Caption = "Visualizza flusso movimento"
        Me.tlbFlusso.Glyph = CType(resources.GetObject("tlbFlusso.Glyph"), System.Drawing.Image)
        Me.tlbFlusso.GlyphPath = ""
        Me.tlbFlusso.Id = 9
        Me.tlbFlusso.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys))
        Me.tlbFlusso.Name = "tlbFlusso"
        Me.tlbFlusso.Visible = True
        '
        'tlbGuida
        '
        Me.tlbGuida.Caption = "Guida"
        Me.tlbGuida.Glyph = CType(resources.GetObject("tlbGuida.Glyph"), System.Drawing.Image)
        Me.tlbGuida.GlyphPath = ""
        Me.tlbGuida.Id = 4
        Me.tlbGuida.Name = "tlbGuida"
        Me.tlbGuida.Visible = True
        '
        'tlbEsci
        '
        Me.tlbEsci.Caption = "Esci"
        Me.tlbEsci.Glyph = CType(resources.GetObject("tlbEsci.Glyph"), System.Drawing.Image)
        Me.tlbEsci.GlyphPath = ""
        Me.tlbEsci.Id = 5
        Me.tlbEsci.Name = "tlbEsci"
        Me.tlbEsci.Visible = True
        '
        'pnTop
        '
        Me.pnTop.AllowDrop = True
        Me.pnTop.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnTop.Appearance.Options.UseBackColor = True
        Me.pnTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnTop.Controls.Add(Me.fmDich)
        Me.pnTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTop.Location = New System.Drawing.Point(0, 30)
        Me.pnTop.Name = "pnTop"
        Me.pnTop.NTSActiveTrasparency = True
        Me.pnTop.Size = New System.Drawing.Size(920, 93)
        Me.pnTop.TabIndex = 8
        '
        'fmDich
        '
        Me.fmDich.AllowDrop = True
        Me.fmDich.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmDich.Appearance.Options.UseBackColor = True
        Me.fmDich.Controls.Add(Me.grDich)
        Me.fmDich.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmDich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmDich.Location = New System.Drawing.Point(2, 2)
        Me.fmDich.Name = "fmDich"
        Me.fmDich.Size = New System.Drawing.Size(916, 89)
        Me.fmDich.TabIndex = 15
        Me.fmDich.Text = "Riepilogo dati dichiarazione"
        '
        'grDich
        '
        Me.grDich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grDich.EmbeddedNavigator.Name = ""
        Me.grDich.Location = New System.Drawing.Point(2, 20)
        Me.grDich.MainView = Me.grvDich
        Me.grDich.Name = "grDich"
        Me.grDich.Size = New System.Drawing.Size(912, 67)
        Me.grDich.TabIndex = 6
        Me.grDich.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDich})
        '
        'grvDich
        '
        Me.grvDich.ActiveFilterEnabled = False
        Me.grvDich.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.di_tipo, Me.di_conto, Me.xx_conto, Me.di_anno, Me.di_numero, Me.di_tipodich, Me.di_dataemis, Me.di_datainval, Me.di_datascad, Me.di_impmaxplaf, Me.xx_impeva, Me.xx_impres})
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
        'di_tipo
        '
        Me.di_tipo.AppearanceCell.Options.UseBackColor = True
        Me.di_tipo.AppearanceCell.Options.UseTextOptions = True
        Me.di_tipo.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_tipo.Caption = "Tipo sogg."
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
        'di_conto
        '
        Me.di_conto.AppearanceCell.Options.UseBackColor = True
        Me.di_conto.AppearanceCell.Options.UseTextOptions = True
        Me.di_conto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_conto.Caption = "Cod. Soggetto"
        Me.di_conto.Enabled = False
        Me.di_conto.FieldName = "di_conto"
        Me.di_conto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.di_conto.Name = "di_conto"
        Me.di_conto.NTSRepositoryComboBox = Nothing
        Me.di_conto.NTSRepositoryItemCheck = Nothing
        Me.di_conto.NTSRepositoryItemMemo = Nothing
        Me.di_conto.NTSRepositoryItemText = Nothing
        Me.di_conto.OptionsColumn.AllowEdit = False
        Me.di_conto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.di_conto.OptionsColumn.ReadOnly = True
        Me.di_conto.OptionsFilter.AllowFilter = False
        Me.di_conto.Visible = True
        Me.di_conto.VisibleIndex = 0
        Me.di_conto.Width = 84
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
        Me.xx_conto.VisibleIndex = 1
        Me.xx_conto.Width = 110
        '
        'di_anno
        '
        Me.di_anno.AppearanceCell.Options.UseBackColor = True
        Me.di_anno.AppearanceCell.Options.UseTextOptions = True
        Me.di_anno.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_anno.Caption = "Anno dich."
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
        Me.di_anno.Visible = True
        Me.di_anno.VisibleIndex = 2
        Me.di_anno.Width = 70
        '
        'di_numero
        '
        Me.di_numero.AppearanceCell.Options.UseBackColor = True
        Me.di_numero.AppearanceCell.Options.UseTextOptions = True
        Me.di_numero.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_numero.Caption = "Num. Dich."
        Me.di_numero.Enabled = False
        Me.di_numero.FieldName = "di_numero"
        Me.di_numero.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.di_numero.Name = "di_numero"
        Me.di_numero.NTSRepositoryComboBox = Nothing
        Me.di_numero.NTSRepositoryItemCheck = Nothing
        Me.di_numero.NTSRepositoryItemMemo = Nothing
        Me.di_numero.NTSRepositoryItemText = Nothing
        Me.di_numero.OptionsColumn.AllowEdit = False
        Me.di_numero.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.di_numero.OptionsColumn.ReadOnly = True
        Me.di_numero.OptionsFilter.AllowFilter = False
        Me.di_numero.Visible = True
        Me.di_numero.VisibleIndex = 3
        Me.di_numero.Width = 70
        '
        'di_tipodich
        '
        Me.di_tipodich.AppearanceCell.Options.UseBackColor = True
        Me.di_tipodich.AppearanceCell.Options.UseTextOptions = True
        Me.di_tipodich.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_tipodich.Caption = "Tipo dich."
        Me.di_tipodich.Enabled = False
        Me.di_tipodich.FieldName = "di_tipodich"
        Me.di_tipodich.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.di_tipodich.Name = "di_tipodich"
        Me.di_tipodich.NTSRepositoryComboBox = Nothing
        Me.di_tipodich.NTSRepositoryItemCheck = Nothing
        Me.di_tipodich.NTSRepositoryItemMemo = Nothing
        Me.di_tipodich.NTSRepositoryItemText = Nothing
        Me.di_tipodich.OptionsColumn.AllowEdit = False
        Me.di_tipodich.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.di_tipodich.OptionsColumn.ReadOnly = True
        Me.di_tipodich.OptionsFilter.AllowFilter = False
        Me.di_tipodich.Visible = True
        Me.di_tipodich.VisibleIndex = 4
        Me.di_tipodich.Width = 96
        '
        'di_dataemis
        '
        Me.di_dataemis.AppearanceCell.Options.UseBackColor = True
        Me.di_dataemis.AppearanceCell.Options.UseTextOptions = True
        Me.di_dataemis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_dataemis.Caption = "Data emiss. lettera"
        Me.di_dataemis.Enabled = False
        Me.di_dataemis.FieldName = "di_dataemis"
        Me.di_dataemis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.di_dataemis.Name = "di_dataemis"
        Me.di_dataemis.NTSRepositoryComboBox = Nothing
        Me.di_dataemis.NTSRepositoryItemCheck = Nothing
        Me.di_dataemis.NTSRepositoryItemMemo = Nothing
        Me.di_dataemis.NTSRepositoryItemText = Nothing
        Me.di_dataemis.OptionsColumn.AllowEdit = False
        Me.di_dataemis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.di_dataemis.OptionsColumn.ReadOnly = True
        Me.di_dataemis.OptionsFilter.AllowFilter = False
        Me.di_dataemis.Visible = True
        Me.di_dataemis.VisibleIndex = 5
        Me.di_dataemis.Width = 70
        '
        'di_datainval
        '
        Me.di_datainval.AppearanceCell.Options.UseBackColor = True
        Me.di_datainval.AppearanceCell.Options.UseTextOptions = True
        Me.di_datainval.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_datainval.Caption = "Data inizio val."
        Me.di_datainval.Enabled = False
        Me.di_datainval.FieldName = "di_datainval"
        Me.di_datainval.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.di_datainval.Name = "di_datainval"
        Me.di_datainval.NTSRepositoryComboBox = Nothing
        Me.di_datainval.NTSRepositoryItemCheck = Nothing
        Me.di_datainval.NTSRepositoryItemMemo = Nothing
        Me.di_datainval.NTSRepositoryItemText = Nothing
        Me.di_datainval.OptionsColumn.AllowEdit = False
        Me.di_datainval.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.di_datainval.OptionsColumn.ReadOnly = True
        Me.di_datainval.OptionsFilter.AllowFilter = False
        Me.di_datainval.Visible = True
        Me.di_datainval.VisibleIndex = 6
        '
        'di_datascad
        '
        Me.di_datascad.AppearanceCell.Options.UseBackColor = True
        Me.di_datascad.AppearanceCell.Options.UseTextOptions = True
        Me.di_datascad.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_datascad.Caption = "Data scad. lettera"
        Me.di_datascad.Enabled = False
        Me.di_datascad.FieldName = "di_datascad"
        Me.di_datascad.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.di_datascad.Name = "di_datascad"
        Me.di_datascad.NTSRepositoryComboBox = Nothing
        Me.di_datascad.NTSRepositoryItemCheck = Nothing
        Me.di_datascad.NTSRepositoryItemMemo = Nothing
        Me.di_datascad.NTSRepositoryItemText = Nothing
        Me.di_datascad.OptionsColumn.AllowEdit = False
        Me.di_datascad.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.di_datascad.OptionsColumn.ReadOnly = True
        Me.di_datascad.OptionsFilter.AllowFilter = False
        Me.di_datascad.Visible = True
        Me.di_datascad.VisibleIndex = 7
        Me.di_datascad.Width = 70
        '
        'di_impmaxplaf
        '
        Me.di_impmaxplaf.AppearanceCell.Options.UseBackColor = True
        Me.di_impmaxplaf.AppearanceCell.Options.UseTextOptions = True
        Me.di_impmaxplaf.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.di_impmaxplaf.Caption = "Imp. Massimo"
        Me.di_impmaxplaf.Enabled = False
        Me.di_impmaxplaf.FieldName = "di_impmaxplaf"
        Me.di_impmaxplaf.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.di_impmaxplaf.Name = "di_impmaxplaf"
        Me.di_impmaxplaf.NTSRepositoryComboBox = Nothing
        Me.di_impmaxplaf.NTSRepositoryItemCheck = Nothing
        Me.di_impmaxplaf.NTSRepositoryItemMemo = Nothing
        Me.di_impmaxplaf.NTSRepositoryItemText = Nothing
        Me.di_impmaxplaf.OptionsColumn.AllowEdit = False
        Me.di_impmaxplaf.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.di_impmaxplaf.OptionsColumn.ReadOnly = True
        Me.di_impmaxplaf.OptionsFilter.AllowFilter = False
        Me.di_impmaxplaf.Visible = True
        Me.di_impmaxplaf.VisibleIndex = 8
        Me.di_impmaxplaf.Width = 93
        '
        'xx_impeva
        '
        Me.xx_impeva.AppearanceCell.Options.UseBackColor = True
        Me.xx_impeva.AppearanceCell.Options.UseTextOptions = True
        Me.xx_impeva.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_impeva.Caption = "Imp. Utilizzato"
        Me.xx_impeva.Enabled = False
        Me.xx_impeva.FieldName = "xx_impeva"
        Me.xx_impeva.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_impeva.Name = "xx_impeva"
        Me.xx_impeva.NTSRepositoryComboBox = Nothing
        Me.xx_impeva.NTSRepositoryItemCheck = Nothing
        Me.xx_impeva.NTSRepositoryItemMemo = Nothing
        Me.xx_impeva.NTSRepositoryItemText = Nothing
        Me.xx_impeva.OptionsColumn.AllowEdit = False
        Me.xx_impeva.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_impeva.OptionsColumn.ReadOnly = True
        Me.xx_impeva.OptionsFilter.AllowFilter = False
        Me.xx_impeva.Visible = True
        Me.xx_impeva.VisibleIndex = 9
        '
        'xx_impres
        '
        Me.xx_impres.AppearanceCell.Options.UseBackColor = True
        Me.xx_impres.AppearanceCell.Options.UseTextOptions = True
        Me.xx_impres.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_impres.Caption = "Imp. Residuo"
        Me.xx_impres.Enabled = False
        Me.xx_impres.FieldName = "xx_impres"
        Me.xx_impres.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_impres.Name = "xx_impres"
        Me.xx_impres.NTSRepositoryComboBox = Nothing
        Me.xx_impres.NTSRepositoryItemCheck = Nothing
        Me.xx_impres.NTSRepositoryItemMemo = Nothing
        Me.xx_impres.NTSRepositoryItemText = Nothing
        Me.xx_impres.OptionsColumn.AllowEdit = False
        Me.xx_impres.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_impres.OptionsColumn.ReadOnly = True
        Me.xx_impres.OptionsFilter.AllowFilter = False
        Me.xx_impres.Visible = True
        Me.xx_impres.VisibleIndex = 10
        '
        'pnFill
        '
        Me.pnFill.AllowDrop = True
        Me.pnFill.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnFill.Appearance.Options.UseBackColor = True
        Me.pnFill.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnFill.Controls.Add(Me.pnGri1)
        Me.pnFill.Controls.Add(Me.spCenter)
        Me.pnFill.Controls.Add(Me.pnGri2)
        Me.pnFill.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnFill.Location = New System.Drawing.Point(0, 123)
        Me.pnFill.Name = "pnFill"
        Me.pnFill.NTSActiveTrasparency = True
        Me.pnFill.Size = New System.Drawing.Size(920, 300)
        Me.pnFill.TabIndex = 9
        '
        'pnGri1
        '
        Me.pnGri1.AllowDrop = True
        Me.pnGri1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnGri1.Appearance.Options.UseBackColor = True
        Me.pnGri1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnGri1.Controls.Add(Me.fmCont)
        Me.pnGri1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnGri1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnGri1.Location = New System.Drawing.Point(2, 2)
        Me.pnGri1.Name = "pnGri1"
        Me.pnGri1.NTSActiveTrasparency = True
        Me.pnGri1.Size = New System.Drawing.Size(916, 146)
        Me.pnGri1.TabIndex = 9
        '
        'fmCont
        '
        Me.fmCont.AllowDrop = True
        Me.fmCont.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmCont.Appearance.Options.UseBackColor = True
        Me.fmCont.Controls.Add(Me.ckTutti)
        Me.fmCont.Controls.Add(Me.grPrin)
        Me.fmCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmCont.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmCont.Location = New System.Drawing.Point(2, 2)
        Me.fmCont.Name = "fmCont"
        Me.fmCont.Size = New System.Drawing.Size(912, 142)
        Me.fmCont.TabIndex = 16
        Me.fmCont.Text = "Movimenti contabili"
        '
        'ckTutti
        '
        Me.ckTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckTutti.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTutti.Location = New System.Drawing.Point(742, 0)
        Me.ckTutti.Name = "ckTutti"
        Me.ckTutti.NTSCheckValue = "S"
        Me.ckTutti.NTSUnCheckValue = "N"
        Me.ckTutti.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTutti.Properties.Appearance.Options.UseBackColor = True
        Me.ckTutti.Properties.AutoHeight = False
        Me.ckTutti.Properties.Caption = "Mostra tutti i movimenti IVA"
        Me.ckTutti.Size = New System.Drawing.Size(162, 19)
        Me.ckTutti.TabIndex = 2
        '
        'grPrin
        '
        Me.grPrin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grPrin.EmbeddedNavigator.Name = ""
        Me.grPrin.Location = New System.Drawing.Point(2, 20)
        Me.grPrin.MainView = Me.grvPrin
        Me.grPrin.Name = "grPrin"
        Me.grPrin.Size = New System.Drawing.Size(908, 120)
        Me.grPrin.TabIndex = 1
        Me.grPrin.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvPrin})
        '
        'grvPrin
        '
        Me.grvPrin.ActiveFilterEnabled = False
        '
        'pn_imponib
        '
        Me.pn_imponib.AppearanceCell.Options.UseBackColor = True
        Me.pn_imponib.AppearanceCell.Options.UseTextOptions = True
        Me.pn_imponib.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.pn_imponib.Caption = "Imponibile (con segno)"
        Me.pn_imponib.Enabled = True
        Me.pn_imponib.FieldName = "pn_imponib"
        Me.pn_imponib.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pn_imponib.Name = "pn_imponib"
        Me.pn_imponib.NTSRepositoryComboBox = Nothing
        Me.pn_imponib.NTSRepositoryItemCheck = Nothing
        Me.pn_imponib.NTSRepositoryItemMemo = Nothing
        Me.pn_imponib.NTSRepositoryItemText = Nothing
        Me.grvPrin.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.pn_datreg, Me.pn_numreg, Me.pn_riga, Me.pn_descauc, Me.pn_descr, Me.xx_desriga, Me.pn_imponib, Me.xx_imponib, Me.pn_codiva, Me.xx_desciva})
        Me.grvPrin.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvPrin.Enabled = True
        Me.grvPrin.GridControl = Me.grPrin
        Me.grvPrin.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvPrin.MinRowHeight = 14
        Me.grvPrin.Name = "grvPrin"
        Me.grvPrin.NTSAllowDelete = True
        Me.grvPrin.NTSAllowInsert = True
        Me.grvPrin.NTSAllowUpdate = True
        Me.grvPrin.NTSMenuContext = Nothing
        Me.grvPrin.OptionsCustomization.AllowRowSizing = True
        Me.grvPrin.OptionsFilter.AllowFilterEditor = False
        Me.grvPrin.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvPrin.OptionsNavigation.UseTabKey = False
        Me.grvPrin.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvPrin.OptionsView.ColumnAutoWidth = False
        Me.grvPrin.OptionsView.EnableAppearanceEvenRow = True
        Me.grvPrin.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvPrin.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvPrin.OptionsView.ShowGroupPanel = False
        Me.grvPrin.RowHeight = 16
        '
        'pn_datreg
        '
        Me.pn_datreg.AppearanceCell.Options.UseBackColor = True
        Me.pn_datreg.AppearanceCell.Options.UseTextOptions = True
        Me.pn_datreg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.pn_datreg.Caption = "Data reg."
        Me.pn_datreg.Enabled = False
        Me.pn_datreg.FieldName = "pn_datreg"
        Me.pn_datreg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pn_datreg.Name = "pn_datreg"
        Me.pn_datreg.NTSRepositoryComboBox = Nothing
        Me.pn_datreg.NTSRepositoryItemCheck = Nothing
        Me.pn_datreg.NTSRepositoryItemMemo = Nothing
        Me.pn_datreg.NTSRepositoryItemText = Nothing
        Me.pn_datreg.OptionsColumn.AllowEdit = False
        Me.pn_datreg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pn_datreg.OptionsColumn.ReadOnly = True
        Me.pn_datreg.OptionsFilter.AllowFilter = False
        Me.pn_datreg.Visible = True
        Me.pn_datreg.VisibleIndex = 0
        Me.pn_datreg.Width = 68
        '
        'pn_numreg
        '
        Me.pn_numreg.AppearanceCell.Options.UseBackColor = True
        Me.pn_numreg.AppearanceCell.Options.UseTextOptions = True
        Me.pn_numreg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.pn_numreg.Caption = "Num. reg."
        Me.pn_numreg.Enabled = False
        Me.pn_numreg.FieldName = "pn_numreg"
        Me.pn_numreg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pn_numreg.Name = "pn_numreg"
        Me.pn_numreg.NTSRepositoryComboBox = Nothing
        Me.pn_numreg.NTSRepositoryItemCheck = Nothing
        Me.pn_numreg.NTSRepositoryItemMemo = Nothing
        Me.pn_numreg.NTSRepositoryItemText = Nothing
        Me.pn_numreg.OptionsColumn.AllowEdit = False
        Me.pn_numreg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pn_numreg.OptionsColumn.ReadOnly = True
        Me.pn_numreg.OptionsFilter.AllowFilter = False
        Me.pn_numreg.Visible = True
        Me.pn_numreg.VisibleIndex = 1
        Me.pn_numreg.Width = 66
        '
        'pn_riga
        '
        Me.pn_riga.AppearanceCell.Options.UseBackColor = True
        Me.pn_riga.AppearanceCell.Options.UseTextOptions = True
        Me.pn_riga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.pn_riga.Caption = "Riga reg."
        Me.pn_riga.Enabled = False
        Me.pn_riga.FieldName = "pn_riga"
        Me.pn_riga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pn_riga.Name = "pn_riga"
        Me.pn_riga.NTSRepositoryComboBox = Nothing
        Me.pn_riga.NTSRepositoryItemCheck = Nothing
        Me.pn_riga.NTSRepositoryItemMemo = Nothing
        Me.pn_riga.NTSRepositoryItemText = Nothing
        Me.pn_riga.OptionsColumn.AllowEdit = False
        Me.pn_riga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pn_riga.OptionsColumn.ReadOnly = True
        Me.pn_riga.OptionsFilter.AllowFilter = False
        Me.pn_riga.Visible = True
        Me.pn_riga.VisibleIndex = 2
        Me.pn_riga.Width = 58
        '
        'pn_descauc
        '
        Me.pn_descauc.AppearanceCell.Options.UseBackColor = True
        Me.pn_descauc.AppearanceCell.Options.UseTextOptions = True
        Me.pn_descauc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.pn_descauc.Caption = "Descr. causale"
        Me.pn_descauc.Enabled = False
        Me.pn_descauc.FieldName = "pn_descauc"
        Me.pn_descauc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pn_descauc.Name = "pn_descauc"
        Me.pn_descauc.NTSRepositoryComboBox = Nothing
        Me.pn_descauc.NTSRepositoryItemCheck = Nothing
        Me.pn_descauc.NTSRepositoryItemMemo = Nothing
        Me.pn_descauc.NTSRepositoryItemText = Nothing
        Me.pn_descauc.OptionsColumn.AllowEdit = False
        Me.pn_descauc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pn_descauc.OptionsColumn.ReadOnly = True
        Me.pn_descauc.OptionsFilter.AllowFilter = False
        Me.pn_descauc.Visible = True
        Me.pn_descauc.VisibleIndex = 3
        Me.pn_descauc.Width = 100
        '
        'pn_descr
        '
        Me.pn_descr.AppearanceCell.Options.UseBackColor = True
        Me.pn_descr.AppearanceCell.Options.UseTextOptions = True
        Me.pn_descr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.pn_descr.Caption = "Descr. suppl."
        Me.pn_descr.Enabled = False
        Me.pn_descr.FieldName = "pn_descr"
        Me.pn_descr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pn_descr.Name = "pn_descr"
        Me.pn_descr.NTSRepositoryComboBox = Nothing
        Me.pn_descr.NTSRepositoryItemCheck = Nothing
        Me.pn_descr.NTSRepositoryItemMemo = Nothing
        Me.pn_descr.NTSRepositoryItemText = Nothing
        Me.pn_descr.OptionsColumn.AllowEdit = False
        Me.pn_descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pn_descr.OptionsColumn.ReadOnly = True
        Me.pn_descr.OptionsFilter.AllowFilter = False
        Me.pn_descr.Visible = True
        Me.pn_descr.VisibleIndex = 4
        Me.pn_descr.Width = 94
        '
        'xx_desriga
        '
        Me.xx_desriga.AppearanceCell.Options.UseBackColor = True
        Me.xx_desriga.AppearanceCell.Options.UseTextOptions = True
        Me.xx_desriga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_desriga.Caption = "Descr. riga"
        Me.xx_desriga.Enabled = False
        Me.xx_desriga.FieldName = "xx_desriga"
        Me.xx_desriga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_desriga.Name = "xx_desriga"
        Me.xx_desriga.NTSRepositoryComboBox = Nothing
        Me.xx_desriga.NTSRepositoryItemCheck = Nothing
        Me.xx_desriga.NTSRepositoryItemMemo = Nothing
        Me.xx_desriga.NTSRepositoryItemText = Nothing
        Me.xx_desriga.OptionsColumn.AllowEdit = False
        Me.xx_desriga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_desriga.OptionsColumn.ReadOnly = True
        Me.xx_desriga.OptionsFilter.AllowFilter = False
        Me.xx_desriga.Visible = True
        Me.xx_desriga.VisibleIndex = 5
        Me.xx_desriga.Width = 83
        '
        'xx_imponib
        '
        Me.xx_imponib.AppearanceCell.Options.UseBackColor = True
        Me.xx_imponib.AppearanceCell.Options.UseTextOptions = True
        Me.xx_imponib.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_imponib.Caption = "Imponibile"
        Me.xx_imponib.Enabled = False
        Me.xx_imponib.FieldName = "xx_imponib"
        Me.xx_imponib.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_imponib.Name = "xx_imponib"
        Me.xx_imponib.NTSRepositoryComboBox = Nothing
        Me.xx_imponib.NTSRepositoryItemCheck = Nothing
        Me.xx_imponib.NTSRepositoryItemMemo = Nothing
        Me.xx_imponib.NTSRepositoryItemText = Nothing
        Me.xx_imponib.OptionsColumn.AllowEdit = False
        Me.xx_imponib.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_imponib.OptionsColumn.ReadOnly = True
        Me.xx_imponib.OptionsFilter.AllowFilter = False
        Me.xx_imponib.Visible = True
        Me.xx_imponib.VisibleIndex = 6
        Me.xx_imponib.Width = 81
        '
        'pn_codiva
        '
        Me.pn_codiva.AppearanceCell.Options.UseBackColor = True
        Me.pn_codiva.AppearanceCell.Options.UseTextOptions = True
        Me.pn_codiva.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.pn_codiva.Caption = "Cod. IVA"
        Me.pn_codiva.Enabled = False
        Me.pn_codiva.FieldName = "pn_codiva"
        Me.pn_codiva.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.pn_codiva.Name = "pn_codiva"
        Me.pn_codiva.NTSRepositoryComboBox = Nothing
        Me.pn_codiva.NTSRepositoryItemCheck = Nothing
        Me.pn_codiva.NTSRepositoryItemMemo = Nothing
        Me.pn_codiva.NTSRepositoryItemText = Nothing
        Me.pn_codiva.OptionsColumn.AllowEdit = False
        Me.pn_codiva.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.pn_codiva.OptionsColumn.ReadOnly = True
        Me.pn_codiva.OptionsFilter.AllowFilter = False
        Me.pn_codiva.Visible = True
        Me.pn_codiva.VisibleIndex = 7
        Me.pn_codiva.Width = 81
        '
        'xx_desciva
        '
        Me.xx_desciva.AppearanceCell.Options.UseBackColor = True
        Me.xx_desciva.AppearanceCell.Options.UseTextOptions = True
        Me.xx_desciva.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_desciva.Caption = "Descr. IVA"
        Me.xx_desciva.Enabled = False
        Me.xx_desciva.FieldName = "xx_desciva"
        Me.xx_desciva.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_desciva.Name = "xx_desciva"
        Me.xx_desciva.NTSRepositoryComboBox = Nothing
        Me.xx_desciva.NTSRepositoryItemCheck = Nothing
        Me.xx_desciva.NTSRepositoryItemMemo = Nothing
        Me.xx_desciva.NTSRepositoryItemText = Nothing
        Me.xx_desciva.OptionsColumn.AllowEdit = False
        Me.xx_desciva.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_desciva.OptionsColumn.ReadOnly = True
        Me.xx_desciva.OptionsFilter.AllowFilter = False
        Me.xx_desciva.Visible = True
        Me.xx_desciva.VisibleIndex = 8
        Me.xx_desciva.Width = 83
        '
        'spCenter
        '
        Me.spCenter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spCenter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.spCenter.Location = New System.Drawing.Point(2, 148)
        Me.spCenter.Name = "spCenter"
        Me.spCenter.Size = New System.Drawing.Size(916, 5)
        Me.spCenter.TabIndex = 22
        Me.spCenter.TabStop = False
        '
        'pnGri2
        '
        Me.pnGri2.AllowDrop = True
        Me.pnGri2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnGri2.Appearance.Options.UseBackColor = True
        Me.pnGri2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnGri2.Controls.Add(Me.fmMaga)
        Me.pnGri2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnGri2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnGri2.Location = New System.Drawing.Point(2, 153)
        Me.pnGri2.Name = "pnGri2"
        Me.pnGri2.NTSActiveTrasparency = True
        Me.pnGri2.Size = New System.Drawing.Size(916, 145)
        Me.pnGri2.TabIndex = 10
        '
        'fmMaga
        '
        Me.fmMaga.AllowDrop = True
        Me.fmMaga.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmMaga.Appearance.Options.UseBackColor = True
        Me.fmMaga.Controls.Add(Me.grTest)
        Me.fmMaga.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmMaga.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmMaga.Location = New System.Drawing.Point(2, 2)
        Me.fmMaga.Name = "fmMaga"
        Me.fmMaga.Size = New System.Drawing.Size(912, 141)
        Me.fmMaga.TabIndex = 17
        Me.fmMaga.Text = "Movimenti magazzino"
        '
        'grTest
        '
        Me.grTest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grTest.EmbeddedNavigator.Name = ""
        Me.grTest.Location = New System.Drawing.Point(2, 20)
        Me.grTest.MainView = Me.grvTest
        Me.grTest.Name = "grTest"
        Me.grTest.Size = New System.Drawing.Size(908, 119)
        Me.grTest.TabIndex = 2
        Me.grTest.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvTest})
        '
        'grvTest
        '
        Me.grvTest.ActiveFilterEnabled = False
        Me.grvTest.Appearance.FocusedCell.BackColor = System.Drawing.Color.FloralWhite
        Me.grvTest.Appearance.FocusedCell.Options.UseBackColor = True
        Me.grvTest.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.tm_datdoc, Me.xx_tipork, Me.tm_anno, Me.tm_serie, Me.tm_numdoc, Me.tm_totdoc})
        Me.grvTest.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvTest.Enabled = True
        Me.grvTest.GridControl = Me.grTest
        Me.grvTest.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvTest.MinRowHeight = 14
        Me.grvTest.Name = "grvTest"
        Me.grvTest.NTSAllowDelete = True
        Me.grvTest.NTSAllowInsert = True
        Me.grvTest.NTSAllowUpdate = True
        Me.grvTest.NTSMenuContext = Nothing
        Me.grvTest.OptionsCustomization.AllowRowSizing = True
        Me.grvTest.OptionsFilter.AllowFilterEditor = False
        Me.grvTest.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvTest.OptionsNavigation.UseTabKey = False
        Me.grvTest.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvTest.OptionsView.ColumnAutoWidth = False
        Me.grvTest.OptionsView.EnableAppearanceEvenRow = True
        Me.grvTest.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvTest.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvTest.OptionsView.ShowGroupPanel = False
        Me.grvTest.RowHeight = 16
        '
        'tm_datdoc
        '
        Me.tm_datdoc.AppearanceCell.Options.UseBackColor = True
        Me.tm_datdoc.AppearanceCell.Options.UseTextOptions = True
        Me.tm_datdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tm_datdoc.Caption = "Data doc."
        Me.tm_datdoc.Enabled = False
        Me.tm_datdoc.FieldName = "tm_datdoc"
        Me.tm_datdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_datdoc.Name = "tm_datdoc"
        Me.tm_datdoc.NTSRepositoryComboBox = Nothing
        Me.tm_datdoc.NTSRepositoryItemCheck = Nothing
        Me.tm_datdoc.NTSRepositoryItemMemo = Nothing
        Me.tm_datdoc.NTSRepositoryItemText = Nothing
        Me.tm_datdoc.OptionsColumn.AllowEdit = False
        Me.tm_datdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_datdoc.OptionsColumn.ReadOnly = True
        Me.tm_datdoc.OptionsFilter.AllowFilter = False
        Me.tm_datdoc.Visible = True
        Me.tm_datdoc.VisibleIndex = 0
        Me.tm_datdoc.Width = 94
        '
        'xx_tipork
        '
        Me.xx_tipork.AppearanceCell.Options.UseBackColor = True
        Me.xx_tipork.AppearanceCell.Options.UseTextOptions = True
        Me.xx_tipork.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_tipork.Caption = "Tipo doc."
        Me.xx_tipork.Enabled = False
        Me.xx_tipork.FieldName = "xx_tipork"
        Me.xx_tipork.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_tipork.Name = "xx_tipork"
        Me.xx_tipork.NTSRepositoryComboBox = Nothing
        Me.xx_tipork.NTSRepositoryItemCheck = Nothing
        Me.xx_tipork.NTSRepositoryItemMemo = Nothing
        Me.xx_tipork.NTSRepositoryItemText = Nothing
        Me.xx_tipork.OptionsColumn.AllowEdit = False
        Me.xx_tipork.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_tipork.OptionsColumn.ReadOnly = True
        Me.xx_tipork.OptionsFilter.AllowFilter = False
        Me.xx_tipork.Visible = True
        Me.xx_tipork.VisibleIndex = 1
        Me.xx_tipork.Width = 68
        '
        'tm_anno
        '
        Me.tm_anno.AppearanceCell.Options.UseBackColor = True
        Me.tm_anno.AppearanceCell.Options.UseTextOptions = True
        Me.tm_anno.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tm_anno.Caption = "Anno doc."
        Me.tm_anno.Enabled = False
        Me.tm_anno.FieldName = "tm_anno"
        Me.tm_anno.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_anno.Name = "tm_anno"
        Me.tm_anno.NTSRepositoryComboBox = Nothing
        Me.tm_anno.NTSRepositoryItemCheck = Nothing
        Me.tm_anno.NTSRepositoryItemMemo = Nothing
        Me.tm_anno.NTSRepositoryItemText = Nothing
        Me.tm_anno.OptionsColumn.AllowEdit = False
        Me.tm_anno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_anno.OptionsColumn.ReadOnly = True
        Me.tm_anno.OptionsFilter.AllowFilter = False
        Me.tm_anno.Visible = True
        Me.tm_anno.VisibleIndex = 2
        Me.tm_anno.Width = 66
        '
        'tm_serie
        '
        Me.tm_serie.AppearanceCell.Options.UseBackColor = True
        Me.tm_serie.AppearanceCell.Options.UseTextOptions = True
        Me.tm_serie.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tm_serie.Caption = "Serie doc."
        Me.tm_serie.Enabled = False
        Me.tm_serie.FieldName = "tm_serie"
        Me.tm_serie.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_serie.Name = "tm_serie"
        Me.tm_serie.NTSRepositoryComboBox = Nothing
        Me.tm_serie.NTSRepositoryItemCheck = Nothing
        Me.tm_serie.NTSRepositoryItemMemo = Nothing
        Me.tm_serie.NTSRepositoryItemText = Nothing
        Me.tm_serie.OptionsColumn.AllowEdit = False
        Me.tm_serie.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_serie.OptionsColumn.ReadOnly = True
        Me.tm_serie.OptionsFilter.AllowFilter = False
        Me.tm_serie.Visible = True
        Me.tm_serie.VisibleIndex = 3
        Me.tm_serie.Width = 58
        '
        'tm_numdoc
        '
        Me.tm_numdoc.AppearanceCell.Options.UseBackColor = True
        Me.tm_numdoc.AppearanceCell.Options.UseTextOptions = True
        Me.tm_numdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tm_numdoc.Caption = "Numero doc."
        Me.tm_numdoc.Enabled = False
        Me.tm_numdoc.FieldName = "tm_numdoc"
        Me.tm_numdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_numdoc.Name = "tm_numdoc"
        Me.tm_numdoc.NTSRepositoryComboBox = Nothing
        Me.tm_numdoc.NTSRepositoryItemCheck = Nothing
        Me.tm_numdoc.NTSRepositoryItemMemo = Nothing
        Me.tm_numdoc.NTSRepositoryItemText = Nothing
        Me.tm_numdoc.OptionsColumn.AllowEdit = False
        Me.tm_numdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_numdoc.OptionsColumn.ReadOnly = True
        Me.tm_numdoc.OptionsFilter.AllowFilter = False
        Me.tm_numdoc.Visible = True
        Me.tm_numdoc.VisibleIndex = 4
        Me.tm_numdoc.Width = 100
        '
        'tm_totdoc
        '
        Me.tm_totdoc.AppearanceCell.Options.UseBackColor = True
        Me.tm_totdoc.AppearanceCell.Options.UseTextOptions = True
        Me.tm_totdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.tm_totdoc.Caption = "Totale doc."
        Me.tm_totdoc.Enabled = False
        Me.tm_totdoc.FieldName = "tm_totdoc"
        Me.tm_totdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.tm_totdoc.Name = "tm_totdoc"
        Me.tm_totdoc.NTSRepositoryComboBox = Nothing
        Me.tm_totdoc.NTSRepositoryItemCheck = Nothing
        Me.tm_totdoc.NTSRepositoryItemMemo = Nothing
        Me.tm_totdoc.NTSRepositoryItemText = Nothing
        Me.tm_totdoc.OptionsColumn.AllowEdit = False
        Me.tm_totdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.tm_totdoc.OptionsColumn.ReadOnly = True
        Me.tm_totdoc.OptionsFilter.AllowFilter = False
        Me.tm_totdoc.Visible = True
        Me.tm_totdoc.VisibleIndex = 5
        Me.tm_totdoc.Width = 83
        '
        'FRMDIMODI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(920, 423)
        Me.Controls.Add(Me.pnFill)
        Me.Controls.Add(Me.pnTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinimizeBox = False
        Me.Name = "FRMDIMODI"
        Me.NTSLastControlFocussed = Me.grTest
        Me.Text = "VISUALIZZA MOVIMENTAZIONE DICHIARAZIONE"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTop.ResumeLayout(False)
        CType(Me.fmDich, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmDich.ResumeLayout(False)
        CType(Me.grDich, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvDich, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnFill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFill.ResumeLayout(False)
        CType(Me.pnGri1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnGri1.ResumeLayout(False)
        CType(Me.fmCont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmCont.ResumeLayout(False)
        Me.fmCont.PerformLayout()
        CType(Me.ckTutti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grPrin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvPrin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnGri2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnGri2.ResumeLayout(False)
        CType(Me.fmMaga, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmMaga.ResumeLayout(False)
        CType(Me.grTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
