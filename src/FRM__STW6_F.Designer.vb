Partial Class FRM__STW6_F
    Inherits SytaVan.FRM__CHIL

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents lbDocumento As SytaVan.NTSLabel

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public WithEvents fmPulsanti As SytaVan.NTSGroupBox
    Public WithEvents cmdAnnulla As SytaVan.NTSButton
    Public WithEvents cmdOk As SytaVan.NTSButton
    Public WithEvents fmControlli As SytaVan.NTSGroupBox
    Public WithEvents lbDataelab As SytaVan.NTSLabel
    Public WithEvents edDataelab As SytaVan.NTSTextBoxData
    Public WithEvents ckStampa As SytaVan.NTSCheckBox
    Public WithEvents ckConsentiModifiche As SytaVan.NTSCheckBox
    Public WithEvents lbStatus As SytaVan.NTSLabel
    Public WithEvents edFileout As SytaVan.NTSTextBoxStr
    Public WithEvents edModello As SytaVan.NTSTextBoxStr
    Public WithEvents lbModello As SytaVan.NTSLabel

    ' NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    ' Può essere modificata in Progettazione Windows Form. 
    ' Non modificarla nell'editor del codice.
    Public Overridable Sub InitializeComponent()
        Me.fmPulsanti = New SytaVan.NTSGroupBox
        Me.cmdAnnulla = New SytaVan.NTSButton
        Me.cmdOk = New SytaVan.NTSButton
        Me.fmControlli = New SytaVan.NTSGroupBox
        Me.lbDocumento = New SytaVan.NTSLabel
        Me.edFileout = New SytaVan.NTSTextBoxStr
        Me.edModello = New SytaVan.NTSTextBoxStr
        Me.lbModello = New SytaVan.NTSLabel
        Me.lbStatus = New SytaVan.NTSLabel
        Me.ckStampa = New SytaVan.NTSCheckBox
        Me.ckConsentiModifiche = New SytaVan.NTSCheckBox
        Me.lbDataelab = New SytaVan.NTSLabel
        Me.edDataelab = New SytaVan.NTSTextBoxData
        CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmPulsanti.SuspendLayout()
        CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmControlli.SuspendLayout()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.fmPulsanti.Location = New System.Drawing.Point(622, 0)
        Me.fmPulsanti.Name = "fmPulsanti"
        Me.fmPulsanti.ShowCaption = False
        Me.fmPulsanti.Size = New System.Drawing.Size(143, 152)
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
        Me.fmControlli.Controls.Add(Me.lbDocumento)
        Me.fmControlli.Controls.Add(Me.edFileout)
        Me.fmControlli.Controls.Add(Me.edModello)
        Me.fmControlli.Controls.Add(Me.lbModello)
        Me.fmControlli.Controls.Add(Me.lbStatus)
        Me.fmControlli.Controls.Add(Me.ckStampa)
        Me.fmControlli.Controls.Add(Me.ckConsentiModifiche)
        Me.fmControlli.Controls.Add(Me.lbDataelab)
        Me.fmControlli.Controls.Add(Me.edDataelab)
        Me.fmControlli.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmControlli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmControlli.Location = New System.Drawing.Point(0, 0)
        Me.fmControlli.Name = "fmControlli"
        Me.fmControlli.ShowCaption = False
        Me.fmControlli.Size = New System.Drawing.Size(622, 152)
        Me.fmControlli.TabIndex = 590
        '
        'lbDocumento
        '
        Me.lbDocumento.AutoSize = True
        Me.lbDocumento.BackColor = System.Drawing.Color.Transparent
        Me.lbDocumento.Location = New System.Drawing.Point(12, 52)
        Me.lbDocumento.Name = "lbDocumento"
        Me.lbDocumento.NTSDbField = ""
        Me.lbDocumento.Size = New System.Drawing.Size(175, 13)
        Me.lbDocumento.TabIndex = 612
        Me.lbDocumento.Text = "Documento da creare (*.doc/docx)"
        Me.lbDocumento.Tooltip = ""
        Me.lbDocumento.UseMnemonic = False
        '
        'edFileout
        '
        Me.edFileout.Cursor = System.Windows.Forms.Cursors.Default
        Me.edFileout.Enabled = False
        Me.edFileout.Location = New System.Drawing.Point(223, 49)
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
        Me.edModello.Location = New System.Drawing.Point(223, 27)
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
        Me.lbModello.Location = New System.Drawing.Point(12, 30)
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
        Me.lbStatus.Location = New System.Drawing.Point(12, 127)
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
        Me.ckStampa.Location = New System.Drawing.Point(12, 91)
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
        Me.ckConsentiModifiche.Location = New System.Drawing.Point(12, 71)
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
        Me.lbDataelab.Location = New System.Drawing.Point(12, 8)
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
        Me.edDataelab.Location = New System.Drawing.Point(223, 5)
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
        'FRM__STW6_F
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(765, 152)
        Me.Controls.Add(Me.fmControlli)
        Me.Controls.Add(Me.fmPulsanti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM__STW6_F"
        Me.Text = "STAMPA PREVENTIVO SU MICROSOFT WORD"
        CType(Me.fmPulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmPulsanti.ResumeLayout(False)
        CType(Me.fmControlli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmControlli.ResumeLayout(False)
        Me.fmControlli.PerformLayout()
        CType(Me.edFileout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edModello.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConsentiModifiche.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDataelab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
