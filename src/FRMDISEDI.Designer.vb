Partial Class FRMDISEDI
    Inherits FRM__CHIL

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents cmdAnnulla As SytaVan.NTSButton
    Public WithEvents fmAnno As SytaVan.NTSGroupBox
    Public WithEvents edAnno As SytaVan.NTSTextBoxNum
    Public WithEvents fmTipo As SytaVan.NTSGroupBox
    Public WithEvents opFornitore As SytaVan.NTSRadioButton
    Public WithEvents opCliente As SytaVan.NTSRadioButton
    Public WithEvents fmTelematico As SytaVan.NTSGroupBox
    Public WithEvents edIdinvio As SytaVan.NTSTextBoxNum
    Public WithEvents lbIdinvio As SytaVan.NTSLabel
    Public WithEvents fmIntegr As SytaVan.NTSGroupBox
    Public WithEvents opInt As SytaVan.NTSRadioButton
    Public WithEvents opNoint As SytaVan.NTSRadioButton
    Public WithEvents opTutte As SytaVan.NTSRadioButton
    Public WithEvents cbStato As SytaVan.NTSComboBox
    Public WithEvents lbStatotel As SytaVan.NTSLabel
    Public WithEvents lbDesidinvio As SytaVan.NTSLabel
    Public WithEvents cmdOk As SytaVan.NTSButton

    Public Overridable Sub InitializeComponent()
        cmdAnnulla = New SytaVan.NTSButton
        cmdOk = New SytaVan.NTSButton
        fmAnno = New SytaVan.NTSGroupBox
        edAnno = New SytaVan.NTSTextBoxNum
        fmTipo = New SytaVan.NTSGroupBox
        opFornitore = New SytaVan.NTSRadioButton
        opCliente = New SytaVan.NTSRadioButton
        fmTelematico = New SytaVan.NTSGroupBox
        edIdinvio = New SytaVan.NTSTextBoxNum
        lbIdinvio = New SytaVan.NTSLabel
        fmIntegr = New SytaVan.NTSGroupBox
        opInt = New SytaVan.NTSRadioButton
        opNoint = New SytaVan.NTSRadioButton
        opTutte = New SytaVan.NTSRadioButton
        cbStato = New SytaVan.NTSComboBox
        lbStatotel = New SytaVan.NTSLabel
        lbDesidinvio = New SytaVan.NTSLabel
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmAnno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmAnno.SuspendLayout()
        CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmTipo.SuspendLayout()
        CType(Me.opFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmTelematico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmTelematico.SuspendLayout()
        CType(Me.edIdinvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmIntegr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmIntegr.SuspendLayout()
        CType(Me.opInt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opNoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opTutte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbStato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cmdAnnulla.Location = New System.Drawing.Point(256, 34)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.NTSContextMenu = Nothing
        Me.cmdAnnulla.ShowToolTips = False
        Me.cmdAnnulla.Size = New System.Drawing.Size(75, 24)
        Me.cmdAnnulla.TabIndex = 14
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'cmdOk
        '
        Me.cmdOk.ImagePath = ""
        Me.cmdOk.ImageText = ""
        Me.cmdOk.Location = New System.Drawing.Point(256, 8)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.NTSContextMenu = Nothing
        Me.cmdOk.Size = New System.Drawing.Size(75, 24)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Text = "&Ok"
        '
        'fmAnno
        '
        Me.fmAnno.AllowDrop = True
        Me.fmAnno.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmAnno.Appearance.Options.UseBackColor = True
        Me.fmAnno.Controls.Add(Me.edAnno)
        Me.fmAnno.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmAnno.Location = New System.Drawing.Point(167, 8)
        Me.fmAnno.Name = "fmAnno"
        Me.fmAnno.Size = New System.Drawing.Size(82, 50)
        Me.fmAnno.TabIndex = 16
        Me.fmAnno.Text = "Anno:"
        '
        'edAnno
        '
        Me.edAnno.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAnno.EditValue = "2014"
        Me.edAnno.Location = New System.Drawing.Point(8, 23)
        Me.edAnno.Name = "edAnno"
        Me.edAnno.NTSDbField = ""
        Me.edAnno.NTSFormat = "0"
        Me.edAnno.NTSForzaVisZoom = False
        Me.edAnno.NTSOldValue = "2014"
        Me.edAnno.Properties.Appearance.Options.UseTextOptions = True
        Me.edAnno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAnno.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAnno.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAnno.Properties.AutoHeight = False
        Me.edAnno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edAnno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAnno.Size = New System.Drawing.Size(62, 20)
        Me.edAnno.TabIndex = 14
        Me.edAnno.TextDec = New Decimal(New Integer() {2014, 0, 0, 0})
        Me.edAnno.TextInt = 2014
        '
        'fmTipo
        '
        Me.fmTipo.AllowDrop = True
        Me.fmTipo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmTipo.Appearance.Options.UseBackColor = True
        Me.fmTipo.Controls.Add(Me.opFornitore)
        Me.fmTipo.Controls.Add(Me.opCliente)
        Me.fmTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmTipo.Location = New System.Drawing.Point(5, 8)
        Me.fmTipo.Name = "fmTipo"
        Me.fmTipo.Size = New System.Drawing.Size(156, 50)
        Me.fmTipo.TabIndex = 15
        Me.fmTipo.Text = "Tipo soggetto:"
        '
        'opFornitore
        '
        Me.opFornitore.Cursor = System.Windows.Forms.Cursors.Default
        Me.opFornitore.EditValue = True
        Me.opFornitore.Location = New System.Drawing.Point(82, 23)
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
        Me.opCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.opCliente.Location = New System.Drawing.Point(5, 23)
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
        'fmTelematico
        '
        Me.fmTelematico.AllowDrop = True
        Me.fmTelematico.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmTelematico.Appearance.Options.UseBackColor = True
        Me.fmTelematico.Controls.Add(Me.lbDesidinvio)
        Me.fmTelematico.Controls.Add(Me.cbStato)
        Me.fmTelematico.Controls.Add(Me.lbStatotel)
        Me.fmTelematico.Controls.Add(Me.fmIntegr)
        Me.fmTelematico.Controls.Add(Me.edIdinvio)
        Me.fmTelematico.Controls.Add(Me.lbIdinvio)
        Me.fmTelematico.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmTelematico.Location = New System.Drawing.Point(5, 61)
        Me.fmTelematico.Name = "fmTelematico"
        Me.fmTelematico.Size = New System.Drawing.Size(326, 100)
        Me.fmTelematico.TabIndex = 17
        Me.fmTelematico.Text = "Dati per telematico:"
        '
        'edIdinvio
        '
        Me.edIdinvio.Cursor = System.Windows.Forms.Cursors.Default
        Me.edIdinvio.EditValue = "0"
        Me.edIdinvio.Location = New System.Drawing.Point(75, 48)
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
        Me.edIdinvio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edIdinvio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edIdinvio.Size = New System.Drawing.Size(65, 20)
        Me.edIdinvio.TabIndex = 16
        Me.edIdinvio.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edIdinvio.TextInt = 0
        '
        'lbIdinvio
        '
        Me.lbIdinvio.AutoSize = True
        Me.lbIdinvio.BackColor = System.Drawing.Color.Transparent
        Me.lbIdinvio.Location = New System.Drawing.Point(7, 51)
        Me.lbIdinvio.Name = "lbIdinvio"
        Me.lbIdinvio.NTSDbField = ""
        Me.lbIdinvio.Size = New System.Drawing.Size(49, 13)
        Me.lbIdinvio.TabIndex = 15
        Me.lbIdinvio.Text = "Id. invio "
        Me.lbIdinvio.Tooltip = ""
        Me.lbIdinvio.UseMnemonic = False
        '
        'fmIntegr
        '
        Me.fmIntegr.AllowDrop = True
        Me.fmIntegr.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmIntegr.Appearance.Options.UseBackColor = True
        Me.fmIntegr.Controls.Add(Me.opTutte)
        Me.fmIntegr.Controls.Add(Me.opInt)
        Me.fmIntegr.Controls.Add(Me.opNoint)
        Me.fmIntegr.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmIntegr.Location = New System.Drawing.Point(213, 23)
        Me.fmIntegr.Name = "fmIntegr"
        Me.fmIntegr.ShowCaption = False
        Me.fmIntegr.Size = New System.Drawing.Size(106, 70)
        Me.fmIntegr.TabIndex = 17
        '
        'opInt
        '
        Me.opInt.Cursor = System.Windows.Forms.Cursors.Default
        Me.opInt.Location = New System.Drawing.Point(5, 26)
        Me.opInt.Name = "opInt"
        Me.opInt.NTSCheckValue = "S"
        Me.opInt.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opInt.Properties.Appearance.Options.UseBackColor = True
        Me.opInt.Properties.AutoHeight = False
        Me.opInt.Properties.Caption = "integrativa"
        Me.opInt.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opInt.Size = New System.Drawing.Size(93, 19)
        Me.opInt.TabIndex = 2
        '
        'opNoint
        '
        Me.opNoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.opNoint.Location = New System.Drawing.Point(5, 5)
        Me.opNoint.Name = "opNoint"
        Me.opNoint.NTSCheckValue = "S"
        Me.opNoint.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opNoint.Properties.Appearance.Options.UseBackColor = True
        Me.opNoint.Properties.AutoHeight = False
        Me.opNoint.Properties.Caption = "non integrativa"
        Me.opNoint.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opNoint.Size = New System.Drawing.Size(96, 19)
        Me.opNoint.TabIndex = 0
        '
        'opTutte
        '
        Me.opTutte.Cursor = System.Windows.Forms.Cursors.Default
        Me.opTutte.EditValue = True
        Me.opTutte.Location = New System.Drawing.Point(5, 47)
        Me.opTutte.Name = "opTutte"
        Me.opTutte.NTSCheckValue = "S"
        Me.opTutte.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opTutte.Properties.Appearance.Options.UseBackColor = True
        Me.opTutte.Properties.AutoHeight = False
        Me.opTutte.Properties.Caption = "entrambe"
        Me.opTutte.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opTutte.Size = New System.Drawing.Size(93, 19)
        Me.opTutte.TabIndex = 3
        '
        'cbStato
        '
        Me.cbStato.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbStato.DataSource = Nothing
        Me.cbStato.DisplayMember = ""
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
        '
        'lbDesidinvio
        '
        Me.lbDesidinvio.AutoSize = True
        Me.lbDesidinvio.BackColor = System.Drawing.Color.Transparent
        Me.lbDesidinvio.Location = New System.Drawing.Point(146, 51)
        Me.lbDesidinvio.Name = "lbDesidinvio"
        Me.lbDesidinvio.NTSDbField = ""
        Me.lbDesidinvio.Size = New System.Drawing.Size(49, 13)
        Me.lbDesidinvio.TabIndex = 518
        Me.lbDesidinvio.Text = "(0=tutti)"
        Me.lbDesidinvio.Tooltip = ""
        Me.lbDesidinvio.UseMnemonic = False
        '
        'FRMDISEDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(339, 166)
        Me.Controls.Add(Me.fmTelematico)
        Me.Controls.Add(Me.fmAnno)
        Me.Controls.Add(Me.fmTipo)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMDISEDI"
        Me.Text = "SELEZIONA DICHIARAZIONI"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmAnno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmAnno.ResumeLayout(False)
        CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmTipo.ResumeLayout(False)
        Me.fmTipo.PerformLayout()
        CType(Me.opFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmTelematico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmTelematico.ResumeLayout(False)
        Me.fmTelematico.PerformLayout()
        CType(Me.edIdinvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmIntegr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmIntegr.ResumeLayout(False)
        Me.fmIntegr.PerformLayout()
        CType(Me.opInt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opNoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opTutte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbStato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
