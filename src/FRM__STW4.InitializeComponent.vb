Partial Class FRM__STW4
    Inherits SytaVan.FRM__CHIL

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Overridable Sub InitializeComponent()
        Me.edDtelab = New SytaVan.NTSTextBoxData()
        Me.lbDtelab = New SytaVan.NTSLabel()
        Me.fmWord = New SytaVan.NTSGroupBox()
        Me.lbDescPerc = New SytaVan.NTSLabel()
        Me.cbTipofile = New SytaVan.NTSComboBox()
        Me.ckModifWordAfter = New SytaVan.NTSCheckBox()
        Me.edFileout = New SytaVan.NTSTextBoxStr()
        Me.edModello = New SytaVan.NTSTextBoxStr()
        Me.lbModello = New SytaVan.NTSLabel()
        Me.cmdProcedi = New SytaVan.NTSButton()
        Me.cmdAnnulla = New SytaVan.NTSButton()
        Me.pnMain = New SytaVan.NTSPanel()
        Me.fmPost = New SytaVan.NTSGroupBox()
        Me.ckAltriRuoli = New SytaVan.NTSCheckBox()
        Me.ckPostSoloRuolo = New SytaVan.NTSCheckBox()
        Me.edPostRuolo = New SytaVan.NTSTextBoxStr()
        Me.lbPostRuolo = New SytaVan.NTSLabel()
        Me.cmdFont = New SytaVan.NTSButton()
        Me.cmdColore = New SytaVan.NTSButton()
        Me.edTestoPost = New SytaVan.NTSRichTextBox()
        Me.ckModificaPost = New SytaVan.NTSCheckBox()
        Me.lbTestoPost = New SytaVan.NTSLabel()
        Me.ckPubblicaPost = New SytaVan.NTSCheckBox()
        Me.fmProtocollo = New SytaVan.NTSGroupBox()
        Me.lbSerie = New SytaVan.NTSLabel()
        Me.lbNumero = New SytaVan.NTSLabel()
        Me.lbAnno = New SytaVan.NTSLabel()
        Me.edSerie = New SytaVan.NTSTextBoxStr()
        Me.edNumero = New SytaVan.NTSTextBoxNum()
        Me.edAnno = New SytaVan.NTSTextBoxNum()
        Me.edSerie1 = New SytaVan.NTSTextBoxStr()
        Me.edNumero1 = New SytaVan.NTSTextBoxNum()
        Me.edAnno1 = New SytaVan.NTSTextBoxNum()
        Me.opProt2 = New SytaVan.NTSRadioButton()
        Me.opProt1 = New SytaVan.NTSRadioButton()
        Me.opProt0 = New SytaVan.NTSRadioButton()
        Me.lbXxTcomm = New SytaVan.NTSLabel()
        Me.lbXxCliente = New SytaVan.NTSLabel()
        Me.lbXxCommA = New SytaVan.NTSLabel()
        Me.lbXxCommDa = New SytaVan.NTSLabel()
        Me.fmTipoPrevent = New SytaVan.NTSGroupBox()
        Me.opTipoprev2 = New SytaVan.NTSRadioButton()
        Me.opTipoprev1 = New SytaVan.NTSRadioButton()
        Me.opTipoprev0 = New SytaVan.NTSRadioButton()
        Me.fmStatoCommessa = New SytaVan.NTSGroupBox()
        Me.ckStatoc4 = New SytaVan.NTSCheckBox()
        Me.ckStatoc3 = New SytaVan.NTSCheckBox()
        Me.ckStatoc2 = New SytaVan.NTSCheckBox()
        Me.ckStatoc1 = New SytaVan.NTSCheckBox()
        Me.ckStatoc0 = New SytaVan.NTSCheckBox()
        Me.fmStatoPreventivo = New SytaVan.NTSGroupBox()
        Me.ckStatop5 = New SytaVan.NTSCheckBox()
        Me.ckStatop4 = New SytaVan.NTSCheckBox()
        Me.ckStatop3 = New SytaVan.NTSCheckBox()
        Me.ckStatop2 = New SytaVan.NTSCheckBox()
        Me.ckStatop1 = New SytaVan.NTSCheckBox()
        Me.ckStatop0 = New SytaVan.NTSCheckBox()
        Me.NtsLabel7 = New SytaVan.NTSLabel()
        Me.lbTcomm = New SytaVan.NTSLabel()
        Me.edTcomm = New SytaVan.NTSTextBoxNum()
        Me.lbCliente = New SytaVan.NTSLabel()
        Me.edCliente = New SytaVan.NTSTextBoxNum()
        Me.lbCommA = New SytaVan.NTSLabel()
        Me.edCommA = New SytaVan.NTSTextBoxNum()
        Me.lbCommDa = New SytaVan.NTSLabel()
        Me.edCommDa = New SytaVan.NTSTextBoxNum()
        Me.lbStatus = New SytaVan.NTSLabel()
        Me.cdSelectColor = New SytaVan.NTSColorDialog()
        Me.fdSelectFont = New SytaVan.NTSFontDialog()
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDtelab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmWord.SuspendLayout()
        CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckModifWordAfter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMain.SuspendLayout()
        CType(Me.fmPost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmPost.SuspendLayout()
        CType(Me.ckAltriRuoli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPostSoloRuolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edPostRuolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckModificaPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPubblicaPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmProtocollo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmProtocollo.SuspendLayout()
        CType(Me.edSerie.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edSerie1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNumero1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAnno1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProt2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProt1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProt0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmTipoPrevent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmTipoPrevent.SuspendLayout()
        CType(Me.opTipoprev2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opTipoprev1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opTipoprev0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmStatoCommessa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmStatoCommessa.SuspendLayout()
        CType(Me.ckStatoc4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatoc3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatoc2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatoc1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatoc0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmStatoPreventivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmStatoPreventivo.SuspendLayout()
        CType(Me.ckStatop5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatop4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatop3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatop2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatop1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStatop0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edTcomm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCommA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCommDa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.edDtelab.Location = New System.Drawing.Point(419, 2)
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
        '
        'lbDtelab
        '
        Me.lbDtelab.AutoSize = True
        Me.lbDtelab.BackColor = System.Drawing.Color.Transparent
        Me.lbDtelab.Location = New System.Drawing.Point(319, 5)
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
        Me.fmWord.Location = New System.Drawing.Point(3, 3)
        Me.fmWord.Name = "fmWord"
        Me.fmWord.Size = New System.Drawing.Size(513, 97)
        Me.fmWord.TabIndex = 2
        Me.fmWord.Text = "Opzioni Word"
        '
        'lbDescPerc
        '
        Me.lbDescPerc.AutoSize = True
        Me.lbDescPerc.BackColor = System.Drawing.Color.Transparent
        Me.lbDescPerc.Location = New System.Drawing.Point(6, 38)
        Me.lbDescPerc.Name = "lbDescPerc"
        Me.lbDescPerc.NTSDbField = ""
        Me.lbDescPerc.Size = New System.Drawing.Size(104, 13)
        Me.lbDescPerc.TabIndex = 135
        Me.lbDescPerc.Text = "Inserire un percorso"
        Me.lbDescPerc.Tooltip = ""
        Me.lbDescPerc.UseMnemonic = False
        '
        'cbTipofile
        '
        Me.cbTipofile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTipofile.DataSource = Nothing
        Me.cbTipofile.DisplayMember = ""
        Me.cbTipofile.Location = New System.Drawing.Point(5, 54)
        Me.cbTipofile.Name = "cbTipofile"
        Me.cbTipofile.NTSDbField = ""
        Me.cbTipofile.Properties.AutoHeight = False
        Me.cbTipofile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.cbTipofile.Properties.DropDownRows = 30
        Me.cbTipofile.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbTipofile.SelectedValue = ""
        Me.cbTipofile.Size = New System.Drawing.Size(173, 20)
        Me.cbTipofile.TabIndex = 131
        Me.cbTipofile.ValueMember = ""
        '
        'ckModifWordAfter
        '
        Me.ckModifWordAfter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckModifWordAfter.EditValue = True
        Me.ckModifWordAfter.Location = New System.Drawing.Point(5, 75)
        Me.ckModifWordAfter.Name = "ckModifWordAfter"
        Me.ckModifWordAfter.NTSCheckValue = "S"
        Me.ckModifWordAfter.NTSUnCheckValue = "N"
        Me.ckModifWordAfter.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckModifWordAfter.Properties.Appearance.Options.UseBackColor = True
        Me.ckModifWordAfter.Properties.AutoHeight = False
        Me.ckModifWordAfter.Properties.Caption = "C&onsenti di apportare modifiche al documento di Word creato"
        Me.ckModifWordAfter.Size = New System.Drawing.Size(343, 19)
        Me.ckModifWordAfter.TabIndex = 130
        '
        'edFileout
        '
        Me.edFileout.Cursor = System.Windows.Forms.Cursors.Default
        Me.edFileout.Location = New System.Drawing.Point(184, 54)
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
        '
        'edModello
        '
        Me.edModello.Cursor = System.Windows.Forms.Cursors.Default
        Me.edModello.Location = New System.Drawing.Point(184, 21)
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
        '
        'lbModello
        '
        Me.lbModello.AutoSize = True
        Me.lbModello.BackColor = System.Drawing.Color.Transparent
        Me.lbModello.Location = New System.Drawing.Point(5, 24)
        Me.lbModello.Name = "lbModello"
        Me.lbModello.NTSDbField = ""
        Me.lbModello.Size = New System.Drawing.Size(166, 13)
        Me.lbModello.TabIndex = 0
        Me.lbModello.Text = "Modello da utilizzare (*.dot/dotx)"
        Me.lbModello.Tooltip = ""
        Me.lbModello.UseMnemonic = False
        '
        'cmdProcedi
        '
        Me.cmdProcedi.ImagePath = ""
        Me.cmdProcedi.ImageText = ""
        Me.cmdProcedi.Location = New System.Drawing.Point(537, 28)
        Me.cmdProcedi.Name = "cmdProcedi"
        Me.cmdProcedi.NTSContextMenu = Nothing
        Me.cmdProcedi.Size = New System.Drawing.Size(85, 24)
        Me.cmdProcedi.TabIndex = 5
        Me.cmdProcedi.Text = "&Procedi"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImagePath = ""
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(537, 57)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.NTSContextMenu = Nothing
        Me.cmdAnnulla.Size = New System.Drawing.Size(85, 24)
        Me.cmdAnnulla.TabIndex = 6
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'pnMain
        '
        Me.pnMain.AllowDrop = True
        Me.pnMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnMain.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMain.Appearance.Options.UseBackColor = True
        Me.pnMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMain.Controls.Add(Me.fmPost)
        Me.pnMain.Controls.Add(Me.fmProtocollo)
        Me.pnMain.Controls.Add(Me.lbXxTcomm)
        Me.pnMain.Controls.Add(Me.lbXxCliente)
        Me.pnMain.Controls.Add(Me.lbXxCommA)
        Me.pnMain.Controls.Add(Me.lbXxCommDa)
        Me.pnMain.Controls.Add(Me.fmTipoPrevent)
        Me.pnMain.Controls.Add(Me.fmStatoCommessa)
        Me.pnMain.Controls.Add(Me.fmStatoPreventivo)
        Me.pnMain.Controls.Add(Me.lbTcomm)
        Me.pnMain.Controls.Add(Me.edTcomm)
        Me.pnMain.Controls.Add(Me.lbCliente)
        Me.pnMain.Controls.Add(Me.edCliente)
        Me.pnMain.Controls.Add(Me.lbCommA)
        Me.pnMain.Controls.Add(Me.edCommA)
        Me.pnMain.Controls.Add(Me.lbCommDa)
        Me.pnMain.Controls.Add(Me.edCommDa)
        Me.pnMain.Controls.Add(Me.fmWord)
        Me.pnMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMain.Location = New System.Drawing.Point(3, 28)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.NTSActiveTrasparency = True
        Me.pnMain.Size = New System.Drawing.Size(528, 494)
        Me.pnMain.TabIndex = 7
        Me.pnMain.Text = "NtsPanel1"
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
        Me.fmPost.Location = New System.Drawing.Point(3, 374)
        Me.fmPost.Name = "fmPost"
        Me.fmPost.Size = New System.Drawing.Size(513, 116)
        Me.fmPost.TabIndex = 151
        '
        'ckAltriRuoli
        '
        Me.ckAltriRuoli.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAltriRuoli.Enabled = False
        Me.ckAltriRuoli.Location = New System.Drawing.Point(5, 96)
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
        Me.ckPostSoloRuolo.Location = New System.Drawing.Point(5, 75)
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
        Me.edPostRuolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.edPostRuolo.Enabled = False
        Me.edPostRuolo.Location = New System.Drawing.Point(104, 75)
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
        '
        'lbPostRuolo
        '
        Me.lbPostRuolo.BackColor = System.Drawing.Color.Transparent
        Me.lbPostRuolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbPostRuolo.Location = New System.Drawing.Point(219, 75)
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
        Me.cmdFont.ImagePath = ""
        Me.cmdFont.ImageText = ""
        Me.cmdFont.Location = New System.Drawing.Point(100, 20)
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
        Me.cmdColore.ImagePath = ""
        Me.cmdColore.ImageText = ""
        Me.cmdColore.Location = New System.Drawing.Point(100, 46)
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
        Me.edTestoPost.Size = New System.Drawing.Size(319, 51)
        Me.edTestoPost.TabIndex = 148
        Me.edTestoPost.Text = ""
        '
        'ckModificaPost
        '
        Me.ckModificaPost.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckModificaPost.Location = New System.Drawing.Point(287, 96)
        Me.ckModificaPost.Name = "ckModificaPost"
        Me.ckModificaPost.NTSCheckValue = "S"
        Me.ckModificaPost.NTSUnCheckValue = "N"
        Me.ckModificaPost.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckModificaPost.Properties.Appearance.Options.UseBackColor = True
        Me.ckModificaPost.Properties.Appearance.Options.UseTextOptions = True
        Me.ckModificaPost.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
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
        Me.ckPubblicaPost.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.ckPubblicaPost.Properties.AutoHeight = False
        Me.ckPubblicaPost.Properties.Caption = "Pubblica in un nuovo post"
        Me.ckPubblicaPost.Size = New System.Drawing.Size(152, 19)
        Me.ckPubblicaPost.TabIndex = 144
        '
        'fmProtocollo
        '
        Me.fmProtocollo.AllowDrop = True
        Me.fmProtocollo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmProtocollo.Appearance.Options.UseBackColor = True
        Me.fmProtocollo.Controls.Add(Me.lbSerie)
        Me.fmProtocollo.Controls.Add(Me.lbNumero)
        Me.fmProtocollo.Controls.Add(Me.lbAnno)
        Me.fmProtocollo.Controls.Add(Me.edSerie)
        Me.fmProtocollo.Controls.Add(Me.edNumero)
        Me.fmProtocollo.Controls.Add(Me.edAnno)
        Me.fmProtocollo.Controls.Add(Me.edSerie1)
        Me.fmProtocollo.Controls.Add(Me.edNumero1)
        Me.fmProtocollo.Controls.Add(Me.edAnno1)
        Me.fmProtocollo.Controls.Add(Me.opProt2)
        Me.fmProtocollo.Controls.Add(Me.opProt1)
        Me.fmProtocollo.Controls.Add(Me.opProt0)
        Me.fmProtocollo.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmProtocollo.Location = New System.Drawing.Point(151, 277)
        Me.fmProtocollo.Name = "fmProtocollo"
        Me.fmProtocollo.Size = New System.Drawing.Size(365, 94)
        Me.fmProtocollo.TabIndex = 150
        Me.fmProtocollo.Text = "Protocollo"
        '
        'lbSerie
        '
        Me.lbSerie.AutoSize = True
        Me.lbSerie.BackColor = System.Drawing.Color.Transparent
        Me.lbSerie.Location = New System.Drawing.Point(291, 25)
        Me.lbSerie.Name = "lbSerie"
        Me.lbSerie.NTSDbField = ""
        Me.lbSerie.Size = New System.Drawing.Size(35, 13)
        Me.lbSerie.TabIndex = 145
        Me.lbSerie.Text = "Serie:"
        Me.lbSerie.Tooltip = ""
        Me.lbSerie.UseMnemonic = False
        '
        'lbNumero
        '
        Me.lbNumero.AutoSize = True
        Me.lbNumero.BackColor = System.Drawing.Color.Transparent
        Me.lbNumero.Location = New System.Drawing.Point(217, 25)
        Me.lbNumero.Name = "lbNumero"
        Me.lbNumero.NTSDbField = ""
        Me.lbNumero.Size = New System.Drawing.Size(48, 13)
        Me.lbNumero.TabIndex = 144
        Me.lbNumero.Text = "Numero:"
        Me.lbNumero.Tooltip = ""
        Me.lbNumero.UseMnemonic = False
        '
        'lbAnno
        '
        Me.lbAnno.AutoSize = True
        Me.lbAnno.BackColor = System.Drawing.Color.Transparent
        Me.lbAnno.Location = New System.Drawing.Point(150, 25)
        Me.lbAnno.Name = "lbAnno"
        Me.lbAnno.NTSDbField = ""
        Me.lbAnno.Size = New System.Drawing.Size(36, 13)
        Me.lbAnno.TabIndex = 143
        Me.lbAnno.Text = "Anno:"
        Me.lbAnno.Tooltip = ""
        Me.lbAnno.UseMnemonic = False
        '
        'edSerie
        '
        Me.edSerie.Cursor = System.Windows.Forms.Cursors.Default
        Me.edSerie.Location = New System.Drawing.Point(293, 42)
        Me.edSerie.Name = "edSerie"
        Me.edSerie.NTSDbField = ""
        Me.edSerie.NTSForzaVisZoom = False
        Me.edSerie.NTSOldValue = ""
        Me.edSerie.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edSerie.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edSerie.Properties.AutoHeight = False
        Me.edSerie.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edSerie.Properties.MaxLength = 65536
        Me.edSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSerie.Size = New System.Drawing.Size(67, 20)
        Me.edSerie.TabIndex = 9
        '
        'edNumero
        '
        Me.edNumero.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumero.Location = New System.Drawing.Point(220, 42)
        Me.edNumero.Name = "edNumero"
        Me.edNumero.NTSDbField = ""
        Me.edNumero.NTSFormat = "0"
        Me.edNumero.NTSForzaVisZoom = False
        Me.edNumero.NTSOldValue = ""
        Me.edNumero.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumero.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumero.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumero.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumero.Properties.AutoHeight = False
        Me.edNumero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNumero.Properties.MaxLength = 65536
        Me.edNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumero.Size = New System.Drawing.Size(67, 20)
        Me.edNumero.TabIndex = 8
        '
        'edAnno
        '
        Me.edAnno.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAnno.Location = New System.Drawing.Point(153, 42)
        Me.edAnno.Name = "edAnno"
        Me.edAnno.NTSDbField = ""
        Me.edAnno.NTSFormat = "0"
        Me.edAnno.NTSForzaVisZoom = False
        Me.edAnno.NTSOldValue = ""
        Me.edAnno.Properties.Appearance.Options.UseTextOptions = True
        Me.edAnno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAnno.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAnno.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAnno.Properties.AutoHeight = False
        Me.edAnno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAnno.Properties.MaxLength = 65536
        Me.edAnno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAnno.Size = New System.Drawing.Size(62, 20)
        Me.edAnno.TabIndex = 7
        '
        'edSerie1
        '
        Me.edSerie1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edSerie1.Location = New System.Drawing.Point(293, 68)
        Me.edSerie1.Name = "edSerie1"
        Me.edSerie1.NTSDbField = ""
        Me.edSerie1.NTSForzaVisZoom = False
        Me.edSerie1.NTSOldValue = ""
        Me.edSerie1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edSerie1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edSerie1.Properties.AutoHeight = False
        Me.edSerie1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edSerie1.Properties.MaxLength = 65536
        Me.edSerie1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSerie1.Size = New System.Drawing.Size(67, 20)
        Me.edSerie1.TabIndex = 6
        '
        'edNumero1
        '
        Me.edNumero1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumero1.Location = New System.Drawing.Point(220, 68)
        Me.edNumero1.Name = "edNumero1"
        Me.edNumero1.NTSDbField = ""
        Me.edNumero1.NTSFormat = "0"
        Me.edNumero1.NTSForzaVisZoom = False
        Me.edNumero1.NTSOldValue = ""
        Me.edNumero1.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumero1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumero1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumero1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumero1.Properties.AutoHeight = False
        Me.edNumero1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNumero1.Properties.MaxLength = 65536
        Me.edNumero1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumero1.Size = New System.Drawing.Size(67, 20)
        Me.edNumero1.TabIndex = 5
        '
        'edAnno1
        '
        Me.edAnno1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAnno1.Location = New System.Drawing.Point(153, 68)
        Me.edAnno1.Name = "edAnno1"
        Me.edAnno1.NTSDbField = ""
        Me.edAnno1.NTSFormat = "0"
        Me.edAnno1.NTSForzaVisZoom = False
        Me.edAnno1.NTSOldValue = ""
        Me.edAnno1.Properties.Appearance.Options.UseTextOptions = True
        Me.edAnno1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAnno1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAnno1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAnno1.Properties.AutoHeight = False
        Me.edAnno1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAnno1.Properties.MaxLength = 65536
        Me.edAnno1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAnno1.Size = New System.Drawing.Size(62, 20)
        Me.edAnno1.TabIndex = 4
        '
        'opProt2
        '
        Me.opProt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProt2.Location = New System.Drawing.Point(5, 69)
        Me.opProt2.Name = "opProt2"
        Me.opProt2.NTSCheckValue = "S"
        Me.opProt2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProt2.Properties.Appearance.Options.UseBackColor = True
        Me.opProt2.Properties.AutoHeight = False
        Me.opProt2.Properties.Caption = "Automatico progressivo:"
        Me.opProt2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opProt2.Size = New System.Drawing.Size(157, 19)
        Me.opProt2.TabIndex = 2
        '
        'opProt1
        '
        Me.opProt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProt1.Location = New System.Drawing.Point(5, 44)
        Me.opProt1.Name = "opProt1"
        Me.opProt1.NTSCheckValue = "S"
        Me.opProt1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProt1.Properties.Appearance.Options.UseBackColor = True
        Me.opProt1.Properties.AutoHeight = False
        Me.opProt1.Properties.Caption = "Forzato a:"
        Me.opProt1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opProt1.Size = New System.Drawing.Size(96, 19)
        Me.opProt1.TabIndex = 1
        '
        'opProt0
        '
        Me.opProt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProt0.EditValue = True
        Me.opProt0.Location = New System.Drawing.Point(5, 19)
        Me.opProt0.Name = "opProt0"
        Me.opProt0.NTSCheckValue = "S"
        Me.opProt0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProt0.Properties.Appearance.Options.UseBackColor = True
        Me.opProt0.Properties.AutoHeight = False
        Me.opProt0.Properties.Caption = "Nessuno"
        Me.opProt0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opProt0.Size = New System.Drawing.Size(75, 19)
        Me.opProt0.TabIndex = 0
        '
        'lbXxTcomm
        '
        Me.lbXxTcomm.BackColor = System.Drawing.Color.Transparent
        Me.lbXxTcomm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbXxTcomm.Location = New System.Drawing.Point(196, 174)
        Me.lbXxTcomm.Name = "lbXxTcomm"
        Me.lbXxTcomm.NTSDbField = ""
        Me.lbXxTcomm.Size = New System.Drawing.Size(170, 20)
        Me.lbXxTcomm.TabIndex = 149
        Me.lbXxTcomm.Tooltip = ""
        Me.lbXxTcomm.UseMnemonic = False
        '
        'lbXxCliente
        '
        Me.lbXxCliente.BackColor = System.Drawing.Color.Transparent
        Me.lbXxCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbXxCliente.Location = New System.Drawing.Point(196, 151)
        Me.lbXxCliente.Name = "lbXxCliente"
        Me.lbXxCliente.NTSDbField = ""
        Me.lbXxCliente.Size = New System.Drawing.Size(170, 20)
        Me.lbXxCliente.TabIndex = 148
        Me.lbXxCliente.Tooltip = ""
        Me.lbXxCliente.UseMnemonic = False
        '
        'lbXxCommA
        '
        Me.lbXxCommA.BackColor = System.Drawing.Color.Transparent
        Me.lbXxCommA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbXxCommA.Location = New System.Drawing.Point(196, 128)
        Me.lbXxCommA.Name = "lbXxCommA"
        Me.lbXxCommA.NTSDbField = ""
        Me.lbXxCommA.Size = New System.Drawing.Size(320, 20)
        Me.lbXxCommA.TabIndex = 147
        Me.lbXxCommA.Tooltip = ""
        Me.lbXxCommA.UseMnemonic = False
        '
        'lbXxCommDa
        '
        Me.lbXxCommDa.BackColor = System.Drawing.Color.Transparent
        Me.lbXxCommDa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbXxCommDa.Location = New System.Drawing.Point(196, 104)
        Me.lbXxCommDa.Name = "lbXxCommDa"
        Me.lbXxCommDa.NTSDbField = ""
        Me.lbXxCommDa.Size = New System.Drawing.Size(320, 20)
        Me.lbXxCommDa.TabIndex = 146
        Me.lbXxCommDa.Tooltip = ""
        Me.lbXxCommDa.UseMnemonic = False
        '
        'fmTipoPrevent
        '
        Me.fmTipoPrevent.AllowDrop = True
        Me.fmTipoPrevent.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmTipoPrevent.Appearance.Options.UseBackColor = True
        Me.fmTipoPrevent.Controls.Add(Me.opTipoprev2)
        Me.fmTipoPrevent.Controls.Add(Me.opTipoprev1)
        Me.fmTipoPrevent.Controls.Add(Me.opTipoprev0)
        Me.fmTipoPrevent.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmTipoPrevent.Location = New System.Drawing.Point(152, 197)
        Me.fmTipoPrevent.Name = "fmTipoPrevent"
        Me.fmTipoPrevent.Size = New System.Drawing.Size(214, 77)
        Me.fmTipoPrevent.TabIndex = 145
        Me.fmTipoPrevent.Text = "Tipo preventivazione: "
        '
        'opTipoprev2
        '
        Me.opTipoprev2.Cursor = System.Windows.Forms.Cursors.Default
        Me.opTipoprev2.EditValue = True
        Me.opTipoprev2.Location = New System.Drawing.Point(5, 51)
        Me.opTipoprev2.Name = "opTipoprev2"
        Me.opTipoprev2.NTSCheckValue = "S"
        Me.opTipoprev2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opTipoprev2.Properties.Appearance.Options.UseBackColor = True
        Me.opTipoprev2.Properties.AutoHeight = False
        Me.opTipoprev2.Properties.Caption = "Entrambe"
        Me.opTipoprev2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opTipoprev2.Size = New System.Drawing.Size(89, 19)
        Me.opTipoprev2.TabIndex = 2
        '
        'opTipoprev1
        '
        Me.opTipoprev1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opTipoprev1.Location = New System.Drawing.Point(5, 35)
        Me.opTipoprev1.Name = "opTipoprev1"
        Me.opTipoprev1.NTSCheckValue = "S"
        Me.opTipoprev1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opTipoprev1.Properties.Appearance.Options.UseBackColor = True
        Me.opTipoprev1.Properties.AutoHeight = False
        Me.opTipoprev1.Properties.Caption = "Esterna"
        Me.opTipoprev1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opTipoprev1.Size = New System.Drawing.Size(89, 19)
        Me.opTipoprev1.TabIndex = 1
        '
        'opTipoprev0
        '
        Me.opTipoprev0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opTipoprev0.Location = New System.Drawing.Point(5, 19)
        Me.opTipoprev0.Name = "opTipoprev0"
        Me.opTipoprev0.NTSCheckValue = "S"
        Me.opTipoprev0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opTipoprev0.Properties.Appearance.Options.UseBackColor = True
        Me.opTipoprev0.Properties.AutoHeight = False
        Me.opTipoprev0.Properties.Caption = "Interna"
        Me.opTipoprev0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opTipoprev0.Size = New System.Drawing.Size(89, 19)
        Me.opTipoprev0.TabIndex = 0
        '
        'fmStatoCommessa
        '
        Me.fmStatoCommessa.AllowDrop = True
        Me.fmStatoCommessa.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmStatoCommessa.Appearance.Options.UseBackColor = True
        Me.fmStatoCommessa.Controls.Add(Me.ckStatoc4)
        Me.fmStatoCommessa.Controls.Add(Me.ckStatoc3)
        Me.fmStatoCommessa.Controls.Add(Me.ckStatoc2)
        Me.fmStatoCommessa.Controls.Add(Me.ckStatoc1)
        Me.fmStatoCommessa.Controls.Add(Me.ckStatoc0)
        Me.fmStatoCommessa.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmStatoCommessa.Location = New System.Drawing.Point(11, 197)
        Me.fmStatoCommessa.Name = "fmStatoCommessa"
        Me.fmStatoCommessa.Size = New System.Drawing.Size(134, 106)
        Me.fmStatoCommessa.TabIndex = 144
        Me.fmStatoCommessa.Text = "Stato commessa "
        '
        'ckStatoc4
        '
        Me.ckStatoc4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatoc4.EditValue = True
        Me.ckStatoc4.Location = New System.Drawing.Point(5, 84)
        Me.ckStatoc4.Name = "ckStatoc4"
        Me.ckStatoc4.NTSCheckValue = "S"
        Me.ckStatoc4.NTSUnCheckValue = "N"
        Me.ckStatoc4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatoc4.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatoc4.Properties.AutoHeight = False
        Me.ckStatoc4.Properties.Caption = "Chiusa"
        Me.ckStatoc4.Size = New System.Drawing.Size(89, 19)
        Me.ckStatoc4.TabIndex = 159
        '
        'ckStatoc3
        '
        Me.ckStatoc3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatoc3.EditValue = True
        Me.ckStatoc3.Location = New System.Drawing.Point(5, 68)
        Me.ckStatoc3.Name = "ckStatoc3"
        Me.ckStatoc3.NTSCheckValue = "S"
        Me.ckStatoc3.NTSUnCheckValue = "N"
        Me.ckStatoc3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatoc3.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatoc3.Properties.AutoHeight = False
        Me.ckStatoc3.Properties.Caption = "Aperta"
        Me.ckStatoc3.Size = New System.Drawing.Size(89, 19)
        Me.ckStatoc3.TabIndex = 158
        '
        'ckStatoc2
        '
        Me.ckStatoc2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatoc2.EditValue = True
        Me.ckStatoc2.Location = New System.Drawing.Point(5, 52)
        Me.ckStatoc2.Name = "ckStatoc2"
        Me.ckStatoc2.NTSCheckValue = "S"
        Me.ckStatoc2.NTSUnCheckValue = "N"
        Me.ckStatoc2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatoc2.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatoc2.Properties.AutoHeight = False
        Me.ckStatoc2.Properties.Caption = "Respinta"
        Me.ckStatoc2.Size = New System.Drawing.Size(89, 19)
        Me.ckStatoc2.TabIndex = 157
        '
        'ckStatoc1
        '
        Me.ckStatoc1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatoc1.EditValue = True
        Me.ckStatoc1.Location = New System.Drawing.Point(5, 36)
        Me.ckStatoc1.Name = "ckStatoc1"
        Me.ckStatoc1.NTSCheckValue = "S"
        Me.ckStatoc1.NTSUnCheckValue = "N"
        Me.ckStatoc1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatoc1.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatoc1.Properties.AutoHeight = False
        Me.ckStatoc1.Properties.Caption = "Emessa offerta"
        Me.ckStatoc1.Size = New System.Drawing.Size(110, 19)
        Me.ckStatoc1.TabIndex = 156
        '
        'ckStatoc0
        '
        Me.ckStatoc0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatoc0.EditValue = True
        Me.ckStatoc0.Location = New System.Drawing.Point(5, 20)
        Me.ckStatoc0.Name = "ckStatoc0"
        Me.ckStatoc0.NTSCheckValue = "S"
        Me.ckStatoc0.NTSUnCheckValue = "N"
        Me.ckStatoc0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatoc0.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatoc0.Properties.AutoHeight = False
        Me.ckStatoc0.Properties.Caption = "Emettere offerta"
        Me.ckStatoc0.Size = New System.Drawing.Size(124, 19)
        Me.ckStatoc0.TabIndex = 155
        '
        'fmStatoPreventivo
        '
        Me.fmStatoPreventivo.AllowDrop = True
        Me.fmStatoPreventivo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmStatoPreventivo.Appearance.Options.UseBackColor = True
        Me.fmStatoPreventivo.Controls.Add(Me.ckStatop5)
        Me.fmStatoPreventivo.Controls.Add(Me.ckStatop4)
        Me.fmStatoPreventivo.Controls.Add(Me.ckStatop3)
        Me.fmStatoPreventivo.Controls.Add(Me.ckStatop2)
        Me.fmStatoPreventivo.Controls.Add(Me.ckStatop1)
        Me.fmStatoPreventivo.Controls.Add(Me.ckStatop0)
        Me.fmStatoPreventivo.Controls.Add(Me.NtsLabel7)
        Me.fmStatoPreventivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmStatoPreventivo.Location = New System.Drawing.Point(372, 151)
        Me.fmStatoPreventivo.Name = "fmStatoPreventivo"
        Me.fmStatoPreventivo.Size = New System.Drawing.Size(144, 123)
        Me.fmStatoPreventivo.TabIndex = 143
        Me.fmStatoPreventivo.Text = "Stato preventivo:"
        '
        'ckStatop5
        '
        Me.ckStatop5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatop5.Location = New System.Drawing.Point(5, 101)
        Me.ckStatop5.Name = "ckStatop5"
        Me.ckStatop5.NTSCheckValue = "S"
        Me.ckStatop5.NTSUnCheckValue = "N"
        Me.ckStatop5.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatop5.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatop5.Properties.AutoHeight = False
        Me.ckStatop5.Properties.Caption = "Annullato"
        Me.ckStatop5.Size = New System.Drawing.Size(86, 19)
        Me.ckStatop5.TabIndex = 155
        '
        'ckStatop4
        '
        Me.ckStatop4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatop4.EditValue = True
        Me.ckStatop4.Location = New System.Drawing.Point(5, 85)
        Me.ckStatop4.Name = "ckStatop4"
        Me.ckStatop4.NTSCheckValue = "S"
        Me.ckStatop4.NTSUnCheckValue = "N"
        Me.ckStatop4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatop4.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatop4.Properties.AutoHeight = False
        Me.ckStatop4.Properties.Caption = "Respinto"
        Me.ckStatop4.Size = New System.Drawing.Size(86, 19)
        Me.ckStatop4.TabIndex = 154
        '
        'ckStatop3
        '
        Me.ckStatop3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ckStatop3.EditValue = True
        Me.ckStatop3.Location = New System.Drawing.Point(5, 69)
        Me.ckStatop3.Name = "ckStatop3"
        Me.ckStatop3.NTSCheckValue = "S"
        Me.ckStatop3.NTSUnCheckValue = "N"
        Me.ckStatop3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatop3.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatop3.Properties.AutoHeight = False
        Me.ckStatop3.Properties.Caption = "Approvato"
        Me.ckStatop3.Size = New System.Drawing.Size(86, 19)
        Me.ckStatop3.TabIndex = 153
        '
        'ckStatop2
        '
        Me.ckStatop2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatop2.EditValue = True
        Me.ckStatop2.Location = New System.Drawing.Point(5, 53)
        Me.ckStatop2.Name = "ckStatop2"
        Me.ckStatop2.NTSCheckValue = "S"
        Me.ckStatop2.NTSUnCheckValue = "N"
        Me.ckStatop2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatop2.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatop2.Properties.AutoHeight = False
        Me.ckStatop2.Properties.Caption = "Approvato con riserva"
        Me.ckStatop2.Size = New System.Drawing.Size(129, 19)
        Me.ckStatop2.TabIndex = 152
        '
        'ckStatop1
        '
        Me.ckStatop1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatop1.EditValue = True
        Me.ckStatop1.Location = New System.Drawing.Point(5, 37)
        Me.ckStatop1.Name = "ckStatop1"
        Me.ckStatop1.NTSCheckValue = "S"
        Me.ckStatop1.NTSUnCheckValue = "N"
        Me.ckStatop1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatop1.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatop1.Properties.AutoHeight = False
        Me.ckStatop1.Properties.Caption = "Emesso"
        Me.ckStatop1.Size = New System.Drawing.Size(86, 19)
        Me.ckStatop1.TabIndex = 151
        '
        'ckStatop0
        '
        Me.ckStatop0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStatop0.EditValue = True
        Me.ckStatop0.Location = New System.Drawing.Point(5, 21)
        Me.ckStatop0.Name = "ckStatop0"
        Me.ckStatop0.NTSCheckValue = "S"
        Me.ckStatop0.NTSUnCheckValue = "N"
        Me.ckStatop0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStatop0.Properties.Appearance.Options.UseBackColor = True
        Me.ckStatop0.Properties.AutoHeight = False
        Me.ckStatop0.Properties.Caption = "In corso"
        Me.ckStatop0.Size = New System.Drawing.Size(86, 19)
        Me.ckStatop0.TabIndex = 150
        '
        'NtsLabel7
        '
        Me.NtsLabel7.BackColor = System.Drawing.Color.Transparent
        Me.NtsLabel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NtsLabel7.Location = New System.Drawing.Point(-148, 28)
        Me.NtsLabel7.Name = "NtsLabel7"
        Me.NtsLabel7.NTSDbField = ""
        Me.NtsLabel7.Size = New System.Drawing.Size(142, 20)
        Me.NtsLabel7.TabIndex = 149
        Me.NtsLabel7.Tooltip = ""
        Me.NtsLabel7.UseMnemonic = False
        '
        'lbTcomm
        '
        Me.lbTcomm.AutoSize = True
        Me.lbTcomm.BackColor = System.Drawing.Color.Transparent
        Me.lbTcomm.Location = New System.Drawing.Point(8, 177)
        Me.lbTcomm.Name = "lbTcomm"
        Me.lbTcomm.NTSDbField = ""
        Me.lbTcomm.Size = New System.Drawing.Size(61, 13)
        Me.lbTcomm.TabIndex = 142
        Me.lbTcomm.Text = "Tipo comm."
        Me.lbTcomm.Tooltip = ""
        Me.lbTcomm.UseMnemonic = False
        '
        'edTcomm
        '
        Me.edTcomm.Cursor = System.Windows.Forms.Cursors.Default
        Me.edTcomm.Location = New System.Drawing.Point(90, 174)
        Me.edTcomm.Name = "edTcomm"
        Me.edTcomm.NTSDbField = ""
        Me.edTcomm.NTSFormat = "0"
        Me.edTcomm.NTSForzaVisZoom = False
        Me.edTcomm.NTSOldValue = ""
        Me.edTcomm.Properties.Appearance.Options.UseTextOptions = True
        Me.edTcomm.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edTcomm.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edTcomm.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edTcomm.Properties.AutoHeight = False
        Me.edTcomm.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edTcomm.Properties.MaxLength = 65536
        Me.edTcomm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edTcomm.Size = New System.Drawing.Size(100, 20)
        Me.edTcomm.TabIndex = 141
        '
        'lbCliente
        '
        Me.lbCliente.AutoSize = True
        Me.lbCliente.BackColor = System.Drawing.Color.Transparent
        Me.lbCliente.Location = New System.Drawing.Point(8, 154)
        Me.lbCliente.Name = "lbCliente"
        Me.lbCliente.NTSDbField = ""
        Me.lbCliente.Size = New System.Drawing.Size(74, 13)
        Me.lbCliente.TabIndex = 140
        Me.lbCliente.Text = "Cliente comm."
        Me.lbCliente.Tooltip = ""
        Me.lbCliente.UseMnemonic = False
        '
        'edCliente
        '
        Me.edCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCliente.Location = New System.Drawing.Point(90, 151)
        Me.edCliente.Name = "edCliente"
        Me.edCliente.NTSDbField = ""
        Me.edCliente.NTSFormat = "0"
        Me.edCliente.NTSForzaVisZoom = False
        Me.edCliente.NTSOldValue = ""
        Me.edCliente.Properties.Appearance.Options.UseTextOptions = True
        Me.edCliente.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCliente.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCliente.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCliente.Properties.AutoHeight = False
        Me.edCliente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCliente.Properties.MaxLength = 65536
        Me.edCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCliente.Size = New System.Drawing.Size(100, 20)
        Me.edCliente.TabIndex = 139
        '
        'lbCommA
        '
        Me.lbCommA.AutoSize = True
        Me.lbCommA.BackColor = System.Drawing.Color.Transparent
        Me.lbCommA.Location = New System.Drawing.Point(8, 131)
        Me.lbCommA.Name = "lbCommA"
        Me.lbCommA.NTSDbField = ""
        Me.lbCommA.Size = New System.Drawing.Size(70, 13)
        Me.lbCommA.TabIndex = 138
        Me.lbCommA.Text = "A commessa:"
        Me.lbCommA.Tooltip = ""
        Me.lbCommA.UseMnemonic = False
        '
        'edCommA
        '
        Me.edCommA.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCommA.Location = New System.Drawing.Point(90, 128)
        Me.edCommA.Name = "edCommA"
        Me.edCommA.NTSDbField = ""
        Me.edCommA.NTSFormat = "0"
        Me.edCommA.NTSForzaVisZoom = False
        Me.edCommA.NTSOldValue = ""
        Me.edCommA.Properties.Appearance.Options.UseTextOptions = True
        Me.edCommA.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCommA.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCommA.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCommA.Properties.AutoHeight = False
        Me.edCommA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCommA.Properties.MaxLength = 65536
        Me.edCommA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCommA.Size = New System.Drawing.Size(100, 20)
        Me.edCommA.TabIndex = 137
        '
        'lbCommDa
        '
        Me.lbCommDa.AutoSize = True
        Me.lbCommDa.BackColor = System.Drawing.Color.Transparent
        Me.lbCommDa.Location = New System.Drawing.Point(8, 108)
        Me.lbCommDa.Name = "lbCommDa"
        Me.lbCommDa.NTSDbField = ""
        Me.lbCommDa.Size = New System.Drawing.Size(76, 13)
        Me.lbCommDa.TabIndex = 136
        Me.lbCommDa.Text = "Da commessa:"
        Me.lbCommDa.Tooltip = ""
        Me.lbCommDa.UseMnemonic = False
        '
        'edCommDa
        '
        Me.edCommDa.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCommDa.Location = New System.Drawing.Point(90, 105)
        Me.edCommDa.Name = "edCommDa"
        Me.edCommDa.NTSDbField = ""
        Me.edCommDa.NTSFormat = "0"
        Me.edCommDa.NTSForzaVisZoom = False
        Me.edCommDa.NTSOldValue = ""
        Me.edCommDa.Properties.Appearance.Options.UseTextOptions = True
        Me.edCommDa.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCommDa.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCommDa.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCommDa.Properties.AutoHeight = False
        Me.edCommDa.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edCommDa.Properties.MaxLength = 65536
        Me.edCommDa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCommDa.Size = New System.Drawing.Size(100, 20)
        Me.edCommDa.TabIndex = 3
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Location = New System.Drawing.Point(3, 526)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.NTSDbField = ""
        Me.lbStatus.Size = New System.Drawing.Size(46, 13)
        Me.lbStatus.TabIndex = 8
        Me.lbStatus.Text = "lbStatus"
        Me.lbStatus.Tooltip = ""
        Me.lbStatus.UseMnemonic = False
        '
        'FRM__STW4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(632, 543)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdProcedi)
        Me.Controls.Add(Me.lbDtelab)
        Me.Controls.Add(Me.edDtelab)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STW4"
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
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMain.ResumeLayout(False)
        Me.pnMain.PerformLayout()
        CType(Me.fmPost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmPost.ResumeLayout(False)
        Me.fmPost.PerformLayout()
        CType(Me.ckAltriRuoli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPostSoloRuolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edPostRuolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckModificaPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPubblicaPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmProtocollo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmProtocollo.ResumeLayout(False)
        Me.fmProtocollo.PerformLayout()
        CType(Me.edSerie.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edSerie1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNumero1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAnno1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProt2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProt1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProt0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmTipoPrevent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmTipoPrevent.ResumeLayout(False)
        Me.fmTipoPrevent.PerformLayout()
        CType(Me.opTipoprev2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opTipoprev1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opTipoprev0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmStatoCommessa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmStatoCommessa.ResumeLayout(False)
        Me.fmStatoCommessa.PerformLayout()
        CType(Me.ckStatoc4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatoc3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatoc2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatoc1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatoc0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmStatoPreventivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmStatoPreventivo.ResumeLayout(False)
        Me.fmStatoPreventivo.PerformLayout()
        CType(Me.ckStatop5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatop4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatop3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatop2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatop1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStatop0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edTcomm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCommA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCommDa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
