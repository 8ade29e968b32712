Imports System.Windows.Forms
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__STWO
Imports SytaVan.CLN__APP
Partial Class FRM__STW1_F
    Inherits SytaVan.FRM__CHIL
    '------------------------------------------------------------------------------------
    'Form overrides dispose to clean up the component list.
    '------------------------------------------------------------------------------------
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    '------------------------------------------------------------------------------------
    'Required by the Windows Form Designer
    '------------------------------------------------------------------------------------
    Private components As System.ComponentModel.IContainer
    '------------------------------------------------------------------------------------
    'Define Form Controls
    'NOTA: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    '------------------------------------------------------------------------------------
    Public WithEvents FolderBrowserDialog1 As NTSFolderBrowserDialog
    Public WithEvents lbDescPerc As SytaVan.NTSLabel
    Public WithEvents ckConsentiMod As SytaVan.NTSCheckBox
    Public WithEvents ckConvPdf As SytaVan.NTSCheckBox
    Public WithEvents cdSelectColor As SytaVan.NTSColorDialog
    Public WithEvents fdSelectFont As SytaVan.NTSFontDialog
    Public WithEvents edDtelab As NTSTextBoxData
    Public WithEvents lbDtelab As SytaVan.NTSLabel
    Public WithEvents fmWord As SytaVan.NTSGroupBox
    Public WithEvents fmSend As SytaVan.NTSGroupBox
    Public WithEvents fmSpecifiche As SytaVan.NTSGroupBox
    Public WithEvents cmdProcedi As SytaVan.NTSButton
    Public WithEvents cmdAnnulla As SytaVan.NTSButton
    Public WithEvents edModello As SytaVan.NTSTextBoxStr
    Public WithEvents lbModello As SytaVan.NTSLabel
    Public WithEvents edFileout As SytaVan.NTSTextBoxStr
    Public WithEvents ckModifWordAfter As SytaVan.NTSCheckBox
    Public WithEvents ckSend As SytaVan.NTSCheckBox
    Public WithEvents cbSendTipo As SytaVan.NTSComboBox
    Public WithEvents edOggettoInvio As SytaVan.NTSTextBoxStr
    Public WithEvents lbOggettoInvio As SytaVan.NTSLabel
    Public WithEvents ckRicConferm As SytaVan.NTSCheckBox
    Public WithEvents pnMain As SytaVan.NTSPanel
    Public WithEvents pnStscsx As SytaVan.NTSPanel
    Public WithEvents pnStscdx As SytaVan.NTSPanel
    Public WithEvents lbOrdina As SytaVan.NTSLabel
    Public WithEvents opDescr As SytaVan.NTSRadioButton
    Public WithEvents opCodart As SytaVan.NTSRadioButton
    Public WithEvents OpenFileDialog1 As NTSOpenFileDialog
    Public WithEvents lbStatus As NTSLabel
    Public WithEvents opFamiglia As SytaVan.NTSRadioButton
    Public WithEvents opFornitore As SytaVan.NTSRadioButton
    Public WithEvents opSottogruppo As SytaVan.NTSRadioButton
    Public WithEvents ckRaggruppa As SytaVan.NTSCheckBox
    Public WithEvents ckSaltopagina As SytaVan.NTSCheckBox
    Public WithEvents opRiga As SytaVan.NTSRadioButton
    Public WithEvents lbTipofile As SytaVan.NTSLabel
    Public WithEvents lbDesconto As SytaVan.NTSLabel
    Public WithEvents lbConto As SytaVan.NTSLabel
    Public WithEvents edConto As SytaVan.NTSTextBoxNum

    Public Overridable Sub InitializeComponent()
        Me.edDtelab = New SytaVan.NTSTextBoxData
        Me.lbDtelab = New SytaVan.NTSLabel
        Me.fmWord = New SytaVan.NTSGroupBox
        Me.lbDescPerc = New SytaVan.NTSLabel
        Me.lbTipofile = New SytaVan.NTSLabel
        Me.ckModifWordAfter = New SytaVan.NTSCheckBox
        Me.edFileout = New SytaVan.NTSTextBoxStr
        Me.edModello = New SytaVan.NTSTextBoxStr
        Me.lbModello = New SytaVan.NTSLabel
        Me.fmSend = New SytaVan.NTSGroupBox
        Me.ckConvPdf = New SytaVan.NTSCheckBox
        Me.ckConsentiMod = New SytaVan.NTSCheckBox
        Me.lbConto = New SytaVan.NTSLabel
        Me.edConto = New SytaVan.NTSTextBoxNum
        Me.lbDesconto = New SytaVan.NTSLabel
        Me.ckRicConferm = New SytaVan.NTSCheckBox
        Me.edOggettoInvio = New SytaVan.NTSTextBoxStr
        Me.lbOggettoInvio = New SytaVan.NTSLabel
        Me.cbSendTipo = New SytaVan.NTSComboBox
        Me.ckSend = New SytaVan.NTSCheckBox
        Me.fmSpecifiche = New SytaVan.NTSGroupBox
        Me.pnStscdx = New SytaVan.NTSPanel
        Me.opRiga = New SytaVan.NTSRadioButton
        Me.opDescr = New SytaVan.NTSRadioButton
        Me.opCodart = New SytaVan.NTSRadioButton
        Me.lbOrdina = New SytaVan.NTSLabel
        Me.pnStscsx = New SytaVan.NTSPanel
        Me.ckSaltopagina = New SytaVan.NTSCheckBox
        Me.opFamiglia = New SytaVan.NTSRadioButton
        Me.opFornitore = New SytaVan.NTSRadioButton
        Me.opSottogruppo = New SytaVan.NTSRadioButton
        Me.ckRaggruppa = New SytaVan.NTSCheckBox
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
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmSend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSend.SuspendLayout()
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edConto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmSpecifiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSpecifiche.SuspendLayout()
        CType(Me.pnStscdx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStscdx.SuspendLayout()
        CType(Me.opRiga.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opDescr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opCodart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnStscsx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnStscsx.SuspendLayout()
        CType(Me.ckSaltopagina.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opFamiglia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opSottogruppo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckRaggruppa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.edDtelab.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.lbDtelab.Location = New System.Drawing.Point(316, 9)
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
        Me.fmWord.Controls.Add(Me.lbTipofile)
        Me.fmWord.Controls.Add(Me.ckModifWordAfter)
        Me.fmWord.Controls.Add(Me.edFileout)
        Me.fmWord.Controls.Add(Me.edModello)
        Me.fmWord.Controls.Add(Me.lbModello)
        Me.fmWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmWord.Location = New System.Drawing.Point(3, 3)
        Me.fmWord.Name = "fmWord"
        Me.fmWord.Size = New System.Drawing.Size(513, 98)
        Me.fmWord.TabIndex = 2
        Me.fmWord.Text = "Opzioni Word"
        '
        'lbDescPerc
        '
        Me.lbDescPerc.AutoSize = True
        Me.lbDescPerc.BackColor = System.Drawing.Color.Transparent
        Me.lbDescPerc.Location = New System.Drawing.Point(6, 42)
        Me.lbDescPerc.Name = "lbDescPerc"
        Me.lbDescPerc.NTSDbField = ""
        Me.lbDescPerc.Size = New System.Drawing.Size(104, 13)
        Me.lbDescPerc.TabIndex = 135
        Me.lbDescPerc.Text = "Inserire un percorso"
        Me.lbDescPerc.Tooltip = ""
        Me.lbDescPerc.UseMnemonic = False
        '
        'lbTipofile
        '
        Me.lbTipofile.AutoSize = True
        Me.lbTipofile.BackColor = System.Drawing.Color.Transparent
        Me.lbTipofile.Location = New System.Drawing.Point(5, 56)
        Me.lbTipofile.Name = "lbTipofile"
        Me.lbTipofile.NTSDbField = ""
        Me.lbTipofile.Size = New System.Drawing.Size(155, 13)
        Me.lbTipofile.TabIndex = 131
        Me.lbTipofile.Text = "Crea un unico file (*.doc/docx)"
        Me.lbTipofile.Tooltip = ""
        Me.lbTipofile.UseMnemonic = False
        '
        'ckModifWordAfter
        '
        Me.ckModifWordAfter.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckModifWordAfter.EditValue = True
        Me.ckModifWordAfter.Location = New System.Drawing.Point(5, 76)
        Me.ckModifWordAfter.Name = "ckModifWordAfter"
        Me.ckModifWordAfter.NTSCheckValue = "S"
        Me.ckModifWordAfter.NTSUnCheckValue = "N"
        Me.ckModifWordAfter.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckModifWordAfter.Properties.Appearance.Options.UseBackColor = True
        Me.ckModifWordAfter.Properties.Caption = "C&onsenti di apportare modifiche al documento di Word creato"
        Me.ckModifWordAfter.Size = New System.Drawing.Size(366, 19)
        Me.ckModifWordAfter.TabIndex = 130
        '
        'edFileout
        '
        Me.edFileout.Cursor = System.Windows.Forms.Cursors.Default
        Me.edFileout.Location = New System.Drawing.Point(184, 53)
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
        Me.edModello.Location = New System.Drawing.Point(184, 23)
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
        Me.lbModello.Location = New System.Drawing.Point(5, 26)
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
        Me.fmSend.Controls.Add(Me.ckConsentiMod)
        Me.fmSend.Controls.Add(Me.lbConto)
        Me.fmSend.Controls.Add(Me.edConto)
        Me.fmSend.Controls.Add(Me.lbDesconto)
        Me.fmSend.Controls.Add(Me.ckRicConferm)
        Me.fmSend.Controls.Add(Me.edOggettoInvio)
        Me.fmSend.Controls.Add(Me.lbOggettoInvio)
        Me.fmSend.Controls.Add(Me.cbSendTipo)
        Me.fmSend.Controls.Add(Me.ckSend)
        Me.fmSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSend.Location = New System.Drawing.Point(3, 107)
        Me.fmSend.Name = "fmSend"
        Me.fmSend.Size = New System.Drawing.Size(513, 148)
        Me.fmSend.TabIndex = 3
        Me.fmSend.Text = "Invio automatico"
        '
        'ckConvPdf
        '
        Me.ckConvPdf.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConvPdf.Location = New System.Drawing.Point(8, 126)
        Me.ckConvPdf.Name = "ckConvPdf"
        Me.ckConvPdf.NTSCheckValue = "S"
        Me.ckConvPdf.NTSUnCheckValue = "N"
        Me.ckConvPdf.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConvPdf.Properties.Appearance.Options.UseBackColor = True
        Me.ckConvPdf.Properties.Caption = "E-mail: Converti allegati Doc/Docx/Odt in PDF (Da office 2007)"
        Me.ckConvPdf.Size = New System.Drawing.Size(336, 19)
        Me.ckConvPdf.TabIndex = 147
        '
        'ckConsentiMod
        '
        Me.ckConsentiMod.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConsentiMod.Location = New System.Drawing.Point(8, 106)
        Me.ckConsentiMod.Name = "ckConsentiMod"
        Me.ckConsentiMod.NTSCheckValue = "S"
        Me.ckConsentiMod.NTSUnCheckValue = "N"
        Me.ckConsentiMod.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConsentiMod.Properties.Appearance.Options.UseBackColor = True
        Me.ckConsentiMod.Properties.Caption = "Consenti di modificare o integrare la mail prima del invio"
        Me.ckConsentiMod.Size = New System.Drawing.Size(292, 19)
        Me.ckConsentiMod.TabIndex = 145
        '
        'lbConto
        '
        Me.lbConto.AutoSize = True
        Me.lbConto.BackColor = System.Drawing.Color.Transparent
        Me.lbConto.Location = New System.Drawing.Point(5, 25)
        Me.lbConto.Name = "lbConto"
        Me.lbConto.NTSDbField = ""
        Me.lbConto.Size = New System.Drawing.Size(88, 13)
        Me.lbConto.TabIndex = 139
        Me.lbConto.Text = "Cliente/Fornitore"
        Me.lbConto.Tooltip = ""
        Me.lbConto.UseMnemonic = False
        '
        'edConto
        '
        Me.edConto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edConto.Location = New System.Drawing.Point(104, 22)
        Me.edConto.Name = "edConto"
        Me.edConto.NTSDbField = ""
        Me.edConto.NTSFormat = "0"
        Me.edConto.NTSForzaVisZoom = False
        Me.edConto.NTSOldValue = ""
        Me.edConto.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edConto.Properties.Appearance.Options.UseBackColor = True
        Me.edConto.Properties.Appearance.Options.UseTextOptions = True
        Me.edConto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edConto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edConto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edConto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edConto.Properties.MaxLength = 65536
        Me.edConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edConto.Size = New System.Drawing.Size(109, 20)
        Me.edConto.TabIndex = 138
        '
        'lbDesconto
        '
        Me.lbDesconto.BackColor = System.Drawing.Color.Transparent
        Me.lbDesconto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbDesconto.Location = New System.Drawing.Point(219, 21)
        Me.lbDesconto.Name = "lbDesconto"
        Me.lbDesconto.NTSDbField = ""
        Me.lbDesconto.Size = New System.Drawing.Size(284, 20)
        Me.lbDesconto.TabIndex = 137
        Me.lbDesconto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbDesconto.Tooltip = ""
        Me.lbDesconto.UseMnemonic = False
        '
        'ckRicConferm
        '
        Me.ckRicConferm.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckRicConferm.Location = New System.Drawing.Point(8, 86)
        Me.ckRicConferm.Name = "ckRicConferm"
        Me.ckRicConferm.NTSCheckValue = "S"
        Me.ckRicConferm.NTSUnCheckValue = "N"
        Me.ckRicConferm.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckRicConferm.Properties.Appearance.Options.UseBackColor = True
        Me.ckRicConferm.Properties.Caption = "Richi&edi notifica lettura (applicabile solo per ‘E-mail Internet’)"
        Me.ckRicConferm.Size = New System.Drawing.Size(319, 19)
        Me.ckRicConferm.TabIndex = 136
        '
        'edOggettoInvio
        '
        Me.edOggettoInvio.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOggettoInvio.Location = New System.Drawing.Point(184, 66)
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
        Me.lbOggettoInvio.Location = New System.Drawing.Point(6, 69)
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
        Me.cbSendTipo.Location = New System.Drawing.Point(184, 44)
        Me.cbSendTipo.Name = "cbSendTipo"
        Me.cbSendTipo.NTSDbField = ""
        Me.cbSendTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbSendTipo.Properties.DropDownRows = 30
        Me.cbSendTipo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cbSendTipo.SelectedValue = ""
        Me.cbSendTipo.Size = New System.Drawing.Size(319, 20)
        Me.cbSendTipo.TabIndex = 133
        Me.cbSendTipo.ValueMember = ""
        '
        'ckSend
        '
        Me.ckSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSend.Location = New System.Drawing.Point(5, 45)
        Me.ckSend.Name = "ckSend"
        Me.ckSend.NTSCheckValue = "S"
        Me.ckSend.NTSUnCheckValue = "N"
        Me.ckSend.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSend.Properties.Appearance.Options.UseBackColor = True
        Me.ckSend.Properties.Caption = "&Invia automaticamente tramite"
        Me.ckSend.Size = New System.Drawing.Size(181, 19)
        Me.ckSend.TabIndex = 131
        '
        'fmSpecifiche
        '
        Me.fmSpecifiche.AllowDrop = True
        Me.fmSpecifiche.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmSpecifiche.Appearance.Options.UseBackColor = True
        Me.fmSpecifiche.Controls.Add(Me.pnStscdx)
        Me.fmSpecifiche.Controls.Add(Me.pnStscsx)
        Me.fmSpecifiche.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSpecifiche.Location = New System.Drawing.Point(3, 258)
        Me.fmSpecifiche.Name = "fmSpecifiche"
        Me.fmSpecifiche.Size = New System.Drawing.Size(513, 106)
        Me.fmSpecifiche.TabIndex = 4
        Me.fmSpecifiche.Text = "Opzioni specifiche programma"
        '
        'pnStscdx
        '
        Me.pnStscdx.AllowDrop = True
        Me.pnStscdx.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnStscdx.Appearance.Options.UseBackColor = True
        Me.pnStscdx.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnStscdx.Controls.Add(Me.opRiga)
        Me.pnStscdx.Controls.Add(Me.opDescr)
        Me.pnStscdx.Controls.Add(Me.opCodart)
        Me.pnStscdx.Controls.Add(Me.lbOrdina)
        Me.pnStscdx.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnStscdx.Location = New System.Drawing.Point(280, 20)
        Me.pnStscdx.Name = "pnStscdx"
        Me.pnStscdx.NTSActiveTrasparency = True
        Me.pnStscdx.Size = New System.Drawing.Size(201, 80)
        Me.pnStscdx.TabIndex = 9
        Me.pnStscdx.Text = "NtsPanel2"
        '
        'opRiga
        '
        Me.opRiga.Cursor = System.Windows.Forms.Cursors.Default
        Me.opRiga.EditValue = True
        Me.opRiga.Location = New System.Drawing.Point(3, 53)
        Me.opRiga.Name = "opRiga"
        Me.opRiga.NTSCheckValue = "S"
        Me.opRiga.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opRiga.Properties.Appearance.Options.UseBackColor = True
        Me.opRiga.Properties.Caption = "Progressivo di riga"
        Me.opRiga.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opRiga.Size = New System.Drawing.Size(132, 19)
        Me.opRiga.TabIndex = 138
        '
        'opDescr
        '
        Me.opDescr.Cursor = System.Windows.Forms.Cursors.Default
        Me.opDescr.Location = New System.Drawing.Point(3, 37)
        Me.opDescr.Name = "opDescr"
        Me.opDescr.NTSCheckValue = "S"
        Me.opDescr.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opDescr.Properties.Appearance.Options.UseBackColor = True
        Me.opDescr.Properties.Caption = "Descrizione"
        Me.opDescr.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opDescr.Size = New System.Drawing.Size(132, 19)
        Me.opDescr.TabIndex = 137
        '
        'opCodart
        '
        Me.opCodart.Cursor = System.Windows.Forms.Cursors.Default
        Me.opCodart.Location = New System.Drawing.Point(3, 21)
        Me.opCodart.Name = "opCodart"
        Me.opCodart.NTSCheckValue = "S"
        Me.opCodart.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opCodart.Properties.Appearance.Options.UseBackColor = True
        Me.opCodart.Properties.Caption = "Codice Articolo"
        Me.opCodart.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opCodart.Size = New System.Drawing.Size(132, 19)
        Me.opCodart.TabIndex = 136
        '
        'lbOrdina
        '
        Me.lbOrdina.AutoSize = True
        Me.lbOrdina.BackColor = System.Drawing.Color.Transparent
        Me.lbOrdina.Location = New System.Drawing.Point(3, 5)
        Me.lbOrdina.Name = "lbOrdina"
        Me.lbOrdina.NTSDbField = ""
        Me.lbOrdina.Size = New System.Drawing.Size(61, 13)
        Me.lbOrdina.TabIndex = 135
        Me.lbOrdina.Text = "Ordina per "
        Me.lbOrdina.Tooltip = ""
        Me.lbOrdina.UseMnemonic = False
        '
        'pnStscsx
        '
        Me.pnStscsx.AllowDrop = True
        Me.pnStscsx.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnStscsx.Appearance.Options.UseBackColor = True
        Me.pnStscsx.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnStscsx.Controls.Add(Me.ckSaltopagina)
        Me.pnStscsx.Controls.Add(Me.opFamiglia)
        Me.pnStscsx.Controls.Add(Me.opFornitore)
        Me.pnStscsx.Controls.Add(Me.opSottogruppo)
        Me.pnStscsx.Controls.Add(Me.ckRaggruppa)
        Me.pnStscsx.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnStscsx.Location = New System.Drawing.Point(5, 20)
        Me.pnStscsx.Name = "pnStscsx"
        Me.pnStscsx.NTSActiveTrasparency = True
        Me.pnStscsx.Size = New System.Drawing.Size(269, 80)
        Me.pnStscsx.TabIndex = 8
        Me.pnStscsx.Text = "NtsPanel1"
        '
        'ckSaltopagina
        '
        Me.ckSaltopagina.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSaltopagina.Location = New System.Drawing.Point(3, 59)
        Me.ckSaltopagina.Name = "ckSaltopagina"
        Me.ckSaltopagina.NTSCheckValue = "S"
        Me.ckSaltopagina.NTSUnCheckValue = "N"
        Me.ckSaltopagina.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSaltopagina.Properties.Appearance.Options.UseBackColor = True
        Me.ckSaltopagina.Properties.Caption = "Salto pagina ad ogni cambio di Sottogruppo"
        Me.ckSaltopagina.Size = New System.Drawing.Size(263, 19)
        Me.ckSaltopagina.TabIndex = 145
        '
        'opFamiglia
        '
        Me.opFamiglia.Cursor = System.Windows.Forms.Cursors.Default
        Me.opFamiglia.Location = New System.Drawing.Point(117, 41)
        Me.opFamiglia.Name = "opFamiglia"
        Me.opFamiglia.NTSCheckValue = "S"
        Me.opFamiglia.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opFamiglia.Properties.Appearance.Options.UseBackColor = True
        Me.opFamiglia.Properties.Caption = "Famiglia/Linea"
        Me.opFamiglia.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opFamiglia.Size = New System.Drawing.Size(111, 19)
        Me.opFamiglia.TabIndex = 144
        '
        'opFornitore
        '
        Me.opFornitore.Cursor = System.Windows.Forms.Cursors.Default
        Me.opFornitore.Location = New System.Drawing.Point(117, 23)
        Me.opFornitore.Name = "opFornitore"
        Me.opFornitore.NTSCheckValue = "S"
        Me.opFornitore.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opFornitore.Properties.Appearance.Options.UseBackColor = True
        Me.opFornitore.Properties.Caption = "Fornitore"
        Me.opFornitore.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opFornitore.Size = New System.Drawing.Size(111, 19)
        Me.opFornitore.TabIndex = 142
        '
        'opSottogruppo
        '
        Me.opSottogruppo.Cursor = System.Windows.Forms.Cursors.Default
        Me.opSottogruppo.EditValue = True
        Me.opSottogruppo.Location = New System.Drawing.Point(117, 5)
        Me.opSottogruppo.Name = "opSottogruppo"
        Me.opSottogruppo.NTSCheckValue = "S"
        Me.opSottogruppo.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opSottogruppo.Properties.Appearance.Options.UseBackColor = True
        Me.opSottogruppo.Properties.Caption = "Sottogruppo"
        Me.opSottogruppo.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.opSottogruppo.Size = New System.Drawing.Size(111, 19)
        Me.opSottogruppo.TabIndex = 141
        '
        'ckRaggruppa
        '
        Me.ckRaggruppa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckRaggruppa.Location = New System.Drawing.Point(3, 5)
        Me.ckRaggruppa.Name = "ckRaggruppa"
        Me.ckRaggruppa.NTSCheckValue = "S"
        Me.ckRaggruppa.NTSUnCheckValue = "N"
        Me.ckRaggruppa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckRaggruppa.Properties.Appearance.Options.UseBackColor = True
        Me.ckRaggruppa.Properties.Caption = "Raggr&uppa per"
        Me.ckRaggruppa.Size = New System.Drawing.Size(108, 19)
        Me.ckRaggruppa.TabIndex = 140
        '
        'cmdProcedi
        '
        Me.cmdProcedi.ImageText = ""
        Me.cmdProcedi.Location = New System.Drawing.Point(532, 28)
        Me.cmdProcedi.Name = "cmdProcedi"
        Me.cmdProcedi.Size = New System.Drawing.Size(126, 24)
        Me.cmdProcedi.TabIndex = 5
        Me.cmdProcedi.Text = "&Procedi"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(532, 52)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(126, 24)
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
        Me.pnMain.Location = New System.Drawing.Point(6, 28)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.NTSActiveTrasparency = True
        Me.pnMain.Size = New System.Drawing.Size(523, 369)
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
        Me.lbStatus.Location = New System.Drawing.Point(14, 405)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.NTSDbField = ""
        Me.lbStatus.Size = New System.Drawing.Size(46, 13)
        Me.lbStatus.TabIndex = 8
        Me.lbStatus.Text = "lbStatus"
        Me.lbStatus.Tooltip = ""
        Me.lbStatus.UseMnemonic = False
        '
        'FRM__STW1_F
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(665, 427)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdProcedi)
        Me.Controls.Add(Me.lbDtelab)
        Me.Controls.Add(Me.edDtelab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STW1_F"
        Me.Text = "STAMPA SU MICROSOFT WORD"
        CType(Me.edDtelab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmWord.ResumeLayout(False)
        Me.fmWord.PerformLayout()
        CType(Me.ckModifWordAfter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmSend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSend.ResumeLayout(False)
        Me.fmSend.PerformLayout()
        CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edConto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmSpecifiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSpecifiche.ResumeLayout(False)
        CType(Me.pnStscdx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStscdx.ResumeLayout(False)
        Me.pnStscdx.PerformLayout()
        CType(Me.opRiga.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opDescr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opCodart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnStscsx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnStscsx.ResumeLayout(False)
        Me.pnStscsx.PerformLayout()
        CType(Me.ckSaltopagina.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opFamiglia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opSottogruppo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckRaggruppa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
