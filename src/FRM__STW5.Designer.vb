Partial Public Class FRM__STW5
    Inherits FRM__CHIL

    Private components As System.ComponentModel.IContainer
    Public WithEvents fmPulsanti As NTSGroupBox
    Public WithEvents cmdAnnulla As NTSButton
    Public WithEvents cmdOk As NTSButton
    Public WithEvents fmControlli As NTSGroupBox
    Public WithEvents fmTipoStampa As NTSGroupBox
    Public WithEvents fmSelezionaPreventivo As NTSGroupBox
    Public WithEvents lbPrevcorrente As NTSLabel
    Public WithEvents lbAnalitica As NTSLabel
    Public WithEvents fmStatoEvasione As NTSGroupBox
    Public WithEvents opFlevas1 As NTSRadioButton
    Public WithEvents opFlevas2 As NTSRadioButton
    Public WithEvents opFlevas0 As NTSRadioButton
    Public WithEvents fmStatoRilasciato As NTSGroupBox
    Public WithEvents opRilasciato1 As NTSRadioButton
    Public WithEvents opRilasciato2 As NTSRadioButton
    Public WithEvents opRilasciato0 As NTSRadioButton
    Public WithEvents fmTipoAttivita As NTSGroupBox
    Public WithEvents ckTipotask12 As NTSCheckBox
    Public WithEvents ckTipotask10 As NTSCheckBox
    Public WithEvents ckTipotask11 As NTSCheckBox
    Public WithEvents ckTipotask9 As NTSCheckBox
    Public WithEvents ckTipotask8 As NTSCheckBox
    Public WithEvents ckTipotask7 As NTSCheckBox
    Public WithEvents ckTipotask6 As NTSCheckBox
    Public WithEvents ckTipotask5 As NTSCheckBox
    Public WithEvents ckTipotask4 As NTSCheckBox
    Public WithEvents ckTipotask3 As NTSCheckBox
    Public WithEvents ckTipotask2 As NTSCheckBox
    Public WithEvents ckTipotask1 As NTSCheckBox
    Public WithEvents ckTipotask0 As NTSCheckBox
    Public WithEvents lbDataelab As NTSLabel
    Public WithEvents edDataelab As NTSTextBoxData
    Public WithEvents ckStampa As NTSCheckBox
    Public WithEvents ckConsentiModifiche As NTSCheckBox
    Public WithEvents fmProtocollo As NTSGroupBox
    Public WithEvents opProt2 As NTSRadioButton
    Public WithEvents opProt1 As NTSRadioButton
    Public WithEvents opProt0 As NTSRadioButton
    Public WithEvents edNumero1 As NTSTextBoxNum
    Public WithEvents edNumero As NTSTextBoxNum
    Public WithEvents edAnno1 As NTSTextBoxNum
    Public WithEvents edAnno As NTSTextBoxNum
    Public WithEvents lbSerie As NTSLabel
    Public WithEvents lbNumero As NTSLabel
    Public WithEvents lbAnno As NTSLabel
    Public WithEvents edSerie1 As NTSTextBoxStr
    Public WithEvents lbStatus As NTSLabel
    Public WithEvents edSerie As NTSTextBoxStr
    Public WithEvents lbDescPerc As NTSLabel
    Public WithEvents cbTipofile As NTSComboBox
    Public WithEvents edFileout As NTSTextBoxStr
    Public WithEvents edModello As NTSTextBoxStr
    Public WithEvents lbModello As NTSLabel
    Public WithEvents OpenFileDialog1 As New NTSOpenFileDialog
    Public WithEvents FolderBrowserDialog1 As New NTSFolderBrowserDialog

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public Overridable Sub InitializeComponent()
        Me.fmPulsanti = New NTSGroupBox
        Me.cmdAnnulla = New NTSButton
        Me.cmdOk = New NTSButton
        Me.fmControlli = New NTSGroupBox
        Me.lbDescPerc = New NTSLabel
        Me.cbTipofile = New NTSComboBox
        Me.edFileout = New NTSTextBoxStr
        Me.edModello = New NTSTextBoxStr
        Me.lbModello = New NTSLabel
        Me.lbStatus = New NTSLabel
        Me.fmProtocollo = New NTSGroupBox
        Me.lbSerie = New NTSLabel
        Me.lbNumero = New NTSLabel
        Me.lbAnno = New NTSLabel
        Me.edSerie1 = New NTSTextBoxStr
        Me.edSerie = New NTSTextBoxStr
        Me.edNumero1 = New NTSTextBoxNum
        Me.edNumero = New NTSTextBoxNum
        Me.edAnno1 = New NTSTextBoxNum
        Me.edAnno = New NTSTextBoxNum
        Me.opProt2 = New NTSRadioButton
        Me.opProt1 = New NTSRadioButton
        Me.opProt0 = New NTSRadioButton
        Me.ckStampa = New NTSCheckBox
        Me.ckConsentiModifiche = New NTSCheckBox
        Me.lbDataelab = New NTSLabel
        Me.edDataelab = New NTSTextBoxData
        Me.fmTipoAttivita = New NTSGroupBox
        Me.ckTipotask12 = New NTSCheckBox
        Me.ckTipotask10 = New NTSCheckBox
        Me.ckTipotask11 = New NTSCheckBox
        Me.ckTipotask9 = New NTSCheckBox
        Me.ckTipotask8 = New NTSCheckBox
        Me.ckTipotask7 = New NTSCheckBox
        Me.ckTipotask6 = New NTSCheckBox
        Me.ckTipotask5 = New NTSCheckBox
        Me.ckTipotask4 = New NTSCheckBox
        Me.ckTipotask3 = New NTSCheckBox
        Me.ckTipotask2 = New NTSCheckBox
        Me.ckTipotask1 = New NTSCheckBox
        Me.ckTipotask0 = New NTSCheckBox
        Me.fmStatoRilasciato = New NTSGroupBox
        Me.opRilasciato1 = New NTSRadioButton
        Me.opRilasciato2 = New NTSRadioButton
        Me.opRilasciato0 = New NTSRadioButton
        Me.fmStatoEvasione = New NTSGroupBox
        Me.opFlevas1 = New NTSRadioButton
        Me.opFlevas2 = New NTSRadioButton
        Me.opFlevas0 = New NTSRadioButton
        Me.fmSelezionaPreventivo = New NTSGroupBox
        Me.lbPrevcorrente = New NTSLabel
        Me.fmTipoStampa = New NTSGroupBox
        Me.lbAnalitica = New NTSLabel
        Me.OpenFileDialog1 = New NTSOpenFileDialog
        Me.FolderBrowserDialog1 = New NTSFolderBrowserDialog
        CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmPulsanti.SuspendLayout()
        CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmControlli.SuspendLayout()
        CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.fmTipoAttivita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmTipoAttivita.SuspendLayout()
        CType(Me.ckTipotask12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckTipotask0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmStatoRilasciato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmStatoRilasciato.SuspendLayout()
        CType(Me.opRilasciato1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opRilasciato2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opRilasciato0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmStatoEvasione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmStatoEvasione.SuspendLayout()
        CType(Me.opFlevas1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opFlevas2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opFlevas0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmSelezionaPreventivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSelezionaPreventivo.SuspendLayout()
        CType(Me.fmTipoStampa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmTipoStampa.SuspendLayout()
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
        Me.fmPulsanti.Size = New System.Drawing.Size(122, 467)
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
        Me.fmControlli.Controls.Add(Me.lbDescPerc)
        Me.fmControlli.Controls.Add(Me.cbTipofile)
        Me.fmControlli.Controls.Add(Me.edFileout)
        Me.fmControlli.Controls.Add(Me.edModello)
        Me.fmControlli.Controls.Add(Me.lbModello)
        Me.fmControlli.Controls.Add(Me.lbStatus)
        Me.fmControlli.Controls.Add(Me.fmProtocollo)
        Me.fmControlli.Controls.Add(Me.ckStampa)
        Me.fmControlli.Controls.Add(Me.ckConsentiModifiche)
        Me.fmControlli.Controls.Add(Me.lbDataelab)
        Me.fmControlli.Controls.Add(Me.edDataelab)
        Me.fmControlli.Controls.Add(Me.fmTipoAttivita)
        Me.fmControlli.Controls.Add(Me.fmStatoRilasciato)
        Me.fmControlli.Controls.Add(Me.fmStatoEvasione)
        Me.fmControlli.Controls.Add(Me.fmSelezionaPreventivo)
        Me.fmControlli.Controls.Add(Me.fmTipoStampa)
        Me.fmControlli.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmControlli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmControlli.Location = New System.Drawing.Point(0, 0)
        Me.fmControlli.Name = "fmControlli"
        Me.fmControlli.ShowCaption = False
        Me.fmControlli.Size = New System.Drawing.Size(584, 467)
        Me.fmControlli.TabIndex = 590
        '
        'lbDescPerc
        '
        Me.lbDescPerc.AutoSize = True
        Me.lbDescPerc.BackColor = System.Drawing.Color.Transparent
        Me.lbDescPerc.Location = New System.Drawing.Point(12, 274)
        Me.lbDescPerc.Name = "lbDescPerc"
        Me.lbDescPerc.NTSDbField = ""
        Me.lbDescPerc.Size = New System.Drawing.Size(104, 13)
        Me.lbDescPerc.TabIndex = 610
        Me.lbDescPerc.Text = "Inserire un percorso"
        Me.lbDescPerc.Tooltip = ""
        Me.lbDescPerc.UseMnemonic = False
        '
        'cbTipofile
        '
        Me.cbTipofile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTipofile.DataSource = Nothing
        Me.cbTipofile.DisplayMember = ""
        Me.cbTipofile.Location = New System.Drawing.Point(14, 288)
        Me.cbTipofile.Name = "cbTipofile"
        Me.cbTipofile.NTSDbField = ""
        Me.cbTipofile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTipofile.Properties.DropDownRows = 30
        Me.cbTipofile.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbTipofile.SelectedValue = ""
        Me.cbTipofile.Size = New System.Drawing.Size(173, 20)
        Me.cbTipofile.TabIndex = 609
        Me.cbTipofile.ValueMember = ""
        '
        'edFileout
        '
        Me.edFileout.Cursor = System.Windows.Forms.Cursors.Default
        Me.edFileout.Location = New System.Drawing.Point(190, 288)
        Me.edFileout.Name = "edFileout"
        Me.edFileout.NTSDbField = ""
        Me.edFileout.NTSForzaVisZoom = False
        Me.edFileout.NTSOldValue = ""
        Me.edFileout.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edFileout.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edFileout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edFileout.Properties.MaxLength = 65536
        Me.edFileout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edFileout.Size = New System.Drawing.Size(388, 20)
        Me.edFileout.TabIndex = 608
        '
        'edModello
        '
        Me.edModello.Cursor = System.Windows.Forms.Cursors.Default
        Me.edModello.Location = New System.Drawing.Point(190, 256)
        Me.edModello.Name = "edModello"
        Me.edModello.NTSDbField = ""
        Me.edModello.NTSForzaVisZoom = False
        Me.edModello.NTSOldValue = ""
        Me.edModello.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edModello.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edModello.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edModello.Properties.MaxLength = 65536
        Me.edModello.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edModello.Size = New System.Drawing.Size(388, 20)
        Me.edModello.TabIndex = 607
        '
        'lbModello
        '
        Me.lbModello.AutoSize = True
        Me.lbModello.BackColor = System.Drawing.Color.Transparent
        Me.lbModello.Location = New System.Drawing.Point(11, 259)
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
        Me.lbStatus.Location = New System.Drawing.Point(12, 447)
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
        Me.fmProtocollo.Location = New System.Drawing.Point(10, 357)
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
        Me.lbSerie.Location = New System.Drawing.Point(378, 22)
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
        Me.lbNumero.Location = New System.Drawing.Point(269, 22)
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
        Me.edSerie1.Location = New System.Drawing.Point(348, 61)
        Me.edSerie1.Name = "edSerie1"
        Me.edSerie1.NTSDbField = ""
        Me.edSerie1.NTSForzaVisZoom = False
        Me.edSerie1.NTSOldValue = ""
        Me.edSerie1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edSerie1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edSerie1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edSerie1.Properties.MaxLength = 65536
        Me.edSerie1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSerie1.Size = New System.Drawing.Size(112, 20)
        Me.edSerie1.TabIndex = 601
        '
        'edSerie
        '
        Me.edSerie.Cursor = System.Windows.Forms.Cursors.Default
        Me.edSerie.Location = New System.Drawing.Point(348, 39)
        Me.edSerie.Name = "edSerie"
        Me.edSerie.NTSDbField = ""
        Me.edSerie.NTSForzaVisZoom = False
        Me.edSerie.NTSOldValue = ""
        Me.edSerie.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edSerie.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edSerie.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edSerie.Properties.MaxLength = 65536
        Me.edSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edSerie.Size = New System.Drawing.Size(112, 20)
        Me.edSerie.TabIndex = 600
        '
        'edNumero1
        '
        Me.edNumero1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumero1.EditValue = "0"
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
        Me.edNumero1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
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
        Me.edNumero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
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
        Me.edAnno1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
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
        Me.edAnno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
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
        Me.opProt2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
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
        Me.opProt1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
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
        Me.opProt0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.opProt0.Size = New System.Drawing.Size(75, 19)
        Me.opProt0.TabIndex = 3
        '
        'ckStampa
        '
        Me.ckStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckStampa.EditValue = True
        Me.ckStampa.Location = New System.Drawing.Point(12, 332)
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
        Me.ckConsentiModifiche.Location = New System.Drawing.Point(12, 313)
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
        Me.lbDataelab.Location = New System.Drawing.Point(12, 236)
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
        Me.edDataelab.Location = New System.Drawing.Point(190, 233)
        Me.edDataelab.Name = "edDataelab"
        Me.edDataelab.NTSDbField = ""
        Me.edDataelab.NTSForzaVisZoom = False
        Me.edDataelab.NTSOldValue = ""
        Me.edDataelab.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDataelab.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDataelab.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDataelab.Properties.MaxLength = 65536
        Me.edDataelab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDataelab.Size = New System.Drawing.Size(84, 20)
        Me.edDataelab.TabIndex = 595
        '
        'fmTipoAttivita
        '
        Me.fmTipoAttivita.AllowDrop = True
        Me.fmTipoAttivita.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmTipoAttivita.Appearance.Options.UseBackColor = True
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask12)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask10)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask11)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask9)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask8)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask7)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask6)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask5)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask4)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask3)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask2)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask1)
        Me.fmTipoAttivita.Controls.Add(Me.ckTipotask0)
        Me.fmTipoAttivita.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmTipoAttivita.Location = New System.Drawing.Point(176, 51)
        Me.fmTipoAttivita.Name = "fmTipoAttivita"
        Me.fmTipoAttivita.Size = New System.Drawing.Size(402, 176)
        Me.fmTipoAttivita.TabIndex = 593
        Me.fmTipoAttivita.Text = "Tipo attività"
        '
        'ckTipotask12
        '
        Me.ckTipotask12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask12.EditValue = True
        Me.ckTipotask12.Location = New System.Drawing.Point(215, 103)
        Me.ckTipotask12.Name = "ckTipotask12"
        Me.ckTipotask12.NTSCheckValue = "S"
        Me.ckTipotask12.NTSUnCheckValue = "N"
        Me.ckTipotask12.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask12.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask12.Properties.Caption = "Appr. MRP invio terz."
        Me.ckTipotask12.Size = New System.Drawing.Size(130, 19)
        Me.ckTipotask12.TabIndex = 585
        '
        'ckTipotask10
        '
        Me.ckTipotask10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask10.EditValue = True
        Me.ckTipotask10.Location = New System.Drawing.Point(215, 123)
        Me.ckTipotask10.Name = "ckTipotask10"
        Me.ckTipotask10.NTSCheckValue = "S"
        Me.ckTipotask10.NTSUnCheckValue = "N"
        Me.ckTipotask10.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask10.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask10.Properties.Caption = "Altro"
        Me.ckTipotask10.Size = New System.Drawing.Size(50, 19)
        Me.ckTipotask10.TabIndex = 584
        '
        'ckTipotask11
        '
        Me.ckTipotask11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask11.EditValue = True
        Me.ckTipotask11.Location = New System.Drawing.Point(215, 83)
        Me.ckTipotask11.Name = "ckTipotask11"
        Me.ckTipotask11.NTSCheckValue = "S"
        Me.ckTipotask11.NTSUnCheckValue = "N"
        Me.ckTipotask11.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask11.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask11.Properties.Caption = "Appr. MRP prod./cant."
        Me.ckTipotask11.Size = New System.Drawing.Size(138, 19)
        Me.ckTipotask11.TabIndex = 582
        '
        'ckTipotask9
        '
        Me.ckTipotask9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask9.EditValue = True
        Me.ckTipotask9.Location = New System.Drawing.Point(215, 63)
        Me.ckTipotask9.Name = "ckTipotask9"
        Me.ckTipotask9.NTSCheckValue = "S"
        Me.ckTipotask9.NTSUnCheckValue = "N"
        Me.ckTipotask9.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask9.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask9.Properties.Caption = "Da contabilità generale"
        Me.ckTipotask9.Size = New System.Drawing.Size(138, 19)
        Me.ckTipotask9.TabIndex = 581
        '
        'ckTipotask8
        '
        Me.ckTipotask8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask8.EditValue = True
        Me.ckTipotask8.Location = New System.Drawing.Point(215, 43)
        Me.ckTipotask8.Name = "ckTipotask8"
        Me.ckTipotask8.NTSCheckValue = "S"
        Me.ckTipotask8.NTSUnCheckValue = "N"
        Me.ckTipotask8.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask8.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask8.Properties.Caption = "Timesheet"
        Me.ckTipotask8.Size = New System.Drawing.Size(79, 19)
        Me.ckTipotask8.TabIndex = 580
        '
        'ckTipotask7
        '
        Me.ckTipotask7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask7.EditValue = True
        Me.ckTipotask7.Location = New System.Drawing.Point(215, 23)
        Me.ckTipotask7.Name = "ckTipotask7"
        Me.ckTipotask7.NTSCheckValue = "S"
        Me.ckTipotask7.NTSUnCheckValue = "N"
        Me.ckTipotask7.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask7.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask7.Properties.Caption = "Fatturazione"
        Me.ckTipotask7.Size = New System.Drawing.Size(89, 19)
        Me.ckTipotask7.TabIndex = 579
        '
        'ckTipotask6
        '
        Me.ckTipotask6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask6.EditValue = True
        Me.ckTipotask6.Location = New System.Drawing.Point(24, 143)
        Me.ckTipotask6.Name = "ckTipotask6"
        Me.ckTipotask6.NTSCheckValue = "S"
        Me.ckTipotask6.NTSUnCheckValue = "N"
        Me.ckTipotask6.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask6.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask6.Properties.Caption = "Spedizione a terzista"
        Me.ckTipotask6.Size = New System.Drawing.Size(130, 19)
        Me.ckTipotask6.TabIndex = 578
        '
        'ckTipotask5
        '
        Me.ckTipotask5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask5.EditValue = True
        Me.ckTipotask5.Location = New System.Drawing.Point(24, 123)
        Me.ckTipotask5.Name = "ckTipotask5"
        Me.ckTipotask5.NTSCheckValue = "S"
        Me.ckTipotask5.NTSUnCheckValue = "N"
        Me.ckTipotask5.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask5.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask5.Properties.Caption = "Spedizione a cliente/cantiere"
        Me.ckTipotask5.Size = New System.Drawing.Size(166, 19)
        Me.ckTipotask5.TabIndex = 577
        '
        'ckTipotask4
        '
        Me.ckTipotask4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask4.EditValue = True
        Me.ckTipotask4.Location = New System.Drawing.Point(24, 103)
        Me.ckTipotask4.Name = "ckTipotask4"
        Me.ckTipotask4.NTSCheckValue = "S"
        Me.ckTipotask4.NTSUnCheckValue = "N"
        Me.ckTipotask4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask4.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask4.Properties.Caption = "Approvvigionamento interno"
        Me.ckTipotask4.Size = New System.Drawing.Size(166, 19)
        Me.ckTipotask4.TabIndex = 576
        '
        'ckTipotask3
        '
        Me.ckTipotask3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask3.EditValue = True
        Me.ckTipotask3.Location = New System.Drawing.Point(24, 83)
        Me.ckTipotask3.Name = "ckTipotask3"
        Me.ckTipotask3.NTSCheckValue = "S"
        Me.ckTipotask3.NTSUnCheckValue = "N"
        Me.ckTipotask3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask3.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask3.Properties.Caption = "Prelievo da magazzino"
        Me.ckTipotask3.Size = New System.Drawing.Size(130, 19)
        Me.ckTipotask3.TabIndex = 575
        '
        'ckTipotask2
        '
        Me.ckTipotask2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask2.EditValue = True
        Me.ckTipotask2.Location = New System.Drawing.Point(24, 63)
        Me.ckTipotask2.Name = "ckTipotask2"
        Me.ckTipotask2.NTSCheckValue = "S"
        Me.ckTipotask2.NTSUnCheckValue = "N"
        Me.ckTipotask2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask2.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask2.Properties.Caption = "Acquisto servizio"
        Me.ckTipotask2.Size = New System.Drawing.Size(108, 19)
        Me.ckTipotask2.TabIndex = 574
        '
        'ckTipotask1
        '
        Me.ckTipotask1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask1.EditValue = True
        Me.ckTipotask1.Location = New System.Drawing.Point(24, 43)
        Me.ckTipotask1.Name = "ckTipotask1"
        Me.ckTipotask1.NTSCheckValue = "S"
        Me.ckTipotask1.NTSUnCheckValue = "N"
        Me.ckTipotask1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask1.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask1.Properties.Caption = "Lavorazione interna"
        Me.ckTipotask1.Size = New System.Drawing.Size(130, 19)
        Me.ckTipotask1.TabIndex = 573
        '
        'ckTipotask0
        '
        Me.ckTipotask0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ckTipotask0.EditValue = True
        Me.ckTipotask0.Location = New System.Drawing.Point(24, 23)
        Me.ckTipotask0.Name = "ckTipotask0"
        Me.ckTipotask0.NTSCheckValue = "S"
        Me.ckTipotask0.NTSUnCheckValue = "N"
        Me.ckTipotask0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ckTipotask0.Properties.Appearance.Options.UseBackColor = True
        Me.ckTipotask0.Properties.Caption = "Approvvigionamento esterno"
        Me.ckTipotask0.Size = New System.Drawing.Size(166, 19)
        Me.ckTipotask0.TabIndex = 572
        '
        'fmStatoRilasciato
        '
        Me.fmStatoRilasciato.AllowDrop = True
        Me.fmStatoRilasciato.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmStatoRilasciato.Appearance.Options.UseBackColor = True
        Me.fmStatoRilasciato.Controls.Add(Me.opRilasciato1)
        Me.fmStatoRilasciato.Controls.Add(Me.opRilasciato2)
        Me.fmStatoRilasciato.Controls.Add(Me.opRilasciato0)
        Me.fmStatoRilasciato.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmStatoRilasciato.Location = New System.Drawing.Point(12, 142)
        Me.fmStatoRilasciato.Name = "fmStatoRilasciato"
        Me.fmStatoRilasciato.Size = New System.Drawing.Size(148, 85)
        Me.fmStatoRilasciato.TabIndex = 591
        Me.fmStatoRilasciato.Text = "Stato rilasciato"
        '
        'opRilasciato1
        '
        Me.opRilasciato1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opRilasciato1.Location = New System.Drawing.Point(22, 40)
        Me.opRilasciato1.Name = "opRilasciato1"
        Me.opRilasciato1.NTSCheckValue = "S"
        Me.opRilasciato1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opRilasciato1.Properties.Appearance.Options.UseBackColor = True
        Me.opRilasciato1.Properties.Caption = "Non rilasciato"
        Me.opRilasciato1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.opRilasciato1.Size = New System.Drawing.Size(90, 19)
        Me.opRilasciato1.TabIndex = 3
        '
        'opRilasciato2
        '
        Me.opRilasciato2.Cursor = System.Windows.Forms.Cursors.Default
        Me.opRilasciato2.EditValue = True
        Me.opRilasciato2.Location = New System.Drawing.Point(22, 60)
        Me.opRilasciato2.Name = "opRilasciato2"
        Me.opRilasciato2.NTSCheckValue = "S"
        Me.opRilasciato2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opRilasciato2.Properties.Appearance.Options.UseBackColor = True
        Me.opRilasciato2.Properties.Caption = "Entrambi"
        Me.opRilasciato2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.opRilasciato2.Size = New System.Drawing.Size(75, 19)
        Me.opRilasciato2.TabIndex = 2
        '
        'opRilasciato0
        '
        Me.opRilasciato0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opRilasciato0.Location = New System.Drawing.Point(22, 20)
        Me.opRilasciato0.Name = "opRilasciato0"
        Me.opRilasciato0.NTSCheckValue = "S"
        Me.opRilasciato0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opRilasciato0.Properties.Appearance.Options.UseBackColor = True
        Me.opRilasciato0.Properties.Caption = "Rilasciato"
        Me.opRilasciato0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.opRilasciato0.Size = New System.Drawing.Size(75, 19)
        Me.opRilasciato0.TabIndex = 1
        '
        'fmStatoEvasione
        '
        Me.fmStatoEvasione.AllowDrop = True
        Me.fmStatoEvasione.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmStatoEvasione.Appearance.Options.UseBackColor = True
        Me.fmStatoEvasione.Controls.Add(Me.opFlevas1)
        Me.fmStatoEvasione.Controls.Add(Me.opFlevas2)
        Me.fmStatoEvasione.Controls.Add(Me.opFlevas0)
        Me.fmStatoEvasione.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmStatoEvasione.Location = New System.Drawing.Point(12, 51)
        Me.fmStatoEvasione.Name = "fmStatoEvasione"
        Me.fmStatoEvasione.Size = New System.Drawing.Size(148, 85)
        Me.fmStatoEvasione.TabIndex = 590
        Me.fmStatoEvasione.Text = "Stato evasione"
        '
        'opFlevas1
        '
        Me.opFlevas1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opFlevas1.Location = New System.Drawing.Point(22, 40)
        Me.opFlevas1.Name = "opFlevas1"
        Me.opFlevas1.NTSCheckValue = "S"
        Me.opFlevas1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opFlevas1.Properties.Appearance.Options.UseBackColor = True
        Me.opFlevas1.Properties.Caption = "Non evasi"
        Me.opFlevas1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.opFlevas1.Size = New System.Drawing.Size(75, 19)
        Me.opFlevas1.TabIndex = 3
        '
        'opFlevas2
        '
        Me.opFlevas2.Cursor = System.Windows.Forms.Cursors.Default
        Me.opFlevas2.EditValue = True
        Me.opFlevas2.Location = New System.Drawing.Point(22, 60)
        Me.opFlevas2.Name = "opFlevas2"
        Me.opFlevas2.NTSCheckValue = "S"
        Me.opFlevas2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opFlevas2.Properties.Appearance.Options.UseBackColor = True
        Me.opFlevas2.Properties.Caption = "Entrambi"
        Me.opFlevas2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.opFlevas2.Size = New System.Drawing.Size(75, 19)
        Me.opFlevas2.TabIndex = 2
        '
        'opFlevas0
        '
        Me.opFlevas0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opFlevas0.Location = New System.Drawing.Point(22, 20)
        Me.opFlevas0.Name = "opFlevas0"
        Me.opFlevas0.NTSCheckValue = "S"
        Me.opFlevas0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.opFlevas0.Properties.Appearance.Options.UseBackColor = True
        Me.opFlevas0.Properties.Caption = "Evasi"
        Me.opFlevas0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.opFlevas0.Size = New System.Drawing.Size(54, 19)
        Me.opFlevas0.TabIndex = 1
        '
        'fmSelezionaPreventivo
        '
        Me.fmSelezionaPreventivo.AllowDrop = True
        Me.fmSelezionaPreventivo.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmSelezionaPreventivo.Appearance.Options.UseBackColor = True
        Me.fmSelezionaPreventivo.Controls.Add(Me.lbPrevcorrente)
        Me.fmSelezionaPreventivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmSelezionaPreventivo.Location = New System.Drawing.Point(176, 5)
        Me.fmSelezionaPreventivo.Name = "fmSelezionaPreventivo"
        Me.fmSelezionaPreventivo.Size = New System.Drawing.Size(159, 40)
        Me.fmSelezionaPreventivo.TabIndex = 534
        Me.fmSelezionaPreventivo.Text = "Seleziona preventivo"
        '
        'lbPrevcorrente
        '
        Me.lbPrevcorrente.AutoSize = True
        Me.lbPrevcorrente.BackColor = System.Drawing.Color.Transparent
        Me.lbPrevcorrente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPrevcorrente.Location = New System.Drawing.Point(30, 21)
        Me.lbPrevcorrente.Name = "lbPrevcorrente"
        Me.lbPrevcorrente.NTSDbField = ""
        Me.lbPrevcorrente.Size = New System.Drawing.Size(103, 13)
        Me.lbPrevcorrente.TabIndex = 575
        Me.lbPrevcorrente.Text = "Preventivo corrente"
        Me.lbPrevcorrente.Tooltip = ""
        Me.lbPrevcorrente.UseMnemonic = False
        '
        'fmTipoStampa
        '
        Me.fmTipoStampa.AllowDrop = True
        Me.fmTipoStampa.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmTipoStampa.Appearance.Options.UseBackColor = True
        Me.fmTipoStampa.Controls.Add(Me.lbAnalitica)
        Me.fmTipoStampa.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmTipoStampa.Location = New System.Drawing.Point(12, 5)
        Me.fmTipoStampa.Name = "fmTipoStampa"
        Me.fmTipoStampa.Size = New System.Drawing.Size(148, 40)
        Me.fmTipoStampa.TabIndex = 533
        Me.fmTipoStampa.Text = "Tipo di stampa"
        '
        'lbAnalitica
        '
        Me.lbAnalitica.AutoSize = True
        Me.lbAnalitica.BackColor = System.Drawing.Color.Transparent
        Me.lbAnalitica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAnalitica.Location = New System.Drawing.Point(30, 21)
        Me.lbAnalitica.Name = "lbAnalitica"
        Me.lbAnalitica.NTSDbField = ""
        Me.lbAnalitica.Size = New System.Drawing.Size(47, 13)
        Me.lbAnalitica.TabIndex = 575
        Me.lbAnalitica.Text = "Analitica"
        Me.lbAnalitica.Tooltip = ""
        Me.lbAnalitica.UseMnemonic = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FRM__STW5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(706, 467)
        Me.Controls.Add(Me.fmControlli)
        Me.Controls.Add(Me.fmPulsanti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STW5"
        Me.Text = "STAMPA PREVENTIVO SU MICROSOFT WORD"
        CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmPulsanti.ResumeLayout(False)
        CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmControlli.ResumeLayout(False)
        Me.fmControlli.PerformLayout()
        CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.fmTipoAttivita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmTipoAttivita.ResumeLayout(False)
        Me.fmTipoAttivita.PerformLayout()
        CType(Me.ckTipotask12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckTipotask0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmStatoRilasciato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmStatoRilasciato.ResumeLayout(False)
        Me.fmStatoRilasciato.PerformLayout()
        CType(Me.opRilasciato1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opRilasciato2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opRilasciato0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmStatoEvasione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmStatoEvasione.ResumeLayout(False)
        Me.fmStatoEvasione.PerformLayout()
        CType(Me.opFlevas1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opFlevas2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opFlevas0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmSelezionaPreventivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmSelezionaPreventivo.ResumeLayout(False)
        Me.fmSelezionaPreventivo.PerformLayout()
        CType(Me.fmTipoStampa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmTipoStampa.ResumeLayout(False)
        Me.fmTipoStampa.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
