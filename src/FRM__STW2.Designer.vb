Imports System.ComponentModel

Partial Class FRM__STW2
      Inherits FRM__CHIL

      Public WithEvents FolderBrowserDialog1 As New SytaVan.NTSFolderBrowserDialog
      Public WithEvents lbDescPerc As SytaVan.NTSLabel
      Public WithEvents ckConsentiMod As SytaVan.NTSCheckBox
      Public WithEvents ckConvPdf As SytaVan.NTSCheckBox
      Public WithEvents NtsTabPage4 As SytaVan.NTSTabPage
      Public WithEvents fmPost As SytaVan.NTSGroupBox
      Public WithEvents ckAltriRuoli As SytaVan.NTSCheckBox
      Public WithEvents ckPostSoloRuolo As SytaVan.NTSCheckBox
      Public WithEvents edPostRuolo As SytaVan.NTSTextBoxStr
      Public WithEvents lbPostRuolo As SytaVan.NTSLabel
      Public WithEvents cmdFont As SytaVan.NTSButton
      Public WithEvents cmdColore As SytaVan.NTSButton
      Public WithEvents edTestoPost As SytaVan.NTSRichTextBox
      Public WithEvents ckModificaPost As SytaVan.NTSCheckBox
      Public WithEvents lbTestoPost As SytaVan.NTSLabel
      Public WithEvents ckPubblicaPost As SytaVan.NTSCheckBox
      Public WithEvents cdSelectColor As New SytaVan.NTSColorDialog
      Public WithEvents fdSelectFont As New SytaVan.NTSFontDialog
      Public WithEvents ckPec As SytaVan.NTSCheckBox
      Public WithEvents cbInviaA As SytaVan.NTSComboBox
      Public WithEvents edInviaA As SytaVan.NTSTextBoxStr
      Private Moduli_P As Integer = 1073741823
      Private ModuliExt_P As Integer = 1073741823
      Private ModuliSup_P As Integer = 0
      Private ModuliSupExt_P As Integer = 0
      Private ModuliPtn_P As Integer = 0
      Private ModuliPtnExt_P As Integer = 0
      Public oCleStwo As CLE__STWO
      Public oCallParams As CLE__CLDP

      Public ReadOnly Property Moduli() As Integer
            Get
                  Return Moduli_P
            End Get
      End Property

      Public ReadOnly Property ModuliExt() As Integer
            Get
                  Return ModuliExt_P
            End Get
      End Property

      Public ReadOnly Property ModuliSup() As Integer
            Get
                  Return ModuliSup_P
            End Get
      End Property
      Public ReadOnly Property ModuliSupExt() As Integer
            Get
                  Return ModuliSupExt_P
            End Get
      End Property
      Public ReadOnly Property ModuliPtn() As Integer
            Get
                  Return ModuliPtn_P
            End Get
      End Property
      Public ReadOnly Property ModuliPtnExt() As Integer
            Get
                  Return ModuliPtnExt_P
            End Get
      End Property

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

      Public WithEvents OpenFileDialog1 As New SytaVan.NTSOpenFileDialog
      Public WithEvents lbStatus As SytaVan.NTSLabel
      Public WithEvents ckAncheAgenti As SytaVan.NTSCheckBox
      Public WithEvents fmDestinatario As SytaVan.NTSGroupBox
      Public WithEvents ckDestconruolo As SytaVan.NTSCheckBox
      Public WithEvents ckRuoloDest As SytaVan.NTSCheckBox
      Public WithEvents lbCodRuolo As SytaVan.NTSLabel
      Public WithEvents lbDesruolo As SytaVan.NTSLabel
      Public WithEvents NtsTabControl1 As SytaVan.NTSTabControl
      Public WithEvents NtsTabPage1 As SytaVan.NTSTabPage
      Public WithEvents NtsTabPage2 As SytaVan.NTSTabPage
      Public WithEvents NtsTabPage3 As SytaVan.NTSTabPage
      Public WithEvents ckScriviCract As SytaVan.NTSCheckBox
      Public WithEvents ckGeneraOpportun As SytaVan.NTSCheckBox
      Public WithEvents ckGeneraCract As SytaVan.NTSCheckBox
      Public WithEvents lbOp_Codperv As SytaVan.NTSLabel
      Public WithEvents edOp_Codperv As SytaVan.NTSTextBoxNum
      Public WithEvents lbOp_Descodperv As SytaVan.NTSLabel
      Public WithEvents lbOp_Codtopp As SytaVan.NTSLabel
      Public WithEvents edOp_Codtopp As SytaVan.NTSTextBoxNum
      Public WithEvents lbOp_Descodtopp As SytaVan.NTSLabel
      Public WithEvents lbOp_Opinc As SytaVan.NTSLabel
      Public WithEvents lbOp_Codart As SytaVan.NTSLabel
      Public WithEvents lbOp_Descodart As SytaVan.NTSLabel
      Public WithEvents lbOp_Oggetto As SytaVan.NTSLabel
      Public WithEvents lbOp_Codcamp As SytaVan.NTSLabel
      Public WithEvents edOp_Codcamp As SytaVan.NTSTextBoxNum
      Public WithEvents lbOp_Descodcamp As SytaVan.NTSLabel
      Public WithEvents pnTab1 As SytaVan.NTSPanel
      Public WithEvents pnTab2 As SytaVan.NTSPanel
      Public WithEvents pnTab3 As SytaVan.NTSPanel
      Public WithEvents edOp_Oggetto As SytaVan.NTSTextBoxStr
      Public WithEvents edOp_Codart As SytaVan.NTSTextBoxStr
      Public WithEvents edCa_Oggetto As SytaVan.NTSTextBoxStr
      Public WithEvents lbCa_Opincpr As SytaVan.NTSLabel
      Public WithEvents lbCa_Oggetto As SytaVan.NTSLabel
      Public WithEvents lbCa_Dataprev As SytaVan.NTSLabel
      Public WithEvents lbCa_Descodtaco As SytaVan.NTSLabel
      Public WithEvents edCa_Codtaco As SytaVan.NTSTextBoxNum
      Public WithEvents lbCa_Codtaco As SytaVan.NTSLabel
      Public WithEvents lbBarra As SytaVan.NTSLabel
      Public WithEvents edCa_Oraprev As SytaVan.NTSTextBoxData
      Public WithEvents edCa_Dataprev As SytaVan.NTSTextBoxData
      Public WithEvents edCodruolo As SytaVan.NTSTextBoxStr
      Public WithEvents edOp_Opinc As SytaVan.NTSTextBoxStr
      Public WithEvents edCa_Opincpr As SytaVan.NTSTextBoxStr
      Public WithEvents cbTipofile As SytaVan.NTSComboBox

      Private components As System.ComponentModel.IContainer

      <System.Diagnostics.DebuggerNonUserCode()> _
      Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                  components.Dispose()
            End If
            MyBase.Dispose(disposing)
      End Sub
End Class
