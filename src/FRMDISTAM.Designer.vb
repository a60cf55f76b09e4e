Partial Class FRMDISTAM
    Inherits SytaVan.FRM__CHIL

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Public WithEvents fmDate As SytaVan.NTSGroupBox
    Public WithEvents lbDatsta As SytaVan.NTSLabel
    Public WithEvents edDatsta As SytaVan.NTSTextBoxData
    Public WithEvents fmListaStampe As SytaVan.NTSGroupBox
    Public WithEvents edNumpag As SytaVan.NTSTextBoxNum
    Public WithEvents lbNumpag As SytaVan.NTSLabel
    Public WithEvents ckStampa_1 As SytaVan.NTSCheckBox
    Public WithEvents ckStampa_2 As SytaVan.NTSCheckBox
    Public WithEvents ckStampa_3 As SytaVan.NTSCheckBox
    Public WithEvents ckStampa_4 As SytaVan.NTSCheckBox
    Public WithEvents cmdAnnulla As SytaVan.NTSButton
    Public WithEvents cmdProcedi As SytaVan.NTSButton
    Public WithEvents lbDatarevoca As SytaVan.NTSLabel
    Public WithEvents ckStampa_5 As SytaVan.NTSCheckBox
    Public WithEvents edDatarevoca As SytaVan.NTSTextBoxData
    Public Overridable Sub InitializeComponent()
        Me.fmDate = New SytaVan.NTSGroupBox
        Me.lbDatsta = New SytaVan.NTSLabel
        Me.edDatsta = New SytaVan.NTSTextBoxData
        Me.fmListaStampe = New SytaVan.NTSGroupBox
        Me.ckStampa_5 = New SytaVan.NTSCheckBox
        Me.lbDatarevoca = New SytaVan.NTSLabel
        Me.edDatarevoca = New SytaVan.NTSTextBoxData
        Me.ckStampa_4 = New SytaVan.NTSCheckBox
        Me.edNumpag = New SytaVan.NTSTextBoxNum
        Me.lbNumpag = New SytaVan.NTSLabel
        Me.ckStampa_3 = New SytaVan.NTSCheckBox
        Me.ckStampa_2 = New SytaVan.NTSCheckBox
        Me.ckStampa_1 = New SytaVan.NTSCheckBox
        Me.cmdAnnulla = New SytaVan.NTSButton
        Me.cmdProcedi = New SytaVan.NTSButton
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmDate.SuspendLayout()
        CType(Me.edDatsta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmListaStampe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmListaStampe.SuspendLayout()
        CType(Me.ckStampa_5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDatarevoca.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStampa_4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNumpag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStampa_3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStampa_2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStampa_1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'fmDate
        '
        Me.fmDate.AllowDrop = True
        Me.fmDate.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmDate.Appearance.Options.UseBackColor = True
        Me.fmDate.Controls.Add(Me.lbDatsta)
        Me.fmDate.Controls.Add(Me.edDatsta)
        Me.fmDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmDate.Location = New System.Drawing.Point(6, 12)
        Me.fmDate.Name = "fmDate"
        Me.fmDate.ShowCaption = False
        Me.fmDate.Size = New System.Drawing.Size(245, 52)
        Me.fmDate.TabIndex = 16
        '
        'lbDatsta
        '
        Me.lbDatsta.AutoSize = True
        Me.lbDatsta.BackColor = System.Drawing.Color.Transparent
        Me.lbDatsta.Location = New System.Drawing.Point(5, 19)
        Me.lbDatsta.Name = "lbDatsta"
        Me.lbDatsta.NTSDbField = ""
        Me.lbDatsta.Size = New System.Drawing.Size(79, 13)
        Me.lbDatsta.TabIndex = 1
        Me.lbDatsta.Text = "Data di stampa"
        Me.lbDatsta.Tooltip = ""
        Me.lbDatsta.UseMnemonic = False
        '
        'edDatsta
        '
        Me.edDatsta.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDatsta.EditValue = "01/01/2000"
        Me.edDatsta.Location = New System.Drawing.Point(136, 16)
        Me.edDatsta.Name = "edDatsta"
        Me.edDatsta.NTSDbField = ""
        Me.edDatsta.NTSForzaVisZoom = False
        Me.edDatsta.NTSOldValue = ""
        Me.edDatsta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDatsta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDatsta.Properties.AutoHeight = False
        Me.edDatsta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDatsta.Properties.MaxLength = 65536
        Me.edDatsta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDatsta.Size = New System.Drawing.Size(100, 20)
        Me.edDatsta.TabIndex = 0
        Me.edDatsta.TextData = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'fmListaStampe
        '
        Me.fmListaStampe.AllowDrop = True
        Me.fmListaStampe.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmListaStampe.Appearance.Options.UseBackColor = True
        Me.fmListaStampe.Controls.Add(Me.ckStampa_5)
        Me.fmListaStampe.Controls.Add(Me.lbDatarevoca)
        Me.fmListaStampe.Controls.Add(Me.edDatarevoca)
        Me.fmListaStampe.Controls.Add(Me.ckStampa_4)
        Me.fmListaStampe.Controls.Add(Me.edNumpag)
        Me.fmListaStampe.Controls.Add(Me.lbNumpag)
        Me.fmListaStampe.Controls.Add(Me.ckStampa_3)
        Me.fmListaStampe.Controls.Add(Me.ckStampa_2)
        Me.fmListaStampe.Controls.Add(Me.ckStampa_1)
        Me.fmListaStampe.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmListaStampe.Location = New System.Drawing.Point(6, 70)
        Me.fmListaStampe.Name = "fmListaStampe"
        Me.fmListaStampe.Size = New System.Drawing.Size(517, 146)
        Me.fmListaStampe.TabIndex = 18
        Me.fmListaStampe.Text = "Tipo di stampa:"
        '
        'ckStampa_5
        '
        Me.ckStampa_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampa_5.Location = New System.Drawing.Point(9, 123)
        Me.ckStampa_5.Name = "ckStampa_5"
        Me.ckStampa_5.NTSCheckValue = "S"
        Me.ckStampa_5.NTSUnCheckValue = "N"
        Me.ckStampa_5.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampa_5.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampa_5.Properties.AutoHeight = False
        Me.ckStampa_5.Properties.Caption = "Ristampa lettere di revoca"
        Me.ckStampa_5.Size = New System.Drawing.Size(199, 19)
        Me.ckStampa_5.TabIndex = 8
        '
        'lbDatarevoca
        '
        Me.lbDatarevoca.AutoSize = True
        Me.lbDatarevoca.BackColor = System.Drawing.Color.Transparent
        Me.lbDatarevoca.Location = New System.Drawing.Point(233, 101)
        Me.lbDatarevoca.Name = "lbDatarevoca"
        Me.lbDatarevoca.NTSDbField = ""
        Me.lbDatarevoca.Size = New System.Drawing.Size(152, 13)
        Me.lbDatarevoca.TabIndex = 7
        Me.lbDatarevoca.Text = "Data di scadenza dopo revoca"
        Me.lbDatarevoca.Tooltip = ""
        Me.lbDatarevoca.UseMnemonic = False
        '
        'edDatarevoca
        '
        Me.edDatarevoca.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDatarevoca.EditValue = "01/01/2000"
        Me.edDatarevoca.Location = New System.Drawing.Point(414, 98)
        Me.edDatarevoca.Name = "edDatarevoca"
        Me.edDatarevoca.NTSDbField = ""
        Me.edDatarevoca.NTSForzaVisZoom = False
        Me.edDatarevoca.NTSOldValue = ""
        Me.edDatarevoca.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDatarevoca.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDatarevoca.Properties.AutoHeight = False
        Me.edDatarevoca.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDatarevoca.Properties.MaxLength = 65536
        Me.edDatarevoca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDatarevoca.Size = New System.Drawing.Size(94, 20)
        Me.edDatarevoca.TabIndex = 6
        Me.edDatarevoca.TextData = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'ckStampa_4
        '
        Me.ckStampa_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampa_4.Location = New System.Drawing.Point(9, 98)
        Me.ckStampa_4.Name = "ckStampa_4"
        Me.ckStampa_4.NTSCheckValue = "S"
        Me.ckStampa_4.NTSUnCheckValue = "N"
        Me.ckStampa_4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampa_4.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampa_4.Properties.AutoHeight = False
        Me.ckStampa_4.Properties.Caption = "Aggiorna e stampa lettere di revoca"
        Me.ckStampa_4.Size = New System.Drawing.Size(199, 19)
        Me.ckStampa_4.TabIndex = 5
        '
        'edNumpag
        '
        Me.edNumpag.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumpag.EditValue = "1"
        Me.edNumpag.Location = New System.Drawing.Point(414, 73)
        Me.edNumpag.Name = "edNumpag"
        Me.edNumpag.NTSDbField = ""
        Me.edNumpag.NTSFormat = "0"
        Me.edNumpag.NTSForzaVisZoom = False
        Me.edNumpag.NTSOldValue = "1"
        Me.edNumpag.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumpag.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumpag.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumpag.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumpag.Properties.AutoHeight = False
        Me.edNumpag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNumpag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumpag.Size = New System.Drawing.Size(94, 20)
        Me.edNumpag.TabIndex = 4
        Me.edNumpag.TextDec = New Decimal(New Integer() {1, 0, 0, 0})
        Me.edNumpag.TextInt = 1
        '
        'lbNumpag
        '
        Me.lbNumpag.AutoSize = True
        Me.lbNumpag.BackColor = System.Drawing.Color.Transparent
        Me.lbNumpag.Location = New System.Drawing.Point(233, 76)
        Me.lbNumpag.Name = "lbNumpag"
        Me.lbNumpag.NTSDbField = ""
        Me.lbNumpag.Size = New System.Drawing.Size(175, 13)
        Me.lbNumpag.TabIndex = 3
        Me.lbNumpag.Text = "N° di partenza numerazione pagine"
        Me.lbNumpag.Tooltip = ""
        Me.lbNumpag.UseMnemonic = False
        '
        'ckStampa_3
        '
        Me.ckStampa_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampa_3.Location = New System.Drawing.Point(9, 73)
        Me.ckStampa_3.Name = "ckStampa_3"
        Me.ckStampa_3.NTSCheckValue = "S"
        Me.ckStampa_3.NTSUnCheckValue = "N"
        Me.ckStampa_3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampa_3.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampa_3.Properties.AutoHeight = False
        Me.ckStampa_3.Properties.Caption = "Stampa registro dichiarazioni emesse"
        Me.ckStampa_3.Size = New System.Drawing.Size(199, 19)
        Me.ckStampa_3.TabIndex = 2
        '
        'ckStampa_2
        '
        Me.ckStampa_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampa_2.Location = New System.Drawing.Point(9, 48)
        Me.ckStampa_2.Name = "ckStampa_2"
        Me.ckStampa_2.NTSCheckValue = "S"
        Me.ckStampa_2.NTSUnCheckValue = "N"
        Me.ckStampa_2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampa_2.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampa_2.Properties.AutoHeight = False
        Me.ckStampa_2.Properties.Caption = "Stampa distinta raccomandate"
        Me.ckStampa_2.Size = New System.Drawing.Size(170, 19)
        Me.ckStampa_2.TabIndex = 1
        '
        'ckStampa_1
        '
        Me.ckStampa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampa_1.Location = New System.Drawing.Point(9, 23)
        Me.ckStampa_1.Name = "ckStampa_1"
        Me.ckStampa_1.NTSCheckValue = "S"
        Me.ckStampa_1.NTSUnCheckValue = "N"
        Me.ckStampa_1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampa_1.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampa_1.Properties.AutoHeight = False
        Me.ckStampa_1.Properties.Caption = "Stampa PDF dichiarazioni d'intento"
        Me.ckStampa_1.Size = New System.Drawing.Size(191, 19)
        Me.ckStampa_1.TabIndex = 0
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImagePath = ""
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(424, 40)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.NTSContextMenu = Nothing
        Me.cmdAnnulla.ShowToolTips = False
        Me.cmdAnnulla.Size = New System.Drawing.Size(90, 24)
        Me.cmdAnnulla.TabIndex = 20
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'cmdProcedi
        '
        Me.cmdProcedi.ImagePath = ""
        Me.cmdProcedi.ImageText = ""
        Me.cmdProcedi.Location = New System.Drawing.Point(424, 12)
        Me.cmdProcedi.Name = "cmdProcedi"
        Me.cmdProcedi.NTSContextMenu = Nothing
        Me.cmdProcedi.Size = New System.Drawing.Size(90, 24)
        Me.cmdProcedi.TabIndex = 19
        Me.cmdProcedi.Text = "&Procedi"
        '
        'FRMDISTAM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(530, 223)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdProcedi)
        Me.Controls.Add(Me.fmListaStampe)
        Me.Controls.Add(Me.fmDate)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMDISTAM"
        Me.Text = "STAMPA DICHIARAZIONI"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmDate.ResumeLayout(False)
        Me.fmDate.PerformLayout()
        CType(Me.edDatsta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmListaStampe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmListaStampe.ResumeLayout(False)
        Me.fmListaStampe.PerformLayout()
        CType(Me.ckStampa_5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDatarevoca.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampa_4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNumpag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampa_3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampa_2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampa_1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
