' Collects options for producing Word or OpenOffice output from records chosen by a
' caller-supplied query, then passes them to a CLE__STWO entity that generates and can also send
' the documents. Init must run first: it creates the entity by name, wires its RemoteEvent to
' GestisciEventiEntity and initializes it. The Load handler then checks the caller's parameters in
' oCallParams, copies them into the entity, restores saved settings, and runs InitControls and
' SetStato. SetStato is where dependent fields are recalculated, and most option handlers call it.
' cmdProcedi_Click saves two choices, turns the radio buttons into numeric codes and calls
' GeneraFileBnmglsar, whose progress messages arrive back through GestisciEventiEntity.
#Region " Imports "
Imports System.IO
Imports System.Windows.Forms
Imports SytaVan.CLN__STD
Imports SytaVan.CLN__APP
Imports SytaVan.CLN__SQL
Imports SytaVan.CLE__STWO
#If Not Bis Then
Imports SytaVan.CLE__WORD
#End If
#End Region
Partial Public Class FRM__STW1_F
    Inherits SytaVan.FRM__CHIL
    '------------------------------------------------------------------------------------
    'Form Public variables
    '------------------------------------------------------------------------------------
    Private Moduli_P As Integer = &H3FFFFFFF
    ''' <summary>
    ''' Together with Moduli_P above, these backing fields are only set by their initializers in
    ''' this code, so each read-only property below returns that starting value.
    ''' </summary>
    Private ModuliExt_P As Integer = &H3FFFFFFF
    Private ModuliSup_P As Integer = 0
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0
    ReadOnly Property Moduli() As Integer
        Get
            Return Moduli_P
        End Get
    End Property
    ReadOnly Property ModuliExt() As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property
    ReadOnly Property ModuliSup() As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property
    ReadOnly Property ModuliSupExt() As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property
    ReadOnly Property ModuliPtn() As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property
    ReadOnly Property ModuliPtnExt() As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property
    '------------------------------------------------------------------------------------
    'FILL Area Set CLE__ for current Form
    '------------------------------------------------------------------------------------
    Public oCleStwo As CLE__STWO
    ''' <summary>
    ''' Set from Init's Param. Load requires its Ditta, strPar1 (caller program name) and strPar2
    ''' (record selection query), and reads dPar1 and strPar3 only when the caller is BNMGSTLI.
    ''' </summary>
    Public oCallParams As CLE__CLDP
    '------------------------------------------------------------------------------------
    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As SytaVan.NTSEventArgs)
        ' When IsMyThrowRemoteEvent returns False the whole handler is skipped, including the base
        ' class handler.
        If Not IsMyThrowRemoteEvent() Then
            Exit Sub
        End If
        Dim nCount As Integer
        ' The base handling runs first; the tag parsing below only adds status text and the e-mail
        ' form on top of it.
        MyBase.GestisciEventiEntity(sender, e)
        Try
            ' Intercetta gli eventi della parte Engine e personalizza il messaggio creato dalle funzioni GCTL
            Dim vMessage() As String = e.TipoEvento.Split("|"c)
            For nCount = 0 To vMessage.Length - 1
                ' Each part is padded to at least 10 characters and its first 10 are compared with
                ' the tags, so a shorter part matches nothing and is ignored. Text after the tag
                ' is the payload: "PRINTWORD:12" gives tag "PRINTWORD:" and payload "12", and a
                ' bare 10-character tag gives an empty payload.
                Select Case vMessage(nCount).PadRight(10).Substring(0, 10)
                    Case "PRINTWORD:"
                        lbStatus.Text = oApp.Tr(Me, 128843406642039396, "Elaborazione record ") & vMessage(nCount).Substring(10)
                        ' Repaints at once so the new status shows while the entity is still
                        ' working.
                        Me.Refresh()
                    Case "SENDDOC__:"
                        lbStatus.Text = oApp.Tr(Me, 128963525813594265, "Invio documento ") & vMessage(nCount).Substring(10)
                        Me.Refresh()
                    Case "APRIWMAI_:"
                        ' Opens the BNEMWMAI child form, passing the entity's dttWmai in ctlPar1
                        ' with bPar1 to bPar5 all True; this tag's payload is not used.
                        Dim oClePar As New CLE__CLDP
                        oClePar.ctlPar1 = oCleStwo.dttWmai
                        oClePar.bPar1 = True
                        oClePar.bPar2 = True
                        oClePar.bPar3 = True
                        oClePar.bPar4 = True
                        oClePar.bPar5 = True
                        oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420316685128504, "Invio e-mail"), DittaCorrente, "", "BNEMWMAI", oClePar, "", True, True)
                End Select
            Next
        Catch Ex As Exception
            ' An exception stops the loop, so later parts of the same event are not handled.
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#Region " Init dell'oggetto qui creato "
    ''' <summary>
    ''' Returns False when the entity object cannot be created or its own Init fails, and True
    ''' otherwise.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, _
                        ByRef Param As CLE__CLDP, _
                        Optional ByVal Ditta As String = "", _
                        Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        '-------------------------------------
        ' nell'inizializzazione avviene:
        '   creazione CLE__STWO
        '   fill delle variabili public oCleStwo e poi
        '   init var locali c inizializz.strutture dai C.L.E.
        '   e ancora load di informazioni, e inizializzaz udc.
        '---------------
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        ' A non-empty Ditta argument wins; otherwise oApp.Ditta is used. Load later replaces this
        ' with oCallParams.Ditta.
        If Ditta <> "" Then DittaCorrente = Ditta Else DittaCorrente = oApp.Ditta
        GctlTipoDoc = "" ' while TipoRK is unused for this kind of forms
        InitializeComponent()
        ' The designed size becomes the minimum, so the form cannot be shrunk below its layout.
        Me.MinimumSize = Me.Size
        '------------------------------------------- IMPORTANTE da dopo questa istruzione gli eventi associati ai controlli verranno gestiti
        '------------------------------------------- Crea Entity Clayer (DLL specifica di contollo processo)
        Dim strErr As String = ""
        Dim oEnt As Object = Nothing
        ' Creates the BE__STWO object from BN__STW1 into oEnt; on failure strErr holds the reason,
        ' which is shown in the error box.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW1", "BE__STWO", oEnt, strErr) Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128963526009365491, "ERRORE in fase di creazione Entity:" & vbCrLf & "|") & strErr & "|")
            Return False
        End If
        ' The late-bound object is stored as CLE__STWO; every later call on the entity goes
        ' through this field.
        oCleStwo = oEnt
        ' Remoting fills strRemoteServer and strRemotePort, which are passed to the entity's Init
        ' below.
        bRemoting = Menu.Remoting("BN__STW1", strRemoteServer, strRemotePort)
        '-------------------------------------------- Connette gli eventi lanciati dalla Entity alla gestione locale
        AddHandler oCleStwo.RemoteEvent, AddressOf Me.GestisciEventiEntity
        '-------------------------------------------- Init oggetto Entity
        If Not oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then Return False
        Return True

    End Function
#End Region
#Region " Init dei controlli "
    ''' <summary>
    ''' The two InitControlsBeginEndInit calls bracket the setup; because the Catch absorbs errors,
    ''' the closing call runs even when a step fails.
    ''' </summary>
    Public Overridable Sub InitControls()
        InitControlsBeginEndInit(Me, False)
        Try
            ' In-memory code/description table for cbSendTipo; the selected "cod" is what
            ' cmdProcedi passes to GeneraFileBnmglsar as the send type, with " " as the first
            ' entry.
            Dim oTabe As New System.Data.DataTable
            oTabe.Columns.Add("cod", GetType(System.String))
            oTabe.Columns.Add("val", GetType(System.String))
            oTabe.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
            oTabe.Rows.Add(New Object() {"S", "E-mail Internet"})
            oTabe.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
            oTabe.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
            oTabe.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
            oTabe.Rows.Add(New Object() {"H", "HylaFAX"})
            ' Marks the added rows as unchanged before binding.
            oTabe.AcceptChanges()

            cbSendTipo.DataSource = oTabe
            cbSendTipo.ValueMember = "cod"
            cbSendTipo.DisplayMember = "val"
    
            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963526218261045, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963532895455128, "File da creare"), 256)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963533086552547, "Modello di word da utilizzare"), 256)
            ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963533165460312, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
            edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963533204367309, "Oggetto invio automatico"), 500)
            cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963533250305691, "Tipo di invio automatico"))
            ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963533292337748, "Invia automaticamente tramite"), "S", "N")

            ' opCodart, opDescr and opRiga select the sort order, which cmdProcedi turns into
            ' codes 1, 2 and 3.
            opDescr.NTSSetParam(oMenu, oApp.Tr(Me, 128963533323119589, "Progressivo da"), "S")
            opCodart.NTSSetParam(oMenu, oApp.Tr(Me, 128963533459059699, "Costante"), "N")
            edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963533523592188, "Data elaborazione"), False)
            edConto.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963533573436895, "Cliente/Fornitore"), enumTables.AngrafClieFor)
            opRiga.NTSSetParam(oMenu, oApp.Tr(Me, 128963533665469912, "Progressivo da"), "S")

            ckSaltopagina.NTSSetParam(oMenu, oApp.Tr(Me, 128963536759958242, "Salto pagina ad ogni cambio di Sottogruppo"), "S", "N")
            ' These three options select the grouping, turned into codes 4, 2 and 1 in cmdProcedi,
            ' and SetStato uses them to set ckSaltopagina's caption.
            opFamiglia.NTSSetParam(oMenu, oApp.Tr(Me, 128963536807774108, "Famiglia/Linea"), "S")
            opFornitore.NTSSetParam(oMenu, oApp.Tr(Me, 128963536889498611, "Fornitore"), "S")
            opSottogruppo.NTSSetParam(oMenu, oApp.Tr(Me, 128963536942002307, "Sottogruppo"), "S")
            ckRaggruppa.NTSSetParam(oMenu, oApp.Tr(Me, 128963536986849214, "Raggr&uppa per"), "S", "N")

            ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 130420318702485165, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")
            ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 130420319130144152, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")

            ' Set on the two path fields, which Zoom handles with a file dialog and a folder
            ' dialog.
            edModello.NTSForzaVisZoom = True
            edFileout.NTSForzaVisZoom = True
            ' Runs any "InitControls" script hook after the standard setup and before the closing
            ' begin/end call.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub
#End Region


    ''' <summary>
    ''' Called from Load and from the template, send, grouping and grouping-option handlers, so
    ''' every dependent field is recalculated in one place.
    ''' </summary>
    Public Overridable Sub SetStato()
        ' settare qui lo stato delle variabili e dei controlli
        ' nella form, secondo le proprie esigenze.
        ' es: controlli.enable = False  e simili ....
        Try
            lbDescPerc.Text = oApp.Tr(Me, 130421138293199157, "Destinazione")

            ' The output path is rebuilt from the template when the output is empty or its name
            ' part differs from the template's, provided a template is set. It also stores
            ' strPathFile and strNomeFile on the entity, and Zoom reuses strNomeFile when a folder
            ' is picked.
            If (edFileout.Text.Trim = "" Or oCleStwo.GetNomeDaFile(edFileout.Text.Trim) <> oCleStwo.GetNomeDaFile(edModello.Text)) And edModello.Text.Trim <> "" Then
                oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
            End If
            GctlSetVisEnab(edFileout, False)
            GctlSetVisEnab(ckModifWordAfter, False)
            ' An enabled box is checked again on every call, so any SetStato run after the user
            ' clears it sets it back.
            If ckModifWordAfter.Enabled Then
                ckModifWordAfter.Checked = True
            End If

            ' With sending off, the send fields are disabled and cleared, and edConto goes back to
            ' "0", so cmdProcedi passes account 0 and an empty subject.
            If ckSend.Checked Then
                GctlSetVisEnab(cbSendTipo, False)
                GctlSetVisEnab(edOggettoInvio, False)
                GctlSetVisEnab(ckRicConferm, False)
                GctlSetVisEnab(edConto, False)
                GctlSetVisEnab(lbDesconto, False)
                GctlSetVisEnab(ckConsentiMod, False)
                GctlSetVisEnab(ckConvPdf, False)
            Else
                cbSendTipo.Enabled = False
                edOggettoInvio.Text = ""
                edOggettoInvio.Enabled = False
                ckRicConferm.Enabled = False
                edConto.Text = "0"
                lbDesconto.Text = ""
                edConto.Enabled = False
                lbDesconto.Enabled = False
                ckConsentiMod.Enabled = False
                ckConvPdf.Enabled = False
            End If

            ' With grouping off, opSottogruppo is forced on and page breaks are cleared, so
            ' turning grouping back on starts from those defaults.
            If ckRaggruppa.Checked Then
                GctlSetVisEnab(opSottogruppo, False)
                GctlSetVisEnab(opFornitore, False)
                GctlSetVisEnab(opFamiglia, False)
                GctlSetVisEnab(ckSaltopagina, False)
            Else
                ' Changing this value raises opSottogruppo_CheckedChanged, which calls SetStato
                ' again; the second pass reaches the same state.
                opSottogruppo.Checked = True
                opSottogruppo.Enabled = False
                opFornitore.Enabled = False
                opFamiglia.Enabled = False

                ckSaltopagina.Checked = False
                ckSaltopagina.Enabled = False
            End If
            ' The page-break caption follows the chosen grouping; if more than one test is true,
            ' the last one wins.
            If opFamiglia.Checked Then
                ckSaltopagina.Text = "Salto pagina ad ogni cambio di Famiglia/Linea"
            End If
            If opFornitore.Checked Then
                ckSaltopagina.Text = "Salto pagina ad ogni cambio di Fornitore"
            End If
            If opSottogruppo.Checked Then
                ckSaltopagina.Text = "Salto pagina ad ogni cambio di Sottogruppo"
            End If
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


#Region " Handler degli eventi della Form "
#Region " GESTIONE FORM & MENU "
    ''' <summary>
    ''' Opened by F5; what it does depends on which control has focus.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim oControl As Control = Nothing
        Dim oClePar As New CLE__PATB
        Try
            oControl = NTSFindControlFocused(Me)
            ' For the template, the dialog opens in the GetPathModello folder with filters for
            ' .dot, .dotx, .ott and all files.
            If oControl.Name = edModello.Name Then
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                OpenFileDialog1.oMenu = oMenu
                If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    edModello.Text = OpenFileDialog1.FileName
                End If
            ElseIf oControl.Name = edFileout.Name Then
                ' For the output, only a folder is chosen; the file name comes from strNomeFile
                ' plus the template's extension, e.g. folder D:\out gives D:\out\ followed by that
                ' name and extension.
                FolderBrowserDialog1.ShowNewFolderButton = True
                FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                FolderBrowserDialog1.oMenu = oMenu
                If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    edFileout.Text = FolderBrowserDialog1.SelectedPath
                    ' Adds a trailing backslash only if missing, so a drive root ending in "\"
                    ' does not get a second one.
                    If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then
                        edFileout.Text &= "\"
                    End If
                    edFileout.Text &= oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                End If
            ElseIf oControl.Name = edConto.Name Then
                ' For the account, the ZOOMANAGRAC lookup runs with a grid, and edConto is written
                ' through NTSTextDB only when the lookup returned a different value.
                SetFastZoom(edConto.Text, oClePar)
                oClePar.bVisGriglia = True
                oClePar.bTipoProposto = False
                NTSZOOM.strIn = edConto.Text
                NTSZOOM.ZoomStrIn("ZOOMANAGRAC", DittaCorrente, oClePar)
                If NTSZOOM.strIn <> edConto.Text Then
                    edConto.NTSTextDB = NTSZOOM.strIn
                End If
            Else
                ' Every other focused control gets the standard zoom.
                NTSCallStandardZoom()
            End If

            ' Focus goes back to the control that started the zoom.
            oControl.Focus()


        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Every check below shows a message and closes the form. The order is: parameters present,
    ''' Ditta set, Ditta accepted by LeggiDatiDitta, caller name, then query.
    ''' </summary>
    Public Overridable Sub FRM__STW1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538075519601, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Exit Sub
            ElseIf oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538303816922, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                Me.Close()
                Exit Sub
            End If
            If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538383510032, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                Me.Close()
                Exit Sub
            End If
            ' The caller's Ditta replaces the one chosen in Init for all later settings and
            ' lookups.
            DittaCorrente = oCallParams.Ditta

            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538526801369, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                Me.Close()
                Exit Sub
            ElseIf oCallParams.strPar2 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538595399948, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Query per la selezione dei record)"))
                Me.Close()
                Exit Sub
            End If
            oCleStwo.PrgParent = oCallParams.strPar1
            oCleStwo.strQuery = oCallParams.strPar2

            oCleStwo.LeggiPercorsi()
            ' Only the BNMGSTLI caller supplies an account and its description to the entity.
            If oCleStwo.PrgParent = "BNMGSTLI" Then
                oCleStwo.dSworConto = oCallParams.dPar1
                oCleStwo.strSworDesConto = oCallParams.strPar3
            End If
            ' The extra selection is read per caller from the BN__STWO OPZIONI settings and
            ' trimmed, with "" as the default.
            oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim
            ' Init left GctlTipoDoc empty; it now takes the entity's strTipork, which
            ' LeggiPercorsi may have set.
            GctlTipoDoc = oCleStwo.strTipork
            lbStatus.Text = ""

            ' Controls are set up before any saved value is written into them.
            InitControls()

            GctlSetRoules()
            edDtelab.Text = Date.Now.ToShortDateString

            ' The last template is stored per strTipork, so each document kind keeps its own;
            ' FormClosing saves it back under the same key.
            edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", _
                                                    ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")
            ' cmdProcedi stores these flags as "-1" or "0", so any non-zero value means on.
            Dim bConsentiMod As Boolean = CLN__STD.NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConsentiMod", "0", " ", "0")) <> 0
            ckConvPdf.Checked = CLN__STD.NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConvPdf", "0", " ", "0")) <> 0

            ' The saved value is restored: on checks the box, off clears it.
            If bConsentiMod Then
                GctlSetVisEnab(ckConsentiMod, False)
                ckConsentiMod.Checked = True
            Else
                ckConsentiMod.Checked = False
            End If


            ' Defaults go in first, then SetStato derives dependent fields, such as the output
            ' path from the restored template.
            GctlApplicaDefaultValue(False)
            SetStato()

            Const NomeProgr As String = "BSXXCMAI"
            Const NomeSett As String = "DefaultNotifica"
            Dim strDefaultNotifica As String = oMenu.GetSettingBus(NomeProgr, "OPZIONIUT", ".", NomeSett, " ", " ", " ")
            ' A value of " " means no user-level setting, so the value from the general OPZIONI
            ' section is used, defaulting to "0".
            If strDefaultNotifica = " " Then
                ckRicConferm.Checked = CBool(oMenu.GetSettingBus(NomeProgr, "OPZIONI", ".", NomeSett, "0", " ", "0"))
            Else
                ckRicConferm.Checked = CBool(strDefaultNotifica)
            End If
            If IsBis() Then
                ' This is the same bit-32 test cmdProcedi uses to refuse automatic sending;
                ' without it, ckConsentiMod is hidden and cleared.
                If (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    ckConsentiMod.Checked = False
                    ckConsentiMod.Visible = False
                End If
                ckModifWordAfter.Checked = False
                ckModifWordAfter.Visible = False
            End If

        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    Public Overridable Sub FRM__STW1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try


            ' Only plain F5 with no modifier keys opens Zoom; Handled stops further handling of
            ' the key.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then
                Zoom()
                e.Handled = True
            End If
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    Public Overridable Sub FRM__STW1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Saves the template under the same "UltimoModello" plus strTipork key that Load
            ' reads.
            oMenu.SaveSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

#End Region

#Region " ### Gestione cambiamento dati contenuti nei controlli ### "
    Public Overridable Sub edConto_Validated(sender As Object, e As System.EventArgs) Handles edConto.Validated
        Dim strDesFor As String = ""
        Dim strErr As String = ""
        Try
            '-----------------
            If oCleStwo Is Nothing Then Exit Sub
            '-----------------
            If Not oCleStwo.edConto_Validated(NTSCInt(edConto.Text), strDesFor, strErr) Then
                ' A rejected account is reset to "0" with an empty description, the same state
                ' SetStato uses when sending is off.
                oApp.MsgBoxErr(strErr)
                edConto.Text = "0"
                lbDesconto.Text = ""
            Else
                lbDesconto.Text = strDesFor
            End If

        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edModello_Validated(sender As Object, e As System.EventArgs) Handles edModello.Validated
        Try
            ' A new template can change the generated output path, so the whole state is
            ' recalculated.
            SetStato()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub ckSend_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckSend.CheckedChanged
        Try
            SetStato()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub ckRaggruppa_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckRaggruppa.CheckedChanged
        Try
            SetStato()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub opFamiglia_CheckedChanged(sender As Object, e As System.EventArgs) Handles opFamiglia.CheckedChanged
        Try
            SetStato()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub opFornitore_CheckedChanged(sender As Object, e As System.EventArgs) Handles opFornitore.CheckedChanged
        Try
            SetStato()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub opMarca_CheckedChanged(sender As Object, e As System.EventArgs)
        Try
            SetStato()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub opSottogruppo_CheckedChanged(sender As Object, e As System.EventArgs) Handles opSottogruppo.CheckedChanged
        Try
            SetStato()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region

#Region " Gestione bottoni della form "
    Public Overridable Sub cmdAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            Me.Close()
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub cmdProcedi_Click(sender As Object, e As System.EventArgs) Handles cmdProcedi.Click
        Dim strError As String = ""
        Try
            If ckSend.Checked Then
                ' AndAlso means the module bit is checked only in the Bis build, where sending
                ' without it is refused.
                If IsBis() AndAlso (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Exit Sub
                End If
            End If
            ' Both flags are saved before generation, so they persist even when generation fails;
            ' Load reads them back with NTSCInt.
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConsentiMod", _
                                         If(ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...")

            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConvPdf", _
                                         If(ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...")

#If Not Bis Then
            ' The Word version is read only for non-.ott templates; "Offer.OTT" becomes ".ott"
            ' after ToLower and is skipped.
            If Strings.Right(edModello.Text.Trim, 4).ToLower <> ".ott" Then
                oCleStwo.GetWordVersion()
            End If
#End If
            lbStatus.Text = ""
            ' The order code stays 0 when no option is checked; if more than one is checked, the
            ' last test wins.
            Dim iOrdinam As Integer
            If opCodart.Checked Then iOrdinam = 1
            If opDescr.Checked Then iOrdinam = 2
            If opRiga.Checked Then iOrdinam = 3
            Dim iRaggruppa As Integer
            ' Grouping codes are 1, 2 and 4 for sub-group, supplier and family/line, and 0 when
            ' grouping is off.
            If ckRaggruppa.Checked Then
                If opSottogruppo.Checked Then iRaggruppa = 1
                If opFornitore.Checked Then iRaggruppa = 2
                If opFamiglia.Checked Then iRaggruppa = 4
            Else
                iRaggruppa = 0
            End If
            ' Reset on every run, so no earlier value is carried into this generation.
            oCleStwo.bUsaPec = False
            ' When GeneraFileBnmglsar fails, the method exits without the completion message and
            ' without showing strError.
            If Not oCleStwo.GeneraFileBnmglsar(edModello.Text.Trim, edFileout.Text.Trim, ckModifWordAfter.Checked, _
                        edDtelab.Text, ckSend.Checked, cbSendTipo.SelectedValue, _
                        edOggettoInvio.Text, ckRicConferm.Checked, iOrdinam, _
                        ckRaggruppa.Checked, iRaggruppa, ckSaltopagina.Checked, NTSCInt(edConto.Text), strError, ckConsentiMod.Checked, ckConvPdf.Checked) Then
                Exit Sub
            End If

            oApp.MsgBoxInfo(oApp.Tr(Me, 128963538741660244, "Elaborazione completata"))
            lbStatus.Text = ""

            ' strError holds the automatic sending results; it is shown in a plain box in Bis and
            ' in NTSBigBox otherwise.
            If strError <> "" Then
                If IsBis() Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 130420321395939903, "Risultato invio automatico documenti") & vbCrLf & strError)
                Else
                    NTSBigBox(strError, oApp.Tr(Me, 130396338463632778, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                End If
            End If
        Catch Ex As Exception
            CLN__STD.GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
#End Region
#End Region
End Class
