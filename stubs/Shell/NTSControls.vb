' Stand-in for the ERP shell's NTS controls: each one is the DevExpress stand-in control (or the
' WinForms control) with the NTS members that the child programs' designers and code use.

Public Class NTSTextBox
    Inherits DevExpress.XtraEditors.ButtonEdit

    Public Property NTSDbField As String = ""
    Public Property NTSOldValue As String = ""
    Public Property NTSForzaVisZoom As Boolean
    Public Property Tooltip As String = ""
    Public Property NTSContextMenu As ContextMenuStrip
    Public oMenu As CLE__MENU
    ''' <summary>Description given by NTSSetParam, used in the messages about the field.</summary>
    Public NTSCaption As String = ""
    ''' <summary>Table number given by NTSSetParamTabe: F5 opens the zoom of that table.</summary>
    Public NTSTableNum As Integer
    Public NTSMaiuscolo As Boolean
    ''' <summary>False when NTSSetParam does not allow the field to be left empty.</summary>
    Public NTSVuotoAmmesso As Boolean = True

    Public Property TextStr As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property

    ''' <summary>A value set by a zoom: it goes in as if typed and validated.</summary>
    Public Property NTSTextDB As String
        Get
            Return Text
        End Get
        Set(value As String)
            Text = value
            OnValidated(EventArgs.Empty)
        End Set
    End Property

    Public Sub NTSSetParamTabe(ByRef Menu As CLE__MENU, ByVal strCaption As String, ByVal nTabella As Integer, Optional ByVal bMaiuscolo As Boolean = False)
        oMenu = Menu
        NTSCaption = strCaption
        NTSTableNum = nTabella
        NTSMaiuscolo = bMaiuscolo
        If bMaiuscolo Then CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>Raised after validation when the value differs from the one the field had on entering.</summary>
    Public Event ValidatedAndChanged As EventHandler

    Protected Overrides Sub OnEnter(e As EventArgs)
        NTSOldValue = Text
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnValidated(e As EventArgs)
        MyBase.OnValidated(e)
        If Text <> NTSOldValue Then
            NTSOldValue = Text
            RaiseEvent ValidatedAndChanged(Me, e)
        End If
    End Sub

    ''' <summary>A field that may not be left empty refuses the empty value (when the user can edit it).</summary>
    Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
        If Text = "" AndAlso Not NTSVuotoAmmesso AndAlso Enabled Then Rifiuta(NTSCaption & ": il campo non può essere vuoto", e)
        MyBase.OnValidating(e)
    End Sub

    ''' <summary>Refuses what the field's parameters do not allow: the message, then the old value.</summary>
    Protected Sub Rifiuta(ByVal strMsg As String, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Rifiuta never sets e.Cancel, so WinForms lets the focus leave the field. The refused
        ' value is shown in a message (when a menu is set) and then replaced by the value the
        ' field had on entering.
        If oMenu IsNot Nothing Then oMenu.App.MsgBoxErr(strMsg)
        Text = NTSOldValue
    End Sub
End Class

Public Class NTSTextBoxStr
    Inherits NTSTextBox

    Public Sub NTSSetParam(ByRef Menu As CLE__MENU, ByVal strCaption As String, ByVal nMaxLen As Integer, Optional ByVal bVuotoAmmesso As Boolean = True)
        oMenu = Menu
        NTSCaption = strCaption
        NTSVuotoAmmesso = bVuotoAmmesso
        If nMaxLen > 0 Then MaxLength = nMaxLen
    End Sub
End Class

Public Class NTSTextBoxNum
    Inherits NTSTextBox

    Public Property NTSFormat As String = "0"
    Public dMin As Decimal = Decimal.MinValue
    Public dMax As Decimal = Decimal.MaxValue

    Public Sub New()
        TextAlign = HorizontalAlignment.Right
    End Sub

    Public Property TextInt As Integer
        Get
            Return CLN__STD.NTSCInt(Text)
        End Get
        Set(value As Integer)
            Text = value.ToString
        End Set
    End Property

    Public Property TextDec As Decimal
        Get
            Return CLN__STD.NTSCDec(Text)
        End Get
        Set(value As Decimal)
            Text = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' In this stub NTSFormat is only stored and nMaxLen is dropped, so the text is neither
    ''' formatted nor limited in length.
    ''' </summary>
    Public Sub NTSSetParam(ByRef Menu As CLE__MENU, ByVal strCaption As String, ByVal strFormat As String, Optional ByVal nMaxLen As Integer = 9, Optional ByVal dMinimo As Decimal = Decimal.MinValue, Optional ByVal dMassimo As Decimal = Decimal.MaxValue)
        oMenu = Menu
        NTSCaption = strCaption
        NTSFormat = strFormat
        dMin = dMinimo
        dMax = dMassimo
    End Sub

    Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
        Dim dVal As Decimal
        ' An empty field counts as zero. With dMin set to 1, an empty field becomes "0", is
        ' refused, and goes back to the value it had on entering.
        If Text.Trim = "" Then Text = "0"
        If Not Decimal.TryParse(Text, dVal) OrElse dVal < dMin OrElse dVal > dMax Then
            Rifiuta(NTSCaption & ": " & Text & " non valido (" & dMin & " - " & dMax & ")", e)
        End If
        MyBase.OnValidating(e)
    End Sub
End Class

Public Class NTSTextBoxData
    Inherits NTSTextBox

    ''' <summary>The format given by NTSSetParam: "M" is a time (14.30, 9:05, 00.00.00), any other a date.</summary>
    Public NTSFormato As String = ""

    Public Property TextData As Date
        Get
            Return CLN__STD.NTSCDate(Text)
        End Get
        Set(value As Date)
            Text = value.ToShortDateString
        End Set
    End Property

    ''' <summary>
    ''' oMin and oMax are ignored in this stub, so a date or time is checked only for its form and
    ''' never for its range.
    ''' </summary>
    Public Sub NTSSetParam(ByRef Menu As CLE__MENU, ByVal strCaption As String, ByVal bVuotoAmmesso As Boolean, Optional ByVal strFormato As String = "", Optional ByVal oMin As Object = Nothing, Optional ByVal oMax As Object = Nothing)
        oMenu = Menu
        NTSCaption = strCaption
        NTSVuotoAmmesso = bVuotoAmmesso
        NTSFormato = strFormato
    End Sub

    Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
        Dim dtVal As Date
        If NTSFormato = "M" Then
            ' Dots become colons, so 14.30 and 00.00.00 parse as H:mm and H:mm:ss in the invariant
            ' culture. An empty text skips this check and is left to the base rule on fields that
            ' may not be empty.
            If Text.Trim <> "" AndAlso Not Date.TryParseExact(Text.Trim.Replace("."c, ":"c), {"H:mm", "H:mm:ss"}, Globalization.CultureInfo.InvariantCulture,
                                                             Globalization.DateTimeStyles.None, dtVal) Then Rifiuta(NTSCaption & ": " & Text & " non è un'ora", e)
        ElseIf Text.Trim <> "" AndAlso Not Date.TryParse(Text, dtVal) Then
            Rifiuta(NTSCaption & ": " & Text & " non è una data", e)
        End If
        MyBase.OnValidating(e)
    End Sub
End Class

Public Class NTSCheckBox
    Inherits DevExpress.XtraEditors.CheckEdit

    Public Property NTSCheckValue As String = "S"
    Public Property NTSUnCheckValue As String = "N"
    Public Property NTSDbField As String = ""
    Public oMenu As CLE__MENU

    Public Sub NTSSetParam(ByRef Menu As CLE__MENU, ByVal strCaption As String, ByVal strCheck As String, ByVal strUnCheck As String)
        oMenu = Menu
        NTSCheckValue = strCheck
        NTSUnCheckValue = strUnCheck
    End Sub
End Class

Public Class NTSRadioButton
    Inherits DevExpress.XtraEditors.CheckEdit

    Public Property NTSCheckValue As String = "S"
    Public oMenu As CLE__MENU

    Public Sub NTSSetParam(ByRef Menu As CLE__MENU, ByVal strCaption As String, ByVal strCheck As String)
        oMenu = Menu
        NTSCheckValue = strCheck
    End Sub

    ''' <summary>An NTS option button is a radio button whatever its check style says.</summary>
    Protected Overrides ReadOnly Property IsRadio As Boolean
        Get
            Return True
        End Get
    End Property
End Class

Public Class NTSComboBox
    Inherits DevExpress.XtraEditors.ComboBoxEdit

    Public Property NTSDbField As String = ""

    Public Sub NTSSetParam(ByVal strCaption As String)
        AccessibleName = strCaption
    End Sub
End Class

Public Class NTSLabel
    Inherits Label

    Public Property NTSDbField As String = ""
    Public Property Tooltip As String = ""
End Class

Public Class NTSGroupBox
    Inherits DevExpress.XtraEditors.GroupControl
End Class

Public Class NTSPanel
    Inherits DevExpress.XtraEditors.PanelControl

    Public Property NTSActiveTrasparency As Boolean
End Class

Public Class NTSButton
    Inherits DevExpress.XtraEditors.SimpleButton

    Public Property ImagePath As String = ""
    Public Property ImageText As String = ""
    Public Property NTSContextMenu As ContextMenuStrip
End Class

Public Class NTSRichTextBox
    Inherits RichTextBox
End Class

Public Class NTSTabControl
    Inherits DevExpress.XtraTab.XtraTabControl
End Class

Public Class NTSTabPage
    Inherits DevExpress.XtraTab.XtraTabPage

    Public Property Enable As Boolean
        Get
            Return Enabled
        End Get
        Set(value As Boolean)
            Enabled = value
        End Set
    End Property
End Class

Public Class NTSColorDialog
    Inherits ColorDialog
End Class

Public Class NTSFontDialog
    Inherits FontDialog
End Class

''' <summary>The file picker (WinForms' own dialog cannot be inherited, so it is wrapped).</summary>
Public Class NTSOpenFileDialog
    Inherits System.ComponentModel.Component

    Public oMenu As CLE__MENU
    Public Property InitialDirectory As String = ""
    Public Property FileName As String = ""
    Public Property DefaultExt As String = ""
    Public Property Filter As String = ""

    Public Function ShowDialog() As DialogResult
        Using dlg As New OpenFileDialog With {.InitialDirectory = InitialDirectory, .FileName = FileName, .DefaultExt = DefaultExt, .Filter = Filter}
            ShowDialog = dlg.ShowDialog()
            FileName = dlg.FileName
        End Using
    End Function
End Class

''' <summary>The folder picker (WinForms' own dialog cannot be inherited, so it is wrapped).</summary>
Public Class NTSFolderBrowserDialog
    Inherits System.ComponentModel.Component

    Public oMenu As CLE__MENU
    Public Property ShowNewFolderButton As Boolean = True
    Public Property SelectedPath As String = ""

    Public Function ShowDialog() As DialogResult
        Using dlg As New FolderBrowserDialog With {.ShowNewFolderButton = ShowNewFolderButton, .SelectedPath = SelectedPath}
            ShowDialog = dlg.ShowDialog()
            SelectedPath = dlg.SelectedPath
        End Using
    End Function
End Class
