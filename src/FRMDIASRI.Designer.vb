Partial Class FRMDIASRI
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public WithEvents cmdAnnulla As NTSButton
  Public WithEvents lbProtocollo As NTSLabel
  Public WithEvents edProtocollo As NTSTextBoxStr
  Public WithEvents edFileric As NTSTextBoxStr
  Public WithEvents lbFileric As NTSLabel
  Public WithEvents cmdOk As NTSButton
  Public WithEvents cmdApri As NTSButton
  Public WithEvents ckRinumera As NTSCheckBox
    Public WithEvents ckSpezza As NTSCheckBox
    Public WithEvents OpenFileDialog1 As New NTSOpenFileDialog
    Public Overridable Sub InitializeComponent()
        Me.cmdAnnulla = New SytaVan.NTSButton()
        Me.cmdOk = New SytaVan.NTSButton()
        Me.lbProtocollo = New SytaVan.NTSLabel()
        Me.edProtocollo = New SytaVan.NTSTextBoxStr()
        Me.edFileric = New SytaVan.NTSTextBoxStr()
        Me.lbFileric = New SytaVan.NTSLabel()
        Me.cmdApri = New SytaVan.NTSButton()
        Me.ckRinumera = New SytaVan.NTSCheckBox()
        Me.ckSpezza = New SytaVan.NTSCheckBox()
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edProtocollo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edFileric.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckRinumera.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSpezza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cmdAnnulla.Location = New System.Drawing.Point(296, 57)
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
        Me.cmdOk.Location = New System.Drawing.Point(215, 57)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.NTSContextMenu = Nothing
        Me.cmdOk.Size = New System.Drawing.Size(75, 24)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Text = "&Ok"
        '
        'lbProtocollo
        '
        Me.lbProtocollo.AutoSize = True
        Me.lbProtocollo.BackColor = System.Drawing.Color.Transparent
        Me.lbProtocollo.Location = New System.Drawing.Point(12, 11)
        Me.lbProtocollo.Name = "lbProtocollo"
        Me.lbProtocollo.NTSDbField = ""
        Me.lbProtocollo.Size = New System.Drawing.Size(131, 13)
        Me.lbProtocollo.TabIndex = 540
        Me.lbProtocollo.Text = "Protocollo invio (1a parte)"
        Me.lbProtocollo.Tooltip = ""
        Me.lbProtocollo.UseMnemonic = False
        '
        'edProtocollo
        '
        Me.edProtocollo.Cursor = System.Windows.Forms.Cursors.Default
        Me.edProtocollo.EditValue = ""
        Me.edProtocollo.Location = New System.Drawing.Point(149, 8)
        Me.edProtocollo.Name = "edProtocollo"
        Me.edProtocollo.NTSDbField = ""
        Me.edProtocollo.NTSForzaVisZoom = False
        Me.edProtocollo.NTSOldValue = ""
        Me.edProtocollo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edProtocollo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edProtocollo.Properties.AutoHeight = False
        Me.edProtocollo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edProtocollo.Properties.MaxLength = 65536
        Me.edProtocollo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edProtocollo.Size = New System.Drawing.Size(222, 20)
        Me.edProtocollo.TabIndex = 539
        '
        'edFileric
        '
        Me.edFileric.Cursor = System.Windows.Forms.Cursors.Default
        Me.edFileric.EditValue = ""
        Me.edFileric.Location = New System.Drawing.Point(149, 31)
        Me.edFileric.Name = "edFileric"
        Me.edFileric.NTSDbField = ""
        Me.edFileric.NTSForzaVisZoom = False
        Me.edFileric.NTSOldValue = ""
        Me.edFileric.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edFileric.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edFileric.Properties.AutoHeight = False
        Me.edFileric.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edFileric.Properties.MaxLength = 65536
        Me.edFileric.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edFileric.Size = New System.Drawing.Size(433, 20)
        Me.edFileric.TabIndex = 689
        '
        'lbFileric
        '
        Me.lbFileric.AutoSize = True
        Me.lbFileric.BackColor = System.Drawing.Color.Transparent
        Me.lbFileric.Location = New System.Drawing.Point(12, 34)
        Me.lbFileric.Name = "lbFileric"
        Me.lbFileric.NTSDbField = ""
        Me.lbFileric.Size = New System.Drawing.Size(117, 13)
        Me.lbFileric.TabIndex = 691
        Me.lbFileric.Text = "File ricevuta telematico"
        Me.lbFileric.Tooltip = ""
        Me.lbFileric.UseMnemonic = False
        '
        'cmdApri
        '
        Me.cmdApri.ImagePath = ""
        Me.cmdApri.ImageText = ""
        Me.cmdApri.Location = New System.Drawing.Point(588, 31)
        Me.cmdApri.Name = "cmdApri"
        Me.cmdApri.NTSContextMenu = Nothing
        Me.cmdApri.Size = New System.Drawing.Size(41, 20)
        Me.cmdApri.TabIndex = 692
        Me.cmdApri.Text = "A&PRI"
        '
        'ckRinumera
        '
        Me.ckRinumera.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckRinumera.Location = New System.Drawing.Point(377, 9)
        Me.ckRinumera.Name = "ckRinumera"
        Me.ckRinumera.NTSCheckValue = "S"
        Me.ckRinumera.NTSUnCheckValue = "N"
        Me.ckRinumera.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckRinumera.Properties.Appearance.Options.UseBackColor = True
        Me.ckRinumera.Properties.AutoHeight = False
        Me.ckRinumera.Properties.Caption = "Rinumera 2a parte protocollo"
        Me.ckRinumera.Size = New System.Drawing.Size(181, 19)
        Me.ckRinumera.TabIndex = 693
        '
        'ckSpezza
        '
        Me.ckSpezza.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSpezza.Location = New System.Drawing.Point(635, 32)
        Me.ckSpezza.Name = "ckSpezza"
        Me.ckSpezza.NTSCheckValue = "S"
        Me.ckSpezza.NTSUnCheckValue = "N"
        Me.ckSpezza.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSpezza.Properties.Appearance.Options.UseBackColor = True
        Me.ckSpezza.Properties.AutoHeight = False
        Me.ckSpezza.Properties.Caption = "Spezza in più ricevute"
        Me.ckSpezza.Size = New System.Drawing.Size(134, 19)
        Me.ckSpezza.TabIndex = 697
        '
        'FRMDIASRI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(770, 84)
        Me.Controls.Add(Me.ckSpezza)
        Me.Controls.Add(Me.ckRinumera)
        Me.Controls.Add(Me.cmdApri)
        Me.Controls.Add(Me.lbFileric)
        Me.Controls.Add(Me.edFileric)
        Me.Controls.Add(Me.lbProtocollo)
        Me.Controls.Add(Me.edProtocollo)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMDIASRI"
        Me.Text = "ASSEGNAZIONE RICEVUTA"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edProtocollo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edFileric.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckRinumera.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSpezza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
