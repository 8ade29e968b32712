' Declares the fields of a child form derived from FRM__CHIL. It gathers selection criteria:
' numeric Da/A pairs, a customer, state check boxes and type and protocol option groups. It also
' holds two series/number/year triples, a rich text area with font and colour dialogs, and a group
' with a model path, an output file, a file-type combo and Procedi/Annulla buttons. Every control
' field is declared WithEvents, so handlers elsewhere in the partial class can attach to them
' through Handles clauses. Only the two file dialogs are created here, and Dispose releases the
' components container.
Imports SytaVan.CLN__STR
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLE__STWO


Partial Public Class FRM__STW4
    Inherits FRM__CHIL

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Does nothing beyond running the base form constructor.
        MyBase.New()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is released only on an explicit dispose (disposing True) and only if it was
        ' ever assigned, while the base Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents lbDescPerc As SytaVan.NTSLabel
    Public WithEvents lbTcomm As SytaVan.NTSLabel
    Public WithEvents edTcomm As SytaVan.NTSTextBoxNum
    Public WithEvents lbCliente As SytaVan.NTSLabel
    Public WithEvents edCliente As SytaVan.NTSTextBoxNum
    Public WithEvents lbCommA As SytaVan.NTSLabel
    Public WithEvents edCommA As SytaVan.NTSTextBoxNum
    Public WithEvents lbCommDa As SytaVan.NTSLabel
    Public WithEvents edCommDa As SytaVan.NTSTextBoxNum
    Public WithEvents fmTipoPrevent As SytaVan.NTSGroupBox
    Public WithEvents fmStatoCommessa As SytaVan.NTSGroupBox
    Public WithEvents fmStatoPreventivo As SytaVan.NTSGroupBox
    Public WithEvents lbXxTcomm As SytaVan.NTSLabel
    Public WithEvents lbXxCliente As SytaVan.NTSLabel
    Public WithEvents lbXxCommA As SytaVan.NTSLabel
    Public WithEvents lbXxCommDa As SytaVan.NTSLabel
    ''' <summary>
    ''' Six check boxes numbered 0 to 5, while the commessa state set below has five, numbered 0 to
    ''' 4.
    ''' </summary>
    Public WithEvents ckStatop5 As SytaVan.NTSCheckBox
    Public WithEvents ckStatop4 As SytaVan.NTSCheckBox
    Public WithEvents ckStatop3 As SytaVan.NTSCheckBox
    Public WithEvents ckStatop2 As SytaVan.NTSCheckBox
    Public WithEvents ckStatop1 As SytaVan.NTSCheckBox
    Public WithEvents ckStatop0 As SytaVan.NTSCheckBox
    Public WithEvents NtsLabel7 As SytaVan.NTSLabel
    Public WithEvents ckStatoc4 As SytaVan.NTSCheckBox
    Public WithEvents ckStatoc3 As SytaVan.NTSCheckBox
    Public WithEvents ckStatoc2 As SytaVan.NTSCheckBox
    Public WithEvents ckStatoc1 As SytaVan.NTSCheckBox
    Public WithEvents ckStatoc0 As SytaVan.NTSCheckBox
    ''' <summary>
    ''' Three option buttons with suffixes 0 to 2, matching the three opProt buttons that follow.
    ''' </summary>
    Public WithEvents opTipoprev2 As SytaVan.NTSRadioButton
    Public WithEvents opTipoprev1 As SytaVan.NTSRadioButton
    Public WithEvents opTipoprev0 As SytaVan.NTSRadioButton
    Public WithEvents fmProtocollo As SytaVan.NTSGroupBox
    Public WithEvents opProt2 As SytaVan.NTSRadioButton
    Public WithEvents opProt1 As SytaVan.NTSRadioButton
    Public WithEvents opProt0 As SytaVan.NTSRadioButton
    Public WithEvents lbSerie As SytaVan.NTSLabel
    Public WithEvents lbNumero As SytaVan.NTSLabel
    Public WithEvents lbAnno As SytaVan.NTSLabel
    ''' <summary>
    ''' edSerie, edNumero and edAnno form one series/number/year triple, and the fields ending in 1
    ''' form a second one; the series is a text box, while number and year are numeric boxes.
    ''' </summary>
    Public WithEvents edSerie As SytaVan.NTSTextBoxStr
    Public WithEvents edNumero As SytaVan.NTSTextBoxNum
    Public WithEvents edAnno As SytaVan.NTSTextBoxNum
    Public WithEvents edSerie1 As SytaVan.NTSTextBoxStr
    Public WithEvents edNumero1 As SytaVan.NTSTextBoxNum
    Public WithEvents edAnno1 As SytaVan.NTSTextBoxNum
    Public WithEvents fmPost As SytaVan.NTSGroupBox
    Public WithEvents ckAltriRuoli As NTSCheckBox
    Public WithEvents ckPostSoloRuolo As NTSCheckBox
    Public WithEvents edPostRuolo As NTSTextBoxStr
    Public WithEvents lbPostRuolo As NTSLabel
    Public WithEvents cmdFont As NTSButton
    Public WithEvents cmdColore As NTSButton
    Public WithEvents edTestoPost As NTSRichTextBox
    Public WithEvents ckModificaPost As NTSCheckBox
    Public WithEvents lbTestoPost As NTSLabel
    Public WithEvents ckPubblicaPost As NTSCheckBox
    Public WithEvents cdSelectColor As NTSColorDialog
    Public WithEvents fdSelectFont As NTSFontDialog

    ''' <summary>
    ''' Moduli_P and ModuliExt_P start at the same nonzero value, while the Sup and Ptn fields and
    ''' their Ext counterparts start at zero.
    ''' </summary>
    Private Moduli_P As Integer = 1073741823
    Private ModuliExt_P As Integer = 1073741823
    Private ModuliSup_P As Integer = 0
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0

    ''' <summary>
    ''' No instance is created here, so both stay Nothing until something assigns them; being
    ''' Public, they can be set from outside the form.
    ''' </summary>
    Public oCleStwo As CLE__STWO
    Public oCallParams As CLE__CLDP
    ''' <summary>
    ''' Public flag, False unless set from outside.
    ''' </summary>
    Public bSaltaNomeFile As Boolean = False

    Public WithEvents edDtelab As NTSTextBoxData
    Public WithEvents lbDtelab As NTSLabel

    Public WithEvents fmWord As SytaVan.NTSGroupBox
    Public WithEvents cmdProcedi As SytaVan.NTSButton
    Public WithEvents cmdAnnulla As SytaVan.NTSButton
    Public WithEvents edModello As NTSTextBoxStr
    Public WithEvents lbModello As NTSLabel
    Public WithEvents edFileout As NTSTextBoxStr
    Public WithEvents ckModifWordAfter As NTSCheckBox
    Public WithEvents pnMain As NTSPanel
    ''' <summary>
    ''' Unlike the other controls, both dialogs are instantiated by their field initializers during
    ''' construction, so they are never Nothing once the form exists.
    ''' </summary>
    Public WithEvents OpenFileDialog1 As New NTSOpenFileDialog
    Public WithEvents lbStatus As NTSLabel
    Public WithEvents cbTipofile As NTSComboBox
    Public WithEvents FolderBrowserDialog1 As New NTSFolderBrowserDialog

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
End Class
