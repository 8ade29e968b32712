<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM__STWO
    Inherits FRM__CHIL

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents FolderBrowserDialog1 As NTSFolderBrowserDialog = New NTSFolderBrowserDialog

    'Richiesta da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public WithEvents lbDescPerc As SytaVan.NTSLabel
    Public WithEvents ckConsentiMod As SytaVan.NTSCheckBox
    Public WithEvents ckConvPdf As SytaVan.NTSCheckBox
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
    Public WithEvents cdSelectColor As SytaVan.NTSColorDialog = New SytaVan.NTSColorDialog
    Public WithEvents fdSelectFont As SytaVan.NTSFontDialog = New SytaVan.NTSFontDialog
    Public WithEvents ckPec As NTSCheckBox
    Public WithEvents edCodruolo As SytaVan.NTSTextBoxStr
    Public WithEvents lbCodRuolo As SytaVan.NTSLabel
    Public WithEvents lbDesruolo As SytaVan.NTSLabel
    Public WithEvents cbInviaA As NTSComboBox
    Public WithEvents edInviaA As SytaVan.NTSTextBoxStr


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
    Private Moduli_P As Integer = 2 ^ 30 - 1
    Private ModuliExt_P As Integer = 2 ^ 30 - 1
    Private ModuliSup_P As Integer = 0
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0

    Public oCleStwo As CLE__STWO
    Public oCallParams As CLE__CLDP

    Public WithEvents edDtelab As NTSTextBoxData
    Public WithEvents lbDtelab As NTSLabel
    Public WithEvents fmWord As SytaVan.NTSGroupBox
    Public WithEvents fmSend As SytaVan.NTSGroupBox
    Public WithEvents fmSpecifiche As SytaVan.NTSGroupBox
    Public WithEvents cmdProcedi As SytaVan.NTSButton
    Public WithEvents cmdAnnulla As SytaVan.NTSButton
    Public WithEvents edModello As SytaVan.NTSTextBoxStr
    Public WithEvents lbModello As SytaVan.NTSLabel
    Public WithEvents cbTipofile As SytaVan.NTSComboBox
    Public WithEvents edFileout As SytaVan.NTSTextBoxStr
    Public WithEvents edTipmodel As SytaVan.NTSTextBoxNum
    Public WithEvents lbTipmodelLabel As SytaVan.NTSLabel
    Public WithEvents lbTipmodel As SytaVan.NTSLabel
    Public WithEvents ckModifWordAfter As SytaVan.NTSCheckBox
    Public WithEvents ckSend As SytaVan.NTSCheckBox
    Public WithEvents cbSendTipo As SytaVan.NTSComboBox
    Public WithEvents edOggettoInvio As SytaVan.NTSTextBoxStr
    Public WithEvents lbOggettoInvio As SytaVan.NTSLabel
    Public WithEvents ckAncheAgenti As SytaVan.NTSCheckBox
    Public WithEvents OpenFileDialog1 As NTSOpenFileDialog = New NTSOpenFileDialog
End Class
