Partial Class FRM__STW6
#Region "Codice generato dalla finestra di progettazione Windows Form "
    'La chiamata a questa routine è obbligatoria per la finestra di progettazione Windows Form.
    'Può essere modificata nella finestra di progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents lbDocumento As SytaVan.NTSLabel
    Public WithEvents fmPulsanti As NTSGroupBox
    Public WithEvents cmdAnnulla As NTSButton
    Public WithEvents cmdOk As NTSButton
    Public WithEvents fmControlli As NTSGroupBox
    Public WithEvents lbDataelab As SytaVan.NTSLabel
    Public WithEvents edDataelab As SytaVan.NTSTextBoxData
    Public WithEvents ckStampa As SytaVan.NTSCheckBox
    Public WithEvents ckConsentiModifiche As SytaVan.NTSCheckBox
    Public WithEvents fmProtocollo As SytaVan.NTSGroupBox
    Public WithEvents opProt2 As SytaVan.NTSRadioButton
    Public WithEvents opProt1 As SytaVan.NTSRadioButton
    Public WithEvents opProt0 As SytaVan.NTSRadioButton
    Public WithEvents edNumero1 As SytaVan.NTSTextBoxNum
    Public WithEvents edNumero As SytaVan.NTSTextBoxNum
    Public WithEvents edAnno1 As SytaVan.NTSTextBoxNum
    Public WithEvents edAnno As SytaVan.NTSTextBoxNum
    Public WithEvents lbSerie As SytaVan.NTSLabel
    Public WithEvents lbNumero As SytaVan.NTSLabel
    Public WithEvents lbAnno As SytaVan.NTSLabel
    Public WithEvents edSerie1 As SytaVan.NTSTextBoxStr
    Public WithEvents lbStatus As SytaVan.NTSLabel
    Public WithEvents edSerie As SytaVan.NTSTextBoxStr
    Public WithEvents edFileout As SytaVan.NTSTextBoxStr
    Public WithEvents edModello As SytaVan.NTSTextBoxStr
    Public WithEvents lbModello As SytaVan.NTSLabel
    Public WithEvents ckSegnala As SytaVan.NTSCheckBox
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nella finestra di modifica del codice.
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Public Overridable Sub InitializeComponent()
        Me.fmPulsanti = New SytaVan.NTSGroupBox()
        Me.cmdAnnulla = New SytaVan.NTSButton()
        Me.cmdOk = New SytaVan.NTSButton()
        Me.fmControlli = New SytaVan.NTSGroupBox()
        Me.lbDocumento = New SytaVan.NTSLabel()
        Me.ckSegnala = New SytaVan.NTSCheckBox()
        Me.edFileout = New SytaVan.NTSTextBoxStr()
        Me.edModello = New SytaVan.NTSTextBoxStr()
        Me.lbModello = New SytaVan.NTSLabel()
        Me.lbStatus = New SytaVan.NTSLabel()
        Me.fmProtocollo = New SytaVan.NTSGroupBox()
        Me.lbSerie = New SytaVan.NTSLabel()
        Me.lbNumero = New SytaVan.NTSLabel()
        Me.lbAnno = New SytaVan.NTSLabel()
        Me.edSerie1 = New SytaVan.NTSTextBoxStr()
        Me.edSerie = New SytaVan.NTSTextBoxStr()
        Me.edNumero1 = New SytaVan.NTSTextBoxNum()
        Me.edNumero = New SytaVan.NTSTextBoxNum()
        Me.edAnno1 = New SytaVan.NTSTextBoxNum()
        Me.edAnno = New SytaVan.NTSTextBoxNum()
        Me.opProt2 = New SytaVan.NTSRadioButton()
        Me.opProt1 = New SytaVan.NTSRadioButton()
        Me.opProt0 = New SytaVan.NTSRadioButton()
        Me.ckStampa = New SytaVan.NTSCheckBox()
        Me.ckConsentiModifiche = New SytaVan.NTSCheckBox()
        Me.lbDataelab = New SytaVan.NTSLabel()
        Me.edDataelab = New SytaVan.NTSTextBoxData()
        CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmPulsanti.SuspendLayout()
        CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmControlli.SuspendLayout()
        CType(Me.ckSegnala.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmProtocollo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmProtocollo.SuspendLayout()
        CType(Me.edSerie1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edSerie.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNumero1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAnno1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProt2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProt1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opProt0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConsentiModifiche.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDataelab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'fmPulsanti
        '
        Me.fmPulsanti.AllowDrop = True
        Me.fmPulsanti.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmPulsanti.Appearance.Options.UseBackColor = True
        Me.fmPulsanti.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.fmPulsanti.Controls.Add(Me.cmdAnnulla)
        Me.fmPulsanti.Controls.Add(Me.cmdOk)
        Me.fmPulsanti.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmPulsanti.Dock = System.Windows.Forms.DockStyle.Right
        Me.fmPulsanti.Location = New System.Drawing.Point(584, 0)
        Me.fmPulsanti.Name = "fmPulsanti"
        Me.fmPulsanti.ShowCaption = False
        Me.fmPulsanti.Size = New System.Drawing.Size(122, 263)
        Me.fmPulsanti.TabIndex = 589
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImageText = ""
        Me.cmdAnnulla.Location = New System.Drawing.Point(3, 29)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(116, 24)
        Me.cmdAnnulla.TabIndex = 23
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'cmdOk
        '
        Me.cmdOk.ImageText = ""
        Me.cmdOk.Location = New System.Drawing.Point(3, 3)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(116, 24)
        Me.cmdOk.TabIndex = 22
        Me.cmdOk.Text = "&Ok"
        '
        'fmControlli
        '
        Me.fmControlli.AllowDrop = True
        Me.fmControlli.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmControlli.Appearance.Options.UseBackColor = True
        Me.fmControlli.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.fmControlli.Controls.Add(Me.lbDocumento)
        Me.fmControlli.Controls.Add(Me.ckSegnala)
        Me.fmControlli.Controls.Add(Me.edFileout)
        Me.fmControlli.Controls.Add(Me.edModello)
        Me.fmControlli.Controls.Add(Me.lbModello)
        Me.fmControlli.Controls.Add(Me.lbStatus)
        Me.fmControlli.Controls.Add(Me.fmProtocollo)
        Me.fmControlli.Controls.Add(Me.ckStampa)
        Me.fmControlli.Controls.Add(Me.ckConsentiModifiche)
        Me.fmControlli.Controls.Add(Me.lbDataelab)
        Me.fmControlli.Controls.Add(Me.edDataelab)
        Me.fmControlli.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmControlli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmControlli.Location = New System.Drawing.Point(0, 0)
        Me.fmControlli.Name = "fmControlli"
        Me.fmControlli.ShowCaption = False
        Me.fmControlli.Size = New System.Drawing.Size(584, 263)
        Me.fmControlli.TabIndex = 590
        '
        'lbDocumento
        '
        Me.lbDocumento.AutoSize = True
        Me.lbDocumento.BackColor = System.Drawing.Color.Transparent
        Me.lbDocumento.Location = New System.Drawing.Point(11, 66)
        Me.lbDocumento.Name = "lbDocumento"
        Me.lbDocumento.NTSDbField = ""
        Me.lbDocumento.Size = New System.Drawing.Size(175, 13)
        Me.lbDocumento.TabIndex = 612
        Me.lbDocumento.Text = "Documento da creare (*.doc/docx)"
        Me.lbDocumento.Tooltip = ""
        Me.lbDocumento.UseMnemonic = False
        '
        'ckSegnala
        '
        Me.ckSegnala.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckSegnala.EditValue = True
        Me.ckSegnala.Location = New System.Drawing.Point(12, 130)
        Me.ckSegnala.Name = "ckSegnala"
        Me.ckSegnala.NTSCheckValue = "S"
        Me.ckSegnala.NTSUnCheckValue = "N"
        Me.ckSegnala.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckSegnala.Properties.Appearance.Options.UseBackColor = True
        Me.ckSegnala.Properties.Caption = "Segnala l'assenza del numero di fax o dell'e-mail  nella tabella risorse/contat" & _
            "ti"
        Me.ckSegnala.Size = New System.Drawing.Size(391, 19)
        Me.ckSegnala.TabIndex = 611
        '
        'edFileout
        '
        Me.edFileout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.edFileout.Enabled = False
        Me.edFileout.Location = New System.Drawing.Point(190, 63)
        Me.edFileout.Name = "edFileout"
        Me.edFileout.NTSDbField = ""
        Me.edFileout.NTSForzaVisZoom = False
        Me.edFileout.NTSOldValue = ""
        Me.edFileout.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edFileout.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edFileout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edFileout.Properties.MaxLength = 65536
        Me.edFileout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edFileout.Size = New System.Drawing.Size(388, 20)
        Me.edFileout.TabIndex = 608
        '
        'edModello
        '
        Me.edModello.Cursor = System.Windows.Forms.Cursors.Default
        Me.edModello.Enabled = False
        Me.edModello.Location = New System.Drawing.Point(190, 37)
        Me.edModello.Name = "edModello"
        Me.edModello.NTSDbField = ""
        Me.edModello.NTSForzaVisZoom = False
        Me.edModello.NTSOldValue = ""
        Me.edModello.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edModello.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edModello.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edModello.Properties.MaxLength = 65536
        Me.edModello.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edModello.Size = New System.Drawing.Size(388, 20)
        Me.edModello.TabIndex = 607
        '
        'lbModello
        '
        Me.lbModello.AutoSize = True
        Me.lbModello.BackColor = System.Drawing.Color.Transparent
        Me.lbModello.Location = New System.Drawing.Point(11, 40)
        Me.lbModello.Name = "lbModello"
        Me.lbModello.NTSDbField = ""
        Me.lbModello.Size = New System.Drawing.Size(166, 13)
        Me.lbModello.TabIndex = 606
        Me.lbModello.Text = "Modello da utilizzare (*.dot/dotx)"
        Me.lbModello.Tooltip = ""
        Me.lbModello.UseMnemonic = False
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Location = New System.Drawing.Point(12, 244)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.NTSDbField = ""
        Me.lbStatus.Size = New System.Drawing.Size(46, 13)
        Me.lbStatus.TabIndex = 605
        Me.lbStatus.Text = "lbStatus"
        Me.lbStatus.Tooltip = ""
        Me.lbStatus.UseMnemonic = False
        '
        'fmProtocollo
        '
        Me.fmProtocollo.AllowDrop = True
        Me.fmProtocollo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmProtocollo.Appearance.Options.UseBackColor = True
        Me.fmProtocollo.Controls.Add(Me.lbSerie)
        Me.fmProtocollo.Controls.Add(Me.lbNumero)
        Me.fmProtocollo.Controls.Add(Me.lbAnno)
        Me.fmProtocollo.Controls.Add(Me.edSerie1)
        Me.fmProtocollo.Controls.Add(Me.edSerie)
        Me.fmProtocollo.Controls.Add(Me.edNumero1)
        Me.fmProtocollo.Controls.Add(Me.edNumero)
        Me.fmProtocollo.Controls.Add(Me.edAnno1)
        Me.fmProtocollo.Controls.Add(Me.edAnno)
        Me.fmProtocollo.Controls.Add(Me.opProt2)
        Me.fmProtocollo.Controls.Add(Me.opProt1)
        Me.fmProtocollo.Controls.Add(Me.opProt0)
        Me.fmProtocollo.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmProtocollo.Location = New System.Drawing.Point(10, 155)
        Me.fmProtocollo.Name = "fmProtocollo"
        Me.fmProtocollo.Size = New System.Drawing.Size(568, 86)
        Me.fmProtocollo.TabIndex = 604
        Me.fmProtocollo.Text = "Protocollo"
        '
        'lbSerie
        '
        Me.lbSerie.AutoSize = True
        Me.lbSerie.BackColor = System.Drawing.Color.Transparent
        Me.lbSerie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSerie.Location = New System.Drawing.Point(394, 22)
        Me.lbSerie.Name = "lbSerie"
        Me.lbSerie.NTSDbField = ""
        Me.lbSerie.Size = New System.Drawing.Size(31, 13)
        Me.lbSerie.TabIndex = 604
        Me.lbSerie.Text = "Serie"
        Me.lbSerie.Tooltip = ""
        Me.lbSerie.UseMnemonic = False
        '
        'lbNumero
        '
        Me.lbNumero.AutoSize = True
        Me.lbNumero.BackColor = System.Drawing.Color.Transparent
        Me.lbNumero.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbNumero.Location = New System.Drawing.Point(276, 22)
        Me.lbNumero.Name = "lbNumero"
        Me.lbNumero.NTSDbField = ""
        Me.lbNumero.Size = New System.Drawing.Size(44, 13)
        Me.lbNumero.TabIndex = 603
        Me.lbNumero.Text = "Numero"
        Me.lbNumero.Tooltip = ""
        Me.lbNumero.UseMnemonic = False
        '
        'lbAnno
        '
        Me.lbAnno.AutoSize = True
        Me.lbAnno.BackColor = System.Drawing.Color.Transparent
        Me.lbAnno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAnno.Location = New System.Drawing.Point(201, 22)
        Me.lbAnno.Name = "lbAnno"
        Me.lbAnno.NTSDbField = ""
        Me.lbAnno.Size = New System.Drawing.Size(32, 13)
        Me.lbAnno.TabIndex = 602
        Me.lbAnno.Text = "Anno"
        Me.lbAnno.Tooltip = ""
        Me.lbAnno.UseMnemonic = False
        '
        'edSerie1
        '
        Me.edSerie1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edSerie1.EditValue = ""
        Me.edSerie1.Enabled = False
        Me.edSerie1.Location = New System.Drawing.Point(348, 61)
        Me.edSerie1.Name = "edSerie1"
        Me.edSerie1.NTSDbField = ""
        Me.edSerie1.NTSForzaVisZoom = False
        Me.edSerie1.NTSOldValue = ""
        Me.edSerie1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edSerie1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edSerie1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edSerie1.Properties.MaxLength = 65536
        Me.edSerie1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSerie1.Size = New System.Drawing.Size(128, 20)
        Me.edSerie1.TabIndex = 601
        '
        'edSerie
        '
        Me.edSerie.Cursor = System.Windows.Forms.Cursors.Default
        Me.edSerie.Enabled = False
        Me.edSerie.Location = New System.Drawing.Point(348, 39)
        Me.edSerie.Name = "edSerie"
        Me.edSerie.NTSDbField = ""
        Me.edSerie.NTSForzaVisZoom = False
        Me.edSerie.NTSOldValue = ""
        Me.edSerie.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edSerie.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edSerie.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edSerie.Properties.MaxLength = 65536
        Me.edSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSerie.Size = New System.Drawing.Size(128, 20)
        Me.edSerie.TabIndex = 600
        '
        'edNumero1
        '
        Me.edNumero1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumero1.EditValue = "0"
        Me.edNumero1.Enabled = False
        Me.edNumero1.Location = New System.Drawing.Point(258, 60)
        Me.edNumero1.Name = "edNumero1"
        Me.edNumero1.NTSDbField = ""
        Me.edNumero1.NTSFormat = "0"
        Me.edNumero1.NTSForzaVisZoom = False
        Me.edNumero1.NTSOldValue = "0"
        Me.edNumero1.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumero1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumero1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumero1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumero1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNumero1.Properties.MaxLength = 65536
        Me.edNumero1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumero1.Size = New System.Drawing.Size(84, 20)
        Me.edNumero1.TabIndex = 508
        '
        'edNumero
        '
        Me.edNumero.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumero.EditValue = "0"
        Me.edNumero.Location = New System.Drawing.Point(258, 39)
        Me.edNumero.Name = "edNumero"
        Me.edNumero.NTSDbField = ""
        Me.edNumero.NTSFormat = "0"
        Me.edNumero.NTSForzaVisZoom = False
        Me.edNumero.NTSOldValue = "0"
        Me.edNumero.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumero.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumero.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumero.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edNumero.Properties.MaxLength = 65536
        Me.edNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumero.Size = New System.Drawing.Size(84, 20)
        Me.edNumero.TabIndex = 507
        '
        'edAnno1
        '
        Me.edAnno1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAnno1.EditValue = "0"
        Me.edAnno1.Location = New System.Drawing.Point(195, 61)
        Me.edAnno1.Name = "edAnno1"
        Me.edAnno1.NTSDbField = ""
        Me.edAnno1.NTSFormat = "0"
        Me.edAnno1.NTSForzaVisZoom = False
        Me.edAnno1.NTSOldValue = "0"
        Me.edAnno1.Properties.Appearance.Options.UseTextOptions = True
        Me.edAnno1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAnno1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAnno1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAnno1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAnno1.Properties.MaxLength = 65536
        Me.edAnno1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAnno1.Size = New System.Drawing.Size(57, 20)
        Me.edAnno1.TabIndex = 506
        '
        'edAnno
        '
        Me.edAnno.Cursor = System.Windows.Forms.Cursors.Default
        Me.edAnno.EditValue = "0"
        Me.edAnno.Location = New System.Drawing.Point(195, 39)
        Me.edAnno.Name = "edAnno"
        Me.edAnno.NTSDbField = ""
        Me.edAnno.NTSFormat = "0"
        Me.edAnno.NTSForzaVisZoom = False
        Me.edAnno.NTSOldValue = "0"
        Me.edAnno.Properties.Appearance.Options.UseTextOptions = True
        Me.edAnno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edAnno.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edAnno.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edAnno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edAnno.Properties.MaxLength = 65536
        Me.edAnno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edAnno.Size = New System.Drawing.Size(57, 20)
        Me.edAnno.TabIndex = 505
        '
        'opProt2
        '
        Me.opProt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProt2.Location = New System.Drawing.Point(22, 60)
        Me.opProt2.Name = "opProt2"
        Me.opProt2.NTSCheckValue = "S"
        Me.opProt2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProt2.Properties.Appearance.Options.UseBackColor = True
        Me.opProt2.Properties.Caption = "Automatico progressivo"
        Me.opProt2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opProt2.Size = New System.Drawing.Size(139, 19)
        Me.opProt2.TabIndex = 5
        '
        'opProt1
        '
        Me.opProt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProt1.Location = New System.Drawing.Point(22, 40)
        Me.opProt1.Name = "opProt1"
        Me.opProt1.NTSCheckValue = "S"
        Me.opProt1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProt1.Properties.Appearance.Options.UseBackColor = True
        Me.opProt1.Properties.Caption = "Forzato a"
        Me.opProt1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opProt1.Size = New System.Drawing.Size(75, 19)
        Me.opProt1.TabIndex = 4
        '
        'opProt0
        '
        Me.opProt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opProt0.EditValue = True
        Me.opProt0.Location = New System.Drawing.Point(22, 20)
        Me.opProt0.Name = "opProt0"
        Me.opProt0.NTSCheckValue = "S"
        Me.opProt0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opProt0.Properties.Appearance.Options.UseBackColor = True
        Me.opProt0.Properties.Caption = "Nessuno"
        Me.opProt0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.opProt0.Size = New System.Drawing.Size(75, 19)
        Me.opProt0.TabIndex = 3
        '
        'ckStampa
        '
        Me.ckStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampa.EditValue = True
        Me.ckStampa.Location = New System.Drawing.Point(12, 110)
        Me.ckStampa.Name = "ckStampa"
        Me.ckStampa.NTSCheckValue = "S"
        Me.ckStampa.NTSUnCheckValue = "N"
        Me.ckStampa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckStampa.Properties.Appearance.Options.UseBackColor = True
        Me.ckStampa.Properties.Caption = "Stampa il documento su stampante predefinita"
        Me.ckStampa.Size = New System.Drawing.Size(250, 19)
        Me.ckStampa.TabIndex = 603
        '
        'ckConsentiModifiche
        '
        Me.ckConsentiModifiche.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckConsentiModifiche.EditValue = True
        Me.ckConsentiModifiche.Location = New System.Drawing.Point(12, 90)
        Me.ckConsentiModifiche.Name = "ckConsentiModifiche"
        Me.ckConsentiModifiche.NTSCheckValue = "S"
        Me.ckConsentiModifiche.NTSUnCheckValue = "N"
        Me.ckConsentiModifiche.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckConsentiModifiche.Properties.Appearance.Options.UseBackColor = True
        Me.ckConsentiModifiche.Properties.Caption = "Consenti di apportare modifiche al documento di Word creato"
        Me.ckConsentiModifiche.Size = New System.Drawing.Size(318, 19)
        Me.ckConsentiModifiche.TabIndex = 602
        '
        'lbDataelab
        '
        Me.lbDataelab.AutoSize = True
        Me.lbDataelab.BackColor = System.Drawing.Color.Transparent
        Me.lbDataelab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDataelab.Location = New System.Drawing.Point(12, 14)
        Me.lbDataelab.Name = "lbDataelab"
        Me.lbDataelab.NTSDbField = ""
        Me.lbDataelab.Size = New System.Drawing.Size(142, 13)
        Me.lbDataelab.TabIndex = 596
        Me.lbDataelab.Text = "Data elaboraz./compilazione"
        Me.lbDataelab.Tooltip = ""
        Me.lbDataelab.UseMnemonic = False
        '
        'edDataelab
        '
        Me.edDataelab.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDataelab.EditValue = "01/01/1900"
        Me.edDataelab.Location = New System.Drawing.Point(190, 11)
        Me.edDataelab.Name = "edDataelab"
        Me.edDataelab.NTSDbField = ""
        Me.edDataelab.NTSForzaVisZoom = False
        Me.edDataelab.NTSOldValue = ""
        Me.edDataelab.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDataelab.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDataelab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.edDataelab.Properties.MaxLength = 65536
        Me.edDataelab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDataelab.Size = New System.Drawing.Size(84, 20)
        Me.edDataelab.TabIndex = 595
        '
        'FRM__STW6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(706, 263)
        Me.Controls.Add(Me.fmControlli)
        Me.Controls.Add(Me.fmPulsanti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STW6"
        Me.Text = "STAMPA PREVENTIVO SU MICROSOFT WORD"
        CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmPulsanti.ResumeLayout(False)
        CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmControlli.ResumeLayout(False)
        Me.fmControlli.PerformLayout()
        CType(Me.ckSegnala.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmProtocollo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmProtocollo.ResumeLayout(False)
        Me.fmProtocollo.PerformLayout()
        CType(Me.edSerie1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edSerie.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNumero1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAnno1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProt2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProt1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opProt0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConsentiModifiche.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDataelab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
