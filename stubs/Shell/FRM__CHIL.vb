' Stand-in for the ERP shell's base form of the child programs.

Public Class FRM__CHIL
    Inherits DevExpress.XtraEditors.XtraForm

    Public oMenu As CLE__MENU
    Public oApp As CLE__APP
    Public DittaCorrente As String = ""
    Public GctlTipoDoc As String = ""
    Public bRemoting As Boolean
    Public strRemoteServer As String = ""
    Public strRemotePort As String = ""
    Public frmPopup As New DevExpress.XtraEditors.PanelControl
    Public frmAuto As New DevExpress.XtraEditors.PanelControl
    Public dttSmartArt As New DataTable

    ''' <summary>Raised the first time the form is activated.</summary>
    Public Event ActivatedFirst As EventHandler
    Private bAttivato As Boolean

    Public Sub New()
        KeyPreview = True
    End Sub

    Protected Overrides Sub OnActivated(e As EventArgs)
        MyBase.OnActivated(e)
        If bAttivato Then Exit Sub
        bAttivato = True
        RaiseEvent ActivatedFirst(Me, EventArgs.Empty)
    End Sub

    ''' <summary>The events of the form's entity: the shell itself handles none of them.</summary>
    Public Overridable Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
    End Sub

    Public Function IsMyThrowRemoteEvent() As Boolean
        Return True
    End Function

    ''' <summary>The customer script of the form: this stand-in runs no scripts.</summary>
    Public ReadOnly Property NTSScript As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Function NTSScriptExec(ByVal strEvento As String, ByVal oSender As Object, Optional ByVal oParam As Object = Nothing) As Object
        Return Nothing
    End Function

    Public Sub InitControlsBeginEndInit(ByVal ctrl As Control, ByVal bFine As Boolean)
        If bFine Then ctrl.ResumeLayout() Else ctrl.SuspendLayout()
    End Sub

    ''' <summary>The user's role rules for the form's controls: this stand-in defines no roles.</summary>
    Public Sub GctlSetRoules()
    End Sub

    ''' <summary>The user's default values for the form's controls: this stand-in defines none.</summary>
    Public Sub GctlApplicaDefaultValue(Optional ByVal bSoloVuoti As Boolean = False)
    End Sub

    ''' <summary>Enables the control, and shows it when bVisibile.</summary>
    Public Sub GctlSetVisEnab(ByVal ctrl As Control, ByVal bVisibile As Boolean)
        ctrl.Enabled = True
        If bVisibile Then ctrl.Visible = True
    End Sub

    ''' <summary>The control that has the focus, looked for down the containers.</summary>
    Public Function NTSFindControlFocused(ByVal ctrl As Control) As Control
        Dim oCont As ContainerControl = TryCast(ctrl, ContainerControl)
        Do While oCont IsNot Nothing AndAlso oCont.ActiveControl IsNot Nothing
            ctrl = oCont.ActiveControl
            oCont = TryCast(ctrl, ContainerControl)
        Loop
        Return ctrl
    End Function

    ''' <summary>Validates the control that has the focus, as leaving it would.</summary>
    Public Sub ValidaLastControl()
        ValidateChildren()
    End Sub

    ''' <summary>F5 on a field with a table: the zoom of that table (the current company's rows), and the chosen code goes back.</summary>
    Public Sub NTSCallStandardZoom()
        Dim ctrl As NTSTextBox = TryCast(NTSFindControlFocused(Me), NTSTextBox)
        If ctrl Is Nothing OrElse ctrl.NTSTableNum = 0 Then Exit Sub
        Dim aTab() As String = CLE__MENU.Tabelle(ctrl.NTSTableNum)
        NTSZOOM.strIn = ctrl.Text
        Dim strSql As String = "SELECT " & aTab(1) & ", " & aTab(2) & " FROM " & aTab(0) & If(aTab.Length > 3, " WHERE " & aTab(3) & " = @p0", "") & " ORDER BY 1"
        If NTSZOOM.Zoom(oMenu, ctrl.NTSCaption, strSql, ctrl.Text, If(aTab.Length > 3, {DittaCorrente}, {})) Then ctrl.NTSTextDB = NTSZOOM.strIn
    End Sub

    ''' <summary>Prepares a zoom on the code typed in the field: the list opens on it.</summary>
    Public Sub SetFastZoom(ByVal strTesto As String, ByVal oPar As CLE__PATB)
        oPar.strFastZoom = CLN__STD.NTSCStr(strTesto).Trim
    End Sub

    ''' <summary>A form of the shell or of a child program, created by name to be shown modal (the caller inits and shows it).</summary>
    Public Function NTSNewFormModal(ByVal strForm As String) As Form
        For Each oAss As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
            Dim tForm As Type = oAss.GetType("SytaVan." & strForm)
            If tForm IsNot Nothing Then Return CType(Activator.CreateInstance(tForm), Form)
        Next
        Throw New ArgumentException("Form " & strForm & " non trovata")
    End Function

    ''' <summary>A long message in a window of its own (or in the log when the shell runs unattended).</summary>
    Public Sub NTSBigBox(ByVal strMsg As String, ByVal strTitolo As String, ByVal nIcona As Integer, ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean)
        If CLE__APP.bAutomatico Then
            CLE__APP.ScriviLog(strTitolo & ": " & strMsg)
            Exit Sub
        End If
        Using frm As New Form With {.Text = strTitolo, .Size = New Size(600, 400), .StartPosition = FormStartPosition.CenterParent}
            frm.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = strMsg})
            frm.ShowDialog(Me)
        End Using
    End Sub
End Class
