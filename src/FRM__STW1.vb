' Collects the options for producing Word or OpenOffice documents from records chosen by a
' caller-supplied query, then hands them to a CLE__STWO entity through GeneraFileBnmglsar, which
' creates the file and can send it automatically. Init must run first: it creates the entity and
' attaches GestisciEventiEntity, which turns the entity's '|'-separated messages into status text,
' opens the e-mail list form or publishes posts. Load then validates the caller's CLE__CLDP
' parameters, restores saved preferences and calls SetStato, the main place that recomputes which
' controls are enabled; most change handlers just call SetStato again. Closing and cmdProcedi
' write the preferences back to settings.
Option Explicit On

Imports SytaVan.CLN__STD

Partial Public Class FRM__STW1
    Inherits FRM__CHIL

    '-------------------------------------------------------------
    '- Accesso ai moduli sicurezza
    '-------------------------------------------------------------
    Dim Moduli_P As Integer = 1073741823
    Dim ModuliExt_P As Integer = 1073741823
    Dim ModuliSup_P As Integer = 0
    Dim ModuliSupExt_P As Integer = 0
    Dim ModuliPtn_P As Integer = 0
    Dim ModuliPtnExt_P As Integer = 0
    ''' <summary>
    ''' Read-only accessors over the backing fields above; having no setter, they expose only the
    ''' values those fields hold.
    ''' </summary>
    Public ReadOnly Property Moduli As Integer
        Get
            Return Moduli_P
        End Get
    End Property
    Public ReadOnly Property ModuliExt As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property
    Public ReadOnly Property ModuliSup As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property
    Public ReadOnly Property ModuliSupExt As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property
    Public ReadOnly Property ModuliPtn As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property
    Public ReadOnly Property ModuliPtnExt As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property
    '-------------------------------------------------------------
    Public oCleStwo As CLE__STWO
    '- Oggetto con i parametri di chiamata passati dal programma chiamante
    Public oCallParams As CLE__CLDP

    '------------------------------------------------------------------------------------------------------------
    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        ' This guard runs before the base handler, so when IsMyThrowRemoteEvent is False the event
        ' is dropped entirely and neither the base class nor the dispatch below sees it.
        If Not IsMyThrowRemoteEvent() Then Exit Sub
        '----------
        MyBase.GestisciEventiEntity(sender, e)
        '----------

        Try
            ' TipoEvento can carry several messages joined by '|'; each piece starts with a
            ' 10-character tag such as 'PRINTWORD:' and the rest of the piece is its payload.
            Dim vMessage() As String = e.TipoEvento.Split("|"c)

            For nCount As Integer = 0 To vMessage.Length - 1
                ' Padding to 10 keeps Substring from throwing on short pieces, and a tag can only
                ' match when the original piece is at least 10 long, so Substring(10) in the
                ' branches stays in range. Example: 'PRINTWORD:12' gives tag 'PRINTWORD:' and
                ' payload '12'; 'ABC' pads to 'ABC' plus seven spaces and matches no case.
                Select Case vMessage(nCount).PadRight(10).Substring(0, 10)
                    Case "PRINTWORD:"
                        lbStatus.Text = oApp.Tr(Me, 128843406642039396, "Elaborazione record ") & vMessage(nCount).Substring(10)
                        ' Refresh forces the status label to repaint at once instead of waiting
                        ' for the next paint cycle.
                        Me.Refresh()
                    Case "SENDDOC__:"
                        lbStatus.Text = oApp.Tr(Me, 128963525813594265, "Invio documento ") & vMessage(nCount).Substring(10)
                        Me.Refresh()
                    Case "APRIWMAI_:"
                        ' The entity's dttWmai table goes to the FRMEMWMAI child form in ctlPar1,
                        ' with every row action flag set to True.
                        Dim oPar As New CLE__CLDP
                        oPar.ctlPar1 = oCleStwo.dttWmai
                        oPar.bPar1 = True 'abilitato al click di riga
                        oPar.bPar2 = True 'Insert
                        oPar.bPar3 = True 'Update
                        oPar.bPar4 = True 'Delete
                        oPar.bPar5 = True 'Mostra lista
                        oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420316649659527, "Invio e-mail"), DittaCorrente, "", "BNEMWMAI", oPar, "", True, True)
                    Case "PUBBLICA_:"
                        ' Publication happens only when the user ticked ckPubblicaPost; otherwise
                        ' a PUBBLICA_ message does nothing.
                        If ckPubblicaPost.Checked Then
                            If ckSend.Checked = False And ckModifWordAfter.Checked = True Then
                                oApp.MsgBoxExclamation(oApp.Tr(Me, 130420317469352273, "Chiudere Microsoft WORD e questa finestra al termine delle modifiche da eseguire su word per far partire l'invio automatico del file"))
                            End If

                            'Se è attivo il post pubblico
                            Dim strOut As String = ""
                            ' One post form is run for each row of dttPubblica; each row supplies
                            ' the file from its 'file' column and, on failure, the account shown
                            ' from 'conto'. Messages for rows without relations are gathered in
                            ' strOut and shown together after the loop.
                            For nCont As Integer = 0 To oCleStwo.dttPubblica.Rows.Count - 1
                                Dim oC As New CLE__CLDP
                                oC.strPar1 = NTSCStr(oCleStwo.dttPubblica.Rows(nCont)("file"))
                                ' SelectAll makes SelectedRtf return the whole post text with its
                                ' formatting rather than only the user's current selection; as a
                                ' side effect the whole text stays selected.
                                edTestoPost.SelectAll()
                                oC.strPar3 = edTestoPost.SelectedRtf
                                oC.ctlPar1 = oCleStwo.dttPubblica.Rows(nCont)
                                ' bPar1 is the inverse of ckModificaPost.
                                oC.bPar1 = Not ckModificaPost.Checked
                                ' The role fields are filled only when ckPostSoloRuolo is ticked;
                                ' otherwise strPar4 and bPar2 keep the values of a freshly created
                                ' CLE__CLDP.
                                If ckPostSoloRuolo.Checked Then
                                    oC.strPar4 = edPostRuolo.Text
                                    oC.bPar2 = ckAltriRuoli.Checked
                                End If

                                oMenu.RunChild("SytaVan", "FRMXXNEWP", "", DittaCorrente, "", "BNXXSOCI", oC, "", True, True)
                                ' bPar5 is read back from the same CLE__CLDP after RunChild
                                ' returns; when it is set, the child found no relations for this
                                ' row's account.
                                If oC.bPar5 Then
                                    strOut &= oApp.Tr(Me, 130420318206075738, "Per il conto |" & NTSCStr(oCleStwo.dttPubblica.Rows(nCont)("conto")) & "| non sono state trovate relazioni. Post non pubblicato." & vbCrLf)
                                End If
                            Next
                            If strOut <> "" Then oApp.MsgBoxExclamation(strOut)
                        End If
                End Select
            Next nCount
        Catch ex As Exception
            ' An exception in any piece, including one from a child form, ends processing of the
            ' remaining pieces and is reported through GestError.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Must run before the form is shown, because Load relies on oCleStwo and oCallParams being set
    ''' here. Returns False, leaving the form without an entity or with an uninitialised one, when
    ''' creation or the entity's own Init fails.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        Dim strError As String
        Dim objAux As System.Object
        ' oMenu and oApp are set first because every later step, including the Tr call in the
        ' error message, goes through oApp.
        oMenu = Menu
        oApp = oMenu.App
        'Salvo i parametri del programma chiamante
        oCallParams = Param
        ' An explicit Ditta takes precedence over oApp.Ditta; Load replaces DittaCorrente again
        ' with oCallParams.Ditta once the entity has accepted it.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        'Tipo documento
        GctlTipoDoc = ""
        InitializeComponent()
        ' After InitializeComponent the designer size is known and becomes the smallest size the
        ' user can shrink the form to; ActivatedFirst lowers it when the post frame is hidden.
        MinimumSize = Size
        strError = ""
        objAux = Nothing
        ' Creates the BE__STWO entity for BN__STW1 into objAux; on failure strError holds the
        ' reason shown to the user.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW1", "BE__STWO", objAux, strError, False, "", "") Then
            Call oApp.MsgBoxErr(oApp.Tr(Me, 128963526009365491, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strError & "|"))
            Return False
        Else
            oCleStwo = DirectCast(objAux, CLE__STWO)
        End If

        ' The remoting settings are fetched before the entity's Init, which receives them as
        ' arguments.
        bRemoting = Menu.Remoting("BN__STW1", strRemoteServer, strRemotePort)
        ' The handler is attached before oCleStwo.Init, so any event the entity raises from that
        ' point on reaches GestisciEventiEntity.
        AddHandler oCleStwo.RemoteEvent, AddressOf Me.GestisciEventiEntity
        If Not oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Fills the two combos from in-memory tables, sets captions and parameters on the other
    ''' controls, then runs the InitControls script hook; Load calls it before roles and defaults
    ''' are applied.
    ''' </summary>
    Public Overridable Sub InitControls()
        Dim dttSel, dttInvio As DataTable
        ' The begin and end calls bracket the whole setup; the closing one sits outside Try so it
        ' still runs after an error has been reported.
        InitControlsBeginEndInit(Me, False)
        Try
            'Caricamento cbsendtipo
            dttInvio = New DataTable
            dttInvio.Columns.Add("cod", GetType(String))
            dttInvio.Columns.Add("val", GetType(String))
            ' The cod values are what SelectedValue hands to GeneraFileBnmglsar as the send type;
            ' SetStato and cbSendTipo_SelectedValueChanged test for ' ' and 'S'.
            dttInvio.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
            dttInvio.Rows.Add(New Object() {"S", "E-mail Internet"})
            dttInvio.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
            dttInvio.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
            dttInvio.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
            dttInvio.Rows.Add(New Object() {"H", "HylaFAX"})
            dttInvio.AcceptChanges()
            cbSendTipo.DataSource = dttInvio
            cbSendTipo.ValueMember = "cod"
            cbSendTipo.DisplayMember = "val"

            'Caricamento cbInviaA
            dttSel = New DataTable
            dttSel.Columns.Add("cod", GetType(String))
            dttSel.Columns.Add("val", GetType(String))
            ' 'E' or 'O' ends up in oCleStwo.strTipoInviaA when cmdProcedi runs.
            dttSel.Rows.Add(New Object() {"E", "Invia anche a"})
            dttSel.Rows.Add(New Object() {"O", "Invia solo a"})
            dttSel.AcceptChanges()
            cbInviaA.DataSource = dttSel
            cbInviaA.ValueMember = "cod"
            cbInviaA.DisplayMember = "val"

            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963526218261045, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963532895455128, "File da creare"), 256)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963533086552547, "Modello di word da utilizzare"), 256)
            ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963533165460312, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
            edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963533204367309, "Oggetto invio automatico"), 500)
            cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963533250305691, "Tipo di invio automatico"))
            ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963533292337748, "Invia automaticamente tramite"), "S", "N")
            opDescr.NTSSetParam(oMenu, oApp.Tr(Me, 128963533323119589, "Progressivo da"), "S")
            opCodart.NTSSetParam(oMenu, oApp.Tr(Me, 128963533459059699, "Costante"), "N")

            edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963533523592188, "Data elaborazione"), False)
            edConto.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963533573436895, "Cliente/Fornitore"), enumTables.AngrafClieFor)

            opRiga.NTSSetParam(oMenu, oApp.Tr(Me, 128963533665469912, "Progressivo da"), "S")
            ckSaltopagina.NTSSetParam(oMenu, oApp.Tr(Me, 128963536759958242, "Salto pagina ad ogni cambio di Sottogruppo"), "S", "N")
            opFamiglia.NTSSetParam(oMenu, oApp.Tr(Me, 128963536807774108, "Famiglia/Linea"), "S")
            opMarca.NTSSetParam(oMenu, oApp.Tr(Me, 128963536851370927, "Marca"), "S")
            opFornitore.NTSSetParam(oMenu, oApp.Tr(Me, 128963536889498611, "Fornitore"), "S")
            opSottogruppo.NTSSetParam(oMenu, oApp.Tr(Me, 128963536942002307, "Sottogruppo"), "S")
            ckRaggruppa.NTSSetParam(oMenu, oApp.Tr(Me, 128963536986849214, "Raggr&uppa per"), "S", "N")

            ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 130420318669359953, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")
            ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 130420319104050235, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")

            cbInviaA.NTSSetParam(oApp.Tr(Me, 130494741907192661, "Invia A"))
            edInviaA.NTSSetParam(oMenu, oApp.Tr(Me, 130494741907202668, "Invia A"), 0)


            ' These are the two path fields Zoom serves with a file dialog and a folder dialog.
            edModello.NTSForzaVisZoom = True
            edFileout.NTSForzaVisZoom = True

            ' The script hook runs after every control is configured, so whatever it changes is
            ' not overwritten by the setup above.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Recomputes the proposed output file and the enabled state of the send and grouping controls
    ''' from the current values. It is called from Load and from every option handler, so repeated
    ''' calls must leave the same result.
    ''' </summary>
    Public Overridable Sub SetStato()
        Try
            lbDescPerc.Text = oApp.Tr(Me, 130421138147883867, "Destinazione")
            ' A new output path is derived only when a model is given and the output is either
            ' empty or GetNomeDaFile returns a different name for it than for the model. It is
            ' then rebuilt as GetPathDaGenerare of the model, plus the model's name, plus
            ' RitornaExt of the model.
            If (edFileout.Text.Trim = "" Or Not oCleStwo.GetNomeDaFile(edFileout.Text.Trim) = oCleStwo.GetNomeDaFile(edModello.Text)) And edModello.Text.Trim <> "" Then
                ' strPathFile and strNomeFile are stored on the entity because Zoom reuses
                ' strNomeFile when the user picks a different folder.
                oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
            End If
            GctlSetVisEnab(edFileout, False)

            GctlSetVisEnab(ckModifWordAfter, False)
            ' Whenever ckModifWordAfter ends up enabled it is forced on, so each call overwrites
            ' the user's earlier choice.
            If ckModifWordAfter.Enabled Then ckModifWordAfter.Checked = True
            ' With automatic sending on, the send controls go through GctlSetVisEnab; with it off
            ' they are disabled directly and their values cleared, so edConto returns to '0' and
            ' its description is blanked.
            If ckSend.Checked Then
                GctlSetVisEnab(cbSendTipo, False)
                GctlSetVisEnab(edOggettoInvio, False)
                GctlSetVisEnab(ckRicConferm, False)
                GctlSetVisEnab(edConto, False)
                GctlSetVisEnab(lbDesconto, False)
                GctlSetVisEnab(ckConsentiMod, False)

                GctlSetVisEnab(ckConvPdf, False)

                ' PEC is offered only for "as in account" and e-mail. The same test is in
                ' cbSendTipo_SelectedValueChanged, and the two must agree.
                If cbSendTipo.SelectedValue = " " Or cbSendTipo.SelectedValue = "S" Then
                    GctlSetVisEnab(ckPec, False)
                Else
                    ckPec.Enabled = False
                End If
                ' The single-document recipient controls are enabled only in this branch; the else
                ' branch disables both.
                AbilitaFunzioniInvioDocumentoSingolo()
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
                ckPec.Enabled = False
                cbInviaA.Enabled = False
                edInviaA.Enabled = False
            End If

            ' Without grouping, Sottogruppo is forced as the selected option and the page-break
            ' box is cleared, so cmdProcedi passes nRaggr 0 and no page break.
            If ckRaggruppa.Checked Then
                GctlSetVisEnab(opSottogruppo, False)
                GctlSetVisEnab(opMarca, False)
                GctlSetVisEnab(opFornitore, False)
                GctlSetVisEnab(opFamiglia, False)
                GctlSetVisEnab(ckSaltopagina, False)
            Else
                opSottogruppo.Checked = True
                opSottogruppo.Enabled = False
                opMarca.Enabled = False
                opFornitore.Enabled = False
                opFamiglia.Enabled = False
                ckSaltopagina.Checked = False
                ckSaltopagina.Enabled = False
            End If
            ' The checks run in order and the last checked option sets the caption; when only one
            ' option is checked, only its line applies.
            If opFamiglia.Checked Then ckSaltopagina.Text = "Salto pagina ad ogni cambio di Famiglia/Linea"
            If opFornitore.Checked Then ckSaltopagina.Text = "Salto pagina ad ogni cambio di Fornitore"
            If opMarca.Checked Then ckSaltopagina.Text = "Salto pagina ad ogni cambio di Marca"
            If opSottogruppo.Checked Then ckSaltopagina.Text = "Salto pagina ad ogni cambio di Sottogruppo"

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the focused control: the model field opens a file dialog, the output field a
    ''' folder dialog, edConto the account search, and anything else the standard zoom. Focus then
    ''' returns to that control.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim c As Control = Nothing
        Dim oPz As New CLE__PATB
        Try
            c = NTSFindControlFocused(Me)
            If c.Name = edModello.Name Then
                '---- file di modello
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                '- Per zoom traducenti --------------------------------------------------------
                OpenFileDialog1.oMenu = oMenu
                '-------------------------------------------------------------------------------
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                    edModello.Text = OpenFileDialog1.FileName
                End If
            ElseIf c.Name = edFileout.Name Then
                '----- Cartella di destinazione
                FolderBrowserDialog1.ShowNewFolderButton = True
                FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                '- Per zoom traducenti --------------------------------------------------------
                FolderBrowserDialog1.oMenu = oMenu
                '-------------------------------------------------------------------------------
                If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                    edFileout.Text = FolderBrowserDialog1.SelectedPath
                    ' A trailing backslash is added only when missing before appending strNomeFile
                    ' and the model's extension, so 'C:\Out' and 'C:\Out\' both become 'C:\Out\'
                    ' followed by the name.
                    If Not (edFileout.Text.Substring(edFileout.Text.Length - 1) = "\") Then edFileout.Text &= "\"
                    ' strNomeFile is the value left by the last SetStato that rebuilt the output
                    ' path.
                    edFileout.Text &= oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                End If
            ElseIf c.Name = edConto.Name Then
                '-------------------------------
                SetFastZoom(edConto.Text, oPz)
                oPz.bVisGriglia = True
                oPz.bTipoProposto = False
                NTSZOOM.strIn = edConto.Text
                Call NTSZOOM.ZoomStrIn("ZOOMANAGRAC", DittaCorrente, oPz)
                ' edConto is written only when the search returned a different value, so an
                ' unchanged result leaves the field as it was.
                If Not NTSZOOM.strIn = edConto.Text Then edConto.NTSTextDB = NTSZOOM.strIn
            Else
                NTSCallStandardZoom()
            End If
            c.Focus()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the caller's parameters in a fixed order and closes the form at the first missing
    ''' one, then restores saved preferences and lays out the controls.
    ''' </summary>
    Public Overridable Sub FRM__STW1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bConsentiMod As Boolean
        Dim strDefaultNotifica As String
        Try
            '- Controllo che il programma di stampa su word sia chiamato con il passaggio dei parametri ------
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538075519601, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Exit Sub
            End If
            If oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538303816922, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                Me.Close()
                Exit Sub
            End If
            If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538383510032, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                Me.Close()
                Exit Sub
            End If
            ' DittaCorrente is replaced only after the entity has accepted the company code.
            DittaCorrente = oCallParams.Ditta
            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538526801369, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                Me.Close()
                Exit Sub
            End If
            If oCallParams.strPar2 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963538595399948, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Query per la selezione dei record)"))
                Me.Close()
                Exit Sub
            End If
            oCleStwo.PrgParent = oCallParams.strPar1
            oCleStwo.strQuery = oCallParams.strPar2

            '- Lettura impostazioni precedenti -----------------------------------------------------------
            oCleStwo.LeggiPercorsi()
            ' Only when the caller is BNMGSTLI are the account and its description taken from
            ' dPar1 and strPar3.
            If oCleStwo.PrgParent = "BNMGSTLI" Then 'Nome del programma su terminali..
                oCleStwo.dSworConto = oCallParams.dPar1
                oCleStwo.strSworDesConto = oCallParams.strPar3
            End If
            ' strSelectEx comes from a setting keyed by the caller's program name, so each caller
            ' keeps its own value.
            oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim
            ' Tipo documento
            GctlTipoDoc = oCleStwo.strTipork
            lbStatus.Text = ""
            InitControls()
            ' Roles are applied after InitControls has configured the controls. Defaults come next
            ' (GctlApplicaDefaultValue), and SetStato runs last so the enabled state reflects the
            ' loaded values.
            GctlSetRoules()
            ' The processing date always starts as today.
            edDtelab.Text = Date.Now.ToShortDateString
            ' The last model is remembered per document type by appending strTipork to the key,
            ' matching the key FormClosing saves.
            edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")
            ' Stored flags are '-1' or '0' as written by cmdProcedi; NTSCInt(...) <> 0 turns them
            ' into a Boolean.
            bConsentiMod = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", "0", " ", "0")) <> 0
            ckConvPdf.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", "0", " ", "0")) <> 0
            ckPubblicaPost.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", "0", " ", "0")) <> 0
            ' These lines assign the stored string straight to Checked; with Option Strict off,
            ' '-1' converts to True and '0' to False.
            ckPostSoloRuolo.Checked = oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", "0", ".", "0")
            edPostRuolo.Text = oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", "", ".", "")
            ckAltriRuoli.Checked = oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", "0", ".", "0")
            ckModificaPost.Checked = oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", "0", ".", "0")
            edTestoPost.BackColor = oMenu.oSocialColorBack
            edTestoPost.ForeColor = oMenu.oSocialColorText

            ' A saved ConsentiMod enables and ticks the box; otherwise the box is only unticked
            ' and its enabled state is left to SetStato.
            If bConsentiMod Then
                GctlSetVisEnab(ckConsentiMod, False)
                ckConsentiMod.Checked = True
            Else
                ckConsentiMod.Checked = False
            End If

            GctlApplicaDefaultValue(False)
            SetStato()


            ' The per-user notification default wins; its ' ' default means nothing is stored for
            ' the user, and the general OPZIONI value is used instead.
            strDefaultNotifica = oMenu.GetSettingBus("BSXXCMAI", "OPZIONIUT", ".", "DefaultNotifica", " ", " ", " ")
            If strDefaultNotifica = " " Then
                ckRicConferm.Checked = oMenu.GetSettingBus("BSXXCMAI", "OPZIONI", ".", "DefaultNotifica", "0", " ", "0")
            Else
                ckRicConferm.Checked = strDefaultNotifica
            End If

            ' The PEC user is looked up in the user options first, then in the general options.
            ' ckPec becomes visible only when that user resolves to a non-empty e-mail address,
            ' which is appended to its caption.
            oCleStwo.strPec = oMenu.GetSettingBus("OPZIONIUT", ".", ".", "UtentePEC", "", ".", "")
            If oCleStwo.strPec.Trim = "" Then oCleStwo.strPec = oMenu.GetSettingBus("OPZIONI", ".", ".", "UtentePEC", "", ".", "")
            If Not oCleStwo.strPec.Trim = "" Then
                Dim strEmail As String
                strEmail = ""
                If oCleStwo.GetEmailOperatFromUser(oCleStwo.strPec, strEmail) Then
                    If Not strEmail = "" Then
                        ckPec.Text &= strEmail
                        ckPec.Visible = True
                        ckPec.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "ckPec", "0", " ", "0")) <> 0
                    End If
                End If
            End If

            ' In the IsBis case the Word editing option and the post font and colour buttons are
            ' hidden; ckConsentiMod is also cleared and hidden when bit 32 of ModuliSupDittaDitt
            ' is off, the same bit cmdProcedi tests before an automatic send.
            If IsBis() Then
                If (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    ckConsentiMod.Checked = False
                    ckConsentiMod.Visible = False
                End If
                ckModifWordAfter.Checked = False
                ckModifWordAfter.Visible = False
                cmdFont.Visible = False
                cmdColore.Visible = False
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Calling the CheckedChanged handler directly brings the post controls in line with the value
    ''' Load restored, since the event does not fire when that value equals the designer's.
    ''' </summary>
    Public Overridable Sub FRM__STW1_ActivatedFirst(sender As Object, e As System.EventArgs) Handles Me.ActivatedFirst
        Try
            Call ckPubblicaPost_CheckedChanged(Me, Nothing)
            ' For a non-social user the post frame is hidden and the form shrinks by the frame's
            ' height, e.g. a form 600 high with a 150-high frame becomes 450 high, and 450 becomes
            ' its minimum.
            If oApp.User.SocialUser = "N" Then
                fmPost.Visible = False
                Me.MinimumSize = New Size(Me.Width, Me.Height - fmPost.Height)
                Me.Height = Me.MinimumSize.Height
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRM__STW1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Only a plain F5, without Ctrl, Alt or Shift, triggers Zoom; Handled marks the key as
            ' consumed.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then
                Zoom()
                e.Handled = True
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the model under the same per-type key Load reads. ckPec is stored only while visible,
    ''' so a hidden box never overwrites the saved choice.
    ''' </summary>
    Public Overridable Sub FRM__STW1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            oMenu.SaveSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")
            If ckPec.Visible Then oMenu.SaveSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "ckPec", If(ckPec.Checked, "-1", "0"), " ", "NS.", "...", "...") 'RECENT
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edConto_Validated(sender As Object, e As System.EventArgs) Handles edConto.Validated
        Dim strDescr As String = ""
        Dim strError As String = ""
        Try
            ' Validation is skipped while no entity exists.
            If oCleStwo Is Nothing Then Exit Sub
            ' A rejected account is reported and the field reset to '0' with an empty description,
            ' the same state SetStato sets when sending is off.
            If Not oCleStwo.edConto_Validated(NTSCInt(edConto.Text), strDescr, strError) Then
                oApp.MsgBoxErr(strError)
                edConto.Text = "0"
                lbDesconto.Text = ""
                Exit Sub
            End If
            lbDesconto.Text = strDescr
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Model and option changes all route to SetStato, so the derived output path and the enabled
    ''' states are recomputed in one place.
    ''' </summary>
    Public Overridable Sub edModello_Validated(sender As Object, e As System.EventArgs) Handles edModello.Validated
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckSend_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckSend.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckRaggruppa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckRaggruppa.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opFamiglia_CheckedChanged(sender As Object, e As System.EventArgs) Handles opFamiglia.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opFornitore_CheckedChanged(sender As Object, e As System.EventArgs) Handles opFornitore.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opMarca_CheckedChanged(sender As Object, e As System.EventArgs) Handles opMarca.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opSottogruppo_CheckedChanged(sender As Object, e As System.EventArgs) Handles opSottogruppo.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Closing goes through FormClosing, which saves the model and the PEC choice even when the
    ''' user cancels.
    ''' </summary>
    Public Overridable Sub cmdAnnulla_Click(sender As Object, e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current options, maps the option buttons to numeric codes and calls
    ''' GeneraFileBnmglsar; when that returns False this method returns without a message of its
    ''' own.
    ''' </summary>
    Public Overridable Sub cmdProcedi_Click(sender As Object, e As System.EventArgs) Handles cmdProcedi.Click
        Dim nArtDes, nRaggr As Integer
        Dim strError As String
        strError = ""
        nArtDes = 0
        nRaggr = 0
        Try
            If ckSend.Checked Then
                ' In the IsBis case automatic sending is refused unless bit 32 of
                ' ModuliSupDittaDitt is set.
                If IsBis() AndAlso Not (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) <> 0 Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Exit Sub
                End If
            End If

            oCleStwo.strTipoInviaA = cbInviaA.SelectedValue
            oCleStwo.strInviaA = edInviaA.Text

            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", If(ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...") 'RECENT
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", If(ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...") 'RECENT

            ' Post preferences are saved only while the post frame is visible, that is, when
            ' ActivatedFirst did not hide it.
            If fmPost.Visible Then
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", If(ckPubblicaPost.Checked, "-1", "0"), " ", "NS.", "...", "...") 'RECENT
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", If(ckPostSoloRuolo.Checked, "-1", "0"), " ", "NS.", "...", "...") 'RECENT
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", edPostRuolo.Text, " ", "NS.", "...", "...") 'RECENT
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", If(ckAltriRuoli.Checked, "-1", "0"), " ", "NS.", "...", "...") 'RECENT
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", If(ckModificaPost.Checked, "-1", "0"), " ", "NS.", "...", "...") 'RECENT
            End If

            ' GetWordVersion is skipped for .ott models; the last four characters are compared in
            ' lower case, so 'Mod.OTT' also skips it.
            If Not Strings.Right(edModello.Text.Trim, 4).ToLower = ".ott" Then
                oCleStwo.GetWordVersion()
            End If

            lbStatus.Text = ""
            ' Later checks override earlier ones: opRiga gives 3, otherwise opDescr 2, otherwise
            ' opCodart 1, and 0 stays when none is checked.
            If opCodart.Checked Then nArtDes = 1
            If opDescr.Checked Then nArtDes = 2
            If opRiga.Checked Then nArtDes = 3
            ' With grouping on, nRaggr is 1 for Sottogruppo, 2 Fornitore, 3 Marca and 4 Famiglia,
            ' the last checked one winning; without grouping it is 0.
            If ckRaggruppa.Checked Then
                If opSottogruppo.Checked Then nRaggr = 1
                If opFornitore.Checked Then nRaggr = 2
                If opMarca.Checked Then nRaggr = 3
                If opFamiglia.Checked Then nRaggr = 4
            Else
                nRaggr = 0
            End If
            ' PEC is used only when the box is both checked and visible; a ticked but hidden box
            ' has no effect.
            oCleStwo.bUsaPec = ckPec.Checked And ckPec.Visible
            If Not oCleStwo.GeneraFileBnmglsar(edModello.Text.Trim, _
                                               edFileout.Text.Trim, _
                                               ckModifWordAfter.Checked, _
                                               edDtelab.Text, _
                                               ckSend.Checked, _
                                               cbSendTipo.SelectedValue, _
                                               edOggettoInvio.Text, _
                                               ckRicConferm.Checked, _
                                               nArtDes, _
                                               ckRaggruppa.Checked, _
                                               nRaggr, _
                                               ckSaltopagina.Checked, _
                                               NTSCInt(edConto.Text), _
                                               strError, _
                                               ckConsentiMod.Checked, _
                                               ckConvPdf.Checked) Then
                Return
            End If
            oApp.MsgBoxInfo(oApp.Tr(Me, 128963538741660244, "Elaborazione completata"))
            lbStatus.Text = ""

            ' After a successful run a non-empty strError carries the outcome of the automatic
            ' sends, shown as information: in a message box in the IsBis case, otherwise in a
            ' large text box.
            If Not strError = "" Then
                If IsBis() Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 130396338429835290, "Risultato invio automatico documenti") & vbCrLf & strError)
                Else
                    NTSBigBox(strError, oApp.Tr(Me, 130396337361122648, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                End If
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the ckPec rule on every change of send type, not only when SetStato runs.
    ''' </summary>
    Public Overridable Sub cbSendTipo_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cbSendTipo.SelectedValueChanged
        Try
            If cbSendTipo.SelectedValue = " " Or cbSendTipo.SelectedValue = "S" Then
                GctlSetVisEnab(ckPec, False)
            Else
                ckPec.Enabled = False
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' SetStato calls this only in its automatic-send branch, enabling the recipient combo and text
    ''' through GctlSetVisEnab.
    ''' </summary>
    Public Overridable Sub AbilitaFunzioniInvioDocumentoSingolo()
        Try
            GctlSetVisEnab(cbInviaA, False)
            GctlSetVisEnab(edInviaA, False)
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog starts from the selection's current font, and the chosen font is applied only to
    ''' the selected post text.
    ''' </summary>
    Public Overridable Sub cmdFont_Click(sender As Object, e As System.EventArgs) Handles cmdFont.Click
        Try
            fdSelectFont.Font = edTestoPost.SelectionFont
            fdSelectFont.ShowApply = True
            'Visualizzo la modal form
            'Se scelto un font ed eseguito l'ok
            If fdSelectFont.ShowDialog() = Windows.Forms.DialogResult.OK Then
                edTestoPost.SelectionFont = fdSelectFont.Font
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdColore_Click(sender As Object, e As System.EventArgs) Handles cmdColore.Click
        Try
            ' The dialog starts from the selection's colour; focus returns to the post editor
            ' whether or not a colour was chosen.
            cdSelectColor.Color = edTestoPost.SelectionColor
            'Visualizzo la modal form
            'Se scelto un colore ed eseguito l'ok
            If cdSelectColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                edTestoPost.SelectionColor = cdSelectColor.Color
            End If
            edTestoPost.Focus()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The role field and the other-roles option are editable only while the role restriction is
    ''' ticked; the same box decides whether GestisciEventiEntity passes them to the post form.
    ''' </summary>
    Public Overridable Sub ckPostSoloRuolo_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckPostSoloRuolo.CheckedChanged
        Try
            ckAltriRuoli.Enabled = ckPostSoloRuolo.Checked
            edPostRuolo.Enabled = ckPostSoloRuolo.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The post text and its formatting controls follow ckPubblicaPost; ActivatedFirst calls this
    ''' directly to apply the restored value.
    ''' </summary>
    Public Overridable Sub ckPubblicaPost_CheckedChanged(sender As Object, e As System.EventArgs) Handles ckPubblicaPost.CheckedChanged
        Try
            cmdFont.Enabled = ckPubblicaPost.Checked
            cmdColore.Enabled = ckPubblicaPost.Checked
            edTestoPost.Enabled = ckPubblicaPost.Checked
            ckModificaPost.Enabled = ckPubblicaPost.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edPostRuolo_Validated(sender As Object, e As System.EventArgs) Handles edPostRuolo.Validated
        Dim strDescr As String = ""
        Dim strError As String = ""
        Try
            ' Validation is skipped while no entity exists.
            If oCleStwo Is Nothing Then Exit Sub
            ' An unknown role code is reported and both the code and its description are cleared.
            If Not oCleStwo.edCodruolo_Validated(edPostRuolo.Text, strDescr, strError) Then
                oApp.MsgBoxErr(strError)
                edPostRuolo.Text = ""
                lbPostRuolo.Text = ""
                Exit Sub
            End If
            lbPostRuolo.Text = strDescr
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
