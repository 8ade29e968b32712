Imports SytaVan.CLDBASICTY
Imports SytaVan.CLDCOSTANTS
Imports System.Data.SqlClient

Partial Class FRM__STWO
    Inherits FRM__CHIL

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Overridable Sub InitializeComponent()
        Me.edDtelab = New SytaVan.NTSTextBoxData()
        Me.lbDtelab = New SytaVan.NTSLabel()
        Me.fmWord = New SytaVan.NTSGroupBox()
        Me.lbDescPerc = New SytaVan.NTSLabel()
        Me.ckModifWordAfter = New SytaVan.NTSCheckBox()
        Me.lbTipmodel = New SytaVan.NTSLabel()
        Me.edTipmodel = New SytaVan.NTSTextBoxNum()
        Me.lbTipmodelLabel = New SytaVan.NTSLabel()
        Me.cbTipofile = New SytaVan.NTSComboBox()
        Me.edFileout = New SytaVan.NTSTextBoxStr()
        Me.edModello = New SytaVan.NTSTextBoxStr()
        Me.lbModello = New SytaVan.NTSLabel()
        Me.fmSend = New SytaVan.NTSGroupBox()
        Me.edCodruolo = New SytaVan.NTSTextBoxStr()
        Me.lbCodRuolo = New SytaVan.NTSLabel()
        Me.lbDesruolo = New SytaVan.NTSLabel()
        Me.ckPec = New SytaVan.NTSCheckBox()
        Me.ckConvPdf = New SytaVan.NTSCheckBox()
        Me.cbSendTipo = New SytaVan.NTSComboBox()
        Me.ckConsentiMod = New SytaVan.NTSCheckBox()
        Me.ckAncheAgenti = New SytaVan.NTSCheckBox()
        Me.ckRicConferm = New SytaVan.NTSCheckBox()
        Me.edOggettoInvio = New SytaVan.NTSTextBoxStr()
        Me.lbOggettoInvio = New SytaVan.NTSLabel()
        Me.ckSend = New SytaVan.NTSCheckBox()
        Me.fmSpecifiche = New SytaVan.NTSGroupBox()
        Me.pnStscdx = New SytaVan.NTSPanel()
        Me.edStrProt = New SytaVan.NTSTextBoxStr()
        Me.edProtCost = New SytaVan.NTSTextBoxStr()
        Me.edProtProg = New SytaVan.NTSTextBoxNum()
        Me.opProtProgr = New SytaVan.NTSRadioButton()
        Me.opProtCostante = New SytaVan.NTSRadioButton()
        Me.lbProtocollo = New SytaVan.NTSLabel()
        Me.pnStscsx = New SytaVan.NTSPanel()
        Me.lbInteressi = New SytaVan.NTSLabel()
        Me.edPerc = New SytaVan.NTSTextBoxNum()
        Me.ckCalcInt = New SytaVan.NTSCheckBox()
        Me.edDataCalc = New SytaVan.NTSTextBoxData()
        Me.ckIncrSollec = New SytaVan.NTSCheckBox()
        Me.ckSolosollecito = New SytaVan.NTSCheckBox()
        Me.edSolosollec = New SytaVan.NTSTextBoxNum()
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
        Me.lbStatus = New SytaVan.NTSLabel()
        Me.cdSelectColor = New SytaVan.NTSColorDialog()
        Me.fdSelectFont = New SytaVan.NTSFontDialog()
        Me.cbInviaA = New SytaVan.NTSComboBox()
        Me.edInviaA = New SytaVan.NTSTextBoxStr()
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDtelab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmWord.SuspendLayout()
        CType(Me.ckModifWordAfter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edTipmodel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmSend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSend.SuspendLayout()
        CType(Me.edCodruolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmSpecifiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSpecifiche.SuspendLayout()
        CType(Me.pnStscdx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStscdx.SuspendLayout()
        CType(Me.edStrProt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edProtCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edProtProg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProtProgr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProtCostante.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnStscsx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStscsx.SuspendLayout()
        CType(Me.edPerc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckCalcInt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDataCalc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncrSollec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSolosollecito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edSolosollec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMain.SuspendLayout()
        CType(Me.fmPost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmPost.SuspendLayout()
        CType(Me.ckAltriRuoli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPostSoloRuolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edPostRuolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckModificaPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckPubblicaPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.edDtelab.TextData = New Date(1900, 1, 1, 0, 0, 0, 0)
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
        Me.fmWord.Controls.Add(Me.ckModifWordAfter)
        Me.fmWord.Controls.Add(Me.lbTipmodel)
        Me.fmWord.Controls.Add(Me.edTipmodel)
        Me.fmWord.Controls.Add(Me.lbTipmodelLabel)
        Me.fmWord.Controls.Add(Me.cbTipofile)
        Me.fmWord.Controls.Add(Me.edFileout)
        Me.fmWord.Controls.Add(Me.edModello)
        Me.fmWord.Controls.Add(Me.lbModello)
        Me.fmWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmWord.Location = New System.Drawing.Point(3, 3)
        Me.fmWord.Name = "fmWord"
        Me.fmWord.Size = New System.Drawing.Size(513, 126)
        Me.fmWord.TabIndex = 2
        Me.fmWord.Text = "Opzioni Word"
        '
        'lbDescPerc
        '
        Me.lbDescPerc.AutoSize = True
        Me.lbDescPerc.BackColor = System.Drawing.Color.Transparent
        Me.lbDescPerc.Location = New System.Drawing.Point(6, 45)
        Me.lbDescPerc.Name = "lbDescPerc"
        Me.lbDescPerc.NTSDbField = ""
        Me.lbDescPerc.Size = New System.Drawing.Size(104, 13)
        Me.lbDescPerc.TabIndex = 135
        Me.lbDescPerc.Text = "Inserire un percorso"
        Me.lbDescPerc.Tooltip = ""
        Me.lbDescPerc.UseMnemonic = False
        '
        'ckModifWordAfter
        '
        Me.ckModifWordAfter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckModifWordAfter.EditValue = True
        Me.ckModifWordAfter.Location = New System.Drawing.Point(5, 105)
        Me.ckModifWordAfter.Name = "ckModifWordAfter"
        Me.ckModifWordAfter.NTSCheckValue = "S"
        Me.ckModifWordAfter.NTSUnCheckValue = "N"
        Me.ckModifWordAfter.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckModifWordAfter.Properties.Appearance.Options.UseBackColor = True
        Me.ckModifWordAfter.Properties.AutoHeight = False
        Me.ckModifWordAfter.Properties.Caption = "C&onsenti di apportare modifiche al documento di Word creato"
        Me.ckModifWordAfter.Size = New System.Drawing.Size(363, 19)
        Me.ckModifWordAfter.TabIndex = 130
        '
        'lbTipmodel
        '
        Me.lbTipmodel.BackColor = System.Drawing.Color.Transparent
        Me.lbTipmodel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTipmodel.Location = New System.Drawing.Point(318, 84)
        Me.lbTipmodel.Name = "lbTipmodel"
        Me.lbTipmodel.NTSDbField = ""
        Me.lbTipmodel.Size = New System.Drawing.Size(185, 20)
        Me.lbTipmodel.TabIndex = 129
        Me.lbTipmodel.Tooltip = ""
        Me.lbTipmodel.UseMnemonic = False
        '
        'edTipmodel
        '
        Me.edTipmodel.Cursor = System.Windows.Forms.Cursors.Default
        Me.edTipmodel.EditValue = "0"
        Me.edTipmodel.Location = New System.Drawing.Point(253, 84)
        Me.edTipmodel.Name = "edTipmodel"
        Me.edTipmodel.NTSDbField = ""
        Me.edTipmodel.NTSFormat = "0"
        Me.edTipmodel.NTSForzaVisZoom = False
        Me.edTipmodel.NTSOldValue = ""
        Me.edTipmodel.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edTipmodel.Properties.Appearance.Options.UseBackColor = True
        Me.edTipmodel.Properties.Appearance.Options.UseTextOptions = True
        Me.edTipmodel.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edTipmodel.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edTipmodel.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edTipmodel.Properties.AutoHeight = False
        Me.edTipmodel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edTipmodel.Properties.MaxLength = 65536
        Me.edTipmodel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edTipmodel.Size = New System.Drawing.Size(59, 20)
        Me.edTipmodel.TabIndex = 127
        Me.edTipmodel.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edTipmodel.TextInt = 0
        '
        'lbTipmodelLabel
        '
        Me.lbTipmodelLabel.AutoSize = True
        Me.lbTipmodelLabel.BackColor = System.Drawing.Color.Transparent
        Me.lbTipmodelLabel.Location = New System.Drawing.Point(181, 87)
        Me.lbTipmodelLabel.Name = "lbTipmodelLabel"
        Me.lbTipmodelLabel.NTSDbField = ""
        Me.lbTipmodelLabel.Size = New System.Drawing.Size(66, 13)
        Me.lbTipmodelLabel.TabIndex = 128
        Me.lbTipmodelLabel.Text = "Tipo modello"
        Me.lbTipmodelLabel.Tooltip = ""
        Me.lbTipmodelLabel.UseMnemonic = False
        '
        'cbTipofile
        '
        Me.cbTipofile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTipofile.DataSource = Nothing
        Me.cbTipofile.DisplayMember = ""
        Me.cbTipofile.Location = New System.Drawing.Point(5, 61)
        Me.cbTipofile.Name = "cbTipofile"
        Me.cbTipofile.NTSDbField = ""
        Me.cbTipofile.Properties.AutoHeight = False
        Me.cbTipofile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTipofile.Properties.DropDownRows = 30
        Me.cbTipofile.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbTipofile.SelectedValue = ""
        Me.cbTipofile.Size = New System.Drawing.Size(173, 20)
        Me.cbTipofile.TabIndex = 5
        Me.cbTipofile.ValueMember = ""
        '
        'edFileout
        '
        Me.edFileout.Cursor = System.Windows.Forms.Cursors.Default
        Me.edFileout.Location = New System.Drawing.Point(184, 61)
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
        Me.edModello.Location = New System.Drawing.Point(184, 26)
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
        Me.lbModello.Location = New System.Drawing.Point(5, 29)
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
        Me.fmSend.Controls.Add(Me.edCodruolo)
        Me.fmSend.Controls.Add(Me.lbCodRuolo)
        Me.fmSend.Controls.Add(Me.lbDesruolo)
        Me.fmSend.Controls.Add(Me.ckPec)
        Me.fmSend.Controls.Add(Me.ckConvPdf)
        Me.fmSend.Controls.Add(Me.cbSendTipo)
        Me.fmSend.Controls.Add(Me.ckConsentiMod)
        Me.fmSend.Controls.Add(Me.ckAncheAgenti)
        Me.fmSend.Controls.Add(Me.ckRicConferm)
        Me.fmSend.Controls.Add(Me.edOggettoInvio)
        Me.fmSend.Controls.Add(Me.lbOggettoInvio)
        Me.fmSend.Controls.Add(Me.ckSend)
        Me.fmSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSend.Location = New System.Drawing.Point(3, 130)
        Me.fmSend.Name = "fmSend"
        Me.fmSend.Size = New System.Drawing.Size(513, 167)
        Me.fmSend.TabIndex = 3
        Me.fmSend.Text = "Invio automatico"
        '
        'edCodruolo
        '
        Me.edCodruolo.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCodruolo.Location = New System.Drawing.Point(107, 122)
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
        Me.edCodruolo.TabIndex = 166
        Me.edCodruolo.TextStr = ""
        '
        'lbCodRuolo
        '
        Me.lbCodRuolo.AutoSize = True
        Me.lbCodRuolo.BackColor = System.Drawing.Color.Transparent
        Me.lbCodRuolo.Location = New System.Drawing.Point(6, 125)
        Me.lbCodRuolo.Name = "lbCodRuolo"
        Me.lbCodRuolo.NTSDbField = ""
        Me.lbCodRuolo.Size = New System.Drawing.Size(82, 13)
        Me.lbCodRuolo.TabIndex = 165
        Me.lbCodRuolo.Text = "Ruolo aziendale"
        Me.lbCodRuolo.Tooltip = ""
        Me.lbCodRuolo.UseMnemonic = False
        '
        'lbDesruolo
        '
        Me.lbDesruolo.BackColor = System.Drawing.Color.Transparent
        Me.lbDesruolo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbDesruolo.Location = New System.Drawing.Point(190, 122)
        Me.lbDesruolo.Name = "lbDesruolo"
        Me.lbDesruolo.NTSDbField = ""
        Me.lbDesruolo.Size = New System.Drawing.Size(313, 20)
        Me.lbDesruolo.TabIndex = 164
        Me.lbDesruolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbDesruolo.Tooltip = ""
        Me.lbDesruolo.UseMnemonic = False
        '
        'ckPec
        '
        Me.ckPec.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckPec.Enabled = False
        Me.ckPec.Location = New System.Drawing.Point(182, 1)
        Me.ckPec.Name = "ckPec"
        Me.ckPec.NTSCheckValue = "S"
        Me.ckPec.NTSUnCheckValue = "N"
        Me.ckPec.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckPec.Properties.Appearance.Options.UseBackColor = True
        Me.ckPec.Properties.AutoHeight = False
        Me.ckPec.Properties.Caption = "Invia tramite PEC: "
        Me.ckPec.Size = New System.Drawing.Size(319, 19)
        Me.ckPec.TabIndex = 154
        Me.ckPec.Visible = False
        '
        'ckConvPdf
        '
        Me.ckConvPdf.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConvPdf.Location = New System.Drawing.Point(5, 85)
        Me.ckConvPdf.Name = "ckConvPdf"
        Me.ckConvPdf.NTSCheckValue = "S"
        Me.ckConvPdf.NTSUnCheckValue = "N"
        Me.ckConvPdf.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConvPdf.Properties.Appearance.Options.UseBackColor = True
        Me.ckConvPdf.Properties.AutoHeight = False
        Me.ckConvPdf.Properties.Caption = "E-mail: Converti allegati Doc/Docx/Odt in PDF (Da office 2007)"
        Me.ckConvPdf.Size = New System.Drawing.Size(319, 19)
        Me.ckConvPdf.TabIndex = 147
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
        'ckConsentiMod
        '
        Me.ckConsentiMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConsentiMod.Location = New System.Drawing.Point(265, 67)
        Me.ckConsentiMod.Name = "ckConsentiMod"
        Me.ckConsentiMod.NTSCheckValue = "S"
        Me.ckConsentiMod.NTSUnCheckValue = "N"
        Me.ckConsentiMod.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConsentiMod.Properties.Appearance.Options.UseBackColor = True
        Me.ckConsentiMod.Properties.AutoHeight = False
        Me.ckConsentiMod.Properties.Caption = "Consenti di modificare la mail prima del invio"
        Me.ckConsentiMod.Size = New System.Drawing.Size(243, 19)
        Me.ckConsentiMod.TabIndex = 144
        '
        'ckAncheAgenti
        '
        Me.ckAncheAgenti.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAncheAgenti.Location = New System.Drawing.Point(5, 103)
        Me.ckAncheAgenti.Name = "ckAncheAgenti"
        Me.ckAncheAgenti.NTSCheckValue = "S"
        Me.ckAncheAgenti.NTSUnCheckValue = "N"
        Me.ckAncheAgenti.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckAncheAgenti.Properties.Appearance.Options.UseBackColor = True
        Me.ckAncheAgenti.Properties.AutoHeight = False
        Me.ckAncheAgenti.Properties.Caption = "In&via anche agli agenti per conoscenza"
        Me.ckAncheAgenti.Size = New System.Drawing.Size(223, 19)
        Me.ckAncheAgenti.TabIndex = 138
        '
        'ckRicConferm
        '
        Me.ckRicConferm.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckRicConferm.Location = New System.Drawing.Point(5, 67)
        Me.ckRicConferm.Name = "ckRicConferm"
        Me.ckRicConferm.NTSCheckValue = "S"
        Me.ckRicConferm.NTSUnCheckValue = "N"
        Me.ckRicConferm.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckRicConferm.Properties.Appearance.Options.UseBackColor = True
        Me.ckRicConferm.Properties.AutoHeight = False
        Me.ckRicConferm.Properties.Caption = "Richi&edi notifica lettura (solo per ‘E-mail Internet’)"
        Me.ckRicConferm.Size = New System.Drawing.Size(263, 19)
        Me.ckRicConferm.TabIndex = 136
        '
        'edOggettoInvio
        '
        Me.edOggettoInvio.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOggettoInvio.Location = New System.Drawing.Point(184, 45)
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
        Me.lbOggettoInvio.Location = New System.Drawing.Point(6, 48)
        Me.lbOggettoInvio.Name = "lbOggettoInvio"
        Me.lbOggettoInvio.NTSDbField = ""
        Me.lbOggettoInvio.Size = New System.Drawing.Size(72, 13)
        Me.lbOggettoInvio.TabIndex = 134
        Me.lbOggettoInvio.Text = "Oggetto invio"
        Me.lbOggettoInvio.Tooltip = ""
        Me.lbOggettoInvio.UseMnemonic = False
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
        Me.ckSend.Size = New System.Drawing.Size(185, 19)
        Me.ckSend.TabIndex = 131
        '
        'fmSpecifiche
        '
        Me.fmSpecifiche.AllowDrop = True
        Me.fmSpecifiche.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fmSpecifiche.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmSpecifiche.Appearance.Options.UseBackColor = True
        Me.fmSpecifiche.Controls.Add(Me.pnStscdx)
        Me.fmSpecifiche.Controls.Add(Me.pnStscsx)
        Me.fmSpecifiche.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSpecifiche.Location = New System.Drawing.Point(3, 415)
        Me.fmSpecifiche.Name = "fmSpecifiche"
        Me.fmSpecifiche.Size = New System.Drawing.Size(513, 112)
        Me.fmSpecifiche.TabIndex = 4
        Me.fmSpecifiche.Text = "Opzioni specifiche programma"
        '
        'pnStscdx
        '
        Me.pnStscdx.AllowDrop = True
        Me.pnStscdx.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnStscdx.Appearance.Options.UseBackColor = True
        Me.pnStscdx.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnStscdx.Controls.Add(Me.edStrProt)
        Me.pnStscdx.Controls.Add(Me.edProtCost)
        Me.pnStscdx.Controls.Add(Me.edProtProg)
        Me.pnStscdx.Controls.Add(Me.opProtProgr)
        Me.pnStscdx.Controls.Add(Me.opProtCostante)
        Me.pnStscdx.Controls.Add(Me.lbProtocollo)
        Me.pnStscdx.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnStscdx.Location = New System.Drawing.Point(307, 22)
        Me.pnStscdx.Name = "pnStscdx"
        Me.pnStscdx.NTSActiveTrasparency = True
        Me.pnStscdx.Size = New System.Drawing.Size(201, 87)
        Me.pnStscdx.TabIndex = 9
        Me.pnStscdx.Text = "NtsPanel2"
        '
        'edStrProt
        '
        Me.edStrProt.Cursor = System.Windows.Forms.Cursors.Default
        Me.edStrProt.Location = New System.Drawing.Point(158, 51)
        Me.edStrProt.Name = "edStrProt"
        Me.edStrProt.NTSDbField = ""
        Me.edStrProt.NTSForzaVisZoom = False
        Me.edStrProt.NTSOldValue = ""
        Me.edStrProt.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edStrProt.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edStrProt.Properties.AutoHeight = False
        Me.edStrProt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edStrProt.Properties.MaxLength = 65536
        Me.edStrProt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edStrProt.Size = New System.Drawing.Size(38, 20)
        Me.edStrProt.TabIndex = 139
        Me.edStrProt.TextStr = ""
        '
        'edProtCost
        '
        Me.edProtCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.edProtCost.EditValue = "1"
        Me.edProtCost.Location = New System.Drawing.Point(97, 27)
        Me.edProtCost.Name = "edProtCost"
        Me.edProtCost.NTSDbField = ""
        Me.edProtCost.NTSForzaVisZoom = False
        Me.edProtCost.NTSOldValue = "1"
        Me.edProtCost.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edProtCost.Properties.Appearance.Options.UseBackColor = True
        Me.edProtCost.Properties.Appearance.Options.UseTextOptions = True
        Me.edProtCost.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edProtCost.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edProtCost.Properties.AutoHeight = False
        Me.edProtCost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edProtCost.Properties.MaxLength = 65536
        Me.edProtCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edProtCost.Size = New System.Drawing.Size(55, 20)
        Me.edProtCost.TabIndex = 144
        Me.edProtCost.TextStr = "1"
        '
        'edProtProg
        '
        Me.edProtProg.Cursor = System.Windows.Forms.Cursors.Default
        Me.edProtProg.EditValue = "1"
        Me.edProtProg.Location = New System.Drawing.Point(97, 51)
        Me.edProtProg.Name = "edProtProg"
        Me.edProtProg.NTSDbField = ""
        Me.edProtProg.NTSFormat = "0"
        Me.edProtProg.NTSForzaVisZoom = False
        Me.edProtProg.NTSOldValue = "1"
        Me.edProtProg.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edProtProg.Properties.Appearance.Options.UseBackColor = True
        Me.edProtProg.Properties.Appearance.Options.UseTextOptions = True
        Me.edProtProg.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edProtProg.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edProtProg.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edProtProg.Properties.AutoHeight = False
        Me.edProtProg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edProtProg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edProtProg.Size = New System.Drawing.Size(55, 20)
        Me.edProtProg.TabIndex = 143
        Me.edProtProg.TextDec = New Decimal(New Integer() {1, 0, 0, 0})
        Me.edProtProg.TextInt = 1
        '
        'opProtProgr
        '
        Me.opProtProgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProtProgr.Location = New System.Drawing.Point(0, 51)
        Me.opProtProgr.Name = "opProtProgr"
        Me.opProtProgr.NTSCheckValue = "S"
        Me.opProtProgr.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProtProgr.Properties.Appearance.Options.UseBackColor = True
        Me.opProtProgr.Properties.AutoHeight = False
        Me.opProtProgr.Properties.Caption = "Progressivo da"
        Me.opProtProgr.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.opProtProgr.Size = New System.Drawing.Size(100, 19)
        Me.opProtProgr.TabIndex = 137
        '
        'opProtCostante
        '
        Me.opProtCostante.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProtCostante.EditValue = True
        Me.opProtCostante.Location = New System.Drawing.Point(0, 29)
        Me.opProtCostante.Name = "opProtCostante"
        Me.opProtCostante.NTSCheckValue = "S"
        Me.opProtCostante.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProtCostante.Properties.Appearance.Options.UseBackColor = True
        Me.opProtCostante.Properties.AutoHeight = False
        Me.opProtCostante.Properties.Caption = "Costante"
        Me.opProtCostante.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.opProtCostante.Size = New System.Drawing.Size(91, 19)
        Me.opProtCostante.TabIndex = 136
        '
        'lbProtocollo
        '
        Me.lbProtocollo.AutoSize = True
        Me.lbProtocollo.BackColor = System.Drawing.Color.Transparent
        Me.lbProtocollo.Location = New System.Drawing.Point(3, 5)
        Me.lbProtocollo.Name = "lbProtocollo"
        Me.lbProtocollo.NTSDbField = ""
        Me.lbProtocollo.Size = New System.Drawing.Size(58, 13)
        Me.lbProtocollo.TabIndex = 135
        Me.lbProtocollo.Text = "Protocollo:"
        Me.lbProtocollo.Tooltip = ""
        Me.lbProtocollo.UseMnemonic = False
        '
        'pnStscsx
        '
        Me.pnStscsx.AllowDrop = True
        Me.pnStscsx.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnStscsx.Appearance.Options.UseBackColor = True
        Me.pnStscsx.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnStscsx.Controls.Add(Me.lbInteressi)
        Me.pnStscsx.Controls.Add(Me.edPerc)
        Me.pnStscsx.Controls.Add(Me.ckCalcInt)
        Me.pnStscsx.Controls.Add(Me.edDataCalc)
        Me.pnStscsx.Controls.Add(Me.ckIncrSollec)
        Me.pnStscsx.Controls.Add(Me.ckSolosollecito)
        Me.pnStscsx.Controls.Add(Me.edSolosollec)
        Me.pnStscsx.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnStscsx.Location = New System.Drawing.Point(5, 21)
        Me.pnStscsx.Name = "pnStscsx"
        Me.pnStscsx.NTSActiveTrasparency = True
        Me.pnStscsx.Size = New System.Drawing.Size(269, 88)
        Me.pnStscsx.TabIndex = 8
        Me.pnStscsx.Text = "NtsPanel1"
        '
        'lbInteressi
        '
        Me.lbInteressi.AutoSize = True
        Me.lbInteressi.BackColor = System.Drawing.Color.Transparent
        Me.lbInteressi.Location = New System.Drawing.Point(19, 27)
        Me.lbInteressi.Name = "lbInteressi"
        Me.lbInteressi.NTSDbField = ""
        Me.lbInteressi.Size = New System.Drawing.Size(121, 13)
        Me.lbInteressi.TabIndex = 9
        Me.lbInteressi.Text = "Applica la % d'interesse"
        Me.lbInteressi.Tooltip = ""
        Me.lbInteressi.UseMnemonic = False
        '
        'edPerc
        '
        Me.edPerc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edPerc.EditValue = "0"
        Me.edPerc.Location = New System.Drawing.Point(179, 24)
        Me.edPerc.Name = "edPerc"
        Me.edPerc.NTSDbField = ""
        Me.edPerc.NTSFormat = "0"
        Me.edPerc.NTSForzaVisZoom = False
        Me.edPerc.NTSOldValue = ""
        Me.edPerc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edPerc.Properties.Appearance.Options.UseBackColor = True
        Me.edPerc.Properties.Appearance.Options.UseTextOptions = True
        Me.edPerc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edPerc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edPerc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edPerc.Properties.AutoHeight = False
        Me.edPerc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edPerc.Properties.MaxLength = 65536
        Me.edPerc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edPerc.Size = New System.Drawing.Size(83, 20)
        Me.edPerc.TabIndex = 145
        Me.edPerc.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edPerc.TextInt = 0
        '
        'ckCalcInt
        '
        Me.ckCalcInt.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckCalcInt.Location = New System.Drawing.Point(3, 3)
        Me.ckCalcInt.Name = "ckCalcInt"
        Me.ckCalcInt.NTSCheckValue = "S"
        Me.ckCalcInt.NTSUnCheckValue = "N"
        Me.ckCalcInt.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckCalcInt.Properties.Appearance.Options.UseBackColor = True
        Me.ckCalcInt.Properties.AutoHeight = False
        Me.ckCalcInt.Properties.Caption = "Calcola interessi fi&no al "
        Me.ckCalcInt.Size = New System.Drawing.Size(170, 19)
        Me.ckCalcInt.TabIndex = 139
        '
        'edDataCalc
        '
        Me.edDataCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDataCalc.EditValue = "01/01/1900"
        Me.edDataCalc.Location = New System.Drawing.Point(179, 2)
        Me.edDataCalc.Name = "edDataCalc"
        Me.edDataCalc.NTSDbField = ""
        Me.edDataCalc.NTSForzaVisZoom = False
        Me.edDataCalc.NTSOldValue = "09/07/2006"
        Me.edDataCalc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDataCalc.Properties.Appearance.Options.UseBackColor = True
        Me.edDataCalc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDataCalc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDataCalc.Properties.AutoHeight = False
        Me.edDataCalc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDataCalc.Properties.MaxLength = 65536
        Me.edDataCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDataCalc.Size = New System.Drawing.Size(83, 20)
        Me.edDataCalc.TabIndex = 140
        Me.edDataCalc.TextData = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'ckIncrSollec
        '
        Me.ckIncrSollec.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckIncrSollec.Location = New System.Drawing.Point(3, 67)
        Me.ckIncrSollec.Name = "ckIncrSollec"
        Me.ckIncrSollec.NTSCheckValue = "S"
        Me.ckIncrSollec.NTSUnCheckValue = "N"
        Me.ckIncrSollec.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckIncrSollec.Properties.Appearance.Options.UseBackColor = True
        Me.ckIncrSollec.Properties.AutoHeight = False
        Me.ckIncrSollec.Properties.Caption = "Incr&ementa il numero di solleciti"
        Me.ckIncrSollec.Size = New System.Drawing.Size(197, 19)
        Me.ckIncrSollec.TabIndex = 143
        '
        'ckSolosollecito
        '
        Me.ckSolosollecito.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSolosollecito.Location = New System.Drawing.Point(3, 47)
        Me.ckSolosollecito.Name = "ckSolosollecito"
        Me.ckSolosollecito.NTSCheckValue = "S"
        Me.ckSolosollecito.NTSUnCheckValue = "N"
        Me.ckSolosollecito.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSolosollecito.Properties.Appearance.Options.UseBackColor = True
        Me.ckSolosollecito.Properties.AutoHeight = False
        Me.ckSolosollecito.Properties.Caption = "Stampa solo so&llecito num."
        Me.ckSolosollecito.Size = New System.Drawing.Size(170, 19)
        Me.ckSolosollecito.TabIndex = 141
        '
        'edSolosollec
        '
        Me.edSolosollec.Cursor = System.Windows.Forms.Cursors.Default
        Me.edSolosollec.EditValue = "0"
        Me.edSolosollec.Location = New System.Drawing.Point(179, 46)
        Me.edSolosollec.Name = "edSolosollec"
        Me.edSolosollec.NTSDbField = ""
        Me.edSolosollec.NTSFormat = "0"
        Me.edSolosollec.NTSForzaVisZoom = False
        Me.edSolosollec.NTSOldValue = ""
        Me.edSolosollec.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edSolosollec.Properties.Appearance.Options.UseBackColor = True
        Me.edSolosollec.Properties.Appearance.Options.UseTextOptions = True
        Me.edSolosollec.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edSolosollec.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edSolosollec.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edSolosollec.Properties.AutoHeight = False
        Me.edSolosollec.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edSolosollec.Properties.MaxLength = 65536
        Me.edSolosollec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSolosollec.Size = New System.Drawing.Size(83, 20)
        Me.edSolosollec.TabIndex = 142
        Me.edSolosollec.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edSolosollec.TextInt = 0
        '
        'cmdProcedi
        '
        Me.cmdProcedi.ImageText = ""
        Me.cmdProcedi.Location = New System.Drawing.Point(532, 28)
        Me.cmdProcedi.Name = "cmdProcedi"
        Me.cmdProcedi.NTSContextMenu = Nothing
        Me.cmdProcedi.Size = New System.Drawing.Size(85, 24)
        Me.cmdProcedi.TabIndex = 5
        Me.cmdProcedi.Text = "&Procedi"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(532, 57)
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
        Me.pnMain.Controls.Add(Me.fmWord)
        Me.pnMain.Controls.Add(Me.fmSend)
        Me.pnMain.Controls.Add(Me.fmSpecifiche)
        Me.pnMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMain.Location = New System.Drawing.Point(3, 24)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.NTSActiveTrasparency = True
        Me.pnMain.Size = New System.Drawing.Size(523, 527)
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
        Me.fmPost.Location = New System.Drawing.Point(3, 298)
        Me.fmPost.Name = "fmPost"
        Me.fmPost.Size = New System.Drawing.Size(513, 116)
        Me.fmPost.TabIndex = 143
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
        Me.edPostRuolo.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.edPostRuolo.TextStr = ""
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
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Location = New System.Drawing.Point(6, 554)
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
        Me.cbInviaA.Location = New System.Drawing.Point(8, 144)
        Me.cbInviaA.Name = "cbInviaA"
        Me.cbInviaA.NTSDbField = ""
        Me.cbInviaA.Properties.AutoHeight = False
        Me.cbInviaA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbInviaA.Properties.DropDownRows = 30
        Me.cbInviaA.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbInviaA.SelectedValue = ""
        Me.cbInviaA.Size = New System.Drawing.Size(96, 20)
        Me.cbInviaA.TabIndex = 168
        Me.cbInviaA.ValueMember = ""
        '
        'edInviaA
        '
        Me.edInviaA.Location = New System.Drawing.Point(107, 144)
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
        Me.edInviaA.Size = New System.Drawing.Size(396, 20)
        Me.edInviaA.TabIndex = 167
        Me.edInviaA.TextStr = ""
        '
        'FRM__STWO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(629, 571)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdProcedi)
        Me.Controls.Add(Me.lbDtelab)
        Me.Controls.Add(Me.edDtelab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STWO"
        Me.Text = "STAMPA SU MICROSOFT WORD"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDtelab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmWord.ResumeLayout(False)
        Me.fmWord.PerformLayout()
        CType(Me.ckModifWordAfter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edTipmodel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmSend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSend.ResumeLayout(False)
        Me.fmSend.PerformLayout()
        CType(Me.edCodruolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmSpecifiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSpecifiche.ResumeLayout(False)
        CType(Me.pnStscdx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStscdx.ResumeLayout(False)
        Me.pnStscdx.PerformLayout()
        CType(Me.edStrProt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edProtCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edProtProg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProtProgr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProtCostante.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnStscsx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStscsx.ResumeLayout(False)
        Me.pnStscsx.PerformLayout()
        CType(Me.edPerc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckCalcInt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDataCalc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncrSollec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSolosollecito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edSolosollec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMain.ResumeLayout(False)
        CType(Me.fmPost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmPost.ResumeLayout(False)
        Me.fmPost.PerformLayout()
        CType(Me.ckAltriRuoli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPostSoloRuolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edPostRuolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckModificaPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckPubblicaPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbInviaA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edInviaA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
