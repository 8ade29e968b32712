Partial Class FRM__STW3_F
    Inherits SytaVan.FRM__CHIL

    Public WithEvents lbDescPerc As SytaVan.NTSLabel
    Public WithEvents ckConsentiMod As SytaVan.NTSCheckBox
    Public WithEvents ckConvPdf As SytaVan.NTSCheckBox
    Public WithEvents cdSelectColor As SytaVan.NTSColorDialog
    Public WithEvents fdSelectFont As SytaVan.NTSFontDialog

#Region " Code Designer "
    Public WithEvents edDtelab As SytaVan.NTSTextBoxData
    Public WithEvents lbDtelab As SytaVan.NTSLabel
    Public WithEvents fmWord As SytaVan.NTSGroupBox
    Public WithEvents fmSend As SytaVan.NTSGroupBox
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
    Public WithEvents OpenFileDialog1 As NTSOpenFileDialog
    Public WithEvents lbStatus As SytaVan.NTSLabel
    Public WithEvents cbTipofile As SytaVan.NTSComboBox
    Public WithEvents ckAncheAgenti As NTSCheckBox
    Public WithEvents FolderBrowserDialog1 As SytaVan.NTSFolderBrowserDialog
#End Region

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer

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
    Me.OpenFileDialog1 = New SytaVan.NTSOpenFileDialog
    Me.lbStatus = New SytaVan.NTSLabel
    Me.FolderBrowserDialog1 = New SytaVan.NTSFolderBrowserDialog
    Me.cdSelectColor = New SytaVan.NTSColorDialog
    Me.fdSelectFont = New SytaVan.NTSFontDialog


    CType(Me.edDtelab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.fmWord, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.fmWord.SuspendLayout()
    CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ckModifWordAfter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.fmSend, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.fmSend.SuspendLayout()
    CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
    'FrmAuto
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
    Me.lbDtelab.Location = New System.Drawing.Point(319, 8)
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
    Me.fmWord.Size = New System.Drawing.Size(513, 100)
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
    Me.cbTipofile.Location = New System.Drawing.Point(5, 57)
    Me.cbTipofile.Name = "cbTipofile"
    Me.cbTipofile.NTSDbField = ""
    Me.cbTipofile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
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
    Me.ckModifWordAfter.Location = New System.Drawing.Point(5, 79)
    Me.ckModifWordAfter.Name = "ckModifWordAfter"
    Me.ckModifWordAfter.NTSCheckValue = "S"
    Me.ckModifWordAfter.NTSUnCheckValue = "N"
    Me.ckModifWordAfter.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.ckModifWordAfter.Properties.Appearance.Options.UseBackColor = True
    Me.ckModifWordAfter.Properties.Caption = "C&onsenti di apportare modifiche al documento di Word creato"
    Me.ckModifWordAfter.Size = New System.Drawing.Size(326, 19)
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
    Me.edFileout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
    Me.fmSend.Controls.Add(Me.ckConsentiMod)
    Me.fmSend.Controls.Add(Me.ckAncheAgenti)
    Me.fmSend.Controls.Add(Me.ckRicConferm)
    Me.fmSend.Controls.Add(Me.edOggettoInvio)
    Me.fmSend.Controls.Add(Me.lbOggettoInvio)
    Me.fmSend.Controls.Add(Me.cbSendTipo)
    Me.fmSend.Controls.Add(Me.ckSend)
    Me.fmSend.Cursor = System.Windows.Forms.Cursors.Default
    Me.fmSend.Location = New System.Drawing.Point(3, 107)
    Me.fmSend.Name = "fmSend"
    Me.fmSend.Size = New System.Drawing.Size(513, 156)
    Me.fmSend.TabIndex = 3
    Me.fmSend.Text = "Invio automatico"
    '
    'ckConvPdf
    '
    Me.ckConvPdf.Cursor = System.Windows.Forms.Cursors.Default
    Me.ckConvPdf.Location = New System.Drawing.Point(9, 132)
    Me.ckConvPdf.Name = "ckConvPdf"
    Me.ckConvPdf.NTSCheckValue = "S"
    Me.ckConvPdf.NTSUnCheckValue = "N"
    Me.ckConvPdf.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.ckConvPdf.Properties.Appearance.Options.UseBackColor = True
    Me.ckConvPdf.Properties.Caption = "E-mail: Converti allegati Doc/Docx/Odt in PDF (Da office 2007)"
    Me.ckConvPdf.Size = New System.Drawing.Size(324, 19)
    Me.ckConvPdf.TabIndex = 146
    '
    'ckConsentiMod
    '
    Me.ckConsentiMod.Cursor = System.Windows.Forms.Cursors.Default
    Me.ckConsentiMod.Location = New System.Drawing.Point(9, 110)
    Me.ckConsentiMod.Name = "ckConsentiMod"
    Me.ckConsentiMod.NTSCheckValue = "S"
    Me.ckConsentiMod.NTSUnCheckValue = "N"
    Me.ckConsentiMod.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.ckConsentiMod.Properties.Appearance.Options.UseBackColor = True
    Me.ckConsentiMod.Properties.Caption = "Consenti di modificare o integrare la mail prima del invio"
    Me.ckConsentiMod.Size = New System.Drawing.Size(319, 19)
    Me.ckConsentiMod.TabIndex = 145
    '
    'ckAncheAgenti
    '
    Me.ckAncheAgenti.Cursor = System.Windows.Forms.Cursors.Default
    Me.ckAncheAgenti.Location = New System.Drawing.Point(9, 88)
    Me.ckAncheAgenti.Name = "ckAncheAgenti"
    Me.ckAncheAgenti.NTSCheckValue = "S"
    Me.ckAncheAgenti.NTSUnCheckValue = "N"
    Me.ckAncheAgenti.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.ckAncheAgenti.Properties.Appearance.Options.UseBackColor = True
    Me.ckAncheAgenti.Properties.Caption = "In&via anche agli agenti per conoscenza"
    Me.ckAncheAgenti.Size = New System.Drawing.Size(222, 19)
    Me.ckAncheAgenti.TabIndex = 139
    '
    'ckRicConferm
    '
    Me.ckRicConferm.Cursor = System.Windows.Forms.Cursors.Default
    Me.ckRicConferm.Location = New System.Drawing.Point(9, 66)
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
    Me.edOggettoInvio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.edOggettoInvio.Properties.MaxLength = 65536
    Me.edOggettoInvio.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.edOggettoInvio.Size = New System.Drawing.Size(319, 20)
    Me.edOggettoInvio.TabIndex = 135

    '
    'lbOggettoInvio
    '
    Me.lbOggettoInvio.AutoSize = True
    Me.lbOggettoInvio.BackColor = System.Drawing.Color.Transparent
    Me.lbOggettoInvio.Location = New System.Drawing.Point(6, 49)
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
    'ckSend
    '
    Me.ckSend.Cursor = System.Windows.Forms.Cursors.Default
    Me.ckSend.Location = New System.Drawing.Point(8, 24)
    Me.ckSend.Name = "ckSend"
    Me.ckSend.NTSCheckValue = "S"
    Me.ckSend.NTSUnCheckValue = "N"
    Me.ckSend.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.ckSend.Properties.Appearance.Options.UseBackColor = True
    Me.ckSend.Properties.Caption = "&Invia automaticamente tramite"
    Me.ckSend.Size = New System.Drawing.Size(180, 19)
    Me.ckSend.TabIndex = 131
    '
    'cmdProcedi
    '
    Me.cmdProcedi.ImageText = ""
    Me.cmdProcedi.Location = New System.Drawing.Point(532, 28)
    Me.cmdProcedi.Name = "cmdProcedi"
    Me.cmdProcedi.Size = New System.Drawing.Size(122, 24)
    Me.cmdProcedi.TabIndex = 5
    Me.cmdProcedi.Text = "&Procedi"
    '
    'cmdAnnulla
    '
    Me.cmdAnnulla.ImageText = ""
    Me.cmdAnnulla.Location = New System.Drawing.Point(532, 52)
    Me.cmdAnnulla.Name = "cmdAnnulla"
    Me.cmdAnnulla.Size = New System.Drawing.Size(122, 24)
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
    Me.pnMain.Cursor = System.Windows.Forms.Cursors.Default
    Me.pnMain.Location = New System.Drawing.Point(5, 28)
    Me.pnMain.Name = "pnMain"
    Me.pnMain.NTSActiveTrasparency = True
    Me.pnMain.Size = New System.Drawing.Size(523, 267)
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
    Me.lbStatus.Location = New System.Drawing.Point(10, 304)
    Me.lbStatus.Name = "lbStatus"
    Me.lbStatus.NTSDbField = ""
    Me.lbStatus.Size = New System.Drawing.Size(46, 13)
    Me.lbStatus.TabIndex = 8
    Me.lbStatus.Text = "lbStatus"
    Me.lbStatus.Tooltip = ""
    Me.lbStatus.UseMnemonic = False
    '
    'FRM__STW3_F
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(660, 323)
    Me.Controls.Add(Me.lbStatus)
    Me.Controls.Add(Me.pnMain)
    Me.Controls.Add(Me.cmdAnnulla)
    Me.Controls.Add(Me.cmdProcedi)
    Me.Controls.Add(Me.lbDtelab)
    Me.Controls.Add(Me.edDtelab)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FRM__STW3_F"
    Me.Text = "STAMPA SU MICROSOFT WORD"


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
    CType(Me.ckConvPdf.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ckConsentiMod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ckAncheAgenti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ckRicConferm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.edOggettoInvio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cbSendTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ckSend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pnMain, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnMain.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
#End Region

End Class
