' Collects options for generating Word or OpenOffice documents from a query supplied by the
' caller, and hands them to the entity object oCleStwo, which generates the documents and can send
' them automatically. Init creates the entity through CLN__STD.NTSIstanziaDll and subscribes to
' its RemoteEvent. The Load handler then checks the caller's parameters in oCallParams, copies the
' caller name and query into the entity, builds the combo lists and restores saved settings.
' SetNomeFile and SetStato keep the output field and the state of dependent controls in line with
' the file-type combo and the checkboxes, and the change handlers all route through them. Init
' must run before Load, because Load and every handler use oCleStwo, oMenu and oApp, which Init
' assigns.
Imports System.Windows.Forms
Imports System.IO

Partial Public Class FRM__STWO_F
    Inherits FRM__CHIL

    ''' <summary>
    ''' Backing field exposed read-only through Moduli; ModuliExt below follows the same pattern
    ''' with the same initial value.
    ''' </summary>
    Private Moduli_P As Integer = 1073741823
    ReadOnly Property Moduli() As Integer
        Get
            Return Moduli_P
        End Get
    End Property
    Private ModuliExt_P As Integer = 1073741823
    ReadOnly Property ModuliExt() As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property

    ''' <summary>
    ''' These backing fields start at zero; ModuliSup and ModuliPtn are Public, while their Ext
    ''' counterparts keep the default access.
    ''' </summary>
    Private ModuliSup_P As Integer = 0
    Public ReadOnly Property ModuliSup() As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property
    Private ModuliSupExt_P As Integer = 0
    ReadOnly Property ModuliSupExt() As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property
    Private ModuliPtn_P As Integer = 0
    Public ReadOnly Property ModuliPtn() As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property
    Private ModuliPtnExt_P As Integer = 0
    ReadOnly Property ModuliPtnExt() As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property

    ''' <summary>
    ''' Entity created in Init. The form copies its settings into it (PrgParent, strQuery,
    ''' strNomeFile, strPathFile) and uses its path helpers and GeneraFileBncgstsc.
    ''' </summary>
    Public oCleStwo As CLE__STWO
    ''' <summary>
    ''' Caller parameters stored by Init; Load requires Ditta, strPar1 (calling program name) and
    ''' strPar2 (selection query) to be non-empty before going on.
    ''' </summary>
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' Handles RemoteEvent from the entity. TipoEvento can carry several messages separated by '|';
    ''' each one is keyed on its first 10 characters, and the rest is its payload.
    ''' </summary>
    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        Dim sParam As String
        Dim i As Integer

        ' Returns early when IsMyThrowRemoteEvent is false, so neither the base handler nor the
        ' dispatch below runs.
        If Not IsMyThrowRemoteEvent() Then Exit Sub

        MyBase.GestisciEventiEntity(sender, e)
        Try
            For Each sParam In e.TipoEvento.Split("|"c)
                ' PadRight(10) keeps Substring(0, 10) from failing on short messages: 'ABC'
                ' becomes 'ABC' plus seven spaces and matches no case, while 'SENDDOC__:42' gives
                ' key 'SENDDOC__:' and payload '42'.
                Select Case sParam.PadRight(10).Substring(0, 10)
                    Case "PRINTWORD:"
                        ' Refresh repaints the label at once instead of waiting for the message
                        ' loop.
                        lbStatus.Text = oApp.Tr(Me, 128963551431800241, "Elaborazione record ") & sParam.Substring(10)
                        Me.Refresh()
                    Case "SENDDOC__:"
                        lbStatus.Text = oApp.Tr(Me, 128843405353492644, "Invio documento ") & sParam.Substring(10)
                        Me.Refresh()
                    Case "APRIWMAI_:"
                        ' Opens the mail child form, passing the entity's dttWmai table as ctlPar1
                        ' with all five boolean parameters set.
                        Dim oCleCldp As New CLE__CLDP()
                        oCleCldp.ctlPar1 = oCleStwo.dttWmai

                        oCleCldp.bPar1 = True
                        oCleCldp.bPar2 = True
                        oCleCldp.bPar3 = True
                        oCleCldp.bPar4 = True
                        oCleCldp.bPar5 = True

                        oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420317050287091, "Invio e-mail"), DittaCorrente, "", "BNEMWMAI", oCleCldp, "", True, True)
                End Select
            Next

        Catch ex As Exception
            ' A single Try wraps the whole loop, so an exception in one message skips every
            ' message after it in the same event.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the menu, the application and the entity. Returns False if the entity cannot be
    ''' created or its own Init fails.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        Dim oEnt As Object
        Dim strErr As String
        ' An empty Ditta falls back to oApp.Ditta.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""
        InitializeComponent()
        ' Read after InitializeComponent, so the designer size becomes the minimum: the form can
        ' grow but not shrink below it.
        Me.MinimumSize = Me.Size

        strErr = ""
        oEnt = Nothing
        ' NTSIstanziaDll fills oEnt and strErr; on failure the error text is shown between '|'
        ' markers, and Init returns before any handler is attached.
        If CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STWO", "BE__STWO", oEnt, strErr, False, "", "") = False Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128963551691027286, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErr & "|"))
            Return False
        End If
        oCleStwo = CType(oEnt, CLE__STWO)
        ' The remoting settings read here are passed to the entity's Init. The handler is attached
        ' before that call, so any event raised during it already reaches the form.
        bRemoting = Menu.Remoting("BN__STWO", strRemoteServer, strRemotePort)
        AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity
        If oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) = False Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Fills both combos from in-memory two-column tables (cod as value, val as display text), then
    ''' sets each control's caption and limits through NTSSetParam.
    ''' </summary>
    Public Overridable Sub InitControls()
        Dim dttTipofile As DataTable
        Dim dttSendTipo As DataTable
        InitControlsBeginEndInit(Me, False)
        Try
            dttTipofile = New DataTable()
            dttTipofile.Columns.Add("cod", GetType(String))
            dttTipofile.Columns.Add("val", GetType(String))
            dttTipofile.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})
            dttTipofile.Rows.Add(New Object() {"M", "Crea un file per ogni cli/forn"})
            ' The third file type is listed only when strTipork is 'S'. SetStato and
            ' cbTipofile_SelectedValueChanged both move the selection off 'P' when ckSolosollecito
            ' is unchecked.
            If oCleStwo.strTipork = "S" Then
                dttTipofile.Rows.Add(New Object() {"P", "Usa preimpostazione modelli (solo sollec. n°)"})
            End If
            dttTipofile.AcceptChanges()
            cbTipofile.DataSource = dttTipofile
            cbTipofile.ValueMember = "cod"
            cbTipofile.DisplayMember = "val"

            dttSendTipo = New DataTable()
            dttSendTipo.Columns.Add("cod", GetType(String))
            dttSendTipo.Columns.Add("val", GetType(String))
            ' The first send type uses a single-space code; this is the value GeneraFileBncgstsc
            ' receives from cbSendTipo.SelectedValue when it is chosen.
            dttSendTipo.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
            dttSendTipo.Rows.Add(New Object() {"S", "E-mail Internet"})
            dttSendTipo.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
            dttSendTipo.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
            dttSendTipo.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
            dttSendTipo.Rows.Add(New Object() {"H", "HylaFAX"})
            dttSendTipo.AcceptChanges()
            cbSendTipo.DataSource = dttSendTipo
            cbSendTipo.ValueMember = "cod"
            cbSendTipo.DisplayMember = "val"

            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963551845250971, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
            ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 130420319328582922, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")
            cbTipofile.NTSSetParam(oApp.Tr(Me, 128963552000412186, "Tipo di file da generare"))
            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963552039632191, "File da creare"), 256)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963552069633151, "Modello di word da utilizzare"), 256)
            ckAncheAgenti.NTSSetParam(oMenu, oApp.Tr(Me, 128963552105415546, "Invia anche agli agenti per conoscenza"), "S", "N")
            ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963552208075081, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
            edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963552242607436, "Oggetto invio automatico"), 500)
            cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963552281827441, "Tipo di invio automatico"))
            ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963552306828241, "Invia automaticamente tramite"), "S", "N")
            edPerc.NTSSetParam(oMenu, oApp.Tr(Me, 128963552604650271, "Percentuale interessi"), oApp.FormatSconti, 6, 0, 100)
            ckCalcInt.NTSSetParam(oMenu, oApp.Tr(Me, 128963552641370196, "Calcola interessi fino al "), "S", "N")
            edDataCalc.NTSSetParam(oMenu, oApp.Tr(Me, 128963552678558886, "Data per calcolo interessi"), False)
            ckIncrSollec.NTSSetParam(oMenu, oApp.Tr(Me, 128963552705903511, "Incrementa il numero di solleciti"), "S", "N")
            ckSolosollecito.NTSSetParam(oMenu, oApp.Tr(Me, 128963552736529491, "Stampa solo sollecito num."), "S", "N")
            edSolosollec.NTSSetParam(oMenu, oApp.Tr(Me, 128963552764186626, "Numero sollecito"), "0", 9, 0, 999999999)
            edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963552793718821, "Data elaborazione"), False)
            edTipmodel.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963552818563366, "Tipo modello"), 287)
            ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 130420318920299059, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")

            ' Both fields have their own branch in Zoom: a file dialog for the template and a
            ' folder dialog for the output.
            edModello.NTSForzaVisZoom = True
            edFileout.NTSForzaVisZoom = True

            ' Runs after the standard setup, so a script hook sees fully configured controls.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        ' Placed after the Try block, so the closing call still runs after an exception has been
        ' reported.
        InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Rebuilds the output field from the template path according to the file type. strNomeFile is
    ''' cleared first, so it stays empty unless a template name is available.
    ''' </summary>
    Public Overridable Sub SetNomeFile()
        Try
            oCleStwo.strNomeFile = ""
            ' Any type other than 'U' writes only a destination folder, taken from
            ' GetPathDaGenerare; with no template, the field is set to a single space.
            If cbTipofile.SelectedValue <> "U" Then
                lbDescPerc.Text = oApp.Tr(Me, 130421141007615659, "Destinazione")
                If edModello.Text.Trim <> "" Then
                    oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                    oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                    edFileout.Text = oCleStwo.strPathFile
                Else
                    edFileout.Text = " "
                End If
                ' For these types, edit-after is forced off and disabled and ckSend is handed to
                ' GctlSetVisEnab. The 'U' branch unchecks and disables ckSend instead, so
                ' automatic sending is disabled for single-file output.
                ckModifWordAfter.Checked = False
                ckModifWordAfter.Enabled = False
                GctlSetVisEnab(ckSend, False)
            Else
                lbDescPerc.Text = oApp.Tr(Me, 130421141089022430, "Nome del file")
                ' For 'U', the full name is rebuilt only when a template is set and the field is
                ' empty or its name part differs from the template's. A field whose name part
                ' matches, only in another folder, is kept as the user typed it. Otherwise the
                ' result is path + strNomeFile + RitornaExt.
                If (edFileout.Text.Trim = "" Or oCleStwo.GetNomeDaFile(edFileout.Text.Trim) <> oCleStwo.GetNomeDaFile(edModello.Text)) And edModello.Text.Trim <> "" Then
                    oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                    oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                    edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                End If
                GctlSetVisEnab(edFileout, False)
                GctlSetVisEnab(ckModifWordAfter, False)
                ' Edit-after is checked by default only when the rules above left it enabled.
                If ckModifWordAfter.Enabled Then ckModifWordAfter.Checked = True
                ckSend.Checked = False
                ckSend.Enabled = False
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Sets visibility and enabled state from the current selections. Load and the change handlers
    ''' call it repeatedly, so each branch assigns the full state instead of toggling it.
    ''' </summary>
    Public Overridable Sub SetStato()
        Try
            ' Outside type 'P', the model-type fields are hidden and edTipmodel is reset to '0',
            ' so GeneraFileBncgstsc receives 0 for it.
            If cbTipofile.SelectedValue <> "P" Then
                lbTipmodelLabel.Visible = False
                lbTipmodel.Visible = False
                edTipmodel.Text = "0"
                edTipmodel.Visible = False
            Else
                GctlSetVisEnab(lbTipmodelLabel, True)
                GctlSetVisEnab(lbTipmodel, True)
                GctlSetVisEnab(edTipmodel, True)
            End If

            If ckSend.Checked Then
                GctlSetVisEnab(cbSendTipo, False)
                GctlSetVisEnab(edOggettoInvio, False)
                GctlSetVisEnab(ckRicConferm, False)
                GctlSetVisEnab(ckAncheAgenti, False)
                GctlSetVisEnab(ckConsentiMod, False)
                GctlSetVisEnab(ckConvPdf, False)
            Else
                cbSendTipo.Enabled = False
                edOggettoInvio.Text = ""
                edOggettoInvio.Enabled = False
                ckRicConferm.Enabled = False
                ckAncheAgenti.Enabled = False
                ckConsentiMod.Enabled = False
                ckConvPdf.Enabled = False
            End If

            If ckCalcInt.Checked Then
                GctlSetVisEnab(edDataCalc, False)
                GctlSetVisEnab(edPerc, False)
            Else
                edDataCalc.Enabled = False
                edPerc.Enabled = False
            End If

            ' With ckSolosollecito unchecked, the number is reset to '0', and type 'P', which
            ' needs that option, is replaced by 'M'.
            If ckSolosollecito.Checked Then
                GctlSetVisEnab(edSolosollec, False)
            Else
                edSolosollec.Text = "0"
                edSolosollec.Enabled = False
                ' Setting SelectedValue raises cbTipofile_SelectedValueChanged, which calls
                ' SetNomeFile and SetStato again; that second pass finds 'M' and skips this step.
                If cbTipofile.SelectedValue = "P" Then cbTipofile.SelectedValue = "M"
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a picker for the focused field: a template file dialog for edModello, a folder dialog
    ''' for edFileout, otherwise the standard zoom. Focus then returns to that field.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim ctrlTmp As Control = Nothing
        Try
            ctrlTmp = NTSFindControlFocused(Me)
            If ctrlTmp.Name = edModello.Name Then
                ' The dialog starts in the folder of the current template and preselects it.
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                OpenFileDialog1.oMenu = oMenu
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then edModello.Text = OpenFileDialog1.FileName
            ElseIf ctrlTmp.Name = edFileout.Name Then
                FolderBrowserDialog1.ShowNewFolderButton = True
                FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                FolderBrowserDialog1.oMenu = oMenu
                If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                    edFileout.Text = FolderBrowserDialog1.SelectedPath
                    ' Ensures a trailing backslash: 'C:\Out' becomes 'C:\Out\', so type 'U' then
                    ' yields 'C:\Out\' + strNomeFile + extension.
                    If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then edFileout.Text &= "\"
                    If cbTipofile.SelectedValue = "U" Then
                        edFileout.Text = edFileout.Text & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                    Else
                        edFileout.Text = edFileout.Text
                    End If
                End If
            Else
                NTSCallStandardZoom()
            End If
            ctrlTmp.Focus()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the call parameters and closes the form with a message at the first missing item.
    ''' Then it prepares the entity and the controls and restores saved settings.
    ''' </summary>
    Public Overridable Sub FRM__STWO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim bConsentiMod As Boolean
        Dim strNotifica As String
        Try
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553211857201, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Return
            End If
            If oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553270140316, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                Me.Close()
                Return
            End If
            ' The company data must load before DittaCorrente switches to the caller's company.
            If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553391862961, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                Me.Close()
                Return
            End If
            DittaCorrente = oCallParams.Ditta
            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553537180111, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                Me.Close()
                Return
            End If
            If oCallParams.strPar2 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553597025776, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Query per la selezione dei record)"))
                Me.Close()
                Return
            End If

            oCleStwo.PrgParent = oCallParams.strPar1
            oCleStwo.strQuery = oCallParams.strPar2
            ' strSelectEx is read from the business settings under the caller's program name and
            ' trimmed.
            oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim
            oCleStwo.LeggiPercorsi()
            GctlTipoDoc = oCleStwo.strTipork

            lbStatus.Text = ""
            ' InitControls reads strTipork to decide whether to list type 'P', so it runs only
            ' after the entity has been prepared above.
            InitControls()
            GctlSetRoules()

            edDtelab.Text = DateTime.Now.ToShortDateString
            edDataCalc.Text = DateTime.Now.ToShortDateString
            ' The last template is stored per company under 'UltimoModello' + strTipork, the same
            ' key FormClosing writes.
            edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BSCGSTSC", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")
            ' cmdProcedi_Click stores these flags as '-1' or '0'; NTSCInt followed by CBool turns
            ' -1 into True and 0 into False.
            bConsentiMod = CBool(CLN__STD.NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConsentiMod", "0", " ", "0")))
            ckConvPdf.Checked = CBool(CLN__STD.NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConvPdf", "0", " ", "0")))
            ' ckConsentiMod starts checked when the saved flag is on; otherwise it starts
            ' unchecked.
            If bConsentiMod Then
                GctlSetVisEnab(ckConsentiMod, False)
                ckConsentiMod.Checked = True
            Else
                ckConsentiMod.Checked = False
            End If

            ' SetNomeFile and SetStato run after the defaults, so they work on the final
            ' selections.
            GctlApplicaDefaultValue(False)
            SetNomeFile()
            SetStato()

            ' A user-level setting takes precedence; a single space means it is unset, and then
            ' the general option is used, with a default of '0'.
            strNotifica = oMenu.GetSettingBus("BSXXCMAI", "OPZIONIUT", ".", "DefaultNotifica", " ", " ", " ")
            If strNotifica = " " Then
                ckRicConferm.Checked = CBool(oMenu.GetSettingBus("BSXXCMAI", "OPZIONI", ".", "DefaultNotifica", "0", " ", "0"))
            Else
                ckRicConferm.Checked = CBool(strNotifica)
            End If

            ' Runs last so it overrides restored values: with IsBis, ckConsentiMod is unchecked
            ' and hidden when bit 32 of ModuliSupDittaDitt is clear, and edit-after is always
            ' unchecked and hidden.
            If CLN__STD.IsBis Then
                If (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    ckConsentiMod.Checked = False
                    ckConsentiMod.Visible = False
                End If
                ckModifWordAfter.Checked = False
                ckModifWordAfter.Visible = False
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRM__STWO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Only a plain F5 with no modifier key opens Zoom; Handled stops further processing of
            ' the key.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then
                Zoom()
                e.Handled = True
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRM__STWO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Saves the template path for Load to restore, using the same per-company key.
            oMenu.SaveSettingBusDitt(DittaCorrente, "BSCGSTSC", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the model type through the entity. On failure the code is reset to '0' and the
    ''' description cleared; the guard skips validation while oCleStwo does not exist yet.
    ''' </summary>
    Public Overridable Sub edTipmodelp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edTipmodel.Validated
        Dim strErr As String
        Dim strDesc As String = ""
        strErr = ""
        Try
            If oCleStwo Is Nothing Then Return

            If Not oCleStwo.edTipmodel_Validated(CLN__STD.NTSCInt(edTipmodel.Text), strDesc, strErr) Then
                oApp.MsgBoxErr(strErr)
                edTipmodel.Text = "0"
                lbTipmodel.Text = ""
            Else
                lbTipmodel.Text = strDesc
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
        Try
            ' Type 'P' without ckSolosollecito is refused with a message and replaced by 'M'. That
            ' assignment re-enters this handler, which passes with 'M', so SetNomeFile and
            ' SetStato run in both calls.
            If cbTipofile.SelectedValue = "P" And Not ckSolosollecito.Checked Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128259273328680000, "La scelta '|" & cbTipofile.Text & "|' è utilizzabile solo se è selezionato |" & ckSolosollecito.Text & "|"))
                cbTipofile.SelectedValue = "M"
            End If
            SetNomeFile()
            SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edModello_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edModello.Validated
        Try
            SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckSend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSend.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckCalcInt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCalcInt.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckSolosollecito_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSolosollecito.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckApplicaint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opProtCostante_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            Me.Close()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the sending permission, saves the two mail flags, then passes every option to
    ''' GeneraFileBncgstsc. A False result returns without the completion message.
    ''' </summary>
    Public Overridable Sub cmdProcedi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click
        Dim strRisultato As String = ""
        Try
            If ckSend.Checked Then
                ' With IsBis, automatic sending needs bit 32 of ModuliSupDittaDitt, the same bit
                ' Load checks for ckConsentiMod.
                If CLN__STD.IsBis AndAlso (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Return
                End If
            End If

            ' Written as '-1' or '0' so that Load reads them back as booleans.
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConsentiMod", If(ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...")
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConvPdf", If(ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...")

            ' GetWordVersion is skipped for OpenOffice templates: 'Lettera.OTT' gives Right(...,4)
            ' = '.OTT', lowered to '.ott'.
            If Microsoft.VisualBasic.Right(edModello.Text.Trim, 4).ToLower <> ".ott" Then oCleStwo.GetWordVersion()

            lbStatus.Text = ""
            ' bUsaPec is reset on every run, before the generation call.
            oCleStwo.bUsaPec = False
            ' Numeric fields go through NTSCInt and NTSCDec; the False, '', 0, '' arguments are
            ' passed as constants from this form.
            If Not oCleStwo.GeneraFileBncgstsc(cbTipofile.SelectedValue, edModello.Text.Trim, edFileout.Text.Trim, CLN__STD.NTSCInt(edTipmodel.Text), ckModifWordAfter.Checked, edDtelab.Text, ckCalcInt.Checked, edDataCalc.Text, ckSolosollecito.Checked, CLN__STD.NTSCInt(edSolosollec.Text), ckIncrSollec.Checked, ckCalcInt.Checked, CLN__STD.NTSCDec(edPerc.Text), False, "", 0, "", ckSend.Checked, cbSendTipo.SelectedValue, edOggettoInvio.Text, ckRicConferm.Checked, ckAncheAgenti.Checked, strRisultato, ckConsentiMod.Checked, ckConvPdf.Checked) Then
                Return
            End If

            oApp.MsgBoxInfo(oApp.Tr(Me, 128963553766093686, "Elaborazione completata"))
            lbStatus.Text = ""
            ' A non-empty strRisultato from the call is shown in a plain message box under IsBis,
            ' otherwise in NTSBigBox.
            If strRisultato <> "" Then
                If CLN__STD.IsBis Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 130396338604110147, "Risultato invio automatico documenti") & vbCrLf & strRisultato)
                Else
                    NTSBigBox(strRisultato, oApp.Tr(Me, 128963538867919132, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                End If
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
End Class
