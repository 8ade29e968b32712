Partial Public Class FRM__STW5_F
  Inherits SytaVan.FRM__CHIL

  'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenenti.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Richiesto da Progettazione Windows Form
  Private components As System.ComponentModel.IContainer

  Public WithEvents fmPulsanti As SytaVan.NTSGroupBox
  Public WithEvents cmdAnnulla As SytaVan.NTSButton
  Public WithEvents cmdOk As SytaVan.NTSButton
  Public WithEvents fmControlli As SytaVan.NTSGroupBox
  Public WithEvents fmTipoStampa As SytaVan.NTSGroupBox
  Public WithEvents fmSelezionaPreventivo As SytaVan.NTSGroupBox
  Public WithEvents lbPrevcorrente As SytaVan.NTSLabel
  Public WithEvents lbAnalitica As SytaVan.NTSLabel
  Public WithEvents fmStatoEvasione As SytaVan.NTSGroupBox
  Public WithEvents opFlevas1 As SytaVan.NTSRadioButton
  Public WithEvents opFlevas2 As SytaVan.NTSRadioButton
  Public WithEvents opFlevas0 As SytaVan.NTSRadioButton
  Public WithEvents lbDataelab As SytaVan.NTSLabel
  Public WithEvents edDataelab As SytaVan.NTSTextBoxData
  Public WithEvents ckStampa As SytaVan.NTSCheckBox
  Public WithEvents ckConsentiModifiche As SytaVan.NTSCheckBox
  Public WithEvents lbStatus As SytaVan.NTSLabel
  Public WithEvents lbDescPerc As SytaVan.NTSLabel
  Public WithEvents cbTipofile As SytaVan.NTSComboBox
  Public WithEvents edFileout As SytaVan.NTSTextBoxStr
  Public WithEvents edModello As SytaVan.NTSTextBoxStr
  Public WithEvents lbModello As SytaVan.NTSLabel
  Public WithEvents OpenFileDialog1 As SytaVan.NTSOpenFileDialog
  Public WithEvents FolderBrowserDialog1 As SytaVan.NTSFolderBrowserDialog

  Public Overridable Sub InitializeComponent()
    Me.fmPulsanti = New SytaVan.NTSGroupBox
    Me.cmdAnnulla = New SytaVan.NTSButton
    Me.cmdOk = New SytaVan.NTSButton
    Me.fmControlli = New SytaVan.NTSGroupBox
    Me.lbDescPerc = New SytaVan.NTSLabel
    Me.cbTipofile = New SytaVan.NTSComboBox
    Me.edFileout = New SytaVan.NTSTextBoxStr
    Me.edModello = New SytaVan.NTSTextBoxStr
    Me.lbModello = New SytaVan.NTSLabel
    Me.lbStatus = New SytaVan.NTSLabel
    Me.ckStampa = New SytaVan.NTSCheckBox
    Me.ckConsentiModifiche = New SytaVan.NTSCheckBox
    Me.lbDataelab = New SytaVan.NTSLabel
    Me.edDataelab = New SytaVan.NTSTextBoxData
    Me.fmStatoEvasione = New SytaVan.NTSGroupBox
    Me.opFlevas1 = New SytaVan.NTSRadioButton
    Me.opFlevas2 = New SytaVan.NTSRadioButton
    Me.opFlevas0 = New SytaVan.NTSRadioButton
    Me.fmSelezionaPreventivo = New SytaVan.NTSGroupBox
    Me.lbPrevcorrente = New SytaVan.NTSLabel
    Me.fmTipoStampa = New SytaVan.NTSGroupBox
    Me.lbAnalitica = New SytaVan.NTSLabel
    Me.OpenFileDialog1 = New SytaVan.NTSOpenFileDialog
    Me.FolderBrowserDialog1 = New SytaVan.NTSFolderBrowserDialog
    CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.fmPulsanti.SuspendLayout()
    CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.fmControlli.SuspendLayout()
    CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ckStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ckConsentiModifiche.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.edDataelab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.fmPulsanti.Size = New System.Drawing.Size(147, 302)
    Me.fmPulsanti.TabIndex = 589
    '
    'cmdAnnulla
    '
    Me.cmdAnnulla.ImageText = ""
    Me.cmdAnnulla.Location = New System.Drawing.Point(3, 29)
    Me.cmdAnnulla.Name = "cmdAnnulla"
    Me.cmdAnnulla.Size = New System.Drawing.Size(132, 24)
    Me.cmdAnnulla.TabIndex = 23
    Me.cmdAnnulla.Text = "&Annulla"
    '
    'cmdOk
    '
    Me.cmdOk.ImageText = ""
    Me.cmdOk.Location = New System.Drawing.Point(3, 3)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.Size = New System.Drawing.Size(132, 24)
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
    Me.fmControlli.Controls.Add(Me.ckStampa)
    Me.fmControlli.Controls.Add(Me.ckConsentiModifiche)
    Me.fmControlli.Controls.Add(Me.lbDataelab)
    Me.fmControlli.Controls.Add(Me.edDataelab)
    Me.fmControlli.Controls.Add(Me.fmStatoEvasione)
    Me.fmControlli.Controls.Add(Me.fmSelezionaPreventivo)
    Me.fmControlli.Controls.Add(Me.fmTipoStampa)
    Me.fmControlli.Cursor = System.Windows.Forms.Cursors.Default
    Me.fmControlli.Dock = System.Windows.Forms.DockStyle.Fill
    Me.fmControlli.Location = New System.Drawing.Point(0, 0)
    Me.fmControlli.Name = "fmControlli"
    Me.fmControlli.ShowCaption = False
    Me.fmControlli.Size = New System.Drawing.Size(584, 302)
    Me.fmControlli.TabIndex = 590
    '
    'lbDescPerc
    '
    Me.lbDescPerc.AutoSize = True
    Me.lbDescPerc.BackColor = System.Drawing.Color.Transparent
    Me.lbDescPerc.Location = New System.Drawing.Point(21, 189)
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
    Me.cbTipofile.Location = New System.Drawing.Point(22, 208)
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
    Me.edFileout.Location = New System.Drawing.Point(190, 186)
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
    Me.edModello.Location = New System.Drawing.Point(190, 164)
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
    Me.lbModello.Location = New System.Drawing.Point(21, 167)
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
    Me.lbStatus.Location = New System.Drawing.Point(12, 282)
    Me.lbStatus.Name = "lbStatus"
    Me.lbStatus.NTSDbField = ""
    Me.lbStatus.Size = New System.Drawing.Size(46, 13)
    Me.lbStatus.TabIndex = 605
    Me.lbStatus.Text = "lbStatus"
    Me.lbStatus.Tooltip = ""
    Me.lbStatus.UseMnemonic = False
    '
    'ckStampa
    '
    Me.ckStampa.Cursor = System.Windows.Forms.Cursors.Default
    Me.ckStampa.EditValue = True
    Me.ckStampa.Location = New System.Drawing.Point(22, 250)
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
    Me.ckConsentiModifiche.Location = New System.Drawing.Point(22, 230)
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
    Me.lbDataelab.Location = New System.Drawing.Point(19, 145)
    Me.lbDataelab.Name = "lbDataelab"
    Me.lbDataelab.NTSDbField = ""
    Me.lbDataelab.Size = New System.Drawing.Size(158, 13)
    Me.lbDataelab.TabIndex = 596
    Me.lbDataelab.Text = "Data elaborazione/compilazione"
    Me.lbDataelab.Tooltip = ""
    Me.lbDataelab.UseMnemonic = False
    '
    'edDataelab
    '
    Me.edDataelab.Cursor = System.Windows.Forms.Cursors.Default
    Me.edDataelab.EditValue = "01/01/1900"
    Me.edDataelab.Location = New System.Drawing.Point(190, 142)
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
    Me.opFlevas1.Location = New System.Drawing.Point(22, 42)
    Me.opFlevas1.Name = "opFlevas1"
    Me.opFlevas1.NTSCheckValue = "S"
    Me.opFlevas1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.opFlevas1.Properties.Appearance.Options.UseBackColor = True
    Me.opFlevas1.Properties.Caption = "Non evasi"
    Me.opFlevas1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.opFlevas1.Size = New System.Drawing.Size(75, 19)
    Me.opFlevas1.TabIndex = 3
    '
    'opFlevas2
    '
    Me.opFlevas2.Cursor = System.Windows.Forms.Cursors.Default
    Me.opFlevas2.EditValue = True
    Me.opFlevas2.Location = New System.Drawing.Point(22, 62)
    Me.opFlevas2.Name = "opFlevas2"
    Me.opFlevas2.NTSCheckValue = "S"
    Me.opFlevas2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.opFlevas2.Properties.Appearance.Options.UseBackColor = True
    Me.opFlevas2.Properties.Caption = "Entrambi"
    Me.opFlevas2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
    Me.opFlevas2.Size = New System.Drawing.Size(75, 19)
    Me.opFlevas2.TabIndex = 2
    '
    'opFlevas0
    '
    Me.opFlevas0.Cursor = System.Windows.Forms.Cursors.Default
    Me.opFlevas0.Location = New System.Drawing.Point(22, 22)
    Me.opFlevas0.Name = "opFlevas0"
    Me.opFlevas0.NTSCheckValue = "S"
    Me.opFlevas0.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.opFlevas0.Properties.Appearance.Options.UseBackColor = True
    Me.opFlevas0.Properties.Caption = "Evasi"
    Me.opFlevas0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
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
    'FRM__STW5_F
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(731, 302)
    Me.Controls.Add(Me.fmControlli)
    Me.Controls.Add(Me.fmPulsanti)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FRM__STW5_F"
    Me.Text = "STAMPA PREVENTIVO SU MICROSOFT WORD"
    CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).EndInit()
    Me.fmPulsanti.ResumeLayout(False)
    CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).EndInit()
    Me.fmControlli.ResumeLayout(False)
    Me.fmControlli.PerformLayout()
    CType(Me.cbTipofile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ckStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ckConsentiModifiche.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.edDataelab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
