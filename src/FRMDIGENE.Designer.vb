#Region " IMPORTS "

Imports BEMenu
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__STD

#End Region ' IMPORTS

Partial Public Class FRMDIGENE
    Inherits SytaVan.FRM__CHIL

#Region " Codice generato da Progettazione Windows Form "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public Overridable Sub InitializeComponent()
        Me.cmdAnnulla = New SytaVan.NTSButton
        Me.cmdProcedi = New SytaVan.NTSButton
        Me.fmOrigine = New SytaVan.NTSGroupBox
        Me.fmOrdina = New SytaVan.NTSGroupBox
        Me.opDescrizione = New SytaVan.NTSRadioButton
        Me.opCodice = New SytaVan.NTSRadioButton
        Me.lbXxConto = New SytaVan.NTSLabel
        Me.lbXxCodlsel = New SytaVan.NTSLabel
        Me.edConto = New SytaVan.NTSTextBoxNum
        Me.edCodlsel = New SytaVan.NTSTextBoxNum
        Me.opSingoloforn = New SytaVan.NTSRadioButton
        Me.opListasel = New SytaVan.NTSRadioButton
        Me.fmDate = New SytaVan.NTSGroupBox
        Me.lbDatainval = New SytaVan.NTSLabel
        Me.edDatainval = New SytaVan.NTSTextBoxData
        Me.lbScaddic = New SytaVan.NTSLabel
        Me.edScaddic = New SytaVan.NTSTextBoxData
        Me.lbDatdic = New SytaVan.NTSLabel
        Me.edDatdic = New SytaVan.NTSTextBoxData
        Me.fmTipo = New SytaVan.NTSGroupBox
        Me.opFinoimporto = New SytaVan.NTSRadioButton
        Me.opPeriodica = New SytaVan.NTSRadioButton
        Me.opSingola = New SytaVan.NTSRadioButton
        Me.edDescr = New SytaVan.NTSMemoBox
        Me.lbDescr = New SytaVan.NTSLabel
        Me.edImporto = New SytaVan.NTSTextBoxNum
        Me.lbImporto = New SytaVan.NTSLabel
        Me.fmCliente = New SytaVan.NTSGroupBox
        Me.edNumcliente = New SytaVan.NTSTextBoxStr
        Me.lbNumcliente = New SytaVan.NTSLabel
        Me.lbDatcliente = New SytaVan.NTSLabel
        Me.edDatcliente = New SytaVan.NTSTextBoxData
        Me.fmAggiornamento = New SytaVan.NTSGroupBox
        Me.lbXxCodese = New SytaVan.NTSLabel
        Me.edCodese = New SytaVan.NTSTextBoxNum
        Me.ckEsenzione = New SytaVan.NTSCheckBox
        Me.ckDichcorrente = New SytaVan.NTSCheckBox
        Me.lbDesmerce = New SytaVan.NTSLabel
        Me.edDesmerce = New SytaVan.NTSTextBoxStr
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmOrigine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmOrigine.SuspendLayout()
        CType(Me.fmOrdina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmOrdina.SuspendLayout()
        CType(Me.opDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edConto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCodlsel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opSingoloforn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opListasel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmDate.SuspendLayout()
        CType(Me.edDatainval.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edScaddic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDatdic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmTipo.SuspendLayout()
        CType(Me.opFinoimporto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opPeriodica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opSingola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edImporto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmCliente.SuspendLayout()
        CType(Me.edNumcliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDatcliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmAggiornamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmAggiornamento.SuspendLayout()
        CType(Me.edCodese.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckEsenzione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDichcorrente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDesmerce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImagePath = ""
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(441, 59)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.NTSContextMenu = Nothing
        Me.cmdAnnulla.ShowToolTips = False
        Me.cmdAnnulla.Size = New System.Drawing.Size(90, 24)
        Me.cmdAnnulla.TabIndex = 14
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'cmdProcedi
        '
        Me.cmdProcedi.ImagePath = ""
        Me.cmdProcedi.ImageText = ""
        Me.cmdProcedi.Location = New System.Drawing.Point(441, 27)
        Me.cmdProcedi.Name = "cmdProcedi"
        Me.cmdProcedi.NTSContextMenu = Nothing
        Me.cmdProcedi.Size = New System.Drawing.Size(90, 24)
        Me.cmdProcedi.TabIndex = 12
        Me.cmdProcedi.Text = "&Procedi"
        '
        'fmOrigine
        '
        Me.fmOrigine.AllowDrop = True
        Me.fmOrigine.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmOrigine.Appearance.Options.UseBackColor = True
        Me.fmOrigine.Controls.Add(Me.fmOrdina)
        Me.fmOrigine.Controls.Add(Me.lbXxConto)
        Me.fmOrigine.Controls.Add(Me.lbXxCodlsel)
        Me.fmOrigine.Controls.Add(Me.edConto)
        Me.fmOrigine.Controls.Add(Me.edCodlsel)
        Me.fmOrigine.Controls.Add(Me.opSingoloforn)
        Me.fmOrigine.Controls.Add(Me.opListasel)
        Me.fmOrigine.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmOrigine.Location = New System.Drawing.Point(6, 104)
        Me.fmOrigine.Name = "fmOrigine"
        Me.fmOrigine.Size = New System.Drawing.Size(541, 94)
        Me.fmOrigine.TabIndex = 15
        Me.fmOrigine.Text = "Origine soggetto coinvolto:"
        '
        'fmOrdina
        '
        Me.fmOrdina.AllowDrop = True
        Me.fmOrdina.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmOrdina.Appearance.Options.UseBackColor = True
        Me.fmOrdina.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.fmOrdina.Controls.Add(Me.opDescrizione)
        Me.fmOrdina.Controls.Add(Me.opCodice)
        Me.fmOrdina.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmOrdina.Location = New System.Drawing.Point(159, 43)
        Me.fmOrdina.Name = "fmOrdina"
        Me.fmOrdina.ShowCaption = False
        Me.fmOrdina.Size = New System.Drawing.Size(376, 20)
        Me.fmOrdina.TabIndex = 106
        Me.fmOrdina.Text = "Tipo dichiarazione:"
        '
        'opDescrizione
        '
        Me.opDescrizione.Cursor = System.Windows.Forms.Cursors.Default
        Me.opDescrizione.Location = New System.Drawing.Point(145, -1)
        Me.opDescrizione.Name = "opDescrizione"
        Me.opDescrizione.NTSCheckValue = "S"
        Me.opDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.opDescrizione.Properties.AutoHeight = False
        Me.opDescrizione.Properties.Caption = "in ordine di ragione sociale"
        Me.opDescrizione.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opDescrizione.Size = New System.Drawing.Size(149, 19)
        Me.opDescrizione.TabIndex = 105
        '
        'opCodice
        '
        Me.opCodice.Cursor = System.Windows.Forms.Cursors.Default
        Me.opCodice.EditValue = True
        Me.opCodice.Location = New System.Drawing.Point(3, -1)
        Me.opCodice.Name = "opCodice"
        Me.opCodice.NTSCheckValue = "S"
        Me.opCodice.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opCodice.Properties.Appearance.Options.UseBackColor = True
        Me.opCodice.Properties.AutoHeight = False
        Me.opCodice.Properties.Caption = "in ordine di codice"
        Me.opCodice.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opCodice.Size = New System.Drawing.Size(137, 19)
        Me.opCodice.TabIndex = 104
        '
        'lbXxConto
        '
        Me.lbXxConto.BackColor = System.Drawing.Color.Transparent
        Me.lbXxConto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbXxConto.Location = New System.Drawing.Point(266, 66)
        Me.lbXxConto.Name = "lbXxConto"
        Me.lbXxConto.NTSDbField = ""
        Me.lbXxConto.Size = New System.Drawing.Size(270, 20)
        Me.lbXxConto.TabIndex = 24
        Me.lbXxConto.Tooltip = ""
        Me.lbXxConto.UseMnemonic = False
        '
        'lbXxCodlsel
        '
        Me.lbXxCodlsel.BackColor = System.Drawing.Color.Transparent
        Me.lbXxCodlsel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbXxCodlsel.Location = New System.Drawing.Point(237, 23)
        Me.lbXxCodlsel.Name = "lbXxCodlsel"
        Me.lbXxCodlsel.NTSDbField = ""
        Me.lbXxCodlsel.Size = New System.Drawing.Size(299, 20)
        Me.lbXxCodlsel.TabIndex = 23
        Me.lbXxCodlsel.Tooltip = ""
        Me.lbXxCodlsel.UseMnemonic = False
        '
        'edConto
        '
        Me.edConto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edConto.EditValue = "0"
        Me.edConto.Location = New System.Drawing.Point(160, 66)
        Me.edConto.Name = "edConto"
        Me.edConto.NTSDbField = ""
        Me.edConto.NTSFormat = "0"
        Me.edConto.NTSForzaVisZoom = False
        Me.edConto.NTSOldValue = ""
        Me.edConto.Properties.Appearance.Options.UseTextOptions = True
        Me.edConto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edConto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edConto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edConto.Properties.AutoHeight = False
        Me.edConto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edConto.Properties.MaxLength = 65536
        Me.edConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edConto.Size = New System.Drawing.Size(100, 20)
        Me.edConto.TabIndex = 23
        '
        'edCodlsel
        '
        Me.edCodlsel.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCodlsel.EditValue = "0"
        Me.edCodlsel.Location = New System.Drawing.Point(160, 23)
        Me.edCodlsel.Name = "edCodlsel"
        Me.edCodlsel.NTSDbField = ""
        Me.edCodlsel.NTSFormat = "0"
        Me.edCodlsel.NTSForzaVisZoom = False
        Me.edCodlsel.NTSOldValue = ""
        Me.edCodlsel.Properties.Appearance.Options.UseTextOptions = True
        Me.edCodlsel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCodlsel.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCodlsel.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCodlsel.Properties.AutoHeight = False
        Me.edCodlsel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCodlsel.Properties.MaxLength = 65536
        Me.edCodlsel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCodlsel.Size = New System.Drawing.Size(71, 20)
        Me.edCodlsel.TabIndex = 22
        '
        'opSingoloforn
        '
        Me.opSingoloforn.Cursor = System.Windows.Forms.Cursors.Default
        Me.opSingoloforn.Location = New System.Drawing.Point(5, 65)
        Me.opSingoloforn.Name = "opSingoloforn"
        Me.opSingoloforn.NTSCheckValue = "S"
        Me.opSingoloforn.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opSingoloforn.Properties.Appearance.Options.UseBackColor = True
        Me.opSingoloforn.Properties.AutoHeight = False
        Me.opSingoloforn.Properties.Caption = "Singolo soggetto"
        Me.opSingoloforn.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opSingoloforn.Size = New System.Drawing.Size(149, 19)
        Me.opSingoloforn.TabIndex = 2
        '
        'opListasel
        '
        Me.opListasel.Cursor = System.Windows.Forms.Cursors.Default
        Me.opListasel.EditValue = True
        Me.opListasel.Location = New System.Drawing.Point(5, 23)
        Me.opListasel.Name = "opListasel"
        Me.opListasel.NTSCheckValue = "S"
        Me.opListasel.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opListasel.Properties.Appearance.Options.UseBackColor = True
        Me.opListasel.Properties.AutoHeight = False
        Me.opListasel.Properties.Caption = "Lista selezionata cli./forn."
        Me.opListasel.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opListasel.Size = New System.Drawing.Size(149, 19)
        Me.opListasel.TabIndex = 0
        '
        'fmDate
        '
        Me.fmDate.AllowDrop = True
        Me.fmDate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmDate.Appearance.Options.UseBackColor = True
        Me.fmDate.Controls.Add(Me.lbDatainval)
        Me.fmDate.Controls.Add(Me.edDatainval)
        Me.fmDate.Controls.Add(Me.lbScaddic)
        Me.fmDate.Controls.Add(Me.edScaddic)
        Me.fmDate.Controls.Add(Me.lbDatdic)
        Me.fmDate.Controls.Add(Me.edDatdic)
        Me.fmDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmDate.Location = New System.Drawing.Point(170, 9)
        Me.fmDate.Name = "fmDate"
        Me.fmDate.ShowCaption = False
        Me.fmDate.Size = New System.Drawing.Size(245, 89)
        Me.fmDate.TabIndex = 16
        '
        'lbDatainval
        '
        Me.lbDatainval.AutoSize = True
        Me.lbDatainval.BackColor = System.Drawing.Color.Transparent
        Me.lbDatainval.Location = New System.Drawing.Point(5, 38)
        Me.lbDatainval.Name = "lbDatainval"
        Me.lbDatainval.NTSDbField = ""
        Me.lbDatainval.Size = New System.Drawing.Size(104, 13)
        Me.lbDatainval.TabIndex = 5
        Me.lbDatainval.Text = "Data di inizio validità"
        Me.lbDatainval.Tooltip = ""
        Me.lbDatainval.UseMnemonic = False
        '
        'edDatainval
        '
        Me.edDatainval.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDatainval.EditValue = "01/01/2000"
        Me.edDatainval.Location = New System.Drawing.Point(136, 35)
        Me.edDatainval.Name = "edDatainval"
        Me.edDatainval.NTSDbField = ""
        Me.edDatainval.NTSForzaVisZoom = False
        Me.edDatainval.NTSOldValue = ""
        Me.edDatainval.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDatainval.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDatainval.Properties.AutoHeight = False
        Me.edDatainval.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDatainval.Properties.MaxLength = 65536
        Me.edDatainval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDatainval.Size = New System.Drawing.Size(87, 20)
        Me.edDatainval.TabIndex = 4
        '
        'lbScaddic
        '
        Me.lbScaddic.AutoSize = True
        Me.lbScaddic.BackColor = System.Drawing.Color.Transparent
        Me.lbScaddic.Location = New System.Drawing.Point(5, 64)
        Me.lbScaddic.Name = "lbScaddic"
        Me.lbScaddic.NTSDbField = ""
        Me.lbScaddic.Size = New System.Drawing.Size(89, 13)
        Me.lbScaddic.TabIndex = 3
        Me.lbScaddic.Text = "Data di scadenza"
        Me.lbScaddic.Tooltip = ""
        Me.lbScaddic.UseMnemonic = False
        '
        'edScaddic
        '
        Me.edScaddic.Cursor = System.Windows.Forms.Cursors.Default
        Me.edScaddic.EditValue = "01/01/2000"
        Me.edScaddic.Location = New System.Drawing.Point(136, 61)
        Me.edScaddic.Name = "edScaddic"
        Me.edScaddic.NTSDbField = ""
        Me.edScaddic.NTSForzaVisZoom = False
        Me.edScaddic.NTSOldValue = ""
        Me.edScaddic.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edScaddic.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edScaddic.Properties.AutoHeight = False
        Me.edScaddic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edScaddic.Properties.MaxLength = 65536
        Me.edScaddic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edScaddic.Size = New System.Drawing.Size(87, 20)
        Me.edScaddic.TabIndex = 2
        '
        'lbDatdic
        '
        Me.lbDatdic.AutoSize = True
        Me.lbDatdic.BackColor = System.Drawing.Color.Transparent
        Me.lbDatdic.Location = New System.Drawing.Point(5, 11)
        Me.lbDatdic.Name = "lbDatdic"
        Me.lbDatdic.NTSDbField = ""
        Me.lbDatdic.Size = New System.Drawing.Size(90, 13)
        Me.lbDatdic.TabIndex = 1
        Me.lbDatdic.Text = "Data di emissione"
        Me.lbDatdic.Tooltip = ""
        Me.lbDatdic.UseMnemonic = False
        '
        'edDatdic
        '
        Me.edDatdic.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDatdic.EditValue = "01/01/2000"
        Me.edDatdic.Location = New System.Drawing.Point(136, 8)
        Me.edDatdic.Name = "edDatdic"
        Me.edDatdic.NTSDbField = ""
        Me.edDatdic.NTSForzaVisZoom = False
        Me.edDatdic.NTSOldValue = ""
        Me.edDatdic.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDatdic.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDatdic.Properties.AutoHeight = False
        Me.edDatdic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDatdic.Properties.MaxLength = 65536
        Me.edDatdic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDatdic.Size = New System.Drawing.Size(87, 20)
        Me.edDatdic.TabIndex = 0
        '
        'fmTipo
        '
        Me.fmTipo.AllowDrop = True
        Me.fmTipo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmTipo.Appearance.Options.UseBackColor = True
        Me.fmTipo.Controls.Add(Me.opFinoimporto)
        Me.fmTipo.Controls.Add(Me.opPeriodica)
        Me.fmTipo.Controls.Add(Me.opSingola)
        Me.fmTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmTipo.Location = New System.Drawing.Point(6, 9)
        Me.fmTipo.Name = "fmTipo"
        Me.fmTipo.Size = New System.Drawing.Size(158, 89)
        Me.fmTipo.TabIndex = 17
        Me.fmTipo.Text = "Tipo dichiarazione:"
        '
        'opFinoimporto
        '
        Me.opFinoimporto.Cursor = System.Windows.Forms.Cursors.Default
        Me.opFinoimporto.Location = New System.Drawing.Point(5, 45)
        Me.opFinoimporto.Name = "opFinoimporto"
        Me.opFinoimporto.NTSCheckValue = "S"
        Me.opFinoimporto.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opFinoimporto.Properties.Appearance.Options.UseBackColor = True
        Me.opFinoimporto.Properties.AutoHeight = False
        Me.opFinoimporto.Properties.Caption = "Fino ad importo"
        Me.opFinoimporto.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opFinoimporto.Size = New System.Drawing.Size(149, 19)
        Me.opFinoimporto.TabIndex = 102
        '
        'opPeriodica
        '
        Me.opPeriodica.Cursor = System.Windows.Forms.Cursors.Default
        Me.opPeriodica.EditValue = True
        Me.opPeriodica.Location = New System.Drawing.Point(5, 67)
        Me.opPeriodica.Name = "opPeriodica"
        Me.opPeriodica.NTSCheckValue = "S"
        Me.opPeriodica.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opPeriodica.Properties.Appearance.Options.UseBackColor = True
        Me.opPeriodica.Properties.AutoHeight = False
        Me.opPeriodica.Properties.Caption = "Periodica"
        Me.opPeriodica.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opPeriodica.Size = New System.Drawing.Size(149, 19)
        Me.opPeriodica.TabIndex = 2
        '
        'opSingola
        '
        Me.opSingola.Cursor = System.Windows.Forms.Cursors.Default
        Me.opSingola.Location = New System.Drawing.Point(5, 23)
        Me.opSingola.Name = "opSingola"
        Me.opSingola.NTSCheckValue = "S"
        Me.opSingola.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opSingola.Properties.Appearance.Options.UseBackColor = True
        Me.opSingola.Properties.AutoHeight = False
        Me.opSingola.Properties.Caption = "Operazione singola"
        Me.opSingola.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opSingola.Size = New System.Drawing.Size(149, 19)
        Me.opSingola.TabIndex = 0
        '
        'edDescr
        '
        Me.edDescr.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr.Location = New System.Drawing.Point(107, 226)
        Me.edDescr.Name = "edDescr"
        Me.edDescr.NTSDbField = ""
        Me.edDescr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr.Size = New System.Drawing.Size(439, 32)
        Me.edDescr.TabIndex = 101
        '
        'lbDescr
        '
        Me.lbDescr.AutoSize = True
        Me.lbDescr.BackColor = System.Drawing.Color.Transparent
        Me.lbDescr.Location = New System.Drawing.Point(8, 228)
        Me.lbDescr.Name = "lbDescr"
        Me.lbDescr.NTSDbField = ""
        Me.lbDescr.Size = New System.Drawing.Size(98, 13)
        Me.lbDescr.TabIndex = 100
        Me.lbDescr.Text = "Descr. operazione:"
        Me.lbDescr.Tooltip = ""
        Me.lbDescr.UseMnemonic = False
        '
        'edImporto
        '
        Me.edImporto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edImporto.EditValue = "0"
        Me.edImporto.Location = New System.Drawing.Point(107, 264)
        Me.edImporto.Name = "edImporto"
        Me.edImporto.NTSDbField = ""
        Me.edImporto.NTSFormat = "0"
        Me.edImporto.NTSForzaVisZoom = False
        Me.edImporto.NTSOldValue = "0"
        Me.edImporto.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edImporto.Properties.Appearance.Options.UseBackColor = True
        Me.edImporto.Properties.Appearance.Options.UseTextOptions = True
        Me.edImporto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edImporto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edImporto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edImporto.Properties.AutoHeight = False
        Me.edImporto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edImporto.Properties.MaxLength = 65536
        Me.edImporto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edImporto.Size = New System.Drawing.Size(100, 20)
        Me.edImporto.TabIndex = 637
        '
        'lbImporto
        '
        Me.lbImporto.AutoSize = True
        Me.lbImporto.BackColor = System.Drawing.Color.Transparent
        Me.lbImporto.Location = New System.Drawing.Point(8, 267)
        Me.lbImporto.Name = "lbImporto"
        Me.lbImporto.NTSDbField = ""
        Me.lbImporto.Size = New System.Drawing.Size(88, 13)
        Me.lbImporto.TabIndex = 636
        Me.lbImporto.Text = "Importo massimo"
        Me.lbImporto.Tooltip = ""
        Me.lbImporto.UseMnemonic = False
        '
        'fmCliente
        '
        Me.fmCliente.AllowDrop = True
        Me.fmCliente.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmCliente.Appearance.Options.UseBackColor = True
        Me.fmCliente.Controls.Add(Me.edNumcliente)
        Me.fmCliente.Controls.Add(Me.lbNumcliente)
        Me.fmCliente.Controls.Add(Me.lbDatcliente)
        Me.fmCliente.Controls.Add(Me.edDatcliente)
        Me.fmCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmCliente.Location = New System.Drawing.Point(6, 290)
        Me.fmCliente.Name = "fmCliente"
        Me.fmCliente.Size = New System.Drawing.Size(210, 75)
        Me.fmCliente.TabIndex = 646
        Me.fmCliente.Text = "Dati del cliente:"
        '
        'edNumcliente
        '
        Me.edNumcliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumcliente.EditValue = ""
        Me.edNumcliente.Location = New System.Drawing.Point(76, 23)
        Me.edNumcliente.Name = "edNumcliente"
        Me.edNumcliente.NTSDbField = ""
        Me.edNumcliente.NTSForzaVisZoom = False
        Me.edNumcliente.NTSOldValue = ""
        Me.edNumcliente.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumcliente.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumcliente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumcliente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumcliente.Properties.AutoHeight = False
        Me.edNumcliente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNumcliente.Properties.MaxLength = 65536
        Me.edNumcliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumcliente.Size = New System.Drawing.Size(125, 20)
        Me.edNumcliente.TabIndex = 649
        '
        'lbNumcliente
        '
        Me.lbNumcliente.AutoSize = True
        Me.lbNumcliente.BackColor = System.Drawing.Color.Transparent
        Me.lbNumcliente.Location = New System.Drawing.Point(2, 26)
        Me.lbNumcliente.Name = "lbNumcliente"
        Me.lbNumcliente.NTSDbField = ""
        Me.lbNumcliente.Size = New System.Drawing.Size(70, 13)
        Me.lbNumcliente.TabIndex = 648
        Me.lbNumcliente.Text = "Numero dich."
        Me.lbNumcliente.Tooltip = ""
        Me.lbNumcliente.UseMnemonic = False
        '
        'lbDatcliente
        '
        Me.lbDatcliente.AutoSize = True
        Me.lbDatcliente.BackColor = System.Drawing.Color.Transparent
        Me.lbDatcliente.Location = New System.Drawing.Point(2, 52)
        Me.lbDatcliente.Name = "lbDatcliente"
        Me.lbDatcliente.NTSDbField = ""
        Me.lbDatcliente.Size = New System.Drawing.Size(56, 13)
        Me.lbDatcliente.TabIndex = 646
        Me.lbDatcliente.Text = "Data dich."
        Me.lbDatcliente.Tooltip = ""
        Me.lbDatcliente.UseMnemonic = False
        '
        'edDatcliente
        '
        Me.edDatcliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDatcliente.EditValue = "01/01/2000"
        Me.edDatcliente.Location = New System.Drawing.Point(76, 49)
        Me.edDatcliente.Name = "edDatcliente"
        Me.edDatcliente.NTSDbField = ""
        Me.edDatcliente.NTSForzaVisZoom = False
        Me.edDatcliente.NTSOldValue = ""
        Me.edDatcliente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDatcliente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDatcliente.Properties.AutoHeight = False
        Me.edDatcliente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDatcliente.Properties.MaxLength = 65536
        Me.edDatcliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDatcliente.Size = New System.Drawing.Size(89, 20)
        Me.edDatcliente.TabIndex = 647
        '
        'fmAggiornamento
        '
        Me.fmAggiornamento.AllowDrop = True
        Me.fmAggiornamento.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmAggiornamento.Appearance.Options.UseBackColor = True
        Me.fmAggiornamento.Controls.Add(Me.lbXxCodese)
        Me.fmAggiornamento.Controls.Add(Me.edCodese)
        Me.fmAggiornamento.Controls.Add(Me.ckEsenzione)
        Me.fmAggiornamento.Controls.Add(Me.ckDichcorrente)
        Me.fmAggiornamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmAggiornamento.Location = New System.Drawing.Point(222, 264)
        Me.fmAggiornamento.Name = "fmAggiornamento"
        Me.fmAggiornamento.Size = New System.Drawing.Size(324, 101)
        Me.fmAggiornamento.TabIndex = 647
        Me.fmAggiornamento.Text = "Aggiornamento dati in anagrafica cli./forn.:"
        '
        'lbXxCodese
        '
        Me.lbXxCodese.BackColor = System.Drawing.Color.Transparent
        Me.lbXxCodese.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbXxCodese.Location = New System.Drawing.Point(91, 66)
        Me.lbXxCodese.Name = "lbXxCodese"
        Me.lbXxCodese.NTSDbField = ""
        Me.lbXxCodese.Size = New System.Drawing.Size(228, 20)
        Me.lbXxCodese.TabIndex = 666
        Me.lbXxCodese.Tooltip = ""
        Me.lbXxCodese.UseMnemonic = False
        '
        'edCodese
        '
        Me.edCodese.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCodese.EditValue = "0"
        Me.edCodese.Location = New System.Drawing.Point(21, 66)
        Me.edCodese.Name = "edCodese"
        Me.edCodese.NTSDbField = ""
        Me.edCodese.NTSFormat = "0"
        Me.edCodese.NTSForzaVisZoom = False
        Me.edCodese.NTSOldValue = ""
        Me.edCodese.Properties.Appearance.Options.UseTextOptions = True
        Me.edCodese.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCodese.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCodese.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCodese.Properties.AutoHeight = False
        Me.edCodese.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCodese.Properties.MaxLength = 65536
        Me.edCodese.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCodese.Size = New System.Drawing.Size(64, 20)
        Me.edCodese.TabIndex = 665
        '
        'ckEsenzione
        '
        Me.ckEsenzione.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckEsenzione.EditValue = True
        Me.ckEsenzione.Location = New System.Drawing.Point(2, 44)
        Me.ckEsenzione.Name = "ckEsenzione"
        Me.ckEsenzione.NTSCheckValue = "S"
        Me.ckEsenzione.NTSUnCheckValue = "N"
        Me.ckEsenzione.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckEsenzione.Properties.Appearance.Options.UseBackColor = True
        Me.ckEsenzione.Properties.AutoHeight = False
        Me.ckEsenzione.Properties.Caption = "Aggiorna 'Cod. Esenzione IVA'"
        Me.ckEsenzione.Size = New System.Drawing.Size(178, 19)
        Me.ckEsenzione.TabIndex = 3
        '
        'ckDichcorrente
        '
        Me.ckDichcorrente.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckDichcorrente.EditValue = True
        Me.ckDichcorrente.Location = New System.Drawing.Point(2, 23)
        Me.ckDichcorrente.Name = "ckDichcorrente"
        Me.ckDichcorrente.NTSCheckValue = "S"
        Me.ckDichcorrente.NTSUnCheckValue = "N"
        Me.ckDichcorrente.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckDichcorrente.Properties.Appearance.Options.UseBackColor = True
        Me.ckDichcorrente.Properties.AutoHeight = False
        Me.ckDichcorrente.Properties.Caption = "Aggiorna 'Dati sulla dichiarazione corrente'"
        Me.ckDichcorrente.Size = New System.Drawing.Size(234, 19)
        Me.ckDichcorrente.TabIndex = 2
        '
        'lbDesmerce
        '
        Me.lbDesmerce.AutoSize = True
        Me.lbDesmerce.BackColor = System.Drawing.Color.Transparent
        Me.lbDesmerce.Location = New System.Drawing.Point(8, 207)
        Me.lbDesmerce.Name = "lbDesmerce"
        Me.lbDesmerce.NTSDbField = ""
        Me.lbDesmerce.Size = New System.Drawing.Size(74, 13)
        Me.lbDesmerce.TabIndex = 648
        Me.lbDesmerce.Text = "Descr. merce:"
        Me.lbDesmerce.Tooltip = ""
        Me.lbDesmerce.UseMnemonic = False
        '
        'edDesmerce
        '
        Me.edDesmerce.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDesmerce.EditValue = ""
        Me.edDesmerce.Location = New System.Drawing.Point(107, 204)
        Me.edDesmerce.Name = "edDesmerce"
        Me.edDesmerce.NTSDbField = ""
        Me.edDesmerce.NTSForzaVisZoom = False
        Me.edDesmerce.NTSOldValue = ""
        Me.edDesmerce.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDesmerce.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDesmerce.Properties.AutoHeight = False
        Me.edDesmerce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDesmerce.Properties.MaxLength = 65536
        Me.edDesmerce.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDesmerce.Size = New System.Drawing.Size(439, 20)
        Me.edDesmerce.TabIndex = 670
        '
        'FRMDIGENE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(553, 373)
        Me.Controls.Add(Me.edDesmerce)
        Me.Controls.Add(Me.lbDesmerce)
        Me.Controls.Add(Me.fmAggiornamento)
        Me.Controls.Add(Me.fmCliente)
        Me.Controls.Add(Me.edImporto)
        Me.Controls.Add(Me.lbImporto)
        Me.Controls.Add(Me.edDescr)
        Me.Controls.Add(Me.lbDescr)
        Me.Controls.Add(Me.fmTipo)
        Me.Controls.Add(Me.fmDate)
        Me.Controls.Add(Me.fmOrigine)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdProcedi)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMDIGENE"
        Me.Text = "GENERA DICHIARAZIONI"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmOrigine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmOrigine.ResumeLayout(False)
        Me.fmOrigine.PerformLayout()
        CType(Me.fmOrdina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmOrdina.ResumeLayout(False)
        Me.fmOrdina.PerformLayout()
        CType(Me.opDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edConto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCodlsel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opSingoloforn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opListasel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmDate.ResumeLayout(False)
        Me.fmDate.PerformLayout()
        CType(Me.edDatainval.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edScaddic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDatdic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmTipo.ResumeLayout(False)
        Me.fmTipo.PerformLayout()
        CType(Me.opFinoimporto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opPeriodica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opSingola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edImporto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmCliente.ResumeLayout(False)
        Me.fmCliente.PerformLayout()
        CType(Me.edNumcliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDatcliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmAggiornamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmAggiornamento.ResumeLayout(False)
        Me.fmAggiornamento.PerformLayout()
        CType(Me.edCodese.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckEsenzione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDichcorrente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDesmerce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

#Region " Dichiarazioni Controlli "

    Public WithEvents cmdAnnulla As NTSButton
    Public WithEvents fmOrigine As NTSGroupBox
    Public WithEvents opSingoloforn As NTSRadioButton
    Public WithEvents opListasel As NTSRadioButton
    Public WithEvents lbXxConto As NTSLabel
    Public WithEvents lbXxCodlsel As NTSLabel
    Public WithEvents edConto As NTSTextBoxNum
    Public WithEvents edCodlsel As NTSTextBoxNum
    Public WithEvents fmDate As NTSGroupBox
    Public WithEvents lbScaddic As NTSLabel
    Public WithEvents edScaddic As NTSTextBoxData
    Public WithEvents lbDatdic As NTSLabel
    Public WithEvents edDatdic As NTSTextBoxData
    Public WithEvents fmTipo As NTSGroupBox
    Public WithEvents opPeriodica As NTSRadioButton
    Public WithEvents opSingola As NTSRadioButton
    Public WithEvents edDescr As NTSMemoBox
    Public WithEvents lbDescr As NTSLabel
    Public WithEvents lbDatainval As NTSLabel
    Public WithEvents edDatainval As NTSTextBoxData
    Public WithEvents opFinoimporto As NTSRadioButton
    Public WithEvents edImporto As NTSTextBoxNum
    Public WithEvents lbImporto As NTSLabel
    Public WithEvents fmCliente As NTSGroupBox
    Public WithEvents edNumcliente As NTSTextBoxStr
    Public WithEvents lbNumcliente As NTSLabel
    Public WithEvents lbDatcliente As NTSLabel
    Public WithEvents edDatcliente As NTSTextBoxData
    Public WithEvents fmAggiornamento As NTSGroupBox
    Public WithEvents ckEsenzione As NTSCheckBox
    Public WithEvents ckDichcorrente As NTSCheckBox
    Public WithEvents lbXxCodese As NTSLabel
    Public WithEvents edCodese As NTSTextBoxNum
    Public WithEvents lbDesmerce As NTSLabel
    Public WithEvents edDesmerce As NTSTextBoxStr
    Public WithEvents fmOrdina As NTSGroupBox
    Public WithEvents opDescrizione As NTSRadioButton
    Public WithEvents opCodice As NTSRadioButton
    Public WithEvents cmdProcedi As NTSButton

#End Region

End Class
