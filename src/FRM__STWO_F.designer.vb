Partial Class FRM__STWO_F
    Inherits SytaVan.FRM__CHIL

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

    Public WithEvents FolderBrowserDialog1 As NTSFolderBrowserDialog
    Public WithEvents lbDescPerc As NTSLabel
    Public WithEvents ckConsentiMod As NTSCheckBox
    Public WithEvents ckConvPdf As NTSCheckBox
    Public WithEvents cdSelectColor As NTSColorDialog
    Public WithEvents fdSelectFont As NTSFontDialog
    Public WithEvents edDtelab As NTSTextBoxData
    Public WithEvents lbDtelab As NTSLabel
    Public WithEvents fmWord As NTSGroupBox
    Public WithEvents fmSend As NTSGroupBox
    Public WithEvents fmSpecifiche As NTSGroupBox
    Public WithEvents cmdProcedi As NTSButton
    Public WithEvents cmdAnnulla As NTSButton
    Public WithEvents edModello As NTSTextBoxStr
    Public WithEvents lbModello As NTSLabel
    Public WithEvents cbTipofile As NTSComboBox
    Public WithEvents edFileout As NTSTextBoxStr
    Public WithEvents edTipmodel As NTSTextBoxNum
    Public WithEvents lbTipmodelLabel As NTSLabel
    Public WithEvents lbTipmodel As NTSLabel
    Public WithEvents ckModifWordAfter As NTSCheckBox
    Public WithEvents ckSend As NTSCheckBox
    Public WithEvents cbSendTipo As NTSComboBox
    Public WithEvents edOggettoInvio As NTSTextBoxStr
    Public WithEvents lbOggettoInvio As NTSLabel
    Public WithEvents ckAncheAgenti As NTSCheckBox
    Public WithEvents ckRicConferm As NTSCheckBox
    Public WithEvents ckCalcInt As NTSCheckBox
    Public WithEvents edDataCalc As NTSTextBoxData
    Public WithEvents ckIncrSollec As NTSCheckBox
    Public WithEvents edSolosollec As NTSTextBoxNum
    Public WithEvents ckSolosollecito As NTSCheckBox
    Public WithEvents edPerc As NTSTextBoxNum
    Public WithEvents pnMain As NTSPanel
    Public WithEvents OpenFileDialog1 As NTSOpenFileDialog = New NTSOpenFileDialog
    Public WithEvents lbStatus As NTSLabel
    Public WithEvents lbInteressi As NTSLabel

    Public Overridable Sub InitializeComponent()
        Me.edDtelab = New SytaVan.NTSTextBoxData
        Me.lbDtelab = New SytaVan.NTSLabel
        Me.fmWord = New SytaVan.NTSGroupBox
        Me.lbDescPerc = New SytaVan.NTSLabel
        Me.ckModifWordAfter = New SytaVan.NTSCheckBox
        Me.lbTipmodel = New SytaVan.NTSLabel
        Me.edTipmodel = New SytaVan.NTSTextBoxNum
        Me.lbTipmodelLabel = New SytaVan.NTSLabel
        Me.cbTipofile = New SytaVan.NTSComboBox
        Me.edFileout = New SytaVan.NTSTextBoxStr
        Me.edModello = New SytaVan.NTSTextBoxStr
        Me.lbModello = New SytaVan.NTSLabel
        Me.fmSend = New SytaVan.NTSGroupBox
        Me.ckConvPdf = New SytaVan.NTSCheckBox
        Me.cbSendTipo = New SytaVan.NTSComboBox
        Me.ckConsentiMod = New SytaVan.NTSCheckBox
        Me.ckAncheAgenti = New SytaVan.NTSCheckBox
        Me.ckRicConferm = New SytaVan.NTSCheckBox
        Me.edOggettoInvio = New SytaVan.NTSTextBoxStr
        Me.lbOggettoInvio = New SytaVan.NTSLabel
        Me.ckSend = New SytaVan.NTSCheckBox
        Me.fmSpecifiche = New SytaVan.NTSGroupBox
        Me.lbInteressi = New SytaVan.NTSLabel
        Me.edPerc = New SytaVan.NTSTextBoxNum
        Me.ckCalcInt = New SytaVan.NTSCheckBox
        Me.edDataCalc = New SytaVan.NTSTextBoxData
        Me.ckIncrSollec = New SytaVan.NTSCheckBox
        Me.ckSolosollecito = New SytaVan.NTSCheckBox
        Me.edSolosollec = New SytaVan.NTSTextBoxNum
        Me.cmdProcedi = New SytaVan.NTSButton
        Me.cmdAnnulla = New SytaVan.NTSButton
        Me.pnMain = New SytaVan.NTSPanel
        Me.OpenFileDialog1 = New SytaVan.NTSOpenFileDialog
        Me.lbStatus = New SytaVan.NTSLabel
        Me.FolderBrowserDialog1 = New SytaVan.NTSFolderBrowserDialog
        Me.cdSelectColor = New SytaVan.NTSColorDialog
        Me.fdSelectFont = New SytaVan.NTSFontDialog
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
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmSpecifiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSpecifiche.SuspendLayout()
        CType(Me.edPerc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckCalcInt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDataCalc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncrSollec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSolosollecito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edSolosollec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMain.SuspendLayout()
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
        Me.edDtelab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.edDtelab.EditValue = "01/01/1900"
        Me.edDtelab.Location = New System.Drawing.Point(419, 5)
        Me.edDtelab.Name = "edDtelab"
        Me.edDtelab.NTSDbField = ""
        Me.edDtelab.NTSForzaVisZoom = False
        Me.edDtelab.NTSOldValue = ""
        Me.edDtelab.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDtelab.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDtelab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDtelab.Properties.MaxLength = 65536
        Me.edDtelab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDtelab.Size = New System.Drawing.Size(90, 20)
        Me.edDtelab.TabIndex = 0
        '
        'lbDtelab
        '
        Me.lbDtelab.AutoSize = True
        Me.lbDtelab.BackColor = System.Drawing.Color.Transparent
        Me.lbDtelab.Location = New System.Drawing.Point(319, 9)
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
        Me.fmWord.Size = New System.Drawing.Size(513, 122)
        Me.fmWord.TabIndex = 2
        Me.fmWord.Text = "Opzioni Word"
        '
        'lbDescPerc
        '
        Me.lbDescPerc.AutoSize = True
        Me.lbDescPerc.BackColor = System.Drawing.Color.Transparent
        Me.lbDescPerc.Location = New System.Drawing.Point(5, 40)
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
        Me.ckModifWordAfter.Location = New System.Drawing.Point(5, 100)
        Me.ckModifWordAfter.Name = "ckModifWordAfter"
        Me.ckModifWordAfter.NTSCheckValue = "S"
        Me.ckModifWordAfter.NTSUnCheckValue = "N"
        Me.ckModifWordAfter.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckModifWordAfter.Properties.Appearance.Options.UseBackColor = True
        Me.ckModifWordAfter.Properties.Caption = "C&onsenti di apportare modifiche al documento di Word creato"
        Me.ckModifWordAfter.Size = New System.Drawing.Size(335, 19)
        Me.ckModifWordAfter.TabIndex = 130
        '
        'lbTipmodel
        '
        Me.lbTipmodel.BackColor = System.Drawing.Color.Transparent
        Me.lbTipmodel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTipmodel.Location = New System.Drawing.Point(249, 78)
        Me.lbTipmodel.Name = "lbTipmodel"
        Me.lbTipmodel.NTSDbField = ""
        Me.lbTipmodel.Size = New System.Drawing.Size(254, 20)
        Me.lbTipmodel.TabIndex = 129
        Me.lbTipmodel.Tooltip = ""
        Me.lbTipmodel.UseMnemonic = False
        '
        'edTipmodel
        '
        Me.edTipmodel.Cursor = System.Windows.Forms.Cursors.Default
        Me.edTipmodel.EditValue = "0"
        Me.edTipmodel.Location = New System.Drawing.Point(184, 78)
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
        Me.edTipmodel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edTipmodel.Properties.MaxLength = 65536
        Me.edTipmodel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edTipmodel.Size = New System.Drawing.Size(59, 20)
        Me.edTipmodel.TabIndex = 127
        '
        'lbTipmodelLabel
        '
        Me.lbTipmodelLabel.AutoSize = True
        Me.lbTipmodelLabel.BackColor = System.Drawing.Color.Transparent
        Me.lbTipmodelLabel.Location = New System.Drawing.Point(112, 81)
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
        Me.cbTipofile.Location = New System.Drawing.Point(5, 56)
        Me.cbTipofile.Name = "cbTipofile"
        Me.cbTipofile.NTSDbField = ""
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
        Me.edFileout.Location = New System.Drawing.Point(184, 56)
        Me.edFileout.Name = "edFileout"
        Me.edFileout.NTSDbField = ""
        Me.edFileout.NTSForzaVisZoom = False
        Me.edFileout.NTSOldValue = ""
        Me.edFileout.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edFileout.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edFileout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edFileout.Properties.MaxLength = 65536
        Me.edFileout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edFileout.Size = New System.Drawing.Size(319, 20)
        Me.edFileout.TabIndex = 3
        '
        'edModello
        '
        Me.edModello.Cursor = System.Windows.Forms.Cursors.Default
        Me.edModello.Location = New System.Drawing.Point(184, 22)
        Me.edModello.Name = "edModello"
        Me.edModello.NTSDbField = ""
        Me.edModello.NTSForzaVisZoom = False
        Me.edModello.NTSOldValue = ""
        Me.edModello.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edModello.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edModello.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edModello.Properties.MaxLength = 65536
        Me.edModello.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edModello.Size = New System.Drawing.Size(319, 20)
        Me.edModello.TabIndex = 1
        '
        'lbModello
        '
        Me.lbModello.AutoSize = True
        Me.lbModello.BackColor = System.Drawing.Color.Transparent
        Me.lbModello.Location = New System.Drawing.Point(5, 25)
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
        Me.fmSend.Controls.Add(Me.ckConvPdf)
        Me.fmSend.Controls.Add(Me.cbSendTipo)
        Me.fmSend.Controls.Add(Me.ckConsentiMod)
        Me.fmSend.Controls.Add(Me.ckAncheAgenti)
        Me.fmSend.Controls.Add(Me.ckRicConferm)
        Me.fmSend.Controls.Add(Me.edOggettoInvio)
        Me.fmSend.Controls.Add(Me.lbOggettoInvio)
        Me.fmSend.Controls.Add(Me.ckSend)
        Me.fmSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSend.Location = New System.Drawing.Point(3, 129)
        Me.fmSend.Name = "fmSend"
        Me.fmSend.Size = New System.Drawing.Size(513, 146)
        Me.fmSend.TabIndex = 3
        Me.fmSend.Text = "Invio automatico"
        '
        'ckConvPdf
        '
        Me.ckConvPdf.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConvPdf.Location = New System.Drawing.Point(5, 126)
        Me.ckConvPdf.Name = "ckConvPdf"
        Me.ckConvPdf.NTSCheckValue = "S"
        Me.ckConvPdf.NTSUnCheckValue = "N"
        Me.ckConvPdf.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConvPdf.Properties.Appearance.Options.UseBackColor = True
        Me.ckConvPdf.Properties.Caption = "E-mail: Converti allegati Doc/Docx/Odt in PDF (Da office 2007)"
        Me.ckConvPdf.Size = New System.Drawing.Size(319, 19)
        Me.ckConvPdf.TabIndex = 147
        '
        'cbSendTipo
        '
        Me.cbSendTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSendTipo.DataSource = Nothing
        Me.cbSendTipo.DisplayMember = ""
        Me.cbSendTipo.Location = New System.Drawing.Point(184, 22)
        Me.cbSendTipo.Name = "cbSendTipo"
        Me.cbSendTipo.NTSDbField = ""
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
        Me.ckConsentiMod.Location = New System.Drawing.Point(5, 106)
        Me.ckConsentiMod.Name = "ckConsentiMod"
        Me.ckConsentiMod.NTSCheckValue = "S"
        Me.ckConsentiMod.NTSUnCheckValue = "N"
        Me.ckConsentiMod.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConsentiMod.Properties.Appearance.Options.UseBackColor = True
        Me.ckConsentiMod.Properties.Caption = "Consenti di modificare o integrare la mail prima del invio"
        Me.ckConsentiMod.Size = New System.Drawing.Size(306, 19)
        Me.ckConsentiMod.TabIndex = 144
        '
        'ckAncheAgenti
        '
        Me.ckAncheAgenti.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckAncheAgenti.Location = New System.Drawing.Point(5, 86)
        Me.ckAncheAgenti.Name = "ckAncheAgenti"
        Me.ckAncheAgenti.NTSCheckValue = "S"
        Me.ckAncheAgenti.NTSUnCheckValue = "N"
        Me.ckAncheAgenti.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckAncheAgenti.Properties.Appearance.Options.UseBackColor = True
        Me.ckAncheAgenti.Properties.Caption = "In&via anche agli agenti per conoscenza"
        Me.ckAncheAgenti.Size = New System.Drawing.Size(223, 19)
        Me.ckAncheAgenti.TabIndex = 138
        '
        'ckRicConferm
        '
        Me.ckRicConferm.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckRicConferm.Location = New System.Drawing.Point(5, 66)
        Me.ckRicConferm.Name = "ckRicConferm"
        Me.ckRicConferm.NTSCheckValue = "S"
        Me.ckRicConferm.NTSUnCheckValue = "N"
        Me.ckRicConferm.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckRicConferm.Properties.Appearance.Options.UseBackColor = True
        Me.ckRicConferm.Properties.Caption = "Richi&edi notifica lettura (applicabile solo per ‘E-mail Internet’)"
        Me.ckRicConferm.Size = New System.Drawing.Size(324, 19)
        Me.ckRicConferm.TabIndex = 136
        '
        'edOggettoInvio
        '
        Me.edOggettoInvio.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOggettoInvio.Location = New System.Drawing.Point(184, 44)
        Me.edOggettoInvio.Name = "edOggettoInvio"
        Me.edOggettoInvio.NTSDbField = ""
        Me.edOggettoInvio.NTSForzaVisZoom = False
        Me.edOggettoInvio.NTSOldValue = ""
        Me.edOggettoInvio.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOggettoInvio.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOggettoInvio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edOggettoInvio.Properties.MaxLength = 65536
        Me.edOggettoInvio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOggettoInvio.Size = New System.Drawing.Size(319, 20)
        Me.edOggettoInvio.TabIndex = 135
        '
        'lbOggettoInvio
        '
        Me.lbOggettoInvio.AutoSize = True
        Me.lbOggettoInvio.BackColor = System.Drawing.Color.Transparent
        Me.lbOggettoInvio.Location = New System.Drawing.Point(5, 47)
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
        Me.ckSend.Location = New System.Drawing.Point(5, 26)
        Me.ckSend.Name = "ckSend"
        Me.ckSend.NTSCheckValue = "S"
        Me.ckSend.NTSUnCheckValue = "N"
        Me.ckSend.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSend.Properties.Appearance.Options.UseBackColor = True
        Me.ckSend.Properties.Caption = "&Invia automaticamente tramite"
        Me.ckSend.Size = New System.Drawing.Size(173, 19)
        Me.ckSend.TabIndex = 131
        '
        'fmSpecifiche
        '
        Me.fmSpecifiche.AllowDrop = True
        Me.fmSpecifiche.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmSpecifiche.Appearance.Options.UseBackColor = True
        Me.fmSpecifiche.Controls.Add(Me.lbInteressi)
        Me.fmSpecifiche.Controls.Add(Me.edDataCalc)
        Me.fmSpecifiche.Controls.Add(Me.edPerc)
        Me.fmSpecifiche.Controls.Add(Me.edSolosollec)
        Me.fmSpecifiche.Controls.Add(Me.ckCalcInt)
        Me.fmSpecifiche.Controls.Add(Me.ckSolosollecito)
        Me.fmSpecifiche.Controls.Add(Me.ckIncrSollec)
        Me.fmSpecifiche.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSpecifiche.Location = New System.Drawing.Point(3, 279)
        Me.fmSpecifiche.Name = "fmSpecifiche"
        Me.fmSpecifiche.Size = New System.Drawing.Size(513, 112)
        Me.fmSpecifiche.TabIndex = 4
        Me.fmSpecifiche.Text = "Opzioni specifiche programma"
        '
        'lbInteressi
        '
        Me.lbInteressi.AutoSize = True
        Me.lbInteressi.BackColor = System.Drawing.Color.Transparent
        Me.lbInteressi.Location = New System.Drawing.Point(26, 47)
        Me.lbInteressi.Name = "lbInteressi"
        Me.lbInteressi.NTSDbField = ""
        Me.lbInteressi.Size = New System.Drawing.Size(170, 13)
        Me.lbInteressi.TabIndex = 9
        Me.lbInteressi.Text = "Applica la percentuale di interesse"
        Me.lbInteressi.Tooltip = ""
        Me.lbInteressi.UseMnemonic = False
        '
        'edPerc
        '
        Me.edPerc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edPerc.EditValue = "0"
        Me.edPerc.Location = New System.Drawing.Point(202, 44)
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
        Me.edPerc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edPerc.Properties.MaxLength = 65536
        Me.edPerc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edPerc.Size = New System.Drawing.Size(83, 20)
        Me.edPerc.TabIndex = 145
        '
        'ckCalcInt
        '
        Me.ckCalcInt.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckCalcInt.Location = New System.Drawing.Point(8, 23)
        Me.ckCalcInt.Name = "ckCalcInt"
        Me.ckCalcInt.NTSCheckValue = "S"
        Me.ckCalcInt.NTSUnCheckValue = "N"
        Me.ckCalcInt.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckCalcInt.Properties.Appearance.Options.UseBackColor = True
        Me.ckCalcInt.Properties.Caption = "Calcola interessi fi&no al "
        Me.ckCalcInt.Size = New System.Drawing.Size(170, 19)
        Me.ckCalcInt.TabIndex = 139
        '
        'edDataCalc
        '
        Me.edDataCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDataCalc.EditValue = "01/01/1900"
        Me.edDataCalc.Location = New System.Drawing.Point(202, 22)
        Me.edDataCalc.Name = "edDataCalc"
        Me.edDataCalc.NTSDbField = ""
        Me.edDataCalc.NTSForzaVisZoom = False
        Me.edDataCalc.NTSOldValue = "09/07/2006"
        Me.edDataCalc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDataCalc.Properties.Appearance.Options.UseBackColor = True
        Me.edDataCalc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDataCalc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDataCalc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDataCalc.Properties.MaxLength = 65536
        Me.edDataCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDataCalc.Size = New System.Drawing.Size(83, 20)
        Me.edDataCalc.TabIndex = 140
        '
        'ckIncrSollec
        '
        Me.ckIncrSollec.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckIncrSollec.Location = New System.Drawing.Point(7, 87)
        Me.ckIncrSollec.Name = "ckIncrSollec"
        Me.ckIncrSollec.NTSCheckValue = "S"
        Me.ckIncrSollec.NTSUnCheckValue = "N"
        Me.ckIncrSollec.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckIncrSollec.Properties.Appearance.Options.UseBackColor = True
        Me.ckIncrSollec.Properties.Caption = "Incr&ementa il numero di solleciti"
        Me.ckIncrSollec.Size = New System.Drawing.Size(197, 19)
        Me.ckIncrSollec.TabIndex = 143
        '
        'ckSolosollecito
        '
        Me.ckSolosollecito.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSolosollecito.Location = New System.Drawing.Point(8, 67)
        Me.ckSolosollecito.Name = "ckSolosollecito"
        Me.ckSolosollecito.NTSCheckValue = "S"
        Me.ckSolosollecito.NTSUnCheckValue = "N"
        Me.ckSolosollecito.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSolosollecito.Properties.Appearance.Options.UseBackColor = True
        Me.ckSolosollecito.Properties.Caption = "Stampa solo so&llecito numero"
        Me.ckSolosollecito.Size = New System.Drawing.Size(170, 19)
        Me.ckSolosollecito.TabIndex = 141
        '
        'edSolosollec
        '
        Me.edSolosollec.Cursor = System.Windows.Forms.Cursors.Default
        Me.edSolosollec.EditValue = "0"
        Me.edSolosollec.Location = New System.Drawing.Point(202, 66)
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
        Me.edSolosollec.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edSolosollec.Properties.MaxLength = 65536
        Me.edSolosollec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSolosollec.Size = New System.Drawing.Size(83, 20)
        Me.edSolosollec.TabIndex = 142
        '
        'cmdProcedi
        '
        Me.cmdProcedi.ImageText = ""
        Me.cmdProcedi.Location = New System.Drawing.Point(532, 28)
        Me.cmdProcedi.Name = "cmdProcedi"
        Me.cmdProcedi.Size = New System.Drawing.Size(120, 24)
        Me.cmdProcedi.TabIndex = 5
        Me.cmdProcedi.Text = "&Procedi"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(532, 52)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(120, 24)
        Me.cmdAnnulla.TabIndex = 6
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'pnMain
        '
        Me.pnMain.AllowDrop = True
        Me.pnMain.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnMain.Appearance.Options.UseBackColor = True
        Me.pnMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnMain.Controls.Add(Me.fmWord)
        Me.pnMain.Controls.Add(Me.fmSend)
        Me.pnMain.Controls.Add(Me.fmSpecifiche)
        Me.pnMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnMain.Location = New System.Drawing.Point(6, 27)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.NTSActiveTrasparency = True
        Me.pnMain.Size = New System.Drawing.Size(523, 395)
        Me.pnMain.TabIndex = 7
        Me.pnMain.Text = "NtsPanel1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Location = New System.Drawing.Point(11, 429)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.NTSDbField = ""
        Me.lbStatus.Size = New System.Drawing.Size(46, 13)
        Me.lbStatus.TabIndex = 8
        Me.lbStatus.Text = "lbStatus"
        Me.lbStatus.Tooltip = ""
        Me.lbStatus.UseMnemonic = False
        '
        'FRM__STWO_F
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(658, 447)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdProcedi)
        Me.Controls.Add(Me.lbDtelab)
        Me.Controls.Add(Me.edDtelab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STWO_F"
        Me.Text = "STAMPA SU MICROSOFT WORD"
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
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmSpecifiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSpecifiche.ResumeLayout(False)
        Me.fmSpecifiche.PerformLayout()
        CType(Me.edPerc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckCalcInt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDataCalc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncrSollec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSolosollecito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edSolosollec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
