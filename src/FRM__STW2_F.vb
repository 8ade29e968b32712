' Builds a form that collects the options for producing documents from a Word or OpenOffice
' template, for records picked by a query the calling program supplies, and can also send those
' documents automatically. The actual work is done by an entity object loaded at run time. Init
' must run first: it sets the menu, application and company, creates the entity and subscribes
' GestisciEventiEntity to its RemoteEvent, so progress messages reach lbStatus. The Load handler
' then validates oCallParams, copies the caller-specific values into the entity and restores saved
' choices. SetStato keeps field values and enablement consistent whenever the file mode, template
' or send option changes. cmdProcedi_Click saves preferences, calls the generation method chosen
' by PrgParent and reports any sending results.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class FRM__STW2_F
    Inherits SytaVan.FRM__CHIL
    ''' <summary>
    ''' Entity created in Init. Load, SetStato, Zoom and cmdProcedi_Click all dereference it, so
    ''' none of them may run before Init has succeeded.
    ''' </summary>
    Public oCleStwo As CLE__STWO

    ''' <summary>
    ''' Parameters from the calling program. Load requires a non-null object with non-empty Ditta,
    ''' strPar1 and strPar2, and strPar1 decides which other fields are read.
    ''' </summary>
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' Each event carries a '|'-separated list of entries. Each entry is a 10-character tag
    ''' followed by its payload from character 11. For example, "PRINTWORD:12" sets the status to
    ''' the translated "Elaborazione record " followed by "12". Entries with an unknown tag are
    ''' ignored.
    ''' </summary>
    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        Dim Cont As Integer
        Dim aEvent() As String

        ' When IsMyThrowRemoteEvent returns False, the event is dropped before the base class
        ' handles it.
        If Not IsMyThrowRemoteEvent() Then Exit Sub

        MyBase.GestisciEventiEntity(sender, e)

        Try
            aEvent = e.TipoEvento.Split("|")

            For Cont = 0 To aEvent.Length - 1
                ' PadRight(10) keeps Substring(0, 10) from throwing on short entries. "ABC"
                ' becomes "ABC" plus seven spaces and matches no case. Every matched tag is
                ' exactly 10 characters, so Substring(10) in the branches is always in range.
                Select Case aEvent(Cont).PadRight(10).Substring(0, 10)
                    Case "PRINTWORD:"
                        lbStatus.Text = oApp.Tr(Me, 128843406194812260, "Elaborazione record ") & aEvent(Cont).Substring(10)
                        ' Refresh repaints the form right away, so each progress message shows
                        ' while processing goes on.
                        Me.Refresh()
                    Case "SENDDOC__:"
                        lbStatus.Text = oApp.Tr(Me, 128963543445973355, "Invio documento ") & aEvent(Cont).Substring(10)
                        Me.Refresh()
                    Case "APRIWMAI_:"
                        ' Hands the entity's dttWmai to the child form FRMEMWMAI, opened for the
                        ' current company, with all five boolean parameters set to True.
                        Dim oPar As New CLE__CLDP

                        oPar.ctlPar1 = oCleStwo.dttWmai
                        oPar.bPar1 = True
                        oPar.bPar2 = True
                        oPar.bPar3 = True
                        oPar.bPar4 = True
                        oPar.bPar5 = True

                        oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420316758722725, "Invio e-mail"), DittaCorrente, "", "BNEMWMAI", oPar, "", True, True)
                End Select
            Next

        Catch ex As Exception

            ' An exception stops the loop, so entries after the failing one in the same event are
            ' not processed.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' These read-only properties return private fields that are fixed at declaration; no code in
    ''' this class assigns them.
    ''' </summary>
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
    ''' <summary>
    ''' The first two fields start at the same non-zero value and the other four start at zero.
    ''' </summary>
    Private Moduli_P As Integer = 1073741823
    Private ModuliExt_P As Integer = 1073741823
    Private ModuliSup_P As Integer = 0
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0


    ''' <summary>
    ''' Returns False when the entity cannot be created or its own Init fails, so the caller must
    ''' not show the form in that case. A non-empty Ditta overrides oApp.Ditta, although Load later
    ''' replaces DittaCorrente with oCallParams.Ditta.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        Dim oEnt As Object
        Dim strErr As String

        oMenu = Menu
        oApp = oMenu.App

        oCallParams = Param

        If "" <> Ditta Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        ' Cleared here and set in Load from the entity's strTipork.
        GctlTipoDoc = ""

        InitializeComponent()
        ' Set after InitializeComponent, so the designer size becomes the smallest size the user
        ' can shrink the form to.
        Me.MinimumSize = Me.Size

        strErr = ""

        ' On failure strErr holds the reason, which is shown between pipes, and no entity is kept.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW2", "BE__STWO", oEnt, strErr) Then

            oApp.MsgBoxErr(oApp.Tr(Me, 128963543588010059, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErr & "|"))
            Return False
        End If

        oCleStwo = oEnt

        ' The flag and the server and port fields are then handed to oCleStwo.Init.
        bRemoting = Menu.Remoting("BN__STW2", strRemoteServer, strRemotePort)
        ' The handler is attached before the entity's Init, so any RemoteEvent raised during Init
        ' already reaches this form.
        AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity

        If Not oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then Return False

        ' The menu's oCleComm is shared with the entity only after its Init succeeds.
        oCleStwo.oCleComm = oMenu.oCleComm

        Return True

    End Function

    ''' <summary>
    ''' Fills the two lookup combos and sets the captions and lengths of the fields.
    ''' InitControlsBeginEndInit(Me, True) sits outside the Try, so it runs even when setup throws.
    ''' </summary>
    Public Overridable Sub InitControls()
        Dim dt As DataTable, dtb As DataTable
        InitControlsBeginEndInit(Me, False)
        Try
            dt = New DataTable
            dt.Columns.Add("cod", GetType(String))
            dt.Columns.Add("val", GetType(String))

            ' SetStato tests for code "U" (one single file); any other code, here "M", means one
            ' file per customer or supplier.
            dt.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})
            dt.Rows.Add(New Object() {"M", "Crea un file per ogni cli/forn"})
            ' AcceptChanges marks the rows as unchanged before the table is bound as a DataSource.
            dt.AcceptChanges()
            cbTipofile.DataSource = dt
            cbTipofile.ValueMember = "cod"
            cbTipofile.DisplayMember = "val"

            dtb = New DataTable
            dtb.Columns.Add("cod", GetType(String))
            dtb.Columns.Add("val", GetType(String))
            ' The first send type has a single-space code, which is the value passed on for "as
            ' stated in the customer/supplier record".
            dtb.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
            dtb.Rows.Add(New Object() {"S", "E-mail Internet"})
            dtb.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
            dtb.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
            dtb.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
            dtb.Rows.Add(New Object() {"H", "HylaFAX"})
            dtb.AcceptChanges()
            cbSendTipo.DataSource = dtb
            cbSendTipo.ValueMember = "cod"
            cbSendTipo.DisplayMember = "val"

            cbTipofile.NTSSetParam(oApp.Tr(Me, 128963543940992363, "Tipo di file da generare"))
            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963543763485547, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")

            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963543825675435, "File da creare"), 256)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963543878958731, "Modello di word da utilizzare"), 256)

            ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963543965212043, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
            edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963544011463819, "Oggetto invio automatico"), 500)
            cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963544048965259, "Tipo di invio automatico"))
            ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963544079434855, "Invia automaticamente tramite"), "S", "N")

            ' Inizializzazione Campi Data
            edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963544107247889, "Data elaborazione"), False)

            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963544571944311, "C&onsenti di apportare modifiche al documento di Word creato"), "S", "N")
            ckAncheAgenti.NTSSetParam(oMenu, oApp.Tr(Me, 128963544596944791, "In&via anche agli agenti per conoscenza"), "S", "N")
            ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963544624757825, "Ri&cevi messaggio di conferma spedizione dal sistema"), "S", "N")
            ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963544651320835, "&Invia automaticamente tramite"), "S", "N")
            ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 130420318788266964, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")
            ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 130420319206238389, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")

            ' Both fields are served by Zoom: the template through a file dialog and the output
            ' through a folder dialog.
            edModello.NTSForzaVisZoom = True
            edFileout.NTSForzaVisZoom = True

            ' The script hook runs after the standard setup, so a script sees the controls already
            ' configured.
            Me.NTSScriptExec("InitControls", Me)
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try

        InitControlsBeginEndInit(Me, True)

    End Sub

    ''' <summary>
    ''' The rule kept here is that in mode "U" edFileout holds a full file name, while in any other
    ''' mode it holds only a destination folder. The send options follow ckSend. Every handler that
    ''' changes these inputs calls this method again.
    ''' </summary>
    Public Overridable Sub SetStato()

        Try

            ' SelectedValue is compared late-bound under Option Strict Off, and every value other
            ' than "U" takes this branch.
            If cbTipofile.SelectedValue <> "U" Then
                lbDescPerc.Text = oApp.Tr(Me, 130421138619767927, "Destinazione")

                ' The folder and base name are stored on the entity as well, because Zoom later
                ' builds single-file names from strNomeFile. A blank template sets the field to a
                ' single space.
                If edModello.Text.Trim <> "" Then
                    oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                    oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                    edFileout.Text = oCleStwo.strPathFile
                Else
                    edFileout.Text = " "
                End If


                ' Per-record output cannot be edited in Word afterwards. Here ckSend's state is
                ' left to GctlSetVisEnab, while the other branch turns it off and disables it, so
                ' automatic sending is only possible in this mode.
                ckModifWordAfter.Checked = False
                ckModifWordAfter.Enabled = False

                GctlSetVisEnab(ckSend, False)

            Else
                lbDescPerc.Text = oApp.Tr(Me, 130421138737738942, "Nome del file")

                ' The output name is rebuilt only when a template is set and the field is empty or
                ' its name part differs from the template's, so a folder the user picked for a
                ' matching name is kept. Because Or and And do not short-circuit, GetNomeDaFile
                ' runs even on an empty field.
                If (edFileout.Text.Trim = "" Or oCleStwo.GetNomeDaFile(edFileout.Text.Trim) <> oCleStwo.GetNomeDaFile(edModello.Text)) And (edModello.Text.Trim <> "") Then
                    oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                    oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                    ' The full name is the template's generated folder, then its name, then the
                    ' extension RitornaExt returns for it.
                    edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                End If

                GctlSetVisEnab(edFileout, False)

                GctlSetVisEnab(ckModifWordAfter, False)
                ' Enabled is checked after GctlSetVisEnab, so the box is ticked only when that
                ' call left it usable.
                If ckModifWordAfter.Enabled Then ckModifWordAfter.Checked = True

                ' Unchecking a checked ckSend raises ckSend_CheckedChanged, which calls SetStato
                ' again from inside this call. The nested run follows the same rules, so the end
                ' state is the same.
                ckSend.Checked = False
                ckSend.Enabled = False
            End If


            ' When sending is off, the subject is cleared and every send option is disabled, so no
            ' stale subject reaches the generation call.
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

        Catch ex As Exception

            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a plain F5. The focused control decides whether a file picker, a folder picker or
    ''' the standard zoom opens, and focus goes back to that control afterwards.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim ctl As Control = Nothing

        Try
            ctl = NTSFindControlFocused(Me)

            If ctl.Name = edModello.Name Then
                ' The dialog starts in the folder GetPathModello gives for the current template,
                ' with the current template preselected.
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                OpenFileDialog1.oMenu = oMenu
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    edModello.Text = OpenFileDialog1.FileName
                End If
            ElseIf ctl.Name = edFileout.Name Then
                Me.FolderBrowserDialog1.ShowNewFolderButton = True
                Me.FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                Me.FolderBrowserDialog1.oMenu = oMenu
                If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    edFileout.Text = Me.FolderBrowserDialog1.SelectedPath
                    ' A trailing backslash is added if missing, so appending a file name yields a
                    ' valid path. For example, "D:\Out" becomes "D:\Out\".
                    If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then
                        edFileout.Text &= "\"
                    End If
                    ' In single-file mode the name and extension are appended, using strNomeFile
                    ' as SetStato last stored it.
                    If cbTipofile.SelectedValue = "U" Then
                        edFileout.Text &= oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                    Else
                        edFileout.Text = edFileout.Text
                    End If
                End If
            Else
                NTSCallStandardZoom()
            End If

            ctl.Focus()
        Catch ex As Exception

            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)

        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: the parameter object, the company code, whether the company
    ''' passes LeggiDatiDitta, the caller name and the query. The first failure shows its message,
    ''' closes the form and stops the method.
    ''' </summary>
    Public Overridable Sub FRM__STW2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963545025390517, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Exit Sub
            End If
            If oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963545169299530, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                Me.Close()
                Exit Sub
            End If
            If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963545311646013, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                Me.Close()
                Exit Sub
            End If

            ' DittaCorrente is overwritten only after the company has been validated by the
            ' entity.
            DittaCorrente = oCallParams.Ditta

            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963545452429966, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                Me.Close()
                Exit Sub
            End If
            If oCallParams.strPar2 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963545593995184, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Query per la selezione dei record)"))
                Me.Close()
                Exit Sub
            End If

            oCleStwo.PrgParent = oCallParams.strPar1
            oCleStwo.strQuery = oCallParams.strPar2
            ' LeggiPercorsi runs after PrgParent and strQuery are set on the entity.
            oCleStwo.LeggiPercorsi()

            ' Each caller packs different data into the generic parameter fields. Any PrgParent
            ' other than the two listed copies nothing beyond the name and the query.
            Select Case oCleStwo.PrgParent

                Case "BN__LSEL"

                    oCleStwo.lElseCodorgaOperat = NTSCInt(oCallParams.strPar3)
                    oCleStwo.strElseTipocl = oCallParams.strPar4
                    oCleStwo.strCodLSel = oCallParams.strPar5


                    oCleStwo.bGestAnaExtAnagra = oCallParams.bPar1
                    oCleStwo.bGestAnaExtLeads = oCallParams.bPar2

                Case "BNCRSTAM"

                    oCleStwo.lElseCodorgaOperat = NTSCInt(oCallParams.strPar3)

                    oCleStwo.bGestAnaExtAnagra = oCallParams.bPar1
                    oCleStwo.bGestAnaExtLeads = oCallParams.bPar2

                    ' dPar1 is converted to an integer query type.
                    oCleStwo.nTipoQuery = NTSCInt(oCallParams.dPar1)

                    ' strPar5 packs two subjects. Characters 1-255 are the opportunity subject and
                    ' characters 256 onward the CRM action subject. A 300-character value splits into
                    ' 255 + 45, and each part is trimmed.
                    oCleStwo.strOp_Oggetto = Mid(oCallParams.strPar5, 1, 255).Trim
                    oCleStwo.strCa_Oggetto = Mid(oCallParams.strPar5, 256).Trim

            End Select

            ' The extra selection is read per calling program from the BN__STWO options and
            ' trimmed, with a blank default.
            oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim

            GctlTipoDoc = oCleStwo.strTipork

            lbStatus.Text = ""

            ' Controls are set up before values are loaded into them. The last template is
            ' restored under a key that includes strTipork, the same key FormClosing saves to.
            InitControls()
            GctlSetRoules()
            edDtelab.Text = Date.Now.ToShortDateString
            edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")

            Dim bConsentiMod As Boolean
            ' cmdProcedi_Click stores these choices as "-1" or "0"; any non-zero number reads as
            ' True.
            bConsentiMod = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", "0", " ", "0")) <> 0
            ckConvPdf.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", "0", " ", "0")) <> 0
            If bConsentiMod Then
                GctlSetVisEnab(ckConsentiMod, False)
                ckConsentiMod.Checked = True
            Else
                ckConsentiMod.Checked = False
            End If

            ' Defaults are applied before SetStato, so the enable and disable rules work on the
            ' final values.
            GctlApplicaDefaultValue()

            SetStato()

            Dim strDefaultNotifica As String
            ' The user-level option comes first. A single space means it is unset, and then the
            ' general OPZIONI value applies, with a default of "0". CType turns "0" into False and
            ' "-1" into True.
            strDefaultNotifica = oMenu.GetSettingBus("BSXXCMAI", "OPZIONIUT", ".", "DefaultNotifica", " ", " ", " ")
            If strDefaultNotifica = " " Then
                ckRicConferm.Checked = CType(oMenu.GetSettingBus("BSXXCMAI", "OPZIONI", ".", "DefaultNotifica", "0", " ", "0"), Boolean)
            Else
                ckRicConferm.Checked = CType(strDefaultNotifica, Boolean)
            End If

            ' In this mode bit 32 of the company's supplementary modules decides whether
            ' ckConsentiMod stays. For example, 40 (32 + 8) keeps it and 8 hides it.
            ' ckModifWordAfter is always hidden in this mode.
            If IsBis() Then
                If (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    ckConsentiMod.Checked = False
                    ckConsentiMod.Visible = False
                End If
                ckModifWordAfter.Checked = False
                ckModifWordAfter.Visible = False
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub FRM__STW2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Any Ctrl, Alt or Shift modifier is excluded, and e.Handled stops further processing
            ' of the key.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then ' Zoom
                Zoom()
                e.Handled = True
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    Public Overridable Sub FRM__STW2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' The template is saved under the same company and strTipork key that Load reads, so
            ' the next opening for the same document type preselects it.
            oMenu.SaveSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' A change of file mode, a validated template and a toggled send option each reapply SetStato.
    ''' </summary>
    Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
        Try
            Call SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub edModello_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edModello.Validated
        Try
            Call SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub ckSend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSend.CheckedChanged
        Try
            Call SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub ckRuoloDest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Call SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub ckGeneraOpportun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Call SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    Public Overridable Sub ckGeneraCract_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Call SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Generation runs only for the two callers Load recognises. The completion message appears
    ''' unless the generation method returns False.
    ''' </summary>
    Public Overridable Sub cmdProcedi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click
        Dim strListaErr As String = ""
        Try
            If ckSend.Checked Then
                ' The empty Then branch means sending is allowed. In IsBis mode without bit 32 of
                ' the supplementary modules, the method stops before any setting is saved.
                If Not IsBis() OrElse (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) <> 0 Then

                Else
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Exit Sub
                End If

            End If

            ' Saved as "-1" or "0", which Load reads back through NTSCInt.
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", If(ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...")
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", If(ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...")


            ' GetWordVersion is skipped only for templates ending in ".ott", compared
            ' case-insensitively, so "Lettera.OTT" skips it as well.
            If Microsoft.VisualBasic.Right(edModello.Text.Trim, 4).ToLower <> ".ott" Then
                oCleStwo.GetWordVersion()
            End If
            lbStatus.Text = ""

            Select Case oCleStwo.PrgParent

                Case "BN__LSEL"
                    ' Both callers use the same argument list. The trailing constants are fixed
                    ' for this form, and the company's module values go in alongside the user's
                    ' choices.
                    oCleStwo.bUsaPec = False
                    If Not oCleStwo.GeneraFileBn__lsel(cbTipofile.SelectedValue, _
                                                       edModello.Text.Trim, _
                                                       edFileout.Text.Trim, _
                                                       ckModifWordAfter.Checked, _
                                                       edDtelab.Text, _
                                                       ckSend.Checked, _
                                                       cbSendTipo.SelectedValue, _
                                                       edOggettoInvio.Text, _
                                                       ckRicConferm.Checked, _
                                                       ckAncheAgenti.Checked, _
                                                       strListaErr, _
                                                       False, _
                                                       False, _
                                                       oCleStwo.strElseTipocl, _
                    False, False, "", "", "", 0, 0, 0, "", 0, "", 0, "", oMenu.ModuliDittaDitt(DittaCorrente), oMenu.ModuliExtDittaDitt(DittaCorrente), False, "", Me.ckConsentiMod.Checked, oMenu.ModuliSupDittaDitt(DittaCorrente), ckConvPdf.Checked) Then
                        ' A False return exits without the completion message.
                        Exit Sub
                    End If

                Case "BNCRSTAM"
                    oCleStwo.bUsaPec = False
                    If Not oCleStwo.GeneraFileBncrstam(cbTipofile.SelectedValue, _
                                                       edModello.Text.Trim, _
                                                       edFileout.Text.Trim, _
                                                       ckModifWordAfter.Checked, _
                                                       edDtelab.Text, _
                                                       ckSend.Checked, _
                                                       cbSendTipo.SelectedValue, _
                                                       edOggettoInvio.Text, _
                                                       ckRicConferm.Checked, _
                                                       ckAncheAgenti.Checked, _
                                                       strListaErr, _
                                                       False, _
                                                       False, _
                                                       oCleStwo.strElseTipocl, _
                    False, False, "", "", "", 0, 0, 0, "", 0, "", 0, "", oMenu.ModuliDittaDitt(DittaCorrente), oMenu.ModuliExtDittaDitt(DittaCorrente), False, "", Me.ckConsentiMod.Checked, oMenu.ModuliSupDittaDitt(DittaCorrente), ckConvPdf.Checked) Then
                        Exit Sub
                    End If

            End Select

            oApp.MsgBoxInfo(oApp.Tr(Me, 128963545732591595, "Elaborazione completata"))
            lbStatus.Text = ""

            ' strListaErr is passed into the generation call and checked here. Non-empty text is
            ' shown in a message box in IsBis mode and in NTSBigBox otherwise.
            If strListaErr <> "" Then
                If IsBis() Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 130396338007899274, "Risultato invio automatico documenti") & vbCrLf & strListaErr)
                Else
                    NTSBigBox(strListaErr, oApp.Tr(Me, 130420321454690279, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                End If
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
End Class
