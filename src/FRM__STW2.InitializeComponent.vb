Partial Class FRM__STW2
    Inherits FRM__CHIL

    Public Overridable Sub InitializeComponent()
        Me.edDtelab = New SytaVan.NTSTextBoxData
        Me.lbDtelab = New SytaVan.NTSLabel
        Me.fmWord = New SytaVan.NTSGroupBox
        Me.lbDescPerc = New SytaVan.NTSLabel
        Me.cbTipofile = New SytaVan.NTSComboBox
        Me.ckModifWordAfter = New SytaVan.NTSCheckBox
        Me.edFileout = New SytaVan.NTSTextBoxStr
        Me.edModello = New SytaVan.NTSTextBoxStr
        Me.lbModello = New SytaVan.NTSLabel
        Me.fmSend = New SytaVan.NTSGroupBox
        Me.ckPec = New SytaVan.NTSCheckBox
        Me.ckConvPdf = New SytaVan.NTSCheckBox
        Me.ckConsentiMod = New SytaVan.NTSCheckBox
        Me.ckAncheAgenti = New SytaVan.NTSCheckBox
        Me.ckRicConferm = New SytaVan.NTSCheckBox
        Me.edOggettoInvio = New SytaVan.NTSTextBoxStr
        Me.lbOggettoInvio = New SytaVan.NTSLabel
        Me.cbSendTipo = New SytaVan.NTSComboBox
        Me.ckSend = New SytaVan.NTSCheckBox
        Me.cmdProcedi = New SytaVan.NTSButton
        Me.cmdAnnulla = New SytaVan.NTSButton
        Me.pnMain = New SytaVan.NTSPanel
        Me.NtsTabControl1 = New SytaVan.NTSTabControl
        Me.NtsTabPage4 = New SytaVan.NTSTabPage
        Me.fmPost = New SytaVan.NTSGroupBox
        Me.ckAltriRuoli = New SytaVan.NTSCheckBox
        Me.ckPostSoloRuolo = New SytaVan.NTSCheckBox
        Me.edPostRuolo = New SytaVan.NTSTextBoxStr
        Me.lbPostRuolo = New SytaVan.NTSLabel
        Me.cmdFont = New SytaVan.NTSButton
        Me.cmdColore = New SytaVan.NTSButton
        Me.edTestoPost = New SytaVan.NTSRichTextBox
        Me.ckModificaPost = New SytaVan.NTSCheckBox
        Me.lbTestoPost = New SytaVan.NTSLabel
        Me.ckPubblicaPost = New SytaVan.NTSCheckBox
        Me.NtsTabPage1 = New SytaVan.NTSTabPage
        Me.pnTab1 = New SytaVan.NTSPanel
        Me.edOp_Opinc = New SytaVan.NTSTextBoxStr
        Me.edOp_Codart = New SytaVan.NTSTextBoxStr
        Me.edOp_Oggetto = New SytaVan.NTSTextBoxStr
        Me.ckGeneraOpportun = New SytaVan.NTSCheckBox
        Me.lbOp_Codcamp = New SytaVan.NTSLabel
        Me.lbOp_Codart = New SytaVan.NTSLabel
        Me.edOp_Codcamp = New SytaVan.NTSTextBoxNum
        Me.lbOp_Descodcamp = New SytaVan.NTSLabel
        Me.lbOp_Descodart = New SytaVan.NTSLabel
        Me.lbOp_Opinc = New SytaVan.NTSLabel
        Me.lbOp_Codperv = New SytaVan.NTSLabel
        Me.lbOp_Oggetto = New SytaVan.NTSLabel
        Me.lbOp_Descodtopp = New SytaVan.NTSLabel
        Me.edOp_Codperv = New SytaVan.NTSTextBoxNum
        Me.edOp_Codtopp = New SytaVan.NTSTextBoxNum
        Me.lbOp_Descodperv = New SytaVan.NTSLabel
        Me.lbOp_Codtopp = New SytaVan.NTSLabel
        Me.NtsTabPage2 = New SytaVan.NTSTabPage
        Me.pnTab2 = New SytaVan.NTSPanel
        Me.edCa_Opincpr = New SytaVan.NTSTextBoxStr
        Me.lbBarra = New SytaVan.NTSLabel
        Me.edCa_Oraprev = New SytaVan.NTSTextBoxData
        Me.edCa_Dataprev = New SytaVan.NTSTextBoxData
        Me.lbCa_Descodtaco = New SytaVan.NTSLabel
        Me.edCa_Codtaco = New SytaVan.NTSTextBoxNum
        Me.lbCa_Codtaco = New SytaVan.NTSLabel
        Me.edCa_Oggetto = New SytaVan.NTSTextBoxStr
        Me.lbCa_Opincpr = New SytaVan.NTSLabel
        Me.lbCa_Oggetto = New SytaVan.NTSLabel
        Me.lbCa_Dataprev = New SytaVan.NTSLabel
        Me.ckGeneraCract = New SytaVan.NTSCheckBox
        Me.NtsTabPage3 = New SytaVan.NTSTabPage
        Me.pnTab3 = New SytaVan.NTSPanel
        Me.ckScriviCract = New SytaVan.NTSCheckBox
        Me.fmDestinatario = New SytaVan.NTSGroupBox
        Me.edCodruolo = New SytaVan.NTSTextBoxStr
        Me.ckRuoloDest = New SytaVan.NTSCheckBox
        Me.lbCodRuolo = New SytaVan.NTSLabel
        Me.lbDesruolo = New SytaVan.NTSLabel
        Me.ckDestconruolo = New SytaVan.NTSCheckBox
        Me.lbStatus = New SytaVan.NTSLabel
        Me.cdSelectColor = New SytaVan.NTSColorDialog
        Me.fdSelectFont = New SytaVan.NTSFontDialog
        Me.cbInviaA = New SytaVan.NTSComboBox
        Me.edInviaA = New SytaVan.NTSTextBoxStr
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDtelab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmWord.SuspendLayout()
        CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckModifWordAfter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmSend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSend.SuspendLayout()
        CType(Me.ckPec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMain.SuspendLayout()
        CType(Me.NtsTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NtsTabControl1.SuspendLayout()
        Me.NtsTabPage4.SuspendLayout()
        CType(Me.fmPost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmPost.SuspendLayout()
        CType(Me.ckAltriRuoli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPostSoloRuolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edPostRuolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckModificaPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPubblicaPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NtsTabPage1.SuspendLayout()
        CType(Me.pnTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTab1.SuspendLayout()
        CType(Me.edOp_Opinc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOp_Codart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOp_Oggetto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckGeneraOpportun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOp_Codcamp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOp_Codperv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOp_Codtopp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NtsTabPage2.SuspendLayout()
        CType(Me.pnTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTab2.SuspendLayout()
        CType(Me.edCa_Opincpr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCa_Oraprev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCa_Dataprev.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCa_Codtaco.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCa_Oggetto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckGeneraCract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NtsTabPage3.SuspendLayout()
        CType(Me.pnTab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTab3.SuspendLayout()
        CType(Me.ckScriviCract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmDestinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmDestinatario.SuspendLayout()
        CType(Me.edCodruolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckRuoloDest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDestconruolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbInviaA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edInviaA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'edDtelab
        '
        Me.edDtelab.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDtelab.EditValue = "01/01/1900"
        Me.edDtelab.Location = New System.Drawing.Point(431, 2)
        Me.edDtelab.Name = "edDtelab"
        Me.edDtelab.NTSDbField = ""
        Me.edDtelab.NTSForzaVisZoom = False
        Me.edDtelab.NTSOldValue = ""
        Me.edDtelab.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDtelab.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDtelab.Properties.AutoHeight = False
        Me.edDtelab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDtelab.Properties.MaxLength = 65536
        Me.edDtelab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDtelab.Size = New System.Drawing.Size(90, 20)
        Me.edDtelab.TabIndex = 0
        Me.edDtelab.TextData = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'lbDtelab
        '
        Me.lbDtelab.AutoSize = True
        Me.lbDtelab.BackColor = System.Drawing.Color.Transparent
        Me.lbDtelab.Location = New System.Drawing.Point(331, 5)
        Me.lbDtelab.Name = "lbDtelab"
        Me.lbDtelab.NTSDbField = ""
        Me.lbDtelab.Size = New System.Drawing.Size(94, 13)
        Me.lbDtelab.TabIndex = 1
        Me.lbDtelab.Text = "Data elaborazione"
        Me.lbDtelab.Tooltip = ""
        Me.lbDtelab.UseMnemonic = False
        '
        'fmWord
        '
        Me.fmWord.AllowDrop = True
        Me.fmWord.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmWord.Appearance.Options.UseBackColor = True
        Me.fmWord.Controls.Add(Me.lbDescPerc)
        Me.fmWord.Controls.Add(Me.cbTipofile)
        Me.fmWord.Controls.Add(Me.ckModifWordAfter)
        Me.fmWord.Controls.Add(Me.edFileout)
        Me.fmWord.Controls.Add(Me.edModello)
        Me.fmWord.Controls.Add(Me.lbModello)
        Me.fmWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmWord.Location = New System.Drawing.Point(3, 78)
        Me.fmWord.Name = "fmWord"
        Me.fmWord.Size = New System.Drawing.Size(622, 107)
        Me.fmWord.TabIndex = 2
        Me.fmWord.Text = "Opzioni Word"
        '
        'lbDescPerc
        '
        Me.lbDescPerc.AutoSize = True
        Me.lbDescPerc.BackColor = System.Drawing.Color.Transparent
        Me.lbDescPerc.Location = New System.Drawing.Point(6, 41)
        Me.lbDescPerc.Name = "lbDescPerc"
        Me.lbDescPerc.NTSDbField = ""
        Me.lbDescPerc.Size = New System.Drawing.Size(104, 13)
        Me.lbDescPerc.TabIndex = 134
        Me.lbDescPerc.Text = "Inserire un percorso"
        Me.lbDescPerc.Tooltip = ""
        Me.lbDescPerc.UseMnemonic = False
        '
        'cbTipofile
        '
        Me.cbTipofile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTipofile.DataSource = Nothing
        Me.cbTipofile.DisplayMember = ""
        Me.cbTipofile.Location = New System.Drawing.Point(6, 57)
        Me.cbTipofile.Name = "cbTipofile"
        Me.cbTipofile.NTSDbField = ""
        Me.cbTipofile.Properties.AutoHeight = False
        Me.cbTipofile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTipofile.Properties.DropDownRows = 30
        Me.cbTipofile.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbTipofile.SelectedValue = ""
        Me.cbTipofile.Size = New System.Drawing.Size(173, 20)
        Me.cbTipofile.TabIndex = 133
        Me.cbTipofile.ValueMember = ""
        '
        'ckModifWordAfter
        '
        Me.ckModifWordAfter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckModifWordAfter.EditValue = True
        Me.ckModifWordAfter.Location = New System.Drawing.Point(8, 83)
        Me.ckModifWordAfter.Name = "ckModifWordAfter"
        Me.ckModifWordAfter.NTSCheckValue = "S"
        Me.ckModifWordAfter.NTSUnCheckValue = "N"
        Me.ckModifWordAfter.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckModifWordAfter.Properties.Appearance.Options.UseBackColor = True
        Me.ckModifWordAfter.Properties.AutoHeight = False
        Me.ckModifWordAfter.Properties.Caption = "C&onsenti di apportare modifiche al documento di Word creato"
        Me.ckModifWordAfter.Size = New System.Drawing.Size(345, 19)
        Me.ckModifWordAfter.TabIndex = 130
        '
        'edFileout
        '
        Me.edFileout.Cursor = System.Windows.Forms.Cursors.Default
        Me.edFileout.Location = New System.Drawing.Point(184, 57)
        Me.edFileout.Name = "edFileout"
        Me.edFileout.NTSDbField = ""
        Me.edFileout.NTSForzaVisZoom = False
        Me.edFileout.NTSOldValue = ""
        Me.edFileout.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edFileout.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edFileout.Properties.AutoHeight = False
        Me.edFileout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edFileout.Properties.MaxLength = 65536
        Me.edFileout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edFileout.Size = New System.Drawing.Size(319, 20)
        Me.edFileout.TabIndex = 3
        Me.edFileout.TextStr = ""
        '
        'edModello
        '
        Me.edModello.Cursor = System.Windows.Forms.Cursors.Default
        Me.edModello.Location = New System.Drawing.Point(184, 23)
        Me.edModello.Name = "edModello"
        Me.edModello.NTSDbField = ""
        Me.edModello.NTSForzaVisZoom = False
        Me.edModello.NTSOldValue = ""
        Me.edModello.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edModello.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edModello.Properties.AutoHeight = False
        Me.edModello.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edModello.Properties.MaxLength = 65536
        Me.edModello.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edModello.Size = New System.Drawing.Size(319, 20)
        Me.edModello.TabIndex = 1
        Me.edModello.TextStr = ""
        '
        'lbModello
        '
        Me.lbModello.AutoSize = True
        Me.lbModello.BackColor = System.Drawing.Color.Transparent
        Me.lbModello.Location = New System.Drawing.Point(6, 26)
        Me.lbModello.Name = "lbModello"
        Me.lbModello.NTSDbField = ""
        Me.lbModello.Size = New System.Drawing.Size(166, 13)
        Me.lbModello.TabIndex = 0
        Me.lbModello.Text = "Modello da utilizzare (*.dot/dotx)"
        Me.lbModello.Tooltip = ""
        Me.lbModello.UseMnemonic = False
        '
        'fmSend
        '
        Me.fmSend.AllowDrop = True
        Me.fmSend.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmSend.Appearance.Options.UseBackColor = True
        Me.fmSend.Controls.Add(Me.cbInviaA)
        Me.fmSend.Controls.Add(Me.edInviaA)
        Me.fmSend.Controls.Add(Me.ckPec)
        Me.fmSend.Controls.Add(Me.ckConvPdf)
        Me.fmSend.Controls.Add(Me.ckConsentiMod)
        Me.fmSend.Controls.Add(Me.ckAncheAgenti)
        Me.fmSend.Controls.Add(Me.ckRicConferm)
        Me.fmSend.Controls.Add(Me.edOggettoInvio)
        Me.fmSend.Controls.Add(Me.lbOggettoInvio)
        Me.fmSend.Controls.Add(Me.cbSendTipo)
        Me.fmSend.Controls.Add(Me.ckSend)
        Me.fmSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSend.Location = New System.Drawing.Point(3, 186)
        Me.fmSend.Name = "fmSend"
        Me.fmSend.Size = New System.Drawing.Size(622, 128)
        Me.fmSend.TabIndex = 3
        Me.fmSend.Text = "Invio automatico"
        '
        'ckPec
        '
        Me.ckPec.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckPec.Enabled = False
        Me.ckPec.Location = New System.Drawing.Point(181, 1)
        Me.ckPec.Name = "ckPec"
        Me.ckPec.NTSCheckValue = "S"
        Me.ckPec.NTSUnCheckValue = "N"
        Me.ckPec.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckPec.Properties.Appearance.Options.UseBackColor = True
        Me.ckPec.Properties.AutoHeight = False
        Me.ckPec.Properties.Caption = "Invia tramite PEC: "
        Me.ckPec.Size = New System.Drawing.Size(429, 19)
        Me.ckPec.TabIndex = 154
        Me.ckPec.Visible = False
        '
        'ckConvPdf
        '
        Me.ckConvPdf.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConvPdf.Location = New System.Drawing.Point(360, 85)
        Me.ckConvPdf.Name = "ckConvPdf"
        Me.ckConvPdf.NTSCheckValue = "S"
        Me.ckConvPdf.NTSUnCheckValue = "N"
        Me.ckConvPdf.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConvPdf.Properties.Appearance.Options.UseBackColor = True
        Me.ckConvPdf.Properties.AutoHeight = False
        Me.ckConvPdf.Properties.Caption = "E-mail: Converti allegati Doc/Docx/Odt in PDF"
        Me.ckConvPdf.Size = New System.Drawing.Size(244, 19)
        Me.ckConvPdf.TabIndex = 147
        '
        'ckConsentiMod
        '
        Me.ckConsentiMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConsentiMod.Location = New System.Drawing.Point(4, 85)
        Me.ckConsentiMod.Name = "ckConsentiMod"
        Me.ckConsentiMod.NTSCheckValue = "S"
        Me.ckConsentiMod.NTSUnCheckValue = "N"
        Me.ckConsentiMod.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConsentiMod.Properties.Appearance.Options.UseBackColor = True
        Me.ckConsentiMod.Properties.AutoHeight = False
        Me.ckConsentiMod.Properties.Caption = "Consenti di modificare o integrare la mail prima del invio"
        Me.ckConsentiMod.Size = New System.Drawing.Size(314, 19)
        Me.ckConsentiMod.TabIndex = 145
        '
        'ckAncheAgenti
        '
        Me.ckAncheAgenti.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAncheAgenti.Location = New System.Drawing.Point(360, 67)
        Me.ckAncheAgenti.Name = "ckAncheAgenti"
        Me.ckAncheAgenti.NTSCheckValue = "S"
        Me.ckAncheAgenti.NTSUnCheckValue = "N"
        Me.ckAncheAgenti.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckAncheAgenti.Properties.Appearance.Options.UseBackColor = True
        Me.ckAncheAgenti.Properties.AutoHeight = False
        Me.ckAncheAgenti.Properties.Caption = "In&via anche agli agenti per conoscenza"
        Me.ckAncheAgenti.Size = New System.Drawing.Size(244, 19)
        Me.ckAncheAgenti.TabIndex = 140
        '
        'ckRicConferm
        '
        Me.ckRicConferm.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckRicConferm.Location = New System.Drawing.Point(4, 67)
        Me.ckRicConferm.Name = "ckRicConferm"
        Me.ckRicConferm.NTSCheckValue = "S"
        Me.ckRicConferm.NTSUnCheckValue = "N"
        Me.ckRicConferm.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckRicConferm.Properties.Appearance.Options.UseBackColor = True
        Me.ckRicConferm.Properties.AutoHeight = False
        Me.ckRicConferm.Properties.Caption = "Richi&edi notifica lettura (applicabile solo per ‘E-mail Internet’)"
        Me.ckRicConferm.Size = New System.Drawing.Size(345, 19)
        Me.ckRicConferm.TabIndex = 136
        '
        'edOggettoInvio
        '
        Me.edOggettoInvio.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOggettoInvio.Location = New System.Drawing.Point(184, 46)
        Me.edOggettoInvio.Name = "edOggettoInvio"
        Me.edOggettoInvio.NTSDbField = ""
        Me.edOggettoInvio.NTSForzaVisZoom = False
        Me.edOggettoInvio.NTSOldValue = ""
        Me.edOggettoInvio.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOggettoInvio.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOggettoInvio.Properties.AutoHeight = False
        Me.edOggettoInvio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edOggettoInvio.Properties.MaxLength = 65536
        Me.edOggettoInvio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOggettoInvio.Size = New System.Drawing.Size(319, 20)
        Me.edOggettoInvio.TabIndex = 135
        Me.edOggettoInvio.TextStr = ""
        '
        'lbOggettoInvio
        '
        Me.lbOggettoInvio.AutoSize = True
        Me.lbOggettoInvio.BackColor = System.Drawing.Color.Transparent
        Me.lbOggettoInvio.Location = New System.Drawing.Point(5, 49)
        Me.lbOggettoInvio.Name = "lbOggettoInvio"
        Me.lbOggettoInvio.NTSDbField = ""
        Me.lbOggettoInvio.Size = New System.Drawing.Size(72, 13)
        Me.lbOggettoInvio.TabIndex = 134
        Me.lbOggettoInvio.Text = "Oggetto invio"
        Me.lbOggettoInvio.Tooltip = ""
        Me.lbOggettoInvio.UseMnemonic = False
        '
        'cbSendTipo
        '
        Me.cbSendTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSendTipo.DataSource = Nothing
        Me.cbSendTipo.DisplayMember = ""
        Me.cbSendTipo.Location = New System.Drawing.Point(184, 23)
        Me.cbSendTipo.Name = "cbSendTipo"
        Me.cbSendTipo.NTSDbField = ""
        Me.cbSendTipo.Properties.AutoHeight = False
        Me.cbSendTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbSendTipo.Properties.DropDownRows = 30
        Me.cbSendTipo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbSendTipo.SelectedValue = ""
        Me.cbSendTipo.Size = New System.Drawing.Size(319, 20)
        Me.cbSendTipo.TabIndex = 133
        Me.cbSendTipo.ValueMember = ""
        '
        'ckSend
        '
        Me.ckSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSend.Location = New System.Drawing.Point(5, 23)
        Me.ckSend.Name = "ckSend"
        Me.ckSend.NTSCheckValue = "S"
        Me.ckSend.NTSUnCheckValue = "N"
        Me.ckSend.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSend.Properties.Appearance.Options.UseBackColor = True
        Me.ckSend.Properties.AutoHeight = False
        Me.ckSend.Properties.Caption = "&Invia automaticamente tramite"
        Me.ckSend.Size = New System.Drawing.Size(182, 19)
        Me.ckSend.TabIndex = 131
        '
        'cmdProcedi
        '
        Me.cmdProcedi.ImageText = ""
        Me.cmdProcedi.Location = New System.Drawing.Point(637, 28)
        Me.cmdProcedi.Name = "cmdProcedi"
        Me.cmdProcedi.NTSContextMenu = Nothing
        Me.cmdProcedi.Size = New System.Drawing.Size(85, 24)
        Me.cmdProcedi.TabIndex = 5
        Me.cmdProcedi.Text = "&Procedi"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(637, 57)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.NTSContextMenu = Nothing
        Me.cmdAnnulla.Size = New System.Drawing.Size(85, 24)
        Me.cmdAnnulla.TabIndex = 6
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'pnMain
        '
        Me.pnMain.AllowDrop = True
        Me.pnMain.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMain.Appearance.Options.UseBackColor = True
        Me.pnMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMain.Controls.Add(Me.NtsTabControl1)
        Me.pnMain.Controls.Add(Me.fmWord)
        Me.pnMain.Controls.Add(Me.fmSend)
        Me.pnMain.Controls.Add(Me.fmDestinatario)
        Me.pnMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMain.Location = New System.Drawing.Point(3, 28)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.NTSActiveTrasparency = True
        Me.pnMain.Size = New System.Drawing.Size(628, 504)
        Me.pnMain.TabIndex = 7
        Me.pnMain.Text = "NtsPanel1"
        '
        'NtsTabControl1
        '
        Me.NtsTabControl1.Location = New System.Drawing.Point(3, 317)
        Me.NtsTabControl1.Name = "NtsTabControl1"
        Me.NtsTabControl1.SelectedTabPage = Me.NtsTabPage4
        Me.NtsTabControl1.Size = New System.Drawing.Size(622, 185)
        Me.NtsTabControl1.TabIndex = 5
        Me.NtsTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.NtsTabPage4, Me.NtsTabPage1, Me.NtsTabPage2, Me.NtsTabPage3})
        Me.NtsTabControl1.Text = "NtsTabControl1"
        '
        'NtsTabPage4
        '
        Me.NtsTabPage4.AllowDrop = True
        Me.NtsTabPage4.Controls.Add(Me.fmPost)
        Me.NtsTabPage4.Enable = True
        Me.NtsTabPage4.Name = "NtsTabPage4"
        Me.NtsTabPage4.Size = New System.Drawing.Size(613, 155)
        Me.NtsTabPage4.Text = "Pubblica Post"
        '
        'fmPost
        '
        Me.fmPost.AllowDrop = True
        Me.fmPost.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmPost.Appearance.Options.UseBackColor = True
        Me.fmPost.Controls.Add(Me.ckAltriRuoli)
        Me.fmPost.Controls.Add(Me.ckPostSoloRuolo)
        Me.fmPost.Controls.Add(Me.edPostRuolo)
        Me.fmPost.Controls.Add(Me.lbPostRuolo)
        Me.fmPost.Controls.Add(Me.cmdFont)
        Me.fmPost.Controls.Add(Me.cmdColore)
        Me.fmPost.Controls.Add(Me.edTestoPost)
        Me.fmPost.Controls.Add(Me.ckModificaPost)
        Me.fmPost.Controls.Add(Me.lbTestoPost)
        Me.fmPost.Controls.Add(Me.ckPubblicaPost)
        Me.fmPost.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmPost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmPost.Location = New System.Drawing.Point(0, 0)
        Me.fmPost.Name = "fmPost"
        Me.fmPost.Size = New System.Drawing.Size(613, 155)
        Me.fmPost.TabIndex = 144
        '
        'ckAltriRuoli
        '
        Me.ckAltriRuoli.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAltriRuoli.Enabled = False
        Me.ckAltriRuoli.Location = New System.Drawing.Point(5, 133)
        Me.ckAltriRuoli.Name = "ckAltriRuoli"
        Me.ckAltriRuoli.NTSCheckValue = "S"
        Me.ckAltriRuoli.NTSUnCheckValue = "N"
        Me.ckAltriRuoli.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckAltriRuoli.Properties.Appearance.Options.UseBackColor = True
        Me.ckAltriRuoli.Properties.AutoHeight = False
        Me.ckAltriRuoli.Properties.Caption = "Se manca il ruolo selezionato invia a tutti agli altri"
        Me.ckAltriRuoli.Size = New System.Drawing.Size(263, 19)
        Me.ckAltriRuoli.TabIndex = 155
        '
        'ckPostSoloRuolo
        '
        Me.ckPostSoloRuolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckPostSoloRuolo.Location = New System.Drawing.Point(5, 112)
        Me.ckPostSoloRuolo.Name = "ckPostSoloRuolo"
        Me.ckPostSoloRuolo.NTSCheckValue = "S"
        Me.ckPostSoloRuolo.NTSUnCheckValue = "N"
        Me.ckPostSoloRuolo.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckPostSoloRuolo.Properties.Appearance.Options.UseBackColor = True
        Me.ckPostSoloRuolo.Properties.AutoHeight = False
        Me.ckPostSoloRuolo.Properties.Caption = "Solo al ruolo"
        Me.ckPostSoloRuolo.Size = New System.Drawing.Size(82, 19)
        Me.ckPostSoloRuolo.TabIndex = 154
        '
        'edPostRuolo
        '
        Me.edPostRuolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.edPostRuolo.Enabled = False
        Me.edPostRuolo.Location = New System.Drawing.Point(104, 112)
        Me.edPostRuolo.Name = "edPostRuolo"
        Me.edPostRuolo.NTSDbField = ""
        Me.edPostRuolo.NTSForzaVisZoom = False
        Me.edPostRuolo.NTSOldValue = ""
        Me.edPostRuolo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edPostRuolo.Properties.Appearance.Options.UseBackColor = True
        Me.edPostRuolo.Properties.Appearance.Options.UseTextOptions = True
        Me.edPostRuolo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edPostRuolo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edPostRuolo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edPostRuolo.Properties.AutoHeight = False
        Me.edPostRuolo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edPostRuolo.Properties.MaxLength = 65536
        Me.edPostRuolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edPostRuolo.Size = New System.Drawing.Size(109, 20)
        Me.edPostRuolo.TabIndex = 153
        Me.edPostRuolo.TextStr = ""
        '
        'lbPostRuolo
        '
        Me.lbPostRuolo.BackColor = System.Drawing.Color.Transparent
        Me.lbPostRuolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbPostRuolo.Location = New System.Drawing.Point(219, 112)
        Me.lbPostRuolo.Name = "lbPostRuolo"
        Me.lbPostRuolo.NTSDbField = ""
        Me.lbPostRuolo.Size = New System.Drawing.Size(284, 20)
        Me.lbPostRuolo.TabIndex = 152
        Me.lbPostRuolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPostRuolo.Tooltip = ""
        Me.lbPostRuolo.UseMnemonic = False
        '
        'cmdFont
        '
        Me.cmdFont.AllowDrop = True
        Me.cmdFont.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdFont.ImageAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdFont.ImageText = ""
        Me.cmdFont.Location = New System.Drawing.Point(104, 21)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.NTSContextMenu = Nothing
        Me.cmdFont.Size = New System.Drawing.Size(79, 26)
        Me.cmdFont.TabIndex = 150
        Me.cmdFont.Text = "Cambia font"
        '
        'cmdColore
        '
        Me.cmdColore.AllowDrop = True
        Me.cmdColore.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdColore.ImageText = ""
        Me.cmdColore.Location = New System.Drawing.Point(104, 47)
        Me.cmdColore.Name = "cmdColore"
        Me.cmdColore.NTSContextMenu = Nothing
        Me.cmdColore.Size = New System.Drawing.Size(79, 26)
        Me.cmdColore.TabIndex = 149
        Me.cmdColore.Text = "Cambia colore"
        '
        'edTestoPost
        '
        Me.edTestoPost.AcceptsTab = True
        Me.edTestoPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.edTestoPost.HideSelection = False
        Me.edTestoPost.Location = New System.Drawing.Point(184, 21)
        Me.edTestoPost.Name = "edTestoPost"
        Me.edTestoPost.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.edTestoPost.Size = New System.Drawing.Size(426, 87)
        Me.edTestoPost.TabIndex = 148
        Me.edTestoPost.Text = ""
        '
        'ckModificaPost
        '
        Me.ckModificaPost.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckModificaPost.Location = New System.Drawing.Point(287, 133)
        Me.ckModificaPost.Name = "ckModificaPost"
        Me.ckModificaPost.NTSCheckValue = "S"
        Me.ckModificaPost.NTSUnCheckValue = "N"
        Me.ckModificaPost.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckModificaPost.Properties.Appearance.Options.UseBackColor = True
        Me.ckModificaPost.Properties.Appearance.Options.UseTextOptions = True
        Me.ckModificaPost.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ckModificaPost.Properties.AutoHeight = False
        Me.ckModificaPost.Properties.Caption = "Modifica il post prima della pubblicazione"
        Me.ckModificaPost.Size = New System.Drawing.Size(216, 19)
        Me.ckModificaPost.TabIndex = 147
        '
        'lbTestoPost
        '
        Me.lbTestoPost.AutoSize = True
        Me.lbTestoPost.BackColor = System.Drawing.Color.Transparent
        Me.lbTestoPost.Location = New System.Drawing.Point(5, 23)
        Me.lbTestoPost.Name = "lbTestoPost"
        Me.lbTestoPost.NTSDbField = ""
        Me.lbTestoPost.Size = New System.Drawing.Size(58, 13)
        Me.lbTestoPost.TabIndex = 145
        Me.lbTestoPost.Text = "Testo Post"
        Me.lbTestoPost.Tooltip = ""
        Me.lbTestoPost.UseMnemonic = False
        '
        'ckPubblicaPost
        '
        Me.ckPubblicaPost.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckPubblicaPost.Location = New System.Drawing.Point(2, 1)
        Me.ckPubblicaPost.Name = "ckPubblicaPost"
        Me.ckPubblicaPost.NTSCheckValue = "S"
        Me.ckPubblicaPost.NTSUnCheckValue = "N"
        Me.ckPubblicaPost.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckPubblicaPost.Properties.Appearance.Options.UseBackColor = True
        Me.ckPubblicaPost.Properties.Appearance.Options.UseTextOptions = True
        Me.ckPubblicaPost.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.ckPubblicaPost.Properties.AutoHeight = False
        Me.ckPubblicaPost.Properties.Caption = "Pubblica in un nuovo post"
        Me.ckPubblicaPost.Size = New System.Drawing.Size(152, 19)
        Me.ckPubblicaPost.TabIndex = 144
        '
        'NtsTabPage1
        '
        Me.NtsTabPage1.AllowDrop = True
        Me.NtsTabPage1.Controls.Add(Me.pnTab1)
        Me.NtsTabPage1.Enable = True
        Me.NtsTabPage1.Name = "NtsTabPage1"
        Me.NtsTabPage1.Size = New System.Drawing.Size(613, 155)
        Me.NtsTabPage1.Text = "Genera nuova Opportunità"
        '
        'pnTab1
        '
        Me.pnTab1.AllowDrop = True
        Me.pnTab1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnTab1.Appearance.Options.UseBackColor = True
        Me.pnTab1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnTab1.Controls.Add(Me.edOp_Opinc)
        Me.pnTab1.Controls.Add(Me.edOp_Codart)
        Me.pnTab1.Controls.Add(Me.edOp_Oggetto)
        Me.pnTab1.Controls.Add(Me.ckGeneraOpportun)
        Me.pnTab1.Controls.Add(Me.lbOp_Codcamp)
        Me.pnTab1.Controls.Add(Me.lbOp_Codart)
        Me.pnTab1.Controls.Add(Me.edOp_Codcamp)
        Me.pnTab1.Controls.Add(Me.lbOp_Descodcamp)
        Me.pnTab1.Controls.Add(Me.lbOp_Descodart)
        Me.pnTab1.Controls.Add(Me.lbOp_Opinc)
        Me.pnTab1.Controls.Add(Me.lbOp_Codperv)
        Me.pnTab1.Controls.Add(Me.lbOp_Oggetto)
        Me.pnTab1.Controls.Add(Me.lbOp_Descodtopp)
        Me.pnTab1.Controls.Add(Me.edOp_Codperv)
        Me.pnTab1.Controls.Add(Me.edOp_Codtopp)
        Me.pnTab1.Controls.Add(Me.lbOp_Descodperv)
        Me.pnTab1.Controls.Add(Me.lbOp_Codtopp)
        Me.pnTab1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnTab1.Location = New System.Drawing.Point(0, 0)
        Me.pnTab1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnTab1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnTab1.Name = "pnTab1"
        Me.pnTab1.NTSActiveTrasparency = True
        Me.pnTab1.Size = New System.Drawing.Size(613, 155)
        Me.pnTab1.TabIndex = 161
        Me.pnTab1.Text = "NtsPanel1"
        '
        'edOp_Opinc
        '
        Me.edOp_Opinc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.edOp_Opinc.Location = New System.Drawing.Point(135, 66)
        Me.edOp_Opinc.Name = "edOp_Opinc"
        Me.edOp_Opinc.NTSDbField = ""
        Me.edOp_Opinc.NTSForzaVisZoom = False
        Me.edOp_Opinc.NTSOldValue = ""
        Me.edOp_Opinc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOp_Opinc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOp_Opinc.Properties.AutoHeight = False
        Me.edOp_Opinc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edOp_Opinc.Properties.MaxLength = 65536
        Me.edOp_Opinc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOp_Opinc.Size = New System.Drawing.Size(466, 20)
        Me.edOp_Opinc.TabIndex = 163
        Me.edOp_Opinc.TextStr = ""
        '
        'edOp_Codart
        '
        Me.edOp_Codart.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOp_Codart.Location = New System.Drawing.Point(135, 46)
        Me.edOp_Codart.Name = "edOp_Codart"
        Me.edOp_Codart.NTSDbField = ""
        Me.edOp_Codart.NTSForzaVisZoom = False
        Me.edOp_Codart.NTSOldValue = ""
        Me.edOp_Codart.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOp_Codart.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOp_Codart.Properties.AutoHeight = False
        Me.edOp_Codart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edOp_Codart.Properties.MaxLength = 65536
        Me.edOp_Codart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOp_Codart.Size = New System.Drawing.Size(151, 20)
        Me.edOp_Codart.TabIndex = 162
        Me.edOp_Codart.TextStr = ""
        '
        'edOp_Oggetto
        '
        Me.edOp_Oggetto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOp_Oggetto.Location = New System.Drawing.Point(135, 26)
        Me.edOp_Oggetto.Name = "edOp_Oggetto"
        Me.edOp_Oggetto.NTSDbField = ""
        Me.edOp_Oggetto.NTSForzaVisZoom = False
        Me.edOp_Oggetto.NTSOldValue = ""
        Me.edOp_Oggetto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOp_Oggetto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOp_Oggetto.Properties.AutoHeight = False
        Me.edOp_Oggetto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edOp_Oggetto.Properties.MaxLength = 65536
        Me.edOp_Oggetto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOp_Oggetto.Size = New System.Drawing.Size(466, 20)
        Me.edOp_Oggetto.TabIndex = 161
        Me.edOp_Oggetto.TextStr = ""
        '
        'ckGeneraOpportun
        '
        Me.ckGeneraOpportun.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckGeneraOpportun.Location = New System.Drawing.Point(5, 3)
        Me.ckGeneraOpportun.Name = "ckGeneraOpportun"
        Me.ckGeneraOpportun.NTSCheckValue = "S"
        Me.ckGeneraOpportun.NTSUnCheckValue = "N"
        Me.ckGeneraOpportun.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckGeneraOpportun.Properties.Appearance.Options.UseBackColor = True
        Me.ckGeneraOpportun.Properties.AutoHeight = False
        Me.ckGeneraOpportun.Properties.Caption = "Genera nuova Opportunità"
        Me.ckGeneraOpportun.Size = New System.Drawing.Size(179, 19)
        Me.ckGeneraOpportun.TabIndex = 137
        '
        'lbOp_Codcamp
        '
        Me.lbOp_Codcamp.AutoSize = True
        Me.lbOp_Codcamp.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Codcamp.Location = New System.Drawing.Point(2, 129)
        Me.lbOp_Codcamp.Name = "lbOp_Codcamp"
        Me.lbOp_Codcamp.NTSDbField = ""
        Me.lbOp_Codcamp.Size = New System.Drawing.Size(119, 13)
        Me.lbOp_Codcamp.TabIndex = 160
        Me.lbOp_Codcamp.Text = "Campagna commerciale"
        Me.lbOp_Codcamp.Tooltip = ""
        Me.lbOp_Codcamp.UseMnemonic = False
        '
        'lbOp_Codart
        '
        Me.lbOp_Codart.AutoSize = True
        Me.lbOp_Codart.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Codart.Location = New System.Drawing.Point(2, 49)
        Me.lbOp_Codart.Name = "lbOp_Codart"
        Me.lbOp_Codart.NTSDbField = ""
        Me.lbOp_Codart.Size = New System.Drawing.Size(43, 13)
        Me.lbOp_Codart.TabIndex = 148
        Me.lbOp_Codart.Text = "Articolo"
        Me.lbOp_Codart.Tooltip = ""
        Me.lbOp_Codart.UseMnemonic = False
        '
        'edOp_Codcamp
        '
        Me.edOp_Codcamp.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOp_Codcamp.Location = New System.Drawing.Point(135, 126)
        Me.edOp_Codcamp.Name = "edOp_Codcamp"
        Me.edOp_Codcamp.NTSDbField = ""
        Me.edOp_Codcamp.NTSFormat = "0"
        Me.edOp_Codcamp.NTSForzaVisZoom = False
        Me.edOp_Codcamp.NTSOldValue = ""
        Me.edOp_Codcamp.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edOp_Codcamp.Properties.Appearance.Options.UseBackColor = True
        Me.edOp_Codcamp.Properties.Appearance.Options.UseTextOptions = True
        Me.edOp_Codcamp.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edOp_Codcamp.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOp_Codcamp.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOp_Codcamp.Properties.AutoHeight = False
        Me.edOp_Codcamp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edOp_Codcamp.Properties.MaxLength = 65536
        Me.edOp_Codcamp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOp_Codcamp.Size = New System.Drawing.Size(66, 20)
        Me.edOp_Codcamp.TabIndex = 159
        Me.edOp_Codcamp.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edOp_Codcamp.TextInt = 0
        '
        'lbOp_Descodcamp
        '
        Me.lbOp_Descodcamp.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Descodcamp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbOp_Descodcamp.Location = New System.Drawing.Point(207, 126)
        Me.lbOp_Descodcamp.Name = "lbOp_Descodcamp"
        Me.lbOp_Descodcamp.NTSDbField = ""
        Me.lbOp_Descodcamp.Size = New System.Drawing.Size(394, 20)
        Me.lbOp_Descodcamp.TabIndex = 158
        Me.lbOp_Descodcamp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbOp_Descodcamp.Tooltip = ""
        Me.lbOp_Descodcamp.UseMnemonic = False
        '
        'lbOp_Descodart
        '
        Me.lbOp_Descodart.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Descodart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbOp_Descodart.Location = New System.Drawing.Point(292, 46)
        Me.lbOp_Descodart.Name = "lbOp_Descodart"
        Me.lbOp_Descodart.NTSDbField = ""
        Me.lbOp_Descodart.Size = New System.Drawing.Size(309, 20)
        Me.lbOp_Descodart.TabIndex = 146
        Me.lbOp_Descodart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbOp_Descodart.Tooltip = ""
        Me.lbOp_Descodart.UseMnemonic = False
        '
        'lbOp_Opinc
        '
        Me.lbOp_Opinc.AutoSize = True
        Me.lbOp_Opinc.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Opinc.Location = New System.Drawing.Point(2, 69)
        Me.lbOp_Opinc.Name = "lbOp_Opinc"
        Me.lbOp_Opinc.NTSDbField = ""
        Me.lbOp_Opinc.Size = New System.Drawing.Size(106, 13)
        Me.lbOp_Opinc.TabIndex = 151
        Me.lbOp_Opinc.Text = "Operatore incaricato"
        Me.lbOp_Opinc.Tooltip = ""
        Me.lbOp_Opinc.UseMnemonic = False
        '
        'lbOp_Codperv
        '
        Me.lbOp_Codperv.AutoSize = True
        Me.lbOp_Codperv.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Codperv.Location = New System.Drawing.Point(2, 109)
        Me.lbOp_Codperv.Name = "lbOp_Codperv"
        Me.lbOp_Codperv.NTSDbField = ""
        Me.lbOp_Codperv.Size = New System.Drawing.Size(118, 13)
        Me.lbOp_Codperv.TabIndex = 157
        Me.lbOp_Codperv.Text = "Modalità di acquisizione"
        Me.lbOp_Codperv.Tooltip = ""
        Me.lbOp_Codperv.UseMnemonic = False
        '
        'lbOp_Oggetto
        '
        Me.lbOp_Oggetto.AutoSize = True
        Me.lbOp_Oggetto.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Oggetto.Location = New System.Drawing.Point(2, 29)
        Me.lbOp_Oggetto.Name = "lbOp_Oggetto"
        Me.lbOp_Oggetto.NTSDbField = ""
        Me.lbOp_Oggetto.Size = New System.Drawing.Size(47, 13)
        Me.lbOp_Oggetto.TabIndex = 145
        Me.lbOp_Oggetto.Text = "Oggetto"
        Me.lbOp_Oggetto.Tooltip = ""
        Me.lbOp_Oggetto.UseMnemonic = False
        '
        'lbOp_Descodtopp
        '
        Me.lbOp_Descodtopp.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Descodtopp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbOp_Descodtopp.Location = New System.Drawing.Point(207, 86)
        Me.lbOp_Descodtopp.Name = "lbOp_Descodtopp"
        Me.lbOp_Descodtopp.NTSDbField = ""
        Me.lbOp_Descodtopp.Size = New System.Drawing.Size(394, 20)
        Me.lbOp_Descodtopp.TabIndex = 152
        Me.lbOp_Descodtopp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbOp_Descodtopp.Tooltip = ""
        Me.lbOp_Descodtopp.UseMnemonic = False
        '
        'edOp_Codperv
        '
        Me.edOp_Codperv.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOp_Codperv.Location = New System.Drawing.Point(135, 106)
        Me.edOp_Codperv.Name = "edOp_Codperv"
        Me.edOp_Codperv.NTSDbField = ""
        Me.edOp_Codperv.NTSFormat = "0"
        Me.edOp_Codperv.NTSForzaVisZoom = False
        Me.edOp_Codperv.NTSOldValue = ""
        Me.edOp_Codperv.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edOp_Codperv.Properties.Appearance.Options.UseBackColor = True
        Me.edOp_Codperv.Properties.Appearance.Options.UseTextOptions = True
        Me.edOp_Codperv.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edOp_Codperv.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOp_Codperv.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOp_Codperv.Properties.AutoHeight = False
        Me.edOp_Codperv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edOp_Codperv.Properties.MaxLength = 65536
        Me.edOp_Codperv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOp_Codperv.Size = New System.Drawing.Size(66, 20)
        Me.edOp_Codperv.TabIndex = 156
        Me.edOp_Codperv.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edOp_Codperv.TextInt = 0
        '
        'edOp_Codtopp
        '
        Me.edOp_Codtopp.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOp_Codtopp.Location = New System.Drawing.Point(135, 86)
        Me.edOp_Codtopp.Name = "edOp_Codtopp"
        Me.edOp_Codtopp.NTSDbField = ""
        Me.edOp_Codtopp.NTSFormat = "0"
        Me.edOp_Codtopp.NTSForzaVisZoom = False
        Me.edOp_Codtopp.NTSOldValue = ""
        Me.edOp_Codtopp.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edOp_Codtopp.Properties.Appearance.Options.UseBackColor = True
        Me.edOp_Codtopp.Properties.Appearance.Options.UseTextOptions = True
        Me.edOp_Codtopp.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edOp_Codtopp.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOp_Codtopp.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOp_Codtopp.Properties.AutoHeight = False
        Me.edOp_Codtopp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edOp_Codtopp.Properties.MaxLength = 65536
        Me.edOp_Codtopp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOp_Codtopp.Size = New System.Drawing.Size(66, 20)
        Me.edOp_Codtopp.TabIndex = 153
        Me.edOp_Codtopp.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edOp_Codtopp.TextInt = 0
        '
        'lbOp_Descodperv
        '
        Me.lbOp_Descodperv.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Descodperv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbOp_Descodperv.Location = New System.Drawing.Point(207, 106)
        Me.lbOp_Descodperv.Name = "lbOp_Descodperv"
        Me.lbOp_Descodperv.NTSDbField = ""
        Me.lbOp_Descodperv.Size = New System.Drawing.Size(394, 20)
        Me.lbOp_Descodperv.TabIndex = 155
        Me.lbOp_Descodperv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbOp_Descodperv.Tooltip = ""
        Me.lbOp_Descodperv.UseMnemonic = False
        '
        'lbOp_Codtopp
        '
        Me.lbOp_Codtopp.AutoSize = True
        Me.lbOp_Codtopp.BackColor = System.Drawing.Color.Transparent
        Me.lbOp_Codtopp.Location = New System.Drawing.Point(2, 89)
        Me.lbOp_Codtopp.Name = "lbOp_Codtopp"
        Me.lbOp_Codtopp.NTSDbField = ""
        Me.lbOp_Codtopp.Size = New System.Drawing.Size(86, 13)
        Me.lbOp_Codtopp.TabIndex = 154
        Me.lbOp_Codtopp.Text = "Tipo opportunità"
        Me.lbOp_Codtopp.Tooltip = ""
        Me.lbOp_Codtopp.UseMnemonic = False
        '
        'NtsTabPage2
        '
        Me.NtsTabPage2.AllowDrop = True
        Me.NtsTabPage2.Controls.Add(Me.pnTab2)
        Me.NtsTabPage2.Enable = True
        Me.NtsTabPage2.Name = "NtsTabPage2"
        Me.NtsTabPage2.Size = New System.Drawing.Size(613, 155)
        Me.NtsTabPage2.Text = "Genera Attività da eseguire"
        '
        'pnTab2
        '
        Me.pnTab2.AllowDrop = True
        Me.pnTab2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnTab2.Appearance.Options.UseBackColor = True
        Me.pnTab2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnTab2.Controls.Add(Me.edCa_Opincpr)
        Me.pnTab2.Controls.Add(Me.lbBarra)
        Me.pnTab2.Controls.Add(Me.edCa_Oraprev)
        Me.pnTab2.Controls.Add(Me.edCa_Dataprev)
        Me.pnTab2.Controls.Add(Me.lbCa_Descodtaco)
        Me.pnTab2.Controls.Add(Me.edCa_Codtaco)
        Me.pnTab2.Controls.Add(Me.lbCa_Codtaco)
        Me.pnTab2.Controls.Add(Me.edCa_Oggetto)
        Me.pnTab2.Controls.Add(Me.lbCa_Opincpr)
        Me.pnTab2.Controls.Add(Me.lbCa_Oggetto)
        Me.pnTab2.Controls.Add(Me.lbCa_Dataprev)
        Me.pnTab2.Controls.Add(Me.ckGeneraCract)
        Me.pnTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnTab2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnTab2.Location = New System.Drawing.Point(0, 0)
        Me.pnTab2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnTab2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnTab2.Name = "pnTab2"
        Me.pnTab2.NTSActiveTrasparency = True
        Me.pnTab2.Size = New System.Drawing.Size(613, 155)
        Me.pnTab2.TabIndex = 162
        Me.pnTab2.Text = "NtsPanel1"
        '
        'edCa_Opincpr
        '
        Me.edCa_Opincpr.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCa_Opincpr.Location = New System.Drawing.Point(135, 68)
        Me.edCa_Opincpr.Name = "edCa_Opincpr"
        Me.edCa_Opincpr.NTSDbField = ""
        Me.edCa_Opincpr.NTSForzaVisZoom = False
        Me.edCa_Opincpr.NTSOldValue = ""
        Me.edCa_Opincpr.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCa_Opincpr.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCa_Opincpr.Properties.AutoHeight = False
        Me.edCa_Opincpr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCa_Opincpr.Properties.MaxLength = 65536
        Me.edCa_Opincpr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCa_Opincpr.Size = New System.Drawing.Size(466, 20)
        Me.edCa_Opincpr.TabIndex = 185
        Me.edCa_Opincpr.TextStr = ""
        '
        'lbBarra
        '
        Me.lbBarra.AutoSize = True
        Me.lbBarra.BackColor = System.Drawing.Color.Transparent
        Me.lbBarra.Location = New System.Drawing.Point(232, 91)
        Me.lbBarra.Name = "lbBarra"
        Me.lbBarra.NTSDbField = ""
        Me.lbBarra.Size = New System.Drawing.Size(11, 13)
        Me.lbBarra.TabIndex = 184
        Me.lbBarra.Text = "/"
        Me.lbBarra.Tooltip = ""
        Me.lbBarra.UseMnemonic = False
        '
        'edCa_Oraprev
        '
        Me.edCa_Oraprev.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCa_Oraprev.Location = New System.Drawing.Point(248, 88)
        Me.edCa_Oraprev.Name = "edCa_Oraprev"
        Me.edCa_Oraprev.NTSDbField = ""
        Me.edCa_Oraprev.NTSForzaVisZoom = False
        Me.edCa_Oraprev.NTSOldValue = ""
        Me.edCa_Oraprev.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCa_Oraprev.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCa_Oraprev.Properties.AutoHeight = False
        Me.edCa_Oraprev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCa_Oraprev.Properties.MaxLength = 65536
        Me.edCa_Oraprev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCa_Oraprev.Size = New System.Drawing.Size(83, 20)
        Me.edCa_Oraprev.TabIndex = 183
        Me.edCa_Oraprev.TextData = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'edCa_Dataprev
        '
        Me.edCa_Dataprev.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCa_Dataprev.Location = New System.Drawing.Point(135, 88)
        Me.edCa_Dataprev.Name = "edCa_Dataprev"
        Me.edCa_Dataprev.NTSDbField = ""
        Me.edCa_Dataprev.NTSForzaVisZoom = False
        Me.edCa_Dataprev.NTSOldValue = ""
        Me.edCa_Dataprev.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCa_Dataprev.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCa_Dataprev.Properties.AutoHeight = False
        Me.edCa_Dataprev.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCa_Dataprev.Properties.MaxLength = 65536
        Me.edCa_Dataprev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCa_Dataprev.Size = New System.Drawing.Size(91, 20)
        Me.edCa_Dataprev.TabIndex = 182
        Me.edCa_Dataprev.TextData = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'lbCa_Descodtaco
        '
        Me.lbCa_Descodtaco.BackColor = System.Drawing.Color.Transparent
        Me.lbCa_Descodtaco.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbCa_Descodtaco.Location = New System.Drawing.Point(232, 28)
        Me.lbCa_Descodtaco.Name = "lbCa_Descodtaco"
        Me.lbCa_Descodtaco.NTSDbField = ""
        Me.lbCa_Descodtaco.Size = New System.Drawing.Size(369, 20)
        Me.lbCa_Descodtaco.TabIndex = 179
        Me.lbCa_Descodtaco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbCa_Descodtaco.Tooltip = ""
        Me.lbCa_Descodtaco.UseMnemonic = False
        '
        'edCa_Codtaco
        '
        Me.edCa_Codtaco.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCa_Codtaco.Location = New System.Drawing.Point(135, 28)
        Me.edCa_Codtaco.Name = "edCa_Codtaco"
        Me.edCa_Codtaco.NTSDbField = ""
        Me.edCa_Codtaco.NTSFormat = "0"
        Me.edCa_Codtaco.NTSForzaVisZoom = False
        Me.edCa_Codtaco.NTSOldValue = ""
        Me.edCa_Codtaco.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edCa_Codtaco.Properties.Appearance.Options.UseBackColor = True
        Me.edCa_Codtaco.Properties.Appearance.Options.UseTextOptions = True
        Me.edCa_Codtaco.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCa_Codtaco.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCa_Codtaco.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCa_Codtaco.Properties.AutoHeight = False
        Me.edCa_Codtaco.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCa_Codtaco.Properties.MaxLength = 65536
        Me.edCa_Codtaco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCa_Codtaco.Size = New System.Drawing.Size(91, 20)
        Me.edCa_Codtaco.TabIndex = 180
        Me.edCa_Codtaco.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edCa_Codtaco.TextInt = 0
        '
        'lbCa_Codtaco
        '
        Me.lbCa_Codtaco.AutoSize = True
        Me.lbCa_Codtaco.BackColor = System.Drawing.Color.Transparent
        Me.lbCa_Codtaco.Location = New System.Drawing.Point(2, 30)
        Me.lbCa_Codtaco.Name = "lbCa_Codtaco"
        Me.lbCa_Codtaco.NTSDbField = ""
        Me.lbCa_Codtaco.Size = New System.Drawing.Size(109, 13)
        Me.lbCa_Codtaco.TabIndex = 181
        Me.lbCa_Codtaco.Text = "Tipo attività/contatto"
        Me.lbCa_Codtaco.Tooltip = ""
        Me.lbCa_Codtaco.UseMnemonic = False
        '
        'edCa_Oggetto
        '
        Me.edCa_Oggetto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCa_Oggetto.Location = New System.Drawing.Point(135, 48)
        Me.edCa_Oggetto.Name = "edCa_Oggetto"
        Me.edCa_Oggetto.NTSDbField = ""
        Me.edCa_Oggetto.NTSForzaVisZoom = False
        Me.edCa_Oggetto.NTSOldValue = ""
        Me.edCa_Oggetto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCa_Oggetto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCa_Oggetto.Properties.AutoHeight = False
        Me.edCa_Oggetto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCa_Oggetto.Properties.MaxLength = 65536
        Me.edCa_Oggetto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCa_Oggetto.Size = New System.Drawing.Size(466, 20)
        Me.edCa_Oggetto.TabIndex = 178
        Me.edCa_Oggetto.TextStr = ""
        '
        'lbCa_Opincpr
        '
        Me.lbCa_Opincpr.AutoSize = True
        Me.lbCa_Opincpr.BackColor = System.Drawing.Color.Transparent
        Me.lbCa_Opincpr.Location = New System.Drawing.Point(2, 71)
        Me.lbCa_Opincpr.Name = "lbCa_Opincpr"
        Me.lbCa_Opincpr.NTSDbField = ""
        Me.lbCa_Opincpr.Size = New System.Drawing.Size(106, 13)
        Me.lbCa_Opincpr.TabIndex = 168
        Me.lbCa_Opincpr.Text = "Operatore incaricato"
        Me.lbCa_Opincpr.Tooltip = ""
        Me.lbCa_Opincpr.UseMnemonic = False
        '
        'lbCa_Oggetto
        '
        Me.lbCa_Oggetto.AutoSize = True
        Me.lbCa_Oggetto.BackColor = System.Drawing.Color.Transparent
        Me.lbCa_Oggetto.Location = New System.Drawing.Point(2, 51)
        Me.lbCa_Oggetto.Name = "lbCa_Oggetto"
        Me.lbCa_Oggetto.NTSDbField = ""
        Me.lbCa_Oggetto.Size = New System.Drawing.Size(47, 13)
        Me.lbCa_Oggetto.TabIndex = 163
        Me.lbCa_Oggetto.Text = "Oggetto"
        Me.lbCa_Oggetto.Tooltip = ""
        Me.lbCa_Oggetto.UseMnemonic = False
        '
        'lbCa_Dataprev
        '
        Me.lbCa_Dataprev.AutoSize = True
        Me.lbCa_Dataprev.BackColor = System.Drawing.Color.Transparent
        Me.lbCa_Dataprev.Location = New System.Drawing.Point(2, 91)
        Me.lbCa_Dataprev.Name = "lbCa_Dataprev"
        Me.lbCa_Dataprev.NTSDbField = ""
        Me.lbCa_Dataprev.Size = New System.Drawing.Size(92, 13)
        Me.lbCa_Dataprev.TabIndex = 171
        Me.lbCa_Dataprev.Text = "Data/ora previste"
        Me.lbCa_Dataprev.Tooltip = ""
        Me.lbCa_Dataprev.UseMnemonic = False
        '
        'ckGeneraCract
        '
        Me.ckGeneraCract.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckGeneraCract.Location = New System.Drawing.Point(5, 3)
        Me.ckGeneraCract.Name = "ckGeneraCract"
        Me.ckGeneraCract.NTSCheckValue = "S"
        Me.ckGeneraCract.NTSUnCheckValue = "N"
        Me.ckGeneraCract.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckGeneraCract.Properties.Appearance.Options.UseBackColor = True
        Me.ckGeneraCract.Properties.AutoHeight = False
        Me.ckGeneraCract.Properties.Caption = "Genera Attività da eseguire"
        Me.ckGeneraCract.Size = New System.Drawing.Size(179, 19)
        Me.ckGeneraCract.TabIndex = 137
        '
        'NtsTabPage3
        '
        Me.NtsTabPage3.AllowDrop = True
        Me.NtsTabPage3.Controls.Add(Me.pnTab3)
        Me.NtsTabPage3.Enable = True
        Me.NtsTabPage3.Name = "NtsTabPage3"
        Me.NtsTabPage3.Size = New System.Drawing.Size(613, 155)
        Me.NtsTabPage3.Text = "Genera attività CRM per i documenti inviati automaticamente"
        '
        'pnTab3
        '
        Me.pnTab3.AllowDrop = True
        Me.pnTab3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnTab3.Appearance.Options.UseBackColor = True
        Me.pnTab3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnTab3.Controls.Add(Me.ckScriviCract)
        Me.pnTab3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnTab3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnTab3.Location = New System.Drawing.Point(0, 0)
        Me.pnTab3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.pnTab3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnTab3.Name = "pnTab3"
        Me.pnTab3.NTSActiveTrasparency = True
        Me.pnTab3.Size = New System.Drawing.Size(613, 155)
        Me.pnTab3.TabIndex = 162
        Me.pnTab3.Text = "NtsPanel1"
        '
        'ckScriviCract
        '
        Me.ckScriviCract.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckScriviCract.Location = New System.Drawing.Point(5, 3)
        Me.ckScriviCract.Name = "ckScriviCract"
        Me.ckScriviCract.NTSCheckValue = "S"
        Me.ckScriviCract.NTSUnCheckValue = "N"
        Me.ckScriviCract.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckScriviCract.Properties.Appearance.Options.UseBackColor = True
        Me.ckScriviCract.Properties.AutoHeight = False
        Me.ckScriviCract.Properties.Caption = "Genera attività CRM per i documenti inviati automaticamente"
        Me.ckScriviCract.Size = New System.Drawing.Size(345, 19)
        Me.ckScriviCract.TabIndex = 137
        '
        'fmDestinatario
        '
        Me.fmDestinatario.AllowDrop = True
        Me.fmDestinatario.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmDestinatario.Appearance.Options.UseBackColor = True
        Me.fmDestinatario.Controls.Add(Me.edCodruolo)
        Me.fmDestinatario.Controls.Add(Me.ckRuoloDest)
        Me.fmDestinatario.Controls.Add(Me.lbCodRuolo)
        Me.fmDestinatario.Controls.Add(Me.lbDesruolo)
        Me.fmDestinatario.Controls.Add(Me.ckDestconruolo)
        Me.fmDestinatario.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmDestinatario.Location = New System.Drawing.Point(3, 2)
        Me.fmDestinatario.Name = "fmDestinatario"
        Me.fmDestinatario.Size = New System.Drawing.Size(622, 75)
        Me.fmDestinatario.TabIndex = 4
        '
        'edCodruolo
        '
        Me.edCodruolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCodruolo.Location = New System.Drawing.Point(99, 27)
        Me.edCodruolo.Name = "edCodruolo"
        Me.edCodruolo.NTSDbField = ""
        Me.edCodruolo.NTSForzaVisZoom = False
        Me.edCodruolo.NTSOldValue = ""
        Me.edCodruolo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCodruolo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCodruolo.Properties.AutoHeight = False
        Me.edCodruolo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCodruolo.Properties.MaxLength = 65536
        Me.edCodruolo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCodruolo.Size = New System.Drawing.Size(79, 20)
        Me.edCodruolo.TabIndex = 163
        Me.edCodruolo.TextStr = ""
        '
        'ckRuoloDest
        '
        Me.ckRuoloDest.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckRuoloDest.Location = New System.Drawing.Point(8, 0)
        Me.ckRuoloDest.Name = "ckRuoloDest"
        Me.ckRuoloDest.NTSCheckValue = "S"
        Me.ckRuoloDest.NTSUnCheckValue = "N"
        Me.ckRuoloDest.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckRuoloDest.Properties.Appearance.Options.UseBackColor = True
        Me.ckRuoloDest.Properties.AutoHeight = False
        Me.ckRuoloDest.Properties.Caption = "Seleziona Ruolo del Destinatario"
        Me.ckRuoloDest.Size = New System.Drawing.Size(196, 19)
        Me.ckRuoloDest.TabIndex = 143
        '
        'lbCodRuolo
        '
        Me.lbCodRuolo.AutoSize = True
        Me.lbCodRuolo.BackColor = System.Drawing.Color.Transparent
        Me.lbCodRuolo.Location = New System.Drawing.Point(5, 30)
        Me.lbCodRuolo.Name = "lbCodRuolo"
        Me.lbCodRuolo.NTSDbField = ""
        Me.lbCodRuolo.Size = New System.Drawing.Size(82, 13)
        Me.lbCodRuolo.TabIndex = 142
        Me.lbCodRuolo.Text = "Ruolo aziendale"
        Me.lbCodRuolo.Tooltip = ""
        Me.lbCodRuolo.UseMnemonic = False
        '
        'lbDesruolo
        '
        Me.lbDesruolo.BackColor = System.Drawing.Color.Transparent
        Me.lbDesruolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbDesruolo.Location = New System.Drawing.Point(184, 26)
        Me.lbDesruolo.Name = "lbDesruolo"
        Me.lbDesruolo.NTSDbField = ""
        Me.lbDesruolo.Size = New System.Drawing.Size(319, 20)
        Me.lbDesruolo.TabIndex = 140
        Me.lbDesruolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbDesruolo.Tooltip = ""
        Me.lbDesruolo.UseMnemonic = False
        '
        'ckDestconruolo
        '
        Me.ckDestconruolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckDestconruolo.Location = New System.Drawing.Point(8, 51)
        Me.ckDestconruolo.Name = "ckDestconruolo"
        Me.ckDestconruolo.NTSCheckValue = "S"
        Me.ckDestconruolo.NTSUnCheckValue = "N"
        Me.ckDestconruolo.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckDestconruolo.Properties.Appearance.Options.UseBackColor = True
        Me.ckDestconruolo.Properties.AutoHeight = False
        Me.ckDestconruolo.Properties.Caption = "Considera solo i destinatari (clienti/fornitori) che hanno un soggetto con quel r" & _
            "uolo"
        Me.ckDestconruolo.Size = New System.Drawing.Size(443, 19)
        Me.ckDestconruolo.TabIndex = 137
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Location = New System.Drawing.Point(6, 535)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.NTSDbField = ""
        Me.lbStatus.Size = New System.Drawing.Size(46, 13)
        Me.lbStatus.TabIndex = 8
        Me.lbStatus.Text = "lbStatus"
        Me.lbStatus.Tooltip = ""
        Me.lbStatus.UseMnemonic = False
        '
        'cbInviaA
        '
        Me.cbInviaA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbInviaA.DataSource = Nothing
        Me.cbInviaA.DisplayMember = ""
        Me.cbInviaA.Location = New System.Drawing.Point(6, 105)
        Me.cbInviaA.Name = "cbInviaA"
        Me.cbInviaA.NTSDbField = ""
        Me.cbInviaA.Properties.AutoHeight = False
        Me.cbInviaA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbInviaA.Properties.DropDownRows = 30
        Me.cbInviaA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbInviaA.SelectedValue = ""
        Me.cbInviaA.Size = New System.Drawing.Size(96, 20)
        Me.cbInviaA.TabIndex = 163
        Me.cbInviaA.ValueMember = ""
        '
        'edInviaA
        '
        Me.edInviaA.Location = New System.Drawing.Point(105, 105)
        Me.edInviaA.Name = "edInviaA"
        Me.edInviaA.NTSDbField = ""
        Me.edInviaA.NTSForzaVisZoom = False
        Me.edInviaA.NTSOldValue = ""
        Me.edInviaA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edInviaA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edInviaA.Properties.AutoHeight = False
        Me.edInviaA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edInviaA.Properties.MaxLength = 65536
        Me.edInviaA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edInviaA.Size = New System.Drawing.Size(399, 20)
        Me.edInviaA.TabIndex = 162
        Me.edInviaA.TextStr = ""
        '
        'FRM__STW2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(733, 554)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdProcedi)
        Me.Controls.Add(Me.lbDtelab)
        Me.Controls.Add(Me.edDtelab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STW2"
        Me.Text = "STAMPA SU MICROSOFT WORD"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDtelab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmWord.ResumeLayout(False)
        Me.fmWord.PerformLayout()
        CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckModifWordAfter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmSend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSend.ResumeLayout(False)
        Me.fmSend.PerformLayout()
        CType(Me.ckPec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMain.ResumeLayout(False)
        CType(Me.NtsTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NtsTabControl1.ResumeLayout(False)
        Me.NtsTabPage4.ResumeLayout(False)
        CType(Me.fmPost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmPost.ResumeLayout(False)
        Me.fmPost.PerformLayout()
        CType(Me.ckAltriRuoli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPostSoloRuolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edPostRuolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckModificaPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPubblicaPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NtsTabPage1.ResumeLayout(False)
        CType(Me.pnTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTab1.ResumeLayout(False)
        Me.pnTab1.PerformLayout()
        CType(Me.edOp_Opinc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOp_Codart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOp_Oggetto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckGeneraOpportun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOp_Codcamp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOp_Codperv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOp_Codtopp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NtsTabPage2.ResumeLayout(False)
        CType(Me.pnTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTab2.ResumeLayout(False)
        Me.pnTab2.PerformLayout()
        CType(Me.edCa_Opincpr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCa_Oraprev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCa_Dataprev.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCa_Codtaco.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCa_Oggetto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckGeneraCract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NtsTabPage3.ResumeLayout(False)
        CType(Me.pnTab3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTab3.ResumeLayout(False)
        Me.pnTab3.PerformLayout()
        CType(Me.ckScriviCract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmDestinatario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmDestinatario.ResumeLayout(False)
        Me.fmDestinatario.PerformLayout()
        CType(Me.edCodruolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckRuoloDest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDestconruolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbInviaA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edInviaA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
