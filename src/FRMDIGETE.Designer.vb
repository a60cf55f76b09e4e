Partial Class FRMDIGETE
    Inherits FRM__CHIL

#Region " Codice generato da Progettazione Windows Form "
    Private Sub InitializeComponent()
        Me.cmdOk = New SytaVan.NTSButton()
        Me.cmdAnnulla = New SytaVan.NTSButton()
        Me.tsDati = New SytaVan.NTSTabControl()
        Me.NtsTabPage3 = New SytaVan.NTSTabPage()
        Me.pn1BisTab3 = New SytaVan.NTSPanel()
        Me.fmQuadroA = New SytaVan.NTSGroupBox()
        Me.ckB50 = New SytaVan.NTSCheckBox()
        Me.ckB54 = New SytaVan.NTSCheckBox()
        Me.ckB53 = New SytaVan.NTSCheckBox()
        Me.ckB52 = New SytaVan.NTSCheckBox()
        Me.ckB51 = New SytaVan.NTSCheckBox()
        Me.ckB49 = New SytaVan.NTSCheckBox()
        Me.NtsButton1 = New SytaVan.NTSButton()
        Me.pn2Tab3 = New SytaVan.NTSPanel()
        Me.fmFrame7 = New SytaVan.NTSGroupBox()
        Me.ckZipFile = New SytaVan.NTSCheckBox()
        Me.cmdPath = New SytaVan.NTSButton()
        Me.edPath = New SytaVan.NTSTextBoxStr()
        Me.fmFrame8 = New SytaVan.NTSGroupBox()
        Me.edEmail2 = New SytaVan.NTSTextBoxStr()
        Me.Label45 = New SytaVan.NTSLabel()
        Me.ckInviaEmail = New SytaVan.NTSCheckBox()
        Me.edEmail1 = New SytaVan.NTSTextBoxStr()
        Me.Label44 = New SytaVan.NTSLabel()
        Me.pn1Tab3 = New SytaVan.NTSPanel()
        Me.ckB59 = New SytaVan.NTSCheckBox()
        Me.edB56 = New SytaVan.NTSTextBoxData()
        Me.LabelB56 = New SytaVan.NTSLabel()
        Me.edB52 = New SytaVan.NTSTextBoxStr()
        Me.LabelB52 = New SytaVan.NTSLabel()
        Me.NtsTabPage1 = New SytaVan.NTSTabPage()
        Me.pn3Tab1 = New SytaVan.NTSPanel()
        Me.edB38 = New SytaVan.NTSTextBoxStr()
        Me.LabelB38 = New SytaVan.NTSLabel()
        Me.LabelPersonaNonFisica = New SytaVan.NTSLabel()
        Me.pn2Tab1 = New SytaVan.NTSPanel()
        Me.Line3 = New SytaVan.NTSLabel()
        Me.edB35 = New SytaVan.NTSTextBoxData()
        Me.edB33 = New SytaVan.NTSTextBoxStr()
        Me.LabelB33 = New SytaVan.NTSLabel()
        Me.LabelPersonaFisica = New SytaVan.NTSLabel()
        Me.LabelB37 = New SytaVan.NTSLabel()
        Me.edB37 = New SytaVan.NTSTextBoxStr()
        Me.edB36 = New SytaVan.NTSTextBoxStr()
        Me.edB32 = New SytaVan.NTSTextBoxStr()
        Me.fmFrame3 = New SytaVan.NTSGroupBox()
        Me.opB34_1 = New SytaVan.NTSRadioButton()
        Me.opB34_0 = New SytaVan.NTSRadioButton()
        Me.LabelB37bis = New SytaVan.NTSLabel()
        Me.LabelB36 = New SytaVan.NTSLabel()
        Me.LabelB35 = New SytaVan.NTSLabel()
        Me.LabelB32 = New SytaVan.NTSLabel()
        Me.pn1Tab1 = New SytaVan.NTSPanel()
        Me.edB2 = New SytaVan.NTSTextBoxStr()
        Me.LabelB2 = New SytaVan.NTSLabel()
        Me.Line2 = New SytaVan.NTSLabel()
        Me.LabelB31 = New SytaVan.NTSLabel()
        Me.edB31 = New SytaVan.NTSTextBoxStr()
        Me.LabelB29 = New SytaVan.NTSLabel()
        Me.edB29 = New SytaVan.NTSTextBoxStr()
        Me.edB27 = New SytaVan.NTSTextBoxStr()
        Me.fmFrame2 = New SytaVan.NTSGroupBox()
        Me.opA4_1 = New SytaVan.NTSRadioButton()
        Me.opA4_0 = New SytaVan.NTSRadioButton()
        Me.LabelB27 = New SytaVan.NTSLabel()
        Me.NtsTabPage2 = New SytaVan.NTSTabPage()
        Me.pnTab2 = New SytaVan.NTSPanel()
        Me.ckSelTab = New SytaVan.NTSCheckBox()
        Me.Label26 = New SytaVan.NTSLabel()
        Me.fmFrame4 = New SytaVan.NTSGroupBox()
        Me.ckB47 = New SytaVan.NTSCheckBox()
        Me.edB20 = New SytaVan.NTSTextBoxStr()
        Me.lbB20 = New SytaVan.NTSLabel()
        Me.LabelB50bis = New SytaVan.NTSLabel()
        Me.Line4 = New SytaVan.NTSLabel()
        Me.NtsLabel1 = New SytaVan.NTSLabel()
        Me.Label1 = New SytaVan.NTSLabel()
        Me.edB48 = New SytaVan.NTSTextBoxData()
        Me.edB50 = New SytaVan.NTSTextBoxStr()
        Me.LabelB50 = New SytaVan.NTSLabel()
        Me.LabelB49 = New SytaVan.NTSLabel()
        Me.edB49 = New SytaVan.NTSTextBoxStr()
        Me.LabelB48 = New SytaVan.NTSLabel()
        Me.edB46 = New SytaVan.NTSTextBoxStr()
        Me.LabelB46 = New SytaVan.NTSLabel()
        Me.edB45 = New SytaVan.NTSTextBoxStr()
        Me.LabelB45 = New SytaVan.NTSLabel()
        Me.LabelB42 = New SytaVan.NTSLabel()
        Me.cbB42 = New SytaVan.NTSComboBox()
        Me.edB41 = New SytaVan.NTSTextBoxStr()
        Me.LabelB41 = New SytaVan.NTSLabel()
        Me.fmFrame5 = New SytaVan.NTSGroupBox()
        Me.opB47_1 = New SytaVan.NTSRadioButton()
        Me.opB47_0 = New SytaVan.NTSRadioButton()
        Me.FolderBrowserDialog1 = New SytaVan.NTSFolderBrowserDialog()
        Me.ckStampaModello = New SytaVan.NTSCheckBox()
        Me.fmFrame9 = New SytaVan.NTSGroupBox()
        Me.pnPulsanti = New SytaVan.NTSPanel()
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tsDati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsDati.SuspendLayout()
        Me.NtsTabPage3.SuspendLayout()
        CType(Me.pn1BisTab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn1BisTab3.SuspendLayout()
        CType(Me.fmQuadroA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmQuadroA.SuspendLayout()
        CType(Me.ckB50.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckB54.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckB53.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckB52.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckB51.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckB49.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pn2Tab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn2Tab3.SuspendLayout()
        CType(Me.fmFrame7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmFrame7.SuspendLayout()
        CType(Me.ckZipFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmFrame8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmFrame8.SuspendLayout()
        CType(Me.edEmail2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckInviaEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edEmail1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pn1Tab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn1Tab3.SuspendLayout()
        CType(Me.ckB59.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB56.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB52.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NtsTabPage1.SuspendLayout()
        CType(Me.pn3Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn3Tab1.SuspendLayout()
        CType(Me.edB38.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pn2Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn2Tab1.SuspendLayout()
        CType(Me.edB35.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB33.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB37.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB36.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmFrame3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmFrame3.SuspendLayout()
        CType(Me.opB34_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opB34_0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pn1Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn1Tab1.SuspendLayout()
        CType(Me.edB2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmFrame2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmFrame2.SuspendLayout()
        CType(Me.opA4_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opA4_0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NtsTabPage2.SuspendLayout()
        CType(Me.pnTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTab2.SuspendLayout()
        CType(Me.ckSelTab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmFrame4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmFrame4.SuspendLayout()
        CType(Me.ckB47.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB48.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB50.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB49.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB46.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB45.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbB42.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edB41.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmFrame5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmFrame5.SuspendLayout()
        CType(Me.opB47_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opB47_0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStampaModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmFrame9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmFrame9.SuspendLayout()
        CType(Me.pnPulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnPulsanti.SuspendLayout()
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
        'cmdOk
        '
        Me.cmdOk.ImagePath = ""
        Me.cmdOk.ImageText = ""
        Me.cmdOk.Location = New System.Drawing.Point(13, 6)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.NTSContextMenu = Nothing
        Me.cmdOk.Size = New System.Drawing.Size(110, 23)
        Me.cmdOk.TabIndex = 652
        Me.cmdOk.Text = "&Conferma"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImagePath = ""
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(129, 6)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.NTSContextMenu = Nothing
        Me.cmdAnnulla.Size = New System.Drawing.Size(110, 23)
        Me.cmdAnnulla.TabIndex = 653
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'tsDati
        '
        Me.tsDati.Location = New System.Drawing.Point(2, 5)
        Me.tsDati.Name = "tsDati"
        Me.tsDati.SelectedTabPage = Me.NtsTabPage1
        Me.tsDati.Size = New System.Drawing.Size(956, 317)
        Me.tsDati.TabIndex = 654
        Me.tsDati.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.NtsTabPage1, Me.NtsTabPage2, Me.NtsTabPage3})
        Me.tsDati.Text = "NtsTabControl1"
        '
        'NtsTabPage3
        '
        Me.NtsTabPage3.AllowDrop = True
        Me.NtsTabPage3.Controls.Add(Me.pn1BisTab3)
        Me.NtsTabPage3.Controls.Add(Me.pn2Tab3)
        Me.NtsTabPage3.Controls.Add(Me.pn1Tab3)
        Me.NtsTabPage3.Enable = True
        Me.NtsTabPage3.Name = "NtsTabPage3"
        Me.NtsTabPage3.Size = New System.Drawing.Size(947, 287)
        Me.NtsTabPage3.Text = "&3 IMPEGNO ALLA TRASMISSIONE TELEMATICA"
        '
        'pn1BisTab3
        '
        Me.pn1BisTab3.AllowDrop = True
        Me.pn1BisTab3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pn1BisTab3.Appearance.Options.UseBackColor = True
        Me.pn1BisTab3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pn1BisTab3.Controls.Add(Me.fmQuadroA)
        Me.pn1BisTab3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pn1BisTab3.Location = New System.Drawing.Point(463, 3)
        Me.pn1BisTab3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pn1BisTab3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pn1BisTab3.Name = "pn1BisTab3"
        Me.pn1BisTab3.NTSActiveTrasparency = True
        Me.pn1BisTab3.Size = New System.Drawing.Size(484, 79)
        Me.pn1BisTab3.TabIndex = 680
        Me.pn1BisTab3.Text = "NtsPanel1"
        '
        'fmQuadroA
        '
        Me.fmQuadroA.AllowDrop = True
        Me.fmQuadroA.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmQuadroA.Appearance.Options.UseBackColor = True
        Me.fmQuadroA.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.fmQuadroA.AppearanceCaption.Options.UseFont = True
        Me.fmQuadroA.Controls.Add(Me.ckB50)
        Me.fmQuadroA.Controls.Add(Me.ckB54)
        Me.fmQuadroA.Controls.Add(Me.ckB53)
        Me.fmQuadroA.Controls.Add(Me.ckB52)
        Me.fmQuadroA.Controls.Add(Me.ckB51)
        Me.fmQuadroA.Controls.Add(Me.ckB49)
        Me.fmQuadroA.Controls.Add(Me.NtsButton1)
        Me.fmQuadroA.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmQuadroA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmQuadroA.Location = New System.Drawing.Point(0, 0)
        Me.fmQuadroA.Name = "fmQuadroA"
        Me.fmQuadroA.Size = New System.Drawing.Size(484, 79)
        Me.fmQuadroA.TabIndex = 678
        Me.fmQuadroA.Text = "QUADRO A"
        '
        'ckB50
        '
        Me.ckB50.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB50.Location = New System.Drawing.Point(5, 46)
        Me.ckB50.Name = "ckB50"
        Me.ckB50.NTSCheckValue = "S"
        Me.ckB50.NTSUnCheckValue = "N"
        Me.ckB50.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB50.Properties.Appearance.Options.UseBackColor = True
        Me.ckB50.Properties.AutoHeight = False
        Me.ckB50.Properties.Caption = "Esportazioni"
        Me.ckB50.Size = New System.Drawing.Size(138, 19)
        Me.ckB50.TabIndex = 711
        '
        'ckB54
        '
        Me.ckB54.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB54.Location = New System.Drawing.Point(341, 46)
        Me.ckB54.Name = "ckB54"
        Me.ckB54.NTSCheckValue = "S"
        Me.ckB54.NTSUnCheckValue = "N"
        Me.ckB54.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB54.Properties.Appearance.Options.UseBackColor = True
        Me.ckB54.Properties.AutoHeight = False
        Me.ckB54.Properties.Caption = "Operazioni straordinarie"
        Me.ckB54.Size = New System.Drawing.Size(138, 19)
        Me.ckB54.TabIndex = 710
        '
        'ckB53
        '
        Me.ckB53.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB53.Location = New System.Drawing.Point(341, 23)
        Me.ckB53.Name = "ckB53"
        Me.ckB53.NTSCheckValue = "S"
        Me.ckB53.NTSUnCheckValue = "N"
        Me.ckB53.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB53.Properties.Appearance.Options.UseBackColor = True
        Me.ckB53.Properties.AutoHeight = False
        Me.ckB53.Properties.Caption = "Operazioni assimilate"
        Me.ckB53.Size = New System.Drawing.Size(138, 19)
        Me.ckB53.TabIndex = 709
        '
        'ckB52
        '
        Me.ckB52.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB52.Location = New System.Drawing.Point(177, 46)
        Me.ckB52.Name = "ckB52"
        Me.ckB52.NTSCheckValue = "S"
        Me.ckB52.NTSUnCheckValue = "N"
        Me.ckB52.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB52.Properties.Appearance.Options.UseBackColor = True
        Me.ckB52.Properties.AutoHeight = False
        Me.ckB52.Properties.Caption = "Cessioni verso San Marino"
        Me.ckB52.Size = New System.Drawing.Size(151, 19)
        Me.ckB52.TabIndex = 708
        '
        'ckB51
        '
        Me.ckB51.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB51.Location = New System.Drawing.Point(177, 23)
        Me.ckB51.Name = "ckB51"
        Me.ckB51.NTSCheckValue = "S"
        Me.ckB51.NTSUnCheckValue = "N"
        Me.ckB51.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB51.Properties.Appearance.Options.UseBackColor = True
        Me.ckB51.Properties.AutoHeight = False
        Me.ckB51.Properties.Caption = "Cessioni intracomunitarie"
        Me.ckB51.Size = New System.Drawing.Size(145, 19)
        Me.ckB51.TabIndex = 707
        '
        'ckB49
        '
        Me.ckB49.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB49.Location = New System.Drawing.Point(5, 23)
        Me.ckB49.Name = "ckB49"
        Me.ckB49.NTSCheckValue = "S"
        Me.ckB49.NTSUnCheckValue = "N"
        Me.ckB49.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB49.Properties.Appearance.Options.UseBackColor = True
        Me.ckB49.Properties.AutoHeight = False
        Me.ckB49.Properties.Caption = "Dich. IVA annuale presentata"
        Me.ckB49.Size = New System.Drawing.Size(166, 19)
        Me.ckB49.TabIndex = 706
        '
        'NtsButton1
        '
        Me.NtsButton1.ImagePath = ""
        Me.NtsButton1.ImageText = ""
        Me.NtsButton1.Location = New System.Drawing.Point(873, 30)
        Me.NtsButton1.Name = "NtsButton1"
        Me.NtsButton1.NTSContextMenu = Nothing
        Me.NtsButton1.Size = New System.Drawing.Size(24, 20)
        Me.NtsButton1.TabIndex = 678
        Me.NtsButton1.Text = "..."
        '
        'pn2Tab3
        '
        Me.pn2Tab3.AllowDrop = True
        Me.pn2Tab3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pn2Tab3.Appearance.Options.UseBackColor = True
        Me.pn2Tab3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pn2Tab3.Controls.Add(Me.fmFrame7)
        Me.pn2Tab3.Controls.Add(Me.fmFrame8)
        Me.pn2Tab3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pn2Tab3.Location = New System.Drawing.Point(0, 88)
        Me.pn2Tab3.Name = "pn2Tab3"
        Me.pn2Tab3.NTSActiveTrasparency = True
        Me.pn2Tab3.Size = New System.Drawing.Size(947, 183)
        Me.pn2Tab3.TabIndex = 679
        Me.pn2Tab3.Text = "NtsPanel1"
        '
        'fmFrame7
        '
        Me.fmFrame7.AllowDrop = True
        Me.fmFrame7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmFrame7.Appearance.Options.UseBackColor = True
        Me.fmFrame7.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.fmFrame7.AppearanceCaption.Options.UseFont = True
        Me.fmFrame7.Controls.Add(Me.ckZipFile)
        Me.fmFrame7.Controls.Add(Me.cmdPath)
        Me.fmFrame7.Controls.Add(Me.edPath)
        Me.fmFrame7.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFrame7.Location = New System.Drawing.Point(17, 3)
        Me.fmFrame7.Name = "fmFrame7"
        Me.fmFrame7.Size = New System.Drawing.Size(912, 80)
        Me.fmFrame7.TabIndex = 677
        Me.fmFrame7.Text = "NOME CARTELLA CONTENENTE IL FILE TELEMATICO GENERATO"
        '
        'ckZipFile
        '
        Me.ckZipFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckZipFile.Location = New System.Drawing.Point(16, 55)
        Me.ckZipFile.Name = "ckZipFile"
        Me.ckZipFile.NTSCheckValue = "S"
        Me.ckZipFile.NTSUnCheckValue = "N"
        Me.ckZipFile.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckZipFile.Properties.Appearance.Options.UseBackColor = True
        Me.ckZipFile.Properties.AutoHeight = False
        Me.ckZipFile.Properties.Caption = "Comprimi il/i file(s) generato/i"
        Me.ckZipFile.Size = New System.Drawing.Size(170, 19)
        Me.ckZipFile.TabIndex = 679
        '
        'cmdPath
        '
        Me.cmdPath.ImagePath = ""
        Me.cmdPath.ImageText = ""
        Me.cmdPath.Location = New System.Drawing.Point(873, 30)
        Me.cmdPath.Name = "cmdPath"
        Me.cmdPath.NTSContextMenu = Nothing
        Me.cmdPath.Size = New System.Drawing.Size(24, 20)
        Me.cmdPath.TabIndex = 678
        Me.cmdPath.Text = "..."
        Me.cmdPath.Visible = False
        '
        'edPath
        '
        Me.edPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.edPath.EditValue = ""
        Me.edPath.Enabled = False
        Me.edPath.Location = New System.Drawing.Point(16, 30)
        Me.edPath.Name = "edPath"
        Me.edPath.NTSDbField = ""
        Me.edPath.NTSForzaVisZoom = False
        Me.edPath.NTSOldValue = ""
        Me.edPath.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edPath.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edPath.Properties.AutoHeight = False
        Me.edPath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edPath.Properties.MaxLength = 65536
        Me.edPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edPath.Size = New System.Drawing.Size(851, 20)
        Me.edPath.TabIndex = 662
        Me.edPath.TextStr = ""
        '
        'fmFrame8
        '
        Me.fmFrame8.AllowDrop = True
        Me.fmFrame8.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmFrame8.Appearance.Options.UseBackColor = True
        Me.fmFrame8.Controls.Add(Me.edEmail2)
        Me.fmFrame8.Controls.Add(Me.Label45)
        Me.fmFrame8.Controls.Add(Me.ckInviaEmail)
        Me.fmFrame8.Controls.Add(Me.edEmail1)
        Me.fmFrame8.Controls.Add(Me.Label44)
        Me.fmFrame8.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFrame8.Location = New System.Drawing.Point(17, 88)
        Me.fmFrame8.Name = "fmFrame8"
        Me.fmFrame8.Size = New System.Drawing.Size(912, 88)
        Me.fmFrame8.TabIndex = 678
        '
        'edEmail2
        '
        Me.edEmail2.Cursor = System.Windows.Forms.Cursors.Default
        Me.edEmail2.EditValue = ""
        Me.edEmail2.Location = New System.Drawing.Point(222, 54)
        Me.edEmail2.Name = "edEmail2"
        Me.edEmail2.NTSDbField = ""
        Me.edEmail2.NTSForzaVisZoom = False
        Me.edEmail2.NTSOldValue = ""
        Me.edEmail2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edEmail2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edEmail2.Properties.AutoHeight = False
        Me.edEmail2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edEmail2.Properties.MaxLength = 65536
        Me.edEmail2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edEmail2.Size = New System.Drawing.Size(645, 20)
        Me.edEmail2.TabIndex = 665
        Me.edEmail2.TextStr = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(13, 57)
        Me.Label45.Name = "Label45"
        Me.Label45.NTSDbField = ""
        Me.Label45.Size = New System.Drawing.Size(151, 13)
        Me.Label45.TabIndex = 664
        Me.Label45.Text = "Secondo indirizzo (facoltativo)"
        Me.Label45.Tooltip = ""
        Me.Label45.UseMnemonic = False
        '
        'ckInviaEmail
        '
        Me.ckInviaEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckInviaEmail.Location = New System.Drawing.Point(7, 1)
        Me.ckInviaEmail.Name = "ckInviaEmail"
        Me.ckInviaEmail.NTSCheckValue = "S"
        Me.ckInviaEmail.NTSUnCheckValue = "N"
        Me.ckInviaEmail.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckInviaEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ckInviaEmail.Properties.Appearance.Options.UseBackColor = True
        Me.ckInviaEmail.Properties.Appearance.Options.UseFont = True
        Me.ckInviaEmail.Properties.AutoHeight = False
        Me.ckInviaEmail.Properties.Caption = "INVIO DEL FILE TELEMATICO TRAMITE E-MAIL"
        Me.ckInviaEmail.Size = New System.Drawing.Size(273, 19)
        Me.ckInviaEmail.TabIndex = 656
        '
        'edEmail1
        '
        Me.edEmail1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edEmail1.EditValue = ""
        Me.edEmail1.Location = New System.Drawing.Point(222, 32)
        Me.edEmail1.Name = "edEmail1"
        Me.edEmail1.NTSDbField = ""
        Me.edEmail1.NTSForzaVisZoom = False
        Me.edEmail1.NTSOldValue = ""
        Me.edEmail1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edEmail1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edEmail1.Properties.AutoHeight = False
        Me.edEmail1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edEmail1.Properties.MaxLength = 65536
        Me.edEmail1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edEmail1.Size = New System.Drawing.Size(645, 20)
        Me.edEmail1.TabIndex = 663
        Me.edEmail1.TextStr = ""
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(13, 35)
        Me.Label44.Name = "Label44"
        Me.Label44.NTSDbField = ""
        Me.Label44.Size = New System.Drawing.Size(95, 13)
        Me.Label44.TabIndex = 662
        Me.Label44.Text = "Indirizzo principale"
        Me.Label44.Tooltip = ""
        Me.Label44.UseMnemonic = False
        '
        'pn1Tab3
        '
        Me.pn1Tab3.AllowDrop = True
        Me.pn1Tab3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pn1Tab3.Appearance.Options.UseBackColor = True
        Me.pn1Tab3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pn1Tab3.Controls.Add(Me.ckB59)
        Me.pn1Tab3.Controls.Add(Me.edB56)
        Me.pn1Tab3.Controls.Add(Me.LabelB56)
        Me.pn1Tab3.Controls.Add(Me.edB52)
        Me.pn1Tab3.Controls.Add(Me.LabelB52)
        Me.pn1Tab3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pn1Tab3.Location = New System.Drawing.Point(0, 3)
        Me.pn1Tab3.Name = "pn1Tab3"
        Me.pn1Tab3.NTSActiveTrasparency = True
        Me.pn1Tab3.Size = New System.Drawing.Size(457, 79)
        Me.pn1Tab3.TabIndex = 656
        Me.pn1Tab3.Text = "NtsPanel1"
        '
        'ckB59
        '
        Me.ckB59.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB59.EditValue = True
        Me.ckB59.Location = New System.Drawing.Point(15, 54)
        Me.ckB59.Name = "ckB59"
        Me.ckB59.NTSCheckValue = "S"
        Me.ckB59.NTSUnCheckValue = "N"
        Me.ckB59.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB59.Properties.Appearance.Options.UseBackColor = True
        Me.ckB59.Properties.AutoHeight = False
        Me.ckB59.Properties.Caption = "Firma dell'intermediario"
        Me.ckB59.Size = New System.Drawing.Size(138, 19)
        Me.ckB59.TabIndex = 691
        '
        'edB56
        '
        Me.edB56.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB56.EditValue = "01/01/2000"
        Me.edB56.Location = New System.Drawing.Point(178, 32)
        Me.edB56.Name = "edB56"
        Me.edB56.NTSDbField = ""
        Me.edB56.NTSForzaVisZoom = False
        Me.edB56.NTSOldValue = ""
        Me.edB56.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB56.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB56.Properties.AutoHeight = False
        Me.edB56.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB56.Properties.MaxLength = 65536
        Me.edB56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB56.Size = New System.Drawing.Size(93, 20)
        Me.edB56.TabIndex = 690
        Me.edB56.TextData = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'LabelB56
        '
        Me.LabelB56.AutoSize = True
        Me.LabelB56.BackColor = System.Drawing.Color.Transparent
        Me.LabelB56.Location = New System.Drawing.Point(15, 35)
        Me.LabelB56.Name = "LabelB56"
        Me.LabelB56.NTSDbField = ""
        Me.LabelB56.Size = New System.Drawing.Size(91, 13)
        Me.LabelB56.TabIndex = 674
        Me.LabelB56.Text = "Data dell'impegno"
        Me.LabelB56.Tooltip = ""
        Me.LabelB56.UseMnemonic = False
        '
        'edB52
        '
        Me.edB52.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB52.EditValue = ""
        Me.edB52.Location = New System.Drawing.Point(178, 10)
        Me.edB52.Name = "edB52"
        Me.edB52.NTSDbField = ""
        Me.edB52.NTSForzaVisZoom = False
        Me.edB52.NTSOldValue = ""
        Me.edB52.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB52.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB52.Properties.AutoHeight = False
        Me.edB52.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB52.Properties.MaxLength = 65536
        Me.edB52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB52.Size = New System.Drawing.Size(221, 20)
        Me.edB52.TabIndex = 661
        Me.edB52.TextStr = ""
        '
        'LabelB52
        '
        Me.LabelB52.AutoSize = True
        Me.LabelB52.BackColor = System.Drawing.Color.Transparent
        Me.LabelB52.Location = New System.Drawing.Point(15, 13)
        Me.LabelB52.Name = "LabelB52"
        Me.LabelB52.NTSDbField = ""
        Me.LabelB52.Size = New System.Drawing.Size(157, 13)
        Me.LabelB52.TabIndex = 660
        Me.LabelB52.Text = "Codice Fiscale dell'intermediario"
        Me.LabelB52.Tooltip = ""
        Me.LabelB52.UseMnemonic = False
        '
        'NtsTabPage1
        '
        Me.NtsTabPage1.AllowDrop = True
        Me.NtsTabPage1.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.NtsTabPage1.Appearance.Header.Options.UseFont = True
        Me.NtsTabPage1.Controls.Add(Me.pn3Tab1)
        Me.NtsTabPage1.Controls.Add(Me.pn2Tab1)
        Me.NtsTabPage1.Controls.Add(Me.pn1Tab1)
        Me.NtsTabPage1.Enable = True
        Me.NtsTabPage1.Name = "NtsTabPage1"
        Me.NtsTabPage1.Size = New System.Drawing.Size(947, 287)
        Me.NtsTabPage1.Text = "&1 DATI DEL CONTRIBUENTE"
        '
        'pn3Tab1
        '
        Me.pn3Tab1.AllowDrop = True
        Me.pn3Tab1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pn3Tab1.Appearance.Options.UseBackColor = True
        Me.pn3Tab1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pn3Tab1.Controls.Add(Me.edB38)
        Me.pn3Tab1.Controls.Add(Me.LabelB38)
        Me.pn3Tab1.Controls.Add(Me.LabelPersonaNonFisica)
        Me.pn3Tab1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pn3Tab1.Location = New System.Drawing.Point(0, 234)
        Me.pn3Tab1.Name = "pn3Tab1"
        Me.pn3Tab1.NTSActiveTrasparency = True
        Me.pn3Tab1.Size = New System.Drawing.Size(947, 51)
        Me.pn3Tab1.TabIndex = 656
        Me.pn3Tab1.Text = "NtsPanel1"
        '
        'edB38
        '
        Me.edB38.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB38.EditValue = ""
        Me.edB38.Location = New System.Drawing.Point(239, 25)
        Me.edB38.Name = "edB38"
        Me.edB38.NTSDbField = ""
        Me.edB38.NTSForzaVisZoom = False
        Me.edB38.NTSOldValue = ""
        Me.edB38.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB38.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB38.Properties.AutoHeight = False
        Me.edB38.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB38.Properties.MaxLength = 65536
        Me.edB38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB38.Size = New System.Drawing.Size(704, 20)
        Me.edB38.TabIndex = 661
        Me.edB38.TextStr = ""
        '
        'LabelB38
        '
        Me.LabelB38.AutoSize = True
        Me.LabelB38.BackColor = System.Drawing.Color.Transparent
        Me.LabelB38.Location = New System.Drawing.Point(16, 28)
        Me.LabelB38.Name = "LabelB38"
        Me.LabelB38.NTSDbField = ""
        Me.LabelB38.Size = New System.Drawing.Size(79, 13)
        Me.LabelB38.TabIndex = 660
        Me.LabelB38.Text = "Denominazione"
        Me.LabelB38.Tooltip = ""
        Me.LabelB38.UseMnemonic = False
        '
        'LabelPersonaNonFisica
        '
        Me.LabelPersonaNonFisica.AutoSize = True
        Me.LabelPersonaNonFisica.BackColor = System.Drawing.Color.Transparent
        Me.LabelPersonaNonFisica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelPersonaNonFisica.Location = New System.Drawing.Point(14, 3)
        Me.LabelPersonaNonFisica.Name = "LabelPersonaNonFisica"
        Me.LabelPersonaNonFisica.NTSDbField = ""
        Me.LabelPersonaNonFisica.Size = New System.Drawing.Size(398, 13)
        Me.LabelPersonaNonFisica.TabIndex = 659
        Me.LabelPersonaNonFisica.Text = "Dati del Soggetto cui si riferisce la comunicazione - Persona non fisica"
        Me.LabelPersonaNonFisica.Tooltip = ""
        Me.LabelPersonaNonFisica.UseMnemonic = False
        '
        'pn2Tab1
        '
        Me.pn2Tab1.AllowDrop = True
        Me.pn2Tab1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pn2Tab1.Appearance.Options.UseBackColor = True
        Me.pn2Tab1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pn2Tab1.Controls.Add(Me.Line3)
        Me.pn2Tab1.Controls.Add(Me.edB35)
        Me.pn2Tab1.Controls.Add(Me.edB33)
        Me.pn2Tab1.Controls.Add(Me.LabelB33)
        Me.pn2Tab1.Controls.Add(Me.LabelPersonaFisica)
        Me.pn2Tab1.Controls.Add(Me.LabelB37)
        Me.pn2Tab1.Controls.Add(Me.edB37)
        Me.pn2Tab1.Controls.Add(Me.edB36)
        Me.pn2Tab1.Controls.Add(Me.edB32)
        Me.pn2Tab1.Controls.Add(Me.fmFrame3)
        Me.pn2Tab1.Controls.Add(Me.LabelB37bis)
        Me.pn2Tab1.Controls.Add(Me.LabelB36)
        Me.pn2Tab1.Controls.Add(Me.LabelB35)
        Me.pn2Tab1.Controls.Add(Me.LabelB32)
        Me.pn2Tab1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pn2Tab1.Location = New System.Drawing.Point(0, 109)
        Me.pn2Tab1.Name = "pn2Tab1"
        Me.pn2Tab1.NTSActiveTrasparency = True
        Me.pn2Tab1.Size = New System.Drawing.Size(947, 119)
        Me.pn2Tab1.TabIndex = 653
        Me.pn2Tab1.Text = "NtsPanel1"
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.Color.Transparent
        Me.Line3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Line3.Location = New System.Drawing.Point(19, 114)
        Me.Line3.Name = "Line3"
        Me.Line3.NTSDbField = ""
        Me.Line3.Size = New System.Drawing.Size(924, 2)
        Me.Line3.TabIndex = 663
        Me.Line3.Tooltip = ""
        Me.Line3.UseMnemonic = False
        '
        'edB35
        '
        Me.edB35.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB35.EditValue = "01/01/2000"
        Me.edB35.Location = New System.Drawing.Point(239, 47)
        Me.edB35.Name = "edB35"
        Me.edB35.NTSDbField = ""
        Me.edB35.NTSForzaVisZoom = False
        Me.edB35.NTSOldValue = ""
        Me.edB35.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB35.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB35.Properties.AutoHeight = False
        Me.edB35.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB35.Properties.MaxLength = 65536
        Me.edB35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB35.Size = New System.Drawing.Size(93, 20)
        Me.edB35.TabIndex = 662
        Me.edB35.TextData = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'edB33
        '
        Me.edB33.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB33.EditValue = ""
        Me.edB33.Location = New System.Drawing.Point(536, 25)
        Me.edB33.Name = "edB33"
        Me.edB33.NTSDbField = ""
        Me.edB33.NTSForzaVisZoom = False
        Me.edB33.NTSOldValue = ""
        Me.edB33.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB33.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB33.Properties.AutoHeight = False
        Me.edB33.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB33.Properties.MaxLength = 65536
        Me.edB33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB33.Size = New System.Drawing.Size(281, 20)
        Me.edB33.TabIndex = 661
        Me.edB33.TextStr = ""
        '
        'LabelB33
        '
        Me.LabelB33.AutoSize = True
        Me.LabelB33.BackColor = System.Drawing.Color.Transparent
        Me.LabelB33.Location = New System.Drawing.Point(520, 28)
        Me.LabelB33.Name = "LabelB33"
        Me.LabelB33.NTSDbField = ""
        Me.LabelB33.Size = New System.Drawing.Size(17, 13)
        Me.LabelB33.TabIndex = 660
        Me.LabelB33.Text = " / "
        Me.LabelB33.Tooltip = ""
        Me.LabelB33.UseMnemonic = False
        '
        'LabelPersonaFisica
        '
        Me.LabelPersonaFisica.AutoSize = True
        Me.LabelPersonaFisica.BackColor = System.Drawing.Color.Transparent
        Me.LabelPersonaFisica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelPersonaFisica.Location = New System.Drawing.Point(14, 3)
        Me.LabelPersonaFisica.Name = "LabelPersonaFisica"
        Me.LabelPersonaFisica.NTSDbField = ""
        Me.LabelPersonaFisica.Size = New System.Drawing.Size(436, 13)
        Me.LabelPersonaFisica.TabIndex = 659
        Me.LabelPersonaFisica.Text = "Dati Anagrafici del Soggetto cui si riferisce la comunicazione - Persona Fisica"
        Me.LabelPersonaFisica.Tooltip = ""
        Me.LabelPersonaFisica.UseMnemonic = False
        '
        'LabelB37
        '
        Me.LabelB37.AutoSize = True
        Me.LabelB37.BackColor = System.Drawing.Color.Transparent
        Me.LabelB37.Location = New System.Drawing.Point(16, 94)
        Me.LabelB37.Name = "LabelB37"
        Me.LabelB37.NTSDbField = ""
        Me.LabelB37.Size = New System.Drawing.Size(187, 13)
        Me.LabelB37.TabIndex = 657
        Me.LabelB37.Text = "Provincia (sigla) del comune di nascita"
        Me.LabelB37.Tooltip = ""
        Me.LabelB37.UseMnemonic = False
        '
        'edB37
        '
        Me.edB37.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB37.EditValue = ""
        Me.edB37.Location = New System.Drawing.Point(239, 91)
        Me.edB37.Name = "edB37"
        Me.edB37.NTSDbField = ""
        Me.edB37.NTSForzaVisZoom = False
        Me.edB37.NTSOldValue = ""
        Me.edB37.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB37.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB37.Properties.AutoHeight = False
        Me.edB37.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB37.Properties.MaxLength = 65536
        Me.edB37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB37.Size = New System.Drawing.Size(52, 20)
        Me.edB37.TabIndex = 655
        Me.edB37.TextStr = ""
        '
        'edB36
        '
        Me.edB36.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB36.EditValue = ""
        Me.edB36.Location = New System.Drawing.Point(239, 69)
        Me.edB36.Name = "edB36"
        Me.edB36.NTSDbField = ""
        Me.edB36.NTSForzaVisZoom = False
        Me.edB36.NTSOldValue = ""
        Me.edB36.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB36.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB36.Properties.AutoHeight = False
        Me.edB36.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB36.Properties.MaxLength = 65536
        Me.edB36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB36.Size = New System.Drawing.Size(578, 20)
        Me.edB36.TabIndex = 654
        Me.edB36.TextStr = ""
        '
        'edB32
        '
        Me.edB32.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB32.EditValue = ""
        Me.edB32.Location = New System.Drawing.Point(239, 25)
        Me.edB32.Name = "edB32"
        Me.edB32.NTSDbField = ""
        Me.edB32.NTSForzaVisZoom = False
        Me.edB32.NTSOldValue = ""
        Me.edB32.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB32.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB32.Properties.AutoHeight = False
        Me.edB32.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB32.Properties.MaxLength = 65536
        Me.edB32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB32.Size = New System.Drawing.Size(281, 20)
        Me.edB32.TabIndex = 652
        Me.edB32.TextStr = ""
        '
        'fmFrame3
        '
        Me.fmFrame3.AllowDrop = True
        Me.fmFrame3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmFrame3.Appearance.Options.UseBackColor = True
        Me.fmFrame3.Controls.Add(Me.opB34_1)
        Me.fmFrame3.Controls.Add(Me.opB34_0)
        Me.fmFrame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFrame3.Location = New System.Drawing.Point(832, 25)
        Me.fmFrame3.Name = "fmFrame3"
        Me.fmFrame3.Size = New System.Drawing.Size(101, 60)
        Me.fmFrame3.TabIndex = 651
        Me.fmFrame3.Text = "Sesso"
        '
        'opB34_1
        '
        Me.opB34_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opB34_1.Location = New System.Drawing.Point(14, 37)
        Me.opB34_1.Name = "opB34_1"
        Me.opB34_1.NTSCheckValue = "S"
        Me.opB34_1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opB34_1.Properties.Appearance.Options.UseBackColor = True
        Me.opB34_1.Properties.AutoHeight = False
        Me.opB34_1.Properties.Caption = "Femmina"
        Me.opB34_1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opB34_1.Size = New System.Drawing.Size(75, 19)
        Me.opB34_1.TabIndex = 49
        '
        'opB34_0
        '
        Me.opB34_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opB34_0.EditValue = True
        Me.opB34_0.Location = New System.Drawing.Point(14, 20)
        Me.opB34_0.Name = "opB34_0"
        Me.opB34_0.NTSCheckValue = "S"
        Me.opB34_0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opB34_0.Properties.Appearance.Options.UseBackColor = True
        Me.opB34_0.Properties.AutoHeight = False
        Me.opB34_0.Properties.Caption = "Maschio"
        Me.opB34_0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opB34_0.Size = New System.Drawing.Size(65, 19)
        Me.opB34_0.TabIndex = 48
        '
        'LabelB37bis
        '
        Me.LabelB37bis.AutoSize = True
        Me.LabelB37bis.BackColor = System.Drawing.Color.Transparent
        Me.LabelB37bis.Location = New System.Drawing.Point(314, 94)
        Me.LabelB37bis.Name = "LabelB37bis"
        Me.LabelB37bis.NTSDbField = ""
        Me.LabelB37bis.Size = New System.Drawing.Size(277, 13)
        Me.LabelB37bis.TabIndex = 641
        Me.LabelB37bis.Text = "-->> se indicato uno stato estero di nascita, inserire 'EE'"
        Me.LabelB37bis.Tooltip = ""
        Me.LabelB37bis.UseMnemonic = False
        '
        'LabelB36
        '
        Me.LabelB36.AutoSize = True
        Me.LabelB36.BackColor = System.Drawing.Color.Transparent
        Me.LabelB36.Location = New System.Drawing.Point(16, 72)
        Me.LabelB36.Name = "LabelB36"
        Me.LabelB36.NTSDbField = ""
        Me.LabelB36.Size = New System.Drawing.Size(165, 13)
        Me.LabelB36.TabIndex = 640
        Me.LabelB36.Text = "Comune o stato estero di nascita"
        Me.LabelB36.Tooltip = ""
        Me.LabelB36.UseMnemonic = False
        '
        'LabelB35
        '
        Me.LabelB35.AutoSize = True
        Me.LabelB35.BackColor = System.Drawing.Color.Transparent
        Me.LabelB35.Location = New System.Drawing.Point(16, 50)
        Me.LabelB35.Name = "LabelB35"
        Me.LabelB35.NTSDbField = ""
        Me.LabelB35.Size = New System.Drawing.Size(78, 13)
        Me.LabelB35.TabIndex = 639
        Me.LabelB35.Text = "Data di nascita"
        Me.LabelB35.Tooltip = ""
        Me.LabelB35.UseMnemonic = False
        '
        'LabelB32
        '
        Me.LabelB32.AutoSize = True
        Me.LabelB32.BackColor = System.Drawing.Color.Transparent
        Me.LabelB32.Location = New System.Drawing.Point(16, 28)
        Me.LabelB32.Name = "LabelB32"
        Me.LabelB32.NTSDbField = ""
        Me.LabelB32.Size = New System.Drawing.Size(83, 13)
        Me.LabelB32.TabIndex = 638
        Me.LabelB32.Text = "Cognome/Nome"
        Me.LabelB32.Tooltip = ""
        Me.LabelB32.UseMnemonic = False
        '
        'pn1Tab1
        '
        Me.pn1Tab1.AllowDrop = True
        Me.pn1Tab1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pn1Tab1.Appearance.Options.UseBackColor = True
        Me.pn1Tab1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pn1Tab1.Controls.Add(Me.edB2)
        Me.pn1Tab1.Controls.Add(Me.LabelB2)
        Me.pn1Tab1.Controls.Add(Me.Line2)
        Me.pn1Tab1.Controls.Add(Me.LabelB31)
        Me.pn1Tab1.Controls.Add(Me.edB31)
        Me.pn1Tab1.Controls.Add(Me.LabelB29)
        Me.pn1Tab1.Controls.Add(Me.edB29)
        Me.pn1Tab1.Controls.Add(Me.edB27)
        Me.pn1Tab1.Controls.Add(Me.fmFrame2)
        Me.pn1Tab1.Controls.Add(Me.LabelB27)
        Me.pn1Tab1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pn1Tab1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn1Tab1.Location = New System.Drawing.Point(0, 0)
        Me.pn1Tab1.Name = "pn1Tab1"
        Me.pn1Tab1.NTSActiveTrasparency = True
        Me.pn1Tab1.Size = New System.Drawing.Size(947, 103)
        Me.pn1Tab1.TabIndex = 652
        Me.pn1Tab1.Text = "NtsPanel1"
        '
        'edB2
        '
        Me.edB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB2.EditValue = ""
        Me.edB2.Location = New System.Drawing.Point(239, 28)
        Me.edB2.Name = "edB2"
        Me.edB2.NTSDbField = ""
        Me.edB2.NTSForzaVisZoom = False
        Me.edB2.NTSOldValue = ""
        Me.edB2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB2.Properties.AutoHeight = False
        Me.edB2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB2.Properties.MaxLength = 65536
        Me.edB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB2.Size = New System.Drawing.Size(178, 20)
        Me.edB2.TabIndex = 663
        Me.edB2.TextStr = ""
        '
        'LabelB2
        '
        Me.LabelB2.AutoSize = True
        Me.LabelB2.BackColor = System.Drawing.Color.Transparent
        Me.LabelB2.Location = New System.Drawing.Point(18, 31)
        Me.LabelB2.Name = "LabelB2"
        Me.LabelB2.NTSDbField = ""
        Me.LabelB2.Size = New System.Drawing.Size(184, 13)
        Me.LabelB2.TabIndex = 662
        Me.LabelB2.Text = "Codice Fiscale del soggetto obbligato"
        Me.LabelB2.Tooltip = ""
        Me.LabelB2.UseMnemonic = False
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.Color.Transparent
        Me.Line2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Line2.Location = New System.Drawing.Point(19, 95)
        Me.Line2.Name = "Line2"
        Me.Line2.NTSDbField = ""
        Me.Line2.Size = New System.Drawing.Size(924, 2)
        Me.Line2.TabIndex = 659
        Me.Line2.Tooltip = ""
        Me.Line2.UseMnemonic = False
        '
        'LabelB31
        '
        Me.LabelB31.AutoSize = True
        Me.LabelB31.BackColor = System.Drawing.Color.Transparent
        Me.LabelB31.Location = New System.Drawing.Point(18, 75)
        Me.LabelB31.Name = "LabelB31"
        Me.LabelB31.NTSDbField = ""
        Me.LabelB31.Size = New System.Drawing.Size(142, 13)
        Me.LabelB31.TabIndex = 640
        Me.LabelB31.Text = "Indirizzo di posta elettronica"
        Me.LabelB31.Tooltip = ""
        Me.LabelB31.UseMnemonic = False
        '
        'edB31
        '
        Me.edB31.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB31.EditValue = ""
        Me.edB31.Location = New System.Drawing.Point(239, 72)
        Me.edB31.Name = "edB31"
        Me.edB31.NTSDbField = ""
        Me.edB31.NTSForzaVisZoom = False
        Me.edB31.NTSOldValue = ""
        Me.edB31.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB31.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB31.Properties.AutoHeight = False
        Me.edB31.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB31.Properties.MaxLength = 65536
        Me.edB31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB31.Size = New System.Drawing.Size(704, 20)
        Me.edB31.TabIndex = 654
        Me.edB31.TextStr = ""
        '
        'LabelB29
        '
        Me.LabelB29.AutoSize = True
        Me.LabelB29.BackColor = System.Drawing.Color.Transparent
        Me.LabelB29.Location = New System.Drawing.Point(18, 53)
        Me.LabelB29.Name = "LabelB29"
        Me.LabelB29.NTSDbField = ""
        Me.LabelB29.Size = New System.Drawing.Size(145, 13)
        Me.LabelB29.TabIndex = 657
        Me.LabelB29.Text = "Telefono - Prefisso e numero"
        Me.LabelB29.Tooltip = ""
        Me.LabelB29.UseMnemonic = False
        '
        'edB29
        '
        Me.edB29.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB29.EditValue = ""
        Me.edB29.Location = New System.Drawing.Point(239, 50)
        Me.edB29.Name = "edB29"
        Me.edB29.NTSDbField = ""
        Me.edB29.NTSForzaVisZoom = False
        Me.edB29.NTSOldValue = ""
        Me.edB29.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB29.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB29.Properties.AutoHeight = False
        Me.edB29.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB29.Properties.MaxLength = 65536
        Me.edB29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB29.Size = New System.Drawing.Size(178, 20)
        Me.edB29.TabIndex = 655
        Me.edB29.TextStr = ""
        '
        'edB27
        '
        Me.edB27.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB27.EditValue = ""
        Me.edB27.Location = New System.Drawing.Point(239, 6)
        Me.edB27.Name = "edB27"
        Me.edB27.NTSDbField = ""
        Me.edB27.NTSForzaVisZoom = False
        Me.edB27.NTSOldValue = ""
        Me.edB27.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB27.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB27.Properties.AutoHeight = False
        Me.edB27.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB27.Properties.MaxLength = 65536
        Me.edB27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB27.Size = New System.Drawing.Size(178, 20)
        Me.edB27.TabIndex = 652
        Me.edB27.TextStr = ""
        '
        'fmFrame2
        '
        Me.fmFrame2.AllowDrop = True
        Me.fmFrame2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmFrame2.Appearance.Options.UseBackColor = True
        Me.fmFrame2.Controls.Add(Me.opA4_1)
        Me.fmFrame2.Controls.Add(Me.opA4_0)
        Me.fmFrame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFrame2.Location = New System.Drawing.Point(644, 6)
        Me.fmFrame2.Name = "fmFrame2"
        Me.fmFrame2.ShowCaption = False
        Me.fmFrame2.Size = New System.Drawing.Size(289, 39)
        Me.fmFrame2.TabIndex = 651
        '
        'opA4_1
        '
        Me.opA4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opA4_1.EditValue = True
        Me.opA4_1.Location = New System.Drawing.Point(15, 20)
        Me.opA4_1.Name = "opA4_1"
        Me.opA4_1.NTSCheckValue = "S"
        Me.opA4_1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opA4_1.Properties.Appearance.Options.UseBackColor = True
        Me.opA4_1.Properties.AutoHeight = False
        Me.opA4_1.Properties.Caption = "C.A.F./Commercialista"
        Me.opA4_1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opA4_1.Size = New System.Drawing.Size(135, 19)
        Me.opA4_1.TabIndex = 49
        '
        'opA4_0
        '
        Me.opA4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opA4_0.Location = New System.Drawing.Point(15, 2)
        Me.opA4_0.Name = "opA4_0"
        Me.opA4_0.NTSCheckValue = "S"
        Me.opA4_0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opA4_0.Properties.Appearance.Options.UseBackColor = True
        Me.opA4_0.Properties.AutoHeight = False
        Me.opA4_0.Properties.Caption = "Soggetti che inviano le proprie dichiarazioni"
        Me.opA4_0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opA4_0.Size = New System.Drawing.Size(235, 19)
        Me.opA4_0.TabIndex = 48
        '
        'LabelB27
        '
        Me.LabelB27.AutoSize = True
        Me.LabelB27.BackColor = System.Drawing.Color.Transparent
        Me.LabelB27.Location = New System.Drawing.Point(18, 9)
        Me.LabelB27.Name = "LabelB27"
        Me.LabelB27.NTSDbField = ""
        Me.LabelB27.Size = New System.Drawing.Size(58, 13)
        Me.LabelB27.TabIndex = 638
        Me.LabelB27.Text = "Partita Iva"
        Me.LabelB27.Tooltip = ""
        Me.LabelB27.UseMnemonic = False
        '
        'NtsTabPage2
        '
        Me.NtsTabPage2.AllowDrop = True
        Me.NtsTabPage2.Controls.Add(Me.pnTab2)
        Me.NtsTabPage2.Enable = True
        Me.NtsTabPage2.Name = "NtsTabPage2"
        Me.NtsTabPage2.Size = New System.Drawing.Size(947, 287)
        Me.NtsTabPage2.Text = "&2 DATI DEL SOGGETTO TENUTO ALLA COMUNICAZIONE"
        '
        'pnTab2
        '
        Me.pnTab2.AllowDrop = True
        Me.pnTab2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnTab2.Appearance.Options.UseBackColor = True
        Me.pnTab2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnTab2.Controls.Add(Me.ckSelTab)
        Me.pnTab2.Controls.Add(Me.Label26)
        Me.pnTab2.Controls.Add(Me.fmFrame4)
        Me.pnTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnTab2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnTab2.Location = New System.Drawing.Point(0, 0)
        Me.pnTab2.Name = "pnTab2"
        Me.pnTab2.NTSActiveTrasparency = True
        Me.pnTab2.Size = New System.Drawing.Size(947, 287)
        Me.pnTab2.TabIndex = 657
        Me.pnTab2.Text = "NtsPanel2"
        '
        'ckSelTab
        '
        Me.ckSelTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSelTab.Location = New System.Drawing.Point(21, 17)
        Me.ckSelTab.Name = "ckSelTab"
        Me.ckSelTab.NTSCheckValue = "S"
        Me.ckSelTab.NTSUnCheckValue = "N"
        Me.ckSelTab.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSelTab.Properties.Appearance.Options.UseBackColor = True
        Me.ckSelTab.Properties.AutoHeight = False
        Me.ckSelTab.Properties.Caption = ""
        Me.ckSelTab.Size = New System.Drawing.Size(16, 19)
        Me.ckSelTab.TabIndex = 655
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(71, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.NTSDbField = ""
        Me.Label26.Size = New System.Drawing.Size(558, 13)
        Me.Label26.TabIndex = 657
        Me.Label26.Text = "(soggetto che effettua la comunicazione, se diverso dal soggetto cui si riferisce " & _
        "la comunicazione)"
        Me.Label26.Tooltip = ""
        Me.Label26.UseMnemonic = False
        '
        'fmFrame4
        '
        Me.fmFrame4.AllowDrop = True
        Me.fmFrame4.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmFrame4.Appearance.Options.UseBackColor = True
        Me.fmFrame4.Controls.Add(Me.ckB47)
        Me.fmFrame4.Controls.Add(Me.edB20)
        Me.fmFrame4.Controls.Add(Me.lbB20)
        Me.fmFrame4.Controls.Add(Me.LabelB50bis)
        Me.fmFrame4.Controls.Add(Me.Line4)
        Me.fmFrame4.Controls.Add(Me.NtsLabel1)
        Me.fmFrame4.Controls.Add(Me.Label1)
        Me.fmFrame4.Controls.Add(Me.edB48)
        Me.fmFrame4.Controls.Add(Me.edB50)
        Me.fmFrame4.Controls.Add(Me.LabelB50)
        Me.fmFrame4.Controls.Add(Me.LabelB49)
        Me.fmFrame4.Controls.Add(Me.edB49)
        Me.fmFrame4.Controls.Add(Me.LabelB48)
        Me.fmFrame4.Controls.Add(Me.edB46)
        Me.fmFrame4.Controls.Add(Me.LabelB46)
        Me.fmFrame4.Controls.Add(Me.edB45)
        Me.fmFrame4.Controls.Add(Me.LabelB45)
        Me.fmFrame4.Controls.Add(Me.LabelB42)
        Me.fmFrame4.Controls.Add(Me.cbB42)
        Me.fmFrame4.Controls.Add(Me.edB41)
        Me.fmFrame4.Controls.Add(Me.LabelB41)
        Me.fmFrame4.Controls.Add(Me.fmFrame5)
        Me.fmFrame4.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFrame4.Location = New System.Drawing.Point(4, 25)
        Me.fmFrame4.Name = "fmFrame4"
        Me.fmFrame4.ShowCaption = False
        Me.fmFrame4.Size = New System.Drawing.Size(936, 249)
        Me.fmFrame4.TabIndex = 656
        '
        'ckB47
        '
        Me.ckB47.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckB47.EditValue = True
        Me.ckB47.Location = New System.Drawing.Point(32, 220)
        Me.ckB47.Name = "ckB47"
        Me.ckB47.NTSCheckValue = "S"
        Me.ckB47.NTSUnCheckValue = "N"
        Me.ckB47.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckB47.Properties.Appearance.Options.UseBackColor = True
        Me.ckB47.Properties.AutoHeight = False
        Me.ckB47.Properties.Caption = "Firma del dichiarante"
        Me.ckB47.Size = New System.Drawing.Size(138, 19)
        Me.ckB47.TabIndex = 705
        '
        'edB20
        '
        Me.edB20.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB20.EditValue = ""
        Me.edB20.Enabled = False
        Me.edB20.Location = New System.Drawing.Point(270, 55)
        Me.edB20.Name = "edB20"
        Me.edB20.NTSDbField = ""
        Me.edB20.NTSForzaVisZoom = False
        Me.edB20.NTSOldValue = ""
        Me.edB20.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB20.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB20.Properties.AutoHeight = False
        Me.edB20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB20.Properties.MaxLength = 65536
        Me.edB20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB20.Size = New System.Drawing.Size(178, 20)
        Me.edB20.TabIndex = 704
        Me.edB20.TextStr = ""
        '
        'lbB20
        '
        Me.lbB20.AutoSize = True
        Me.lbB20.BackColor = System.Drawing.Color.Transparent
        Me.lbB20.Enabled = False
        Me.lbB20.Location = New System.Drawing.Point(29, 58)
        Me.lbB20.Name = "lbB20"
        Me.lbB20.NTSDbField = ""
        Me.lbB20.Size = New System.Drawing.Size(167, 13)
        Me.lbB20.TabIndex = 703
        Me.lbB20.Text = "Codice Fiscale società dichiarante"
        Me.lbB20.Tooltip = ""
        Me.lbB20.UseMnemonic = False
        '
        'LabelB50bis
        '
        Me.LabelB50bis.AutoSize = True
        Me.LabelB50bis.BackColor = System.Drawing.Color.Transparent
        Me.LabelB50bis.Location = New System.Drawing.Point(348, 199)
        Me.LabelB50bis.Name = "LabelB50bis"
        Me.LabelB50bis.NTSDbField = ""
        Me.LabelB50bis.Size = New System.Drawing.Size(277, 13)
        Me.LabelB50bis.TabIndex = 702
        Me.LabelB50bis.Text = "-->> se indicato uno stato estero di nascita, inserire 'EE'"
        Me.LabelB50bis.Tooltip = ""
        Me.LabelB50bis.UseMnemonic = False
        '
        'Line4
        '
        Me.Line4.BackColor = System.Drawing.Color.Transparent
        Me.Line4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Line4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Line4.Location = New System.Drawing.Point(32, 78)
        Me.Line4.Name = "Line4"
        Me.Line4.NTSDbField = ""
        Me.Line4.Size = New System.Drawing.Size(898, 2)
        Me.Line4.TabIndex = 700
        Me.Line4.Tooltip = ""
        Me.Line4.UseMnemonic = False
        '
        'NtsLabel1
        '
        Me.NtsLabel1.BackColor = System.Drawing.Color.Transparent
        Me.NtsLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NtsLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.NtsLabel1.Location = New System.Drawing.Point(33, 242)
        Me.NtsLabel1.Name = "NtsLabel1"
        Me.NtsLabel1.NTSDbField = ""
        Me.NtsLabel1.Size = New System.Drawing.Size(898, 2)
        Me.NtsLabel1.TabIndex = 696
        Me.NtsLabel1.Tooltip = ""
        Me.NtsLabel1.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(29, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.NTSDbField = ""
        Me.Label1.Size = New System.Drawing.Size(407, 13)
        Me.Label1.TabIndex = 695
        Me.Label1.Text = "Dati Anagrafici del Soggetto tenuto alla comunicazione - Persona Fisica"
        Me.Label1.Tooltip = ""
        Me.Label1.UseMnemonic = False
        '
        'edB48
        '
        Me.edB48.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB48.EditValue = "01/01/2000"
        Me.edB48.Enabled = False
        Me.edB48.Location = New System.Drawing.Point(270, 152)
        Me.edB48.Name = "edB48"
        Me.edB48.NTSDbField = ""
        Me.edB48.NTSForzaVisZoom = False
        Me.edB48.NTSOldValue = ""
        Me.edB48.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB48.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB48.Properties.AutoHeight = False
        Me.edB48.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB48.Properties.MaxLength = 65536
        Me.edB48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB48.Size = New System.Drawing.Size(93, 20)
        Me.edB48.TabIndex = 689
        Me.edB48.TextData = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'edB50
        '
        Me.edB50.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB50.EditValue = ""
        Me.edB50.Enabled = False
        Me.edB50.Location = New System.Drawing.Point(270, 196)
        Me.edB50.Name = "edB50"
        Me.edB50.NTSDbField = ""
        Me.edB50.NTSForzaVisZoom = False
        Me.edB50.NTSOldValue = ""
        Me.edB50.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB50.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB50.Properties.AutoHeight = False
        Me.edB50.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB50.Properties.MaxLength = 65536
        Me.edB50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB50.Size = New System.Drawing.Size(52, 20)
        Me.edB50.TabIndex = 679
        Me.edB50.TextStr = ""
        '
        'LabelB50
        '
        Me.LabelB50.AutoSize = True
        Me.LabelB50.BackColor = System.Drawing.Color.Transparent
        Me.LabelB50.Enabled = False
        Me.LabelB50.Location = New System.Drawing.Point(29, 199)
        Me.LabelB50.Name = "LabelB50"
        Me.LabelB50.NTSDbField = ""
        Me.LabelB50.Size = New System.Drawing.Size(187, 13)
        Me.LabelB50.TabIndex = 678
        Me.LabelB50.Text = "Provincia (sigla) del comune di nascita"
        Me.LabelB50.Tooltip = ""
        Me.LabelB50.UseMnemonic = False
        '
        'LabelB49
        '
        Me.LabelB49.AutoSize = True
        Me.LabelB49.BackColor = System.Drawing.Color.Transparent
        Me.LabelB49.Enabled = False
        Me.LabelB49.Location = New System.Drawing.Point(29, 177)
        Me.LabelB49.Name = "LabelB49"
        Me.LabelB49.NTSDbField = ""
        Me.LabelB49.Size = New System.Drawing.Size(165, 13)
        Me.LabelB49.TabIndex = 676
        Me.LabelB49.Text = "Comune o stato estero di nascita"
        Me.LabelB49.Tooltip = ""
        Me.LabelB49.UseMnemonic = False
        '
        'edB49
        '
        Me.edB49.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB49.EditValue = ""
        Me.edB49.Enabled = False
        Me.edB49.Location = New System.Drawing.Point(270, 174)
        Me.edB49.Name = "edB49"
        Me.edB49.NTSDbField = ""
        Me.edB49.NTSForzaVisZoom = False
        Me.edB49.NTSOldValue = ""
        Me.edB49.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB49.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB49.Properties.AutoHeight = False
        Me.edB49.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB49.Properties.MaxLength = 65536
        Me.edB49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB49.Size = New System.Drawing.Size(660, 20)
        Me.edB49.TabIndex = 675
        Me.edB49.TextStr = ""
        '
        'LabelB48
        '
        Me.LabelB48.AutoSize = True
        Me.LabelB48.BackColor = System.Drawing.Color.Transparent
        Me.LabelB48.Enabled = False
        Me.LabelB48.Location = New System.Drawing.Point(29, 155)
        Me.LabelB48.Name = "LabelB48"
        Me.LabelB48.NTSDbField = ""
        Me.LabelB48.Size = New System.Drawing.Size(78, 13)
        Me.LabelB48.TabIndex = 672
        Me.LabelB48.Text = "Data di nascita"
        Me.LabelB48.Tooltip = ""
        Me.LabelB48.UseMnemonic = False
        '
        'edB46
        '
        Me.edB46.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB46.EditValue = ""
        Me.edB46.Enabled = False
        Me.edB46.Location = New System.Drawing.Point(270, 130)
        Me.edB46.Name = "edB46"
        Me.edB46.NTSDbField = ""
        Me.edB46.NTSForzaVisZoom = False
        Me.edB46.NTSOldValue = ""
        Me.edB46.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB46.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB46.Properties.AutoHeight = False
        Me.edB46.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB46.Properties.MaxLength = 65536
        Me.edB46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB46.Size = New System.Drawing.Size(333, 20)
        Me.edB46.TabIndex = 671
        Me.edB46.TextStr = ""
        '
        'LabelB46
        '
        Me.LabelB46.AutoSize = True
        Me.LabelB46.BackColor = System.Drawing.Color.Transparent
        Me.LabelB46.Enabled = False
        Me.LabelB46.Location = New System.Drawing.Point(29, 133)
        Me.LabelB46.Name = "LabelB46"
        Me.LabelB46.NTSDbField = ""
        Me.LabelB46.Size = New System.Drawing.Size(34, 13)
        Me.LabelB46.TabIndex = 670
        Me.LabelB46.Text = "Nome"
        Me.LabelB46.Tooltip = ""
        Me.LabelB46.UseMnemonic = False
        '
        'edB45
        '
        Me.edB45.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB45.EditValue = ""
        Me.edB45.Enabled = False
        Me.edB45.Location = New System.Drawing.Point(270, 108)
        Me.edB45.Name = "edB45"
        Me.edB45.NTSDbField = ""
        Me.edB45.NTSForzaVisZoom = False
        Me.edB45.NTSOldValue = ""
        Me.edB45.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB45.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB45.Properties.AutoHeight = False
        Me.edB45.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB45.Properties.MaxLength = 65536
        Me.edB45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB45.Size = New System.Drawing.Size(333, 20)
        Me.edB45.TabIndex = 669
        Me.edB45.TextStr = ""
        '
        'LabelB45
        '
        Me.LabelB45.AutoSize = True
        Me.LabelB45.BackColor = System.Drawing.Color.Transparent
        Me.LabelB45.Enabled = False
        Me.LabelB45.Location = New System.Drawing.Point(29, 111)
        Me.LabelB45.Name = "LabelB45"
        Me.LabelB45.NTSDbField = ""
        Me.LabelB45.Size = New System.Drawing.Size(52, 13)
        Me.LabelB45.TabIndex = 668
        Me.LabelB45.Text = "Cognome"
        Me.LabelB45.Tooltip = ""
        Me.LabelB45.UseMnemonic = False
        '
        'LabelB42
        '
        Me.LabelB42.AutoSize = True
        Me.LabelB42.BackColor = System.Drawing.Color.Transparent
        Me.LabelB42.Enabled = False
        Me.LabelB42.Location = New System.Drawing.Point(29, 36)
        Me.LabelB42.Name = "LabelB42"
        Me.LabelB42.NTSDbField = ""
        Me.LabelB42.Size = New System.Drawing.Size(72, 13)
        Me.LabelB42.TabIndex = 665
        Me.LabelB42.Text = "Codice Carica"
        Me.LabelB42.Tooltip = ""
        Me.LabelB42.UseMnemonic = False
        '
        'cbB42
        '
        Me.cbB42.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbB42.DataSource = Nothing
        Me.cbB42.DisplayMember = ""
        Me.cbB42.Enabled = False
        Me.cbB42.Location = New System.Drawing.Point(270, 33)
        Me.cbB42.Name = "cbB42"
        Me.cbB42.NTSDbField = ""
        Me.cbB42.Properties.AutoHeight = False
        Me.cbB42.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cbB42.Properties.DropDownRows = 30
        Me.cbB42.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbB42.SelectedValue = ""
        Me.cbB42.Size = New System.Drawing.Size(660, 20)
        Me.cbB42.TabIndex = 664
        Me.cbB42.ValueMember = ""
        '
        'edB41
        '
        Me.edB41.Cursor = System.Windows.Forms.Cursors.Default
        Me.edB41.EditValue = ""
        Me.edB41.Enabled = False
        Me.edB41.Location = New System.Drawing.Point(270, 11)
        Me.edB41.Name = "edB41"
        Me.edB41.NTSDbField = ""
        Me.edB41.NTSForzaVisZoom = False
        Me.edB41.NTSOldValue = ""
        Me.edB41.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edB41.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edB41.Properties.AutoHeight = False
        Me.edB41.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edB41.Properties.MaxLength = 65536
        Me.edB41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edB41.Size = New System.Drawing.Size(178, 20)
        Me.edB41.TabIndex = 654
        Me.edB41.TextStr = ""
        '
        'LabelB41
        '
        Me.LabelB41.AutoSize = True
        Me.LabelB41.BackColor = System.Drawing.Color.Transparent
        Me.LabelB41.Enabled = False
        Me.LabelB41.Location = New System.Drawing.Point(29, 14)
        Me.LabelB41.Name = "LabelB41"
        Me.LabelB41.NTSDbField = ""
        Me.LabelB41.Size = New System.Drawing.Size(74, 13)
        Me.LabelB41.TabIndex = 653
        Me.LabelB41.Text = "Codice Fiscale"
        Me.LabelB41.Tooltip = ""
        Me.LabelB41.UseMnemonic = False
        '
        'fmFrame5
        '
        Me.fmFrame5.AllowDrop = True
        Me.fmFrame5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmFrame5.Appearance.Options.UseBackColor = True
        Me.fmFrame5.Controls.Add(Me.opB47_1)
        Me.fmFrame5.Controls.Add(Me.opB47_0)
        Me.fmFrame5.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFrame5.Enabled = False
        Me.fmFrame5.Location = New System.Drawing.Point(806, 108)
        Me.fmFrame5.Name = "fmFrame5"
        Me.fmFrame5.Size = New System.Drawing.Size(124, 62)
        Me.fmFrame5.TabIndex = 652
        Me.fmFrame5.Text = "Sesso"
        '
        'opB47_1
        '
        Me.opB47_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opB47_1.Enabled = False
        Me.opB47_1.Location = New System.Drawing.Point(14, 40)
        Me.opB47_1.Name = "opB47_1"
        Me.opB47_1.NTSCheckValue = "S"
        Me.opB47_1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opB47_1.Properties.Appearance.Options.UseBackColor = True
        Me.opB47_1.Properties.AutoHeight = False
        Me.opB47_1.Properties.Caption = "Femmina"
        Me.opB47_1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opB47_1.Size = New System.Drawing.Size(75, 19)
        Me.opB47_1.TabIndex = 49
        '
        'opB47_0
        '
        Me.opB47_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opB47_0.EditValue = True
        Me.opB47_0.Enabled = False
        Me.opB47_0.Location = New System.Drawing.Point(14, 20)
        Me.opB47_0.Name = "opB47_0"
        Me.opB47_0.NTSCheckValue = "S"
        Me.opB47_0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opB47_0.Properties.Appearance.Options.UseBackColor = True
        Me.opB47_0.Properties.AutoHeight = False
        Me.opB47_0.Properties.Caption = "Maschio"
        Me.opB47_0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opB47_0.Size = New System.Drawing.Size(65, 19)
        Me.opB47_0.TabIndex = 48
        '
        'ckStampaModello
        '
        Me.ckStampaModello.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampaModello.EditValue = True
        Me.ckStampaModello.Location = New System.Drawing.Point(17, 8)
        Me.ckStampaModello.Name = "ckStampaModello"
        Me.ckStampaModello.NTSCheckValue = "S"
        Me.ckStampaModello.NTSUnCheckValue = "N"
        Me.ckStampaModello.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampaModello.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampaModello.Properties.AutoHeight = False
        Me.ckStampaModello.Properties.Caption = "Stampa modello a video"
        Me.ckStampaModello.Size = New System.Drawing.Size(138, 19)
        Me.ckStampaModello.TabIndex = 637
        '
        'fmFrame9
        '
        Me.fmFrame9.AllowDrop = True
        Me.fmFrame9.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmFrame9.Appearance.Options.UseBackColor = True
        Me.fmFrame9.Controls.Add(Me.ckStampaModello)
        Me.fmFrame9.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmFrame9.Location = New System.Drawing.Point(5, 328)
        Me.fmFrame9.Name = "fmFrame9"
        Me.fmFrame9.ShowCaption = False
        Me.fmFrame9.Size = New System.Drawing.Size(187, 36)
        Me.fmFrame9.TabIndex = 655
        '
        'pnPulsanti
        '
        Me.pnPulsanti.AllowDrop = True
        Me.pnPulsanti.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnPulsanti.Appearance.Options.UseBackColor = True
        Me.pnPulsanti.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnPulsanti.Controls.Add(Me.cmdOk)
        Me.pnPulsanti.Controls.Add(Me.cmdAnnulla)
        Me.pnPulsanti.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnPulsanti.Location = New System.Drawing.Point(706, 328)
        Me.pnPulsanti.Name = "pnPulsanti"
        Me.pnPulsanti.NTSActiveTrasparency = True
        Me.pnPulsanti.Size = New System.Drawing.Size(251, 36)
        Me.pnPulsanti.TabIndex = 656
        Me.pnPulsanti.Text = "NtsPanel1"
        '
        'FRMDIGETE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(960, 368)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnPulsanti)
        Me.Controls.Add(Me.fmFrame9)
        Me.Controls.Add(Me.tsDati)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMDIGETE"
        Me.Text = "GENERAZIONE FILE TELEMATICO"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tsDati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsDati.ResumeLayout(False)
        Me.NtsTabPage3.ResumeLayout(False)
        CType(Me.pn1BisTab3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn1BisTab3.ResumeLayout(False)
        CType(Me.fmQuadroA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmQuadroA.ResumeLayout(False)
        Me.fmQuadroA.PerformLayout()
        CType(Me.ckB50.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckB54.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckB53.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckB52.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckB51.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckB49.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pn2Tab3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn2Tab3.ResumeLayout(False)
        CType(Me.fmFrame7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmFrame7.ResumeLayout(False)
        Me.fmFrame7.PerformLayout()
        CType(Me.ckZipFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmFrame8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmFrame8.ResumeLayout(False)
        Me.fmFrame8.PerformLayout()
        CType(Me.edEmail2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckInviaEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edEmail1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pn1Tab3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn1Tab3.ResumeLayout(False)
        Me.pn1Tab3.PerformLayout()
        CType(Me.ckB59.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB56.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB52.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NtsTabPage1.ResumeLayout(False)
        CType(Me.pn3Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn3Tab1.ResumeLayout(False)
        Me.pn3Tab1.PerformLayout()
        CType(Me.edB38.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pn2Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn2Tab1.ResumeLayout(False)
        Me.pn2Tab1.PerformLayout()
        CType(Me.edB35.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB33.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB37.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB36.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmFrame3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmFrame3.ResumeLayout(False)
        Me.fmFrame3.PerformLayout()
        CType(Me.opB34_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opB34_0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pn1Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn1Tab1.ResumeLayout(False)
        Me.pn1Tab1.PerformLayout()
        CType(Me.edB2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmFrame2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmFrame2.ResumeLayout(False)
        Me.fmFrame2.PerformLayout()
        CType(Me.opA4_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opA4_0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NtsTabPage2.ResumeLayout(False)
        CType(Me.pnTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTab2.ResumeLayout(False)
        Me.pnTab2.PerformLayout()
        CType(Me.ckSelTab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmFrame4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmFrame4.ResumeLayout(False)
        Me.fmFrame4.PerformLayout()
        CType(Me.ckB47.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB48.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB50.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB49.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB46.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbB42.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edB41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmFrame5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmFrame5.ResumeLayout(False)
        Me.fmFrame5.PerformLayout()
        CType(Me.opB47_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opB47_0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampaModello.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmFrame9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmFrame9.ResumeLayout(False)
        Me.fmFrame9.PerformLayout()
        CType(Me.pnPulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnPulsanti.ResumeLayout(False)
        Me.ResumeLayout(False)
   End Sub
#End Region
End Class
